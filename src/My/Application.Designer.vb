Namespace My

    'The start: makes the DynoMonitor form the main form, as Visual Studio writes it.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Dim main = Global.DynoMonitor.DynoMonitor
            Me.MainForm = main
            SerialEvents.Watch(main, main.COMport, main.FSport, main.DAQport)
        End Sub
    End Class
End Namespace
