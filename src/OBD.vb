''' <summary>
''' Clicking Button1 raises the argument-free sendOBD event to any subscribed handlers.
''' </summary>
Public Class OBD


    Public Event sendOBD()

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        RaiseEvent sendOBD()
    End Sub

End Class
