''' <summary>
''' The pull test window. DynoMonitor fills the charts and labels and reads the settings; the
''' buttons only raise events, and Close (Ex) is the way out.
''' </summary>
Public Class FPull
    Public Event fact()
    Public Event clr()
    Public Event goauto()
    Public Event psave()
    Public Event Pcomp()
    Public Event pprint()
    Public Event Ex()

    Private Sub ButRPMFact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRPMFact.Click
        RaiseEvent fact()
    End Sub

    Private Sub ButClr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClr.Click
        RaiseEvent clr()
    End Sub

    Private Sub ButAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAuto.Click
        RaiseEvent goauto()
    End Sub

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        RaiseEvent psave()
    End Sub

    Private Sub ButComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButComp.Click
        RaiseEvent Pcomp()
    End Sub

    Private Sub ButPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrint.Click
        RaiseEvent pprint()
    End Sub

    Private Sub ButEx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButEx.Click
        RaiseEvent Ex()
    End Sub
End Class
