''' <summary>
''' Declares the class; it adds no fields, methods or handlers here.
''' </summary>
Public Class FEDisp

End Class
