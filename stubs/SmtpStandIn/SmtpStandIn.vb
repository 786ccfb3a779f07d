''' <summary>
''' Stand-in for the maker's mail server that TP62 sends its error reports to. It speaks enough
''' SMTP for a client that logs in (AUTH LOGIN, any user) and stores each message it takes as
''' mail-N.eml in the given folder.
''' Start: SmtpStandIn.exe &lt;folder&gt; [port, default 587]; it listens on 127.0.0.1 only.
''' </summary>
Module SmtpStandIn

    Sub Main(ByVal args As String())
        Dim ordner As String = args(0)
        Directory.CreateDirectory(ordner)
        Dim lauscher As New TcpListener(IPAddress.Loopback, If(args.Length > 1, CInt(args(1)), 587))
        lauscher.Start()
        Console.WriteLine("SMTP stand-in on 127.0.0.1:" & CType(lauscher.LocalEndpoint, IPEndPoint).Port & ", mail into " & ordner)
        Dim nummer As Integer = 0
        Do
            Using client As TcpClient = lauscher.AcceptTcpClient(), strom As NetworkStream = client.GetStream()
                Dim leser As New StreamReader(strom)
                Dim schreiber As New StreamWriter(strom) With {.NewLine = vbCrLf, .AutoFlush = True}
                schreiber.WriteLine("220 localhost SMTP stand-in")
                Do
                    Dim zeile As String = leser.ReadLine()
                    If zeile Is Nothing Then Exit Do
                    Dim befehl As String = zeile.ToUpperInvariant
                    If befehl.StartsWith("EHLO") Then
                        schreiber.WriteLine("250-localhost")
                        schreiber.WriteLine("250 AUTH LOGIN")
                    ElseIf befehl.StartsWith("AUTH LOGIN") Then
                        schreiber.WriteLine("334 VXNlcm5hbWU6")
                        leser.ReadLine()
                        schreiber.WriteLine("334 UGFzc3dvcmQ6")
                        leser.ReadLine()
                        schreiber.WriteLine("235 Authenticated")
                    ElseIf befehl = "DATA" Then
                        schreiber.WriteLine("354 End with <CRLF>.<CRLF>")
                        Dim nachricht As New Text.StringBuilder
                        zeile = leser.ReadLine()
                        Do Until zeile Is Nothing OrElse zeile = "."
                            nachricht.AppendLine(If(zeile.StartsWith(".."), zeile.Substring(1), zeile))
                            zeile = leser.ReadLine()
                        Loop
                        nummer += 1
                        File.WriteAllText(Path.Combine(ordner, "mail-" & nummer & ".eml"), nachricht.ToString)
                        schreiber.WriteLine("250 Stored")
                    ElseIf befehl = "QUIT" Then
                        schreiber.WriteLine("221 Bye")
                        Exit Do
                    Else
                        schreiber.WriteLine("250 OK")
                    End If
                Loop
            End Using
        Loop
    End Sub

End Module
