''' <summary>
''' Relays two button clicks as argument-free events: Button1 raises gageAbort and Button2 raises
''' GageSet, and listeners decide what each does.
''' </summary>
Public Class Fgage
    Event gageAbort()
    Event GageSet()

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        RaiseEvent gageAbort()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        RaiseEvent GageSet()
    End Sub
End Class
