''' <summary>
''' RPM factor choice. Set and Quit only raise events; DynoMonitor reads the choice and hides the form.
''' </summary>
Public Class FRPMFact
    Public Event Setr()
    Public Event QuitR()

    Private Sub ButSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSet.Click
        RaiseEvent Setr()
    End Sub

    Private Sub ButQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButQuit.Click
        RaiseEvent QuitR()
    End Sub
End Class
