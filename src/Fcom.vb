''' <summary>
''' Form whose buttons do no work themselves: Save, B10, Send and BConOL each raise an event for the
''' owning code to handle, and closing the window only hides it.
''' </summary>
Public Class Fcom

    Public Event ComSet()
    Public Event Com10()
    Public Event ComSend()
    Public Event NewBR()
    Public Event InterCon()

    Private Sub Fcom_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Hide()
        ' Cancelling the close keeps this instance and its event subscriptions alive, so it can be
        ' shown again.
        e.Cancel = True
    End Sub

    Private Sub Bsave_Click(sender As System.Object, e As System.EventArgs) Handles Bsave.Click
        RaiseEvent ComSet()
    End Sub

    Private Sub Abort_Click(sender As System.Object, e As System.EventArgs) Handles Babort.Click
        ' Hides without raising any event, so subscribers get no notice.
        Me.Hide()
    End Sub

    Private Sub B10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B10.Click
        RaiseEvent Com10()
    End Sub

    Private Sub Bsend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bsend.Click
        RaiseEvent ComSend()
    End Sub

    Private Sub BConOL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BConOL.Click
        RaiseEvent InterCon()
    End Sub
End Class
