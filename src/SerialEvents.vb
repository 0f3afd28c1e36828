''' <summary>
''' Mono's SerialPort never raises DataReceived (and throws on ReceivedBytesThreshold). Under Mono,
''' Watch raises it for each port, as the .NET Framework does, on a thread of the port's own
''' whenever the open port holds bytes. Under the .NET Framework it does nothing.
''' It waits until owner's handle is made: before that Mono's Invoke runs the handler's work on the
''' calling thread, beside the UI thread that is still building the form (the .NET Framework's
''' Invoke refuses then).
''' </summary>
Public Class SerialEvents
    Public Shared Sub Watch(ByVal owner As Windows.Forms.Control, ByVal ParamArray ports() As IO.Ports.SerialPort)
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        Dim raise = GetType(IO.Ports.SerialPort).GetMethod("OnDataReceived", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic,
                                                           Nothing, {GetType(IO.Ports.SerialDataReceivedEventArgs)}, Nothing)
        For Each p In ports
            Dim t As New Threading.Thread(Sub()
                                              Do
                                                  Try
                                                      If owner.InvokeRequired AndAlso p.IsOpen AndAlso p.BytesToRead > 0 Then raise.Invoke(p, {Nothing})
                                                  Catch ex As Exception
                                                  End Try
                                                  Threading.Thread.Sleep(10)
                                              Loop
                                          End Sub)
            t.IsBackground = True
            t.Start()
        Next
    End Sub
End Class
