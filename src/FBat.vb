''' <summary>
''' Passes each of four button clicks on as a public event and does nothing else, so the code that
''' subscribes to an FBat instance decides what every button does; the form keeps no state.
''' </summary>
Public Class FBat
    Public Event BatDiagCont()
    Public Event Batpause()
    Public Event Batskip()
    Public Event Batquit()

    Private Sub ButCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCont.Click
        ' When no handler is attached, RaiseEvent does nothing, so the click is silently dropped.
        RaiseEvent BatDiagCont()
    End Sub


    Private Sub ButPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPause.Click
        RaiseEvent Batpause()
    End Sub

    Private Sub ButSkip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSkip.Click
        RaiseEvent Batskip()
    End Sub

    Private Sub ButQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButQuit.Click
        RaiseEvent Batquit()
    End Sub
End Class
