''' <summary>
''' Forwards each click on ButAnaClose as the closedW event, leaving any closing to subscribers.
''' </summary>
Friend Class DrvCycle

    Public Event closedW()
    Private Sub ButAnaClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAnaClose.Click
        RaiseEvent closedW()
    End Sub

End Class
