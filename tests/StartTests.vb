''' <summary>
''' Checks the shared main form after start: calibration values are in its fields, the version and
''' dyno type are shown, and the controller port is open on COM1. It also checks that the log began
''' fresh, with the earlier log kept in a backup.
''' </summary>
<Collection("app")>
Public Class StartTests

    <Fact>
    Public Sub StartHoldsTheCalibrationOpensThePortAndTheLog()
        Dim f = App.Form
        Assert.Equal(2.0, App.Fld(f, "inert"))
        Assert.Equal(0.25, App.Fld(f, "rollerdiam"))
        Assert.Equal("Oil", App.Fld(f, "analabel")(1))
        Assert.Equal(2.0, App.Fld(f, "anafact")(1))
        Assert.Equal(CByte(15), App.Fld(f, "ContCal")(5))
        Assert.Equal("Test dyno", App.Fld(f, "tagline"))
        Assert.Equal(7, App.Fld(f, "gage")(4))
        Assert.Equal("T1", App.Ui(Function() f.VerBox.Text))
        Assert.Equal("Chassis", App.Ui(Function() f.TBDynoType.Text))
        Assert.True(App.Ui(Function() f.COMport.IsOpen))
        Assert.Equal("COM1", f.COMport.PortName)
        ' The log present before start must reach DynoLOGBAK.CSV unchanged, while DynoLOG.CSV
        ' begins with the new header.
        Assert.Equal("old log", File.ReadAllText(Path.Combine(App.Dir, "DynoLOGBAK.CSV")))
        Dim logname = Path.Combine(App.Dir, "DynoLOG.CSV")
        Assert.StartsWith("""Brightline Instruments Dyno Controller Log Version: T1", App.ReadShared(logname))
    End Sub
End Class
