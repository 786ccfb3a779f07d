Imports System.Security.Cryptography.X509Certificates
Imports TP62.My.MyProject

''' <summary>
''' Tests of the error window: how an unhandled error is shown and logged, and how the report is
''' mailed.
''' </summary>
Public Class FehlerTests

    ''' <summary>
    ''' Hands an exception to My.Application's handler, as the run-time does for an unhandled one.
    ''' </summary>
    Private Shared Sub Melden(ByVal fehler As Exception)
        ' The handler is private, so it is found by name through reflection and called as the
        ' run-time would call it, with the application as sender.
        Dim behandeln = GetType(TP62.My.MyApplication).GetMethod("MyApplication_UnhandledException", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        behandeln.Invoke(TP62.My.MyProject.Application, {TP62.My.MyProject.Application, New Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs(True, fehler)})
    End Sub

    <Fact>
    Public Sub FehlerÖffnetMeldungUndWirdProtokolliert()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                Dim fehler As Exception
                ' "kaputt" where T1's number belongs makes the read throw.
                Using New LoggerLeitung("14.12.2026 08:15" & vbTab & "kaputt" & vbTab & "1" & vbTab & "2" & vbTab & "3" & vbTab & "4" & vbTab & "5" & vbTab & "6" & vbTab & "K001")
                    Using New Dialoge(DialogResult.No)
                        ' The exception leaves the click and is kept so it can be handed to the
                        ' handler.
                        fehler = Assert.ThrowsAny(Of Exception)(Sub() Forms.frmHintergrund.mnuRead.PerformClick())
                    End Using
                End Using

                Melden(fehler)
                Assert.True(Forms.frmFehlerMeldg.Visible)
                ' The window's text must end with the message and the method the error came from.
                Dim meldung As String = fehler.Message & vbCrLf & "Ursache: TP62.Globale.globDatenLesen ()"
                Assert.EndsWith(meldung, Forms.frmFehlerMeldg.txtFehlerMeldg.Text)
                ' logFile is kept with backslashes; they are turned into slashes to find the file
                ' on Linux.
                Dim protokoll As String() = IO.File.ReadAllLines(TP62.Globale.logFile.Replace("\", "/"))
                ' The log's last line holds the same text, with each line break turned into " - ".
                Assert.Equal("Fehler: " & meldung.Replace(vbCrLf, " - "), protokoll.Last)

                ' A second error while the window is open is added to its text.
                Melden(Assert.ThrowsAny(Of Exception)(Sub() Throw New InvalidOperationException("Zweiter Fehler")))
                ' The first error's text stays in the window.
                Assert.Contains(meldung, Forms.frmFehlerMeldg.txtFehlerMeldg.Text)
                ' The second error's cause is a method of the test assembly, whose names start
                ' with TP62.Tests.
                Assert.Contains("Zweiter Fehler" & vbCrLf & "Ursache: TP62.Tests", Forms.frmFehlerMeldg.txtFehlerMeldg.Text)

                Forms.frmFehlerMeldg.btnSchließen.PerformClick()
                Assert.False(Forms.frmFehlerMeldg.Visible)
                ' Closing clears the flag, so a later error opens the window afresh.
                Assert.False(TP62.Globale.errMeldungOffen)
            End Sub)
    End Sub

    <Fact>
    Public Sub EmailSendetDenBerichtOderMeldetDasProblem()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                TP62.My.MySettings.Default.SmtpServer = "127.0.0.1"
                TP62.My.MySettings.Default.Kunde = "Molkerei Nord"
                TP62.Globale.fehlerMeldung = "Testfehler im Bericht"
                ' A new folder for each run, so mail-1.eml can only be this run's message.
                Dim ordner As String = IO.Path.Combine(IO.Path.GetTempPath, "tp62-post-" & Guid.NewGuid.ToString)
                Dim start As New ProcessStartInfo("mono", "SmtpStandIn.exe " & ordner) With {.UseShellExecute = False, .RedirectStandardOutput = True}
                Using server As Process = Process.Start(start)
                    server.StandardOutput.ReadLine()
                    ' The report goes over TLS (the stand-in refuses a login without it) to a server
                    ' whose certificate is trusted.
                    Dim zertifikat As String = New X509Certificate2(IO.Path.Combine(ordner, "standin.crt")).GetCertHashString
                    Net.ServicePointManager.ServerCertificateValidationCallback = Function(s, z, k, f) z.GetCertHashString = zertifikat
                    ' The address is typed into the prompt for the sender's address; later
                    ' dialogs, such as the result message, get OK.
                    Dim senden As New Dialoge("labor@molkerei.example")
                    Forms.frmFehlerMeldg.Show()
                    Forms.frmFehlerMeldg.btnEmail.PerformClick()
                    senden.Dispose()
                    ' The server is stopped and the callback removed before any assertion, so a
                    ' failing assert leaves neither behind.
                    server.Kill()
                    Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
                    Assert.Equal("Abesenderadresse", senden.Titel.First)
                    Assert.Contains("Fehlermeldung gesendet!", senden.Texte.Last)
                End Using
                Dim post As String = IO.File.ReadAllText(IO.Path.Combine(ordner, "mail-1.eml"))
                Assert.Contains("Subject: Fehlermeldung TP62 - Kunde: Molkerei Nord", post)
                Assert.Contains("Testfehler im Bericht", post)
                ' A successful send closes the window.
                Assert.False(Forms.frmFehlerMeldg.Visible)

                ' No server any more: the send fails and says so.
                Dim ohne As New Dialoge("labor@molkerei.example")
                Forms.frmFehlerMeldg.Show()
                Forms.frmFehlerMeldg.btnEmail.PerformClick()
                ohne.Dispose()
                Assert.Contains("Probleme beim Senden der Fehlermeldung!", ohne.Texte.Last)

                ' Cancelling the prompt for the sender's address sends nothing.
                Dim abbrechen As New Dialoge(DialogResult.Cancel)
                Forms.frmFehlerMeldg.Show()
                Forms.frmFehlerMeldg.btnEmail.PerformClick()
                abbrechen.Dispose()
                ' Only the prompt was seen, so neither a success nor a failure message followed.
                Assert.Equal({"Abesenderadresse"}, abbrechen.Titel)
            End Sub)
    End Sub

End Class
