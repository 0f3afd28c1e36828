' Online dyno server stand-in: the program's TcpClient (IPAs:IPorts) talks to it in bare UTF-8
' messages with no delimiters. "/CONNECT|DM<code>" is answered "/SELECT|<dyno>|<dyno>...",
' "/SELECT|<dyno>" starts a stream of that dyno's 12-field Z records, bare controller commands
' steer the selected dyno, "/MESSAGE|<text>" is answered with a "/MESSAGE|" carrying the dyno's
' state, and "/DISCONNECT|DM" ends the session. Options: the dyno names (default Dyno1 Dyno2).
Public Class OnlineServer
    Implements IDevice
    Dim Dynos As New List(Of Dyno)

    Public Sub New(ByVal opts As String())
        For Each n As String In If(opts.Length > 0, opts, {"Dyno1", "Dyno2"})
            Dynos.Add(New Dyno(n, ""))
        Next
    End Sub

    Public Sub Serve(ByVal s As NetworkStream) Implements IDevice.Serve
        Dim sel As Dyno = Nothing
        Dim ended As Boolean = False
        Dim reader As New Thread(
            Sub()
                Dim buf(4095) As Byte
                Try
                    Do
                        Dim n As Integer = s.Read(buf, 0, buf.Length)
                        If n = 0 Then Exit Do
                        Dim text As String = Encoding.UTF8.GetString(buf, 0, n)
                        ' Controller commands come before any "/" message in the same read.
                        Dim p As Integer = text.IndexOf("/"c)
                        Dim cmds As String = If(p < 0, text, text.Substring(0, p))
                        If sel IsNot Nothing And cmds <> "" Then
                            SyncLock sel
                                For Each b As Byte In Encoding.UTF8.GetBytes(cmds) : sel.Feed(b, New List(Of Byte)) : Next
                                sel.Finish()
                            End SyncLock
                        End If
                        If p < 0 Then Continue Do
                        Dim msg As String = text.Substring(p)
                        Dim bar As Integer = msg.IndexOf("|"c)
                        Dim tag As String = If(bar < 0, msg, msg.Substring(0, bar))
                        Dim rest As String = If(bar < 0, "", msg.Substring(bar + 1))
                        Select Case tag
                            Case "/CONNECT"
                                Send(s, Offer(), True)
                            Case "/SELECT"
                                Dim d As Dyno = Dynos.FirstOrDefault(Function(x) x.Name = rest)
                                If d Is Nothing Then Send(s, Offer(), True) Else sel = d
                            Case "/MESSAGE"
                                If sel Is Nothing Then
                                    Send(s, "/MESSAGE|No dyno selected; you said: " & rest, True)
                                Else
                                    SyncLock sel
                                        Send(s, "/MESSAGE|" & sel.Status() & "; you said: " & rest, True)
                                    End SyncLock
                                End If
                            Case "/DISCONNECT"
                                Exit Do
                        End Select
                    Loop
                Catch ex As IOException
                End Try
                ended = True
            End Sub)
        reader.IsBackground = True
        reader.Start()
        Dim nextFrame As Date = Now
        Do Until ended
            Dim d As Dyno = sel
            If d IsNot Nothing Then
                Dim frame As String = Nothing
                SyncLock d
                    If d.Streaming And Now >= nextFrame Then
                        frame = d.Frame(False)
                        nextFrame = Now.AddMilliseconds(d.PeriodMs)
                    End If
                End SyncLock
                If frame IsNot Nothing Then Send(s, frame)
            End If
            Thread.Sleep(5)
        Loop
    End Sub

    Function Offer() As String
        Return "/SELECT|" & String.Join("|", Dynos.Select(Function(x) x.Name))
    End Function
End Class
