' Windows Forms form whose Label3 click handler is empty, so clicking that label does nothing.
Partial Class DaqCal
    Inherits System.Windows.Forms.Form

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub
End Class
