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
            Me.MainForm = Global.DynoMonitor.DynoMonitor
            SerialEvents.Watch(Global.DynoMonitor.DynoMonitor.COMport, Global.DynoMonitor.DynoMonitor.FSport, Global.DynoMonitor.DynoMonitor.DAQport)
        End Sub
    End Class
End Namespace
