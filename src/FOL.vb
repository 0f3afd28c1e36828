''' <summary>
''' Forwards each Button1 click to listeners as a parameterless SendTxt event.
''' </summary>
Public Class FOL

    Public Event SendTxt()

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RaiseEvent SendTxt()
    End Sub

End Class
