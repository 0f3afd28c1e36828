Partial Class DaqCal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This Handles clause compiles only while Label3 stays declared WithEvents.
    ''' </summary>
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub
End Class
