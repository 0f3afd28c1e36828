Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Management
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Net.Sockets

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, so the managed components
            ' are left alone and only the base form cleans up.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes each component the designer added to it, so
                ' non-visual components on the form are released here along with the form.
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form still releases its handle even if disposing
            ' the component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any Sub with a Handles clause on one of these controls receive its
    ''' events, and assigning another control to the field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents ButAnnotate As Button
    Friend WithEvents LVersion As System.Windows.Forms.Label
    Friend WithEvents Lgear As System.Windows.Forms.Label
    Friend WithEvents LRatio As System.Windows.Forms.Label
    Friend WithEvents ButSav As System.Windows.Forms.Button
    Friend WithEvents BuTune As System.Windows.Forms.Button
    Friend WithEvents Lint As System.Windows.Forms.Label
    Friend WithEvents ButTTLDn As Button
    Friend WithEvents ButTTLUp As Button
    Friend WithEvents ButOBD As Button
    Friend WithEvents BUTDnSP As Button
    Friend WithEvents BUTUpSp As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Clearbox As CheckBox
    Friend WithEvents ButPull As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents LS2 As System.Windows.Forms.Label
    Friend WithEvents LS1 As System.Windows.Forms.Label
    Friend WithEvents LLamb As System.Windows.Forms.Label
    Friend WithEvents Lnox As System.Windows.Forms.Label
    Friend WithEvents Lhc As System.Windows.Forms.Label
    Friend WithEvents Lco As System.Windows.Forms.Label
    Friend WithEvents Lco2 As System.Windows.Forms.Label
    Friend WithEvents Lo2 As System.Windows.Forms.Label
    Friend WithEvents DaqCalBut As System.Windows.Forms.Button
    Friend WithEvents DaqBox As System.Windows.Forms.TextBox
    Friend WithEvents ButDaq As System.Windows.Forms.Button
    Friend WithEvents AAlarmArm As System.Windows.Forms.CheckBox
    Friend WithEvents AnaBut As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' The chart type comes from the System.Windows.Forms.DataVisualization assembly, so the
    ''' project must reference it for this field to compile.
    ''' </summary>
    Friend WithEvents Chart3 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Lana4 As System.Windows.Forms.Label
    Friend WithEvents Lana3 As System.Windows.Forms.Label
    Friend WithEvents Lana2 As System.Windows.Forms.Label
    Friend WithEvents Lana1 As System.Windows.Forms.Label
    Friend WithEvents TBana4 As System.Windows.Forms.TextBox
    Friend WithEvents TBana3 As System.Windows.Forms.TextBox
    Friend WithEvents TBana2 As System.Windows.Forms.TextBox
    Friend WithEvents TBana1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' A class-level Dim declares a Private field, the same access as the fields marked Private
    ''' below. Numeric fields start at zero, Booleans at False and Strings at Nothing until
    ''' assigned.
    ''' </summary>
    Dim RXtxt As String
    Dim x As Integer
    Dim dogcount As Integer
    Dim tsw As TimeSpan
    Dim ann As String
    Private pal As Boolean
    ''' <summary>
    ''' In a VB declaration list one trailing As applies to every name before it, so all seven of
    ''' these are Integer fields.
    ''' </summary>
    Private panach, pam, psc, plm, pgrafanach, prun, pc As Integer
    ''' <summary>
    ''' All nine names here are Double, so they carry about 15 significant digits, unlike the Single
    ''' fields further down.
    ''' </summary>
    Private prpmfact, prpmfactdisp, prpm1, prpm2, prl1, pmxt, pmxr, punit, punitt As Double
    Private p1ins As String
    Private pload, pload1, pload2, PloadSlope, ploadstep, ploadtemp, pospeed, pt1, pt2 As Double
    Private precentrpm, precenttrq, paf, prf As Double
    Private PullTargAcell As Double
    ''' <summary>
    ''' These two Strings are Public instance fields, so other code holding a reference to this form
    ''' can read or replace them.
    ''' </summary>
    Public pups, puts As String
    Private oldcb As Boolean
    Private Peng2 As Boolean
    Private ploadestcc As Boolean
    Private ploadesthp As Boolean
    Private pfile As String
    Dim Rxfs As String
    Dim RxDAQ As String
    Dim SaveFile As String
    Dim CalFile As String
    Dim paths As String
    Dim s As String
    Dim dummy As String
    Dim drivecyc As String
    Dim driveInd As Integer
    Dim ver As String
    Dim mass As Double
    Dim diam As Double
    ''' <summary>
    ''' Integer division with / in VB yields a Double while \ truncates, so 3 / 4 gives 0.75 but 3 \
    ''' 4 gives 0 when this pulse count is a divisor.
    ''' </summary>
    Dim ppr As Integer
    Dim rpm1fact As Double
    Dim rpmpv As Double
    Dim rpm2raw As Double
    Dim rpm2off As Double
    Dim rpm2fact As Double
    Dim rpm2av As Double
    Dim rpm2L As String
    Dim mpspv As Double
    Dim torqoff As Double
    Dim torqfact As Double
    Dim frictoff As Double
    Dim frictofft As Double
    Dim frictfact As Double
    Dim frictfactt As Double
    Dim FrictQuad As Double
    ''' <summary>
    ''' A Double converted into these Integer fields rounds half to even, so 2.5 becomes 2 and 3.5
    ''' becomes 4 rather than truncating.
    ''' </summary>
    Dim FAC As Integer
    Dim FACi As Integer
    Dim FACiFmin As Integer
    Dim FACi90 As Integer
    Dim FACi10 As Integer
    Dim Fmin As Double
    Dim rpmin As Double
    Dim rpm90 As Double
    Dim rpm10 As Double
    Dim fer90 As Double
    Dim fer10 As Double
    Dim CCz As Integer
    Dim EV As Double
    Dim EI As Double
    Dim EP As Double
    Dim EE As Double
    Dim EF As Double
    Dim Elect As Boolean
    Dim comBR As Integer
    Dim FACon As Boolean
    Dim lastcal As String
    Dim dynotype As String
    Dim rollerdiam As Double
    Dim inert As Double
    Dim inerteng As Double
    Dim IETemp As Double
    Dim dynoMaxTrq As Double
    Dim emispt As Integer
    Dim eco As Double
    Dim eco2 As Double
    Dim ehc As Double
    Dim eo2 As Double
    Dim enox As Double
    Dim eafr As Double
    Dim elam As Double
    Dim esmok1 As Double
    Dim esmok2 As Double
    Dim esmok3 As Double
    Dim esmok4 As Double
    Dim efirst As Boolean
    Dim emistring As String
    Dim ebytes As Integer
    Dim etime As Double
    Dim stime As Double
    Dim emistr As String
    Dim fscompt As Integer
    Dim EmisCompt As Integer
    Dim atemp As Double
    Dim i As Integer
    Dim rt As Integer
    Dim sendSP As Boolean
    Dim sendttl As Boolean
    ''' <summary>
    ''' Being Shared, this single String is common to every DynoMonitor instance and can be reached
    ''' through the class name without a form object.
    ''' </summary>
    Public Shared sendcmdO As String
    Dim batchname As String
    Dim pind As Integer
    Dim batrun As Boolean
    Dim barf As Boolean
    Dim Tnext As Double
    Dim cmdval As Single
    Dim dwell As Integer
    Dim itmp As Integer
    Dim batsrvo As Boolean
    ''' <summary>
    ''' A Char holds exactly one UTF-16 code unit, so each of these Char fields stores a single
    ''' character, never a whole string.
    ''' </summary>
    Dim batsvc As Char
    Dim batsvv As Double
    Dim batsvr As Single
    ''' <summary>
    ''' Single keeps about 7 significant digits and represents whole numbers exactly only up to
    ''' 16,777,216, so these accumulating times lose fine resolution as they grow large.
    ''' </summary>
    Dim btime As Single
    Dim btimetot As Single
    Dim Bstart As Single
    Dim batrpmch As Char
    Dim hrs As Integer
    Dim min As Integer
    Dim batRPMn1 As Integer
    Dim batRPMn2 As Integer
    Dim batRPMx1 As Integer
    Dim batRPMx2 As Integer
    Dim batRPML1 As Boolean
    Dim batRPML2 As Boolean
    Dim batRPMH1 As Boolean
    Dim batRPMH2 As Boolean
    Dim scmd As String
    Dim bPause As Boolean
    Dim Bskip As Boolean
    Dim batsav As Double
    Dim badiag As Boolean
    Dim bawait As Boolean
    Dim tnexts As Double
    Dim FSon As Boolean
    Dim temp As Integer
    Dim find As Integer
    Dim fc As Single
    Dim fcav As Single
    Dim bsfc As Single
    Dim km As Single
    Dim tss As Single
    Dim DCn As Integer
    Dim drvfile As String
    Dim dt As Single
    Dim tcmax As Single
    Dim dv As Single
    Dim saetemp As Double
    Dim saepress As Double
    Dim saerh As Double
    Dim saecf As Double
    Dim saeauto As Boolean
    Dim saech As Integer
    Dim saechr As String
    Dim SAEs As String
    Dim SchT As String
    Dim SchP As String
    Dim SchR As String
    Dim saveint As Integer
    Dim savecnt As Integer
    Dim daqon As Boolean
    Dim daqalarm As Boolean
    Dim daqcompt As Integer
    Dim daqhead As String
    Dim daqfirst As Boolean
    Private tagline As String
    Dim tempstr As String
    Dim tempstr2 As String
    Dim emiss As Boolean
    Dim DCVmax As Double
    Dim jfile As String
    Dim force As Boolean
    Dim fx As Double
    Dim ft As Single
    Dim fs As Single
    Dim fte As Single
    Dim ftd As Single
    Dim fa As Single
    Dim simload As Single
    Dim ftemps As String
    Dim ftemps2 As String
    Dim ftemps3 As String
    Dim ftemps4 As String
    Dim ftemps5 As String
    Dim ftemps6 As String
    Dim simode As String
    Dim ftime As Single
    Dim ftempi As Single
    Dim ftmpdyno As Single
    Dim ftmpeng As Single
    Dim fafr As Single
    Dim fmdotair As Single
    Dim fme As Single
    Dim fce As Single
    Dim ffuel As Single
    Dim ffuelwt As Single
    Dim FTT As Single
    Dim FuelWt As Double
    ''' <summary>
    ''' These speed fields are Double while the torque fields below are Single. Arithmetic mixing
    ''' the two widens the Single to Double before the operation.
    ''' </summary>
    Dim speedraw, speedrawo, speedrawd, speedrawod As Double
    Dim lowrpm1, Speed1o, speed1od, speed1av, speed1avD, speedaf, speed1d As Double
    ''' <summary>
    ''' The trailing As Single covers all nine names in this list.
    ''' </summary>
    Dim torqued, TorqueRaw, TorqueRawd, torqueo, torqueod, torqueAF, acell, torqueav, torqueavd As Single
    Dim mode As String
    Dim setpt As Double
    Dim throttleo As Single
    Dim power As Double
    Dim powmaxu As Boolean
    Dim alarm As Integer
    Dim altxt As String
    Dim time, timeo As Double
    Dim tctr As Integer
    ''' <summary>
    ''' Here the first As splits the list: timeav and tstart are Double, while tgrafX, tgxo, tgrafY
    ''' and tgyo are Single.
    ''' </summary>
    Dim timeav, tstart As Double, tgrafX, tgxo, tgrafY, tgyo As Single
    Dim daqcalfile As String
    Dim dppr1 As Integer
    Dim dtorqoff1 As Double
    Dim dtorqfact1 As Double
    Dim dfrictoff1 As Double
    Dim dfrictfact1 As Double
    Dim dinert1 As Double
    Dim dppr2 As Integer
    Dim dtorqoff2 As Double
    Dim dtorqfact2 As Double
    Dim dfrictoff2 As Double
    Dim dfrictfact2 As Double
    Dim dinert2 As Double
    ''' <summary>
    ''' Both dgrafX and dgrafxtime are Double because the single As Double covers the whole list.
    ''' </summary>
    Dim dgrafX, dgrafxtime As Double
    Dim danach As Integer
    Dim ddiam1 As Double
    Dim ddiam2 As Double
    Dim dtemp1 As Integer
    Dim dtemp2 As Integer
    Dim dtemp3 As Integer
    Dim dtemp4 As Integer
    ''' <summary>
    ''' dtemp5 is the only Double in the dtemp group; the other eight are Integer, so a fractional
    ''' value only survives in this one.
    ''' </summary>
    Dim dtemp5 As Double
    Dim dtemp6 As Integer
    Dim dtemp7 As Integer
    Dim dtemp8 As Integer
    Dim dtemp9 As Integer
    Dim dbaud As Integer
    Dim dhead As String
    Dim dfile3d As String
    Dim dcbdyno As Boolean
    Dim dtbtitle As String
    Dim dskip1 As Integer
    Dim dskip2 As Integer
    Dim dver As String
    Dim dcompt As Integer
    Dim dsaveint As Integer
    Dim dsavefile As String
    Dim datafile As String
    Dim savedat As Boolean
    Dim HAspeed1 As Double
    Dim HASpeed2 As Double
    Dim HATorqueRaw As Double
    Dim HATorque As Double
    Dim HApower As Double
    Dim HAdynoload As Double
    Dim HAthrottle As Double
    Dim HAA1 As Double
    Dim HAA2 As Double
    Dim HAA3 As Double
    Dim HAA4 As Double
    Dim HABSFC As Double
    Dim ddeltat As Double
    Dim DAQada As Boolean
    Dim DAQopen As Boolean
    Dim defaultsupressload As Boolean
    Dim serenab As Boolean
    Dim fSource As String
    Dim daqdispfirst As Boolean
    Dim SrvTTL As Single
    Dim properr As Single
    ''' <summary>
    ''' As a Single gain, any product with a Double value is widened to Double first, and storing
    ''' the result back into a Single field narrows it again.
    ''' </summary>
    Dim Kp As Single
    Dim BatText As String

    Dim disptime As Boolean
    Dim gindex As Integer
    Dim OBDSends As String
    Dim OBDRecs As String
    Dim OBDTime As Single
    Dim OBDLast As Single

    Dim IPcal As Boolean

    Dim IPTrx As Boolean

    ''' <summary>
    ''' The online-related Booleans start False, so their state stays off until code sets them.
    ''' </summary>
    Dim online As Boolean
    Dim OLTset As Boolean
    Dim T1 As Boolean
    Dim OLtime As Single
    Dim ODT As Single
    ''' <summary>
    ''' TcpClient comes from the System.Net.Sockets import. The field starts as Nothing, so a client
    ''' must be assigned before any member is called on it.
    ''' </summary>
    Dim client As TcpClient
    Dim IPAs As String
    Dim IPorts As String
    Dim OLCode As String
    ''' <summary>
    ''' This Integer starts at zero, like every numeric field in the class, until it is assigned.
    ''' </summary>
    Dim EAType As Integer
End Class
