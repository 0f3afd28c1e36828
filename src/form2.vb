''' <summary>
''' Analog channel setup. Close only raises closeAW; DynoMonitor reads the boxes and hides the form.
''' </summary>
Public Class form2
    Public Event closeAW()

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        RaiseEvent closeAW()
    End Sub
End Class
