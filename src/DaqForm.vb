''' <summary>
''' DAQ readings. DynoMonitor fills the boxes; Close only raises closeQW, which turns DAQ off.
''' </summary>
Public Class DaqForm
    Public Event closeQW()

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        RaiseEvent closeQW()
    End Sub
End Class
