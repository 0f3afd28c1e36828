''' <summary>
''' Controller calibration. The buttons only raise events; DynoMonitor talks to the controller and
''' hides the form.
''' </summary>
Public Class FcCals
    ''' <summary>
    ''' The events carry no arguments, so DynoMonitor's handlers read and write this form's boxes
    ''' directly; SetTorqCal, for example, reads TBTargNm and TextBox23 and writes the new factor
    ''' back into TextBox23.
    ''' </summary>
    Public Event SetCCbut()
    Public Event CTare()
    Public Event Burn()
    Public Event CCExit()
    Public Event Cload()
    Public Event SetCal()

    Private Sub ButWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButWrite.Click
        RaiseEvent SetCCbut()
    End Sub

    Private Sub ButTare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButTare.Click
        RaiseEvent CTare()
    End Sub

    ''' <summary>
    ''' DynoMonitor's burncc answers Burn by writing the single byte 71 to COMport and beeping;
    ''' nothing on this form is read.
    ''' </summary>
    Private Sub ButBurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBurn.Click
        RaiseEvent Burn()
    End Sub

    Private Sub ButExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExit.Click
        RaiseEvent CCExit()
    End Sub

    Private Sub ButLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButLoad.Click
        RaiseEvent Cload()
    End Sub

    ''' <summary>
    ''' SetTorqCal changes nothing while TorqueRaw is zero, and it caps the factor at 9999.
    ''' </summary>
    Private Sub ButSetCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSetCal.Click
        RaiseEvent SetCal()
    End Sub
End Class
