Partial Class DaqCal
    Inherits System.Windows.Forms.Form

End Class
