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
    ''' Because these are WithEvents, assigning a new instance moves any Handles-clause handlers
    ''' from the old object to the new one, and setting a field to Nothing detaches them.
    ''' </summary>
    Private WithEvents fgage As Fgage
    Private WithEvents daqcal As DaqCal
    Private WithEvents daqform As DaqForm
    Private WithEvents DrvCycle As DrvCycle
    Private WithEvents Ftune As Ftune
    Private WithEvents FtuneCal As FtuneCal
End Class
