' Turns clicks on the close and abort buttons into the form's closePW and daqabort events, so
' whichever code handles those events decides the response.
Partial Public Class DaqCal
    Inherits System.Windows.Forms.Form

    Private Sub ButAnaClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButAnaClose.Click
        RaiseEvent closePW()
    End Sub

    Private Sub DAQAlarmBox_CheckedChanged(sender As Object, e As EventArgs) Handles DAQAlarmBox.CheckedChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        RaiseEvent daqabort()
    End Sub
End Class
