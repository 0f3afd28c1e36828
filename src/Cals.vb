''' <summary>
''' Buttons only raise events; subscribers do all reading and saving.
''' </summary>
Public Class Cals

    'Closes Calibb form
    Public Event closeCW()
    'save the calibration & title to the setup file
    Public Event savecalbut()
    'Load the setup from a file
    Public Event Loadcalbut()
    'Automatical calculatates Friction offset & factor
    Public Event AFbut()
    'Gets the Controller Calibration Factors
    Public Event GetCCbut()

    Private Sub ButAnaClose_Click(sender As Object, e As EventArgs) Handles ButAnaClose.Click
        ' This does not close the window itself; the closeCW handler must read the values and hide
        ' it.
        RaiseEvent closeCW()
    End Sub

    Private Sub bsave_Click(sender As Object, e As EventArgs) Handles bsave.Click
        RaiseEvent savecalbut()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        RaiseEvent Loadcalbut()
    End Sub

    Private Sub ButAutoF_Click(sender As Object, e As EventArgs) Handles ButAutoF.Click
        RaiseEvent AFbut()
    End Sub

    Private Sub ButGetCC_Click(sender As Object, e As EventArgs) Handles ButGetCC.Click
        RaiseEvent GetCCbut()
    End Sub

    ''' <summary>
    ''' Hide keeps this instance alive for reuse, and no event is raised, so the owner never reads
    ''' these boxes.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'Close window WITHOUT changes
        Hide()
    End Sub
End Class
