''' <summary>
''' Passes two button clicks on as events, so whatever listens decides what closing or aborting
''' does.
''' </summary>
Public Class FtuneCal

    Event closeTunecal()
    Event aborttunecal()

    Private Sub ButClCfg_Click(sender As Object, e As EventArgs) Handles ButClCfg.Click
        RaiseEvent closeTunecal()
    End Sub

    Private Sub ButAbortCfg_Click(sender As Object, e As EventArgs) Handles ButAbortCfg.Click
        RaiseEvent aborttunecal()
    End Sub
End Class
