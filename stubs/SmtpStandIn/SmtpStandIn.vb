''' <summary>
''' Stand-in for the maker's mail server that TP62 sends its error reports to. It speaks enough
''' SMTP for a client that turns on TLS (STARTTLS, required before AUTH) and logs in (AUTH LOGIN,
''' any user), and stores each message it takes as mail-N.eml in the given folder.
''' Start: SmtpStandIn.exe &lt;folder&gt; [port, default 587]; it listens on 127.0.0.1 only. Its
''' certificate for 127.0.0.1 and localhost is made with openssl as standin.crt (with its key in
''' standin.pfx) in that folder, unless it is there already; a client must trust standin.crt
''' (Mono: cert-sync --user standin.crt) and name the host localhost.
''' </summary>
Module SmtpStandIn

    Sub Main(ByVal args As String())
        Dim ordner As String = args(0)
        Directory.CreateDirectory(ordner)
        Dim zertifikat As X509Certificate2 = ZertifikatMachen(ordner)
        Dim lauscher As New TcpListener(IPAddress.Loopback, If(args.Length > 1, CInt(args(1)), 587))
        lauscher.Start()
        Console.WriteLine("SMTP stand-in on 127.0.0.1:" & CType(lauscher.LocalEndpoint, IPEndPoint).Port & ", mail into " & ordner)
        Dim nummer As Integer = 0
        Do
            Try
                Using client As TcpClient = lauscher.AcceptTcpClient(), strom As NetworkStream = client.GetStream()
                    Dim leser As New StreamReader(strom)
                    Dim schreiber As New StreamWriter(strom) With {.NewLine = vbCrLf, .AutoFlush = True}
                    Dim sicher As Boolean = False
                    schreiber.WriteLine("220 localhost SMTP stand-in")
                    Do
                        Dim zeile As String = leser.ReadLine()
                        If zeile Is Nothing Then Exit Do
                        Dim befehl As String = zeile.ToUpperInvariant
                        If befehl.StartsWith("EHLO") Then
                            schreiber.WriteLine("250-localhost")
                            If Not sicher Then schreiber.WriteLine("250-STARTTLS")
                            schreiber.WriteLine("250 AUTH LOGIN")
                        ElseIf befehl = "STARTTLS" Then
                            schreiber.WriteLine("220 Ready to start TLS")
                            Dim tls As New SslStream(strom)
                            tls.AuthenticateAsServer(zertifikat)
                            leser = New StreamReader(tls)
                            schreiber = New StreamWriter(tls) With {.NewLine = vbCrLf, .AutoFlush = True}
                            sicher = True
                        ElseIf befehl.StartsWith("AUTH") And Not sicher Then
                            schreiber.WriteLine("530 Must issue a STARTTLS command first")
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
            Catch ex As Exception
                ' A client that refuses the certificate ends the handshake; the next one is served.
                Console.WriteLine("Connection ended: " & ex.Message)
            End Try
        Loop
    End Sub

    Private Function ZertifikatMachen(ByVal ordner As String) As X509Certificate2
        Dim pfx As String = Path.Combine(ordner, "standin.pfx")
        Dim crt As String = Path.Combine(ordner, "standin.crt")
        Dim schlüssel As String = Path.Combine(ordner, "standin.key")
        If Not File.Exists(pfx) Then
            OpenSsl("req", "-x509", "-newkey", "rsa:2048", "-nodes", "-days", "3650", "-subj", "/CN=localhost", "-addext", "subjectAltName=IP:127.0.0.1,DNS:localhost", "-keyout", schlüssel, "-out", crt)
            ' Mono reads PKCS#12 only with the older key encryption.
            OpenSsl("pkcs12", "-export", "-passout", "pass:", "-keypbe", "PBE-SHA1-3DES", "-certpbe", "PBE-SHA1-3DES", "-macalg", "sha1", "-inkey", schlüssel, "-in", crt, "-out", pfx)
        End If
        Return New X509Certificate2(pfx, "")
    End Function

    Private Sub OpenSsl(ByVal ParamArray argumente As String())
        Dim start As New ProcessStartInfo("openssl", String.Join(" ", argumente.Select(Function(a) """" & a & """"))) With {.UseShellExecute = False, .RedirectStandardError = True}
        Using openssl As Process = Process.Start(start)
            openssl.StandardError.ReadToEnd()
            openssl.WaitForExit()
        End Using
    End Sub

End Module
