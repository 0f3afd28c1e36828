Imports System.IO.Ports
Imports System.Math
Imports System.Threading
Imports System.Windows.Forms.Form
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Runtime.CompilerServices
Imports System.Management

Partial Public Class DynoMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of these forms is created once, when DynoMonitor is constructed, and WithEvents lets
    ''' DynoMonitor methods with Handles clauses receive that form's events.
    ''' </summary>
    Private WithEvents fgage As New Fgage
    Private WithEvents daqcal As New DaqCal
    Private WithEvents daqform As New DaqForm
    Private WithEvents DrvCycle As New DrvCycle
    Private WithEvents Ftune As New Ftune
    Private WithEvents FtuneCal As New FtuneCal
End Class
