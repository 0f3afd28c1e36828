''' <summary>
''' Keeps a form's controls in proportion: FindAllControls records each control's bounds and font
''' size against the form's client size, ResizeAllControls scales them to the form's new client size.
''' </summary>
Public Class Resizer
    Dim original As Size
    Dim recorded As New Dictionary(Of Control, Tuple(Of Rectangle, Single))

    Public Sub FindAllControls(ByVal parent As Control)
        If TypeOf parent Is Form Then original = parent.ClientSize
        For Each c As Control In parent.Controls
            recorded(c) = Tuple.Create(c.Bounds, c.Font.Size)
            FindAllControls(c)
        Next
    End Sub

    Public Sub ResizeAllControls(ByVal frm As Form)
        ' Nothing is recorded before Load, and a minimized form has no client area.
        If original.Width = 0 Or original.Height = 0 Or frm.ClientSize.Width = 0 Or frm.ClientSize.Height = 0 Then Exit Sub
        Dim xr As Single = frm.ClientSize.Width / original.Width
        Dim yr As Single = frm.ClientSize.Height / original.Height
        For Each kv In recorded
            Dim r As Rectangle = kv.Value.Item1
            kv.Key.SetBounds(r.X * xr, r.Y * yr, r.Width * xr, r.Height * yr)
            Dim fs As Single = kv.Value.Item2 * Math.Min(xr, yr)
            If fs > 0 And fs <> kv.Key.Font.Size Then kv.Key.Font = New Font(kv.Key.Font.FontFamily, fs, kv.Key.Font.Style)
        Next
    End Sub
End Class
