Imports System.Threading
Imports TP62.My.MyProject
Imports TP62.My.Resources

''' <summary>
''' Tests for saving, opening and printing a table, and for the save offer on exit; each body runs
''' through UI.Ausführen on the shared form thread, so settings and forms carry over from test to
''' test.
''' </summary>
Public Class DateiTests
    Private Shared Function Datensätze(ByVal anzahl As Integer) As String()
        Return Enumerable.Range(1, anzahl).Select(Function(i) "14.12.2026 08:15" & vbTab & "21.5" & vbTab & "35.0" & vbTab & "48.5" & vbTab & "56.0" & vbTab & "61.5" & vbTab & "65.0" & vbTab & "57" & vbTab & "K" & i.ToString("000")).ToArray
    End Function

    ''' <summary>
    ''' Reads the way the Read menu does; with the limit at 55 the shown hygiene mark is the
    ''' record's own value, and No answers the question whether to save a table already shown.
    ''' </summary>
    Private Shared Sub Lesen(ByVal ParamArray datensätze As String())
        TP62.My.MySettings.Default.HygTemperatur = 55
        Using New LoggerLeitung(datensätze)
            Using New Dialoge(DialogResult.No)
                Forms.frmHintergrund.mnuRead.PerformClick()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Text of a control in the overview's panel; a missing control throws here, so only rows known
    ''' to exist are read through it.
    ''' </summary>
    Private Shared Function Feld(ByVal name As String) As String
        Return Forms.frmÜbersicht.pnlGesamt.Controls(name).Text
    End Function

    <Fact>
    Public Sub SpeichernUndÖffnenGebenDieZeilenZurück()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                ' A new folder for each run means no earlier file exists, so the first save meets
                ' no overwrite question.
                Dim ordner As String = IO.Path.Combine(IO.Path.GetTempPath, "tp62-" & Guid.NewGuid.ToString)
                TP62.My.MySettings.Default.SpeicherPfad = ordner
                Lesen(Datensätze(2))

                ' With no answers queued, the success message gets OK and its caption is recorded.
                Dim speichern As New Dialoge()
                Forms.frmHintergrund.tsmnuSpeichern.PerformClick()
                speichern.Dispose()
                ' The file name carries the day as yyMMdd, so this path only matches when the save
                ' and the check run on the same day.
                Dim datei As String = IO.Path.Combine(ordner, "TP62_" & Format(Now, "yyMMdd") & ".xls")
                Assert.Equal({globDatenSpeichern_ErfolgreichCaption}, speichern.Titel)
                Dim zeilen As String() = IO.File.ReadAllLines(datei)
                ' One header line plus the two records.
                Assert.Equal(3, zeilen.Length)
                Assert.StartsWith(ExcelSpaltenKopf_Datum & vbTab & ExcelSpaltenKopf_Uhrzeit, zeilen(0))

                ' Saving again asks before it overwrites; No keeps the file.
                IO.File.WriteAllText(datei, zeilen(0) & vbCrLf & zeilen(2) & vbCrLf)
                ' The file now has two lines (the header and the second row), so a save that
                ' overwrote it would bring back three; No answers the overwrite question.
                Dim nochmal As New Dialoge(DialogResult.No)
                Forms.frmHintergrund.mnuSpeichern.PerformClick()
                nochmal.Dispose()
                Assert.Equal({globDatenSpeichern_DateiVorhandenCaption}, nochmal.Titel)
                Assert.Equal(2, IO.File.ReadAllLines(datei).Length)

                ' Restores all three lines; then No declines saving the shown table, and the path
                ' is typed into the open dialog.
                IO.File.WriteAllLines(datei, zeilen)
                Using New Dialoge(DialogResult.No, datei)
                    Forms.frmHintergrund.mnuÖffnen.PerformClick()
                End Using
                Assert.Equal("K001", Feld("txtName0"))
                Assert.Equal("14.12.2026", Feld("txtDatum0"))
                Assert.Equal("08:15", Feld("txtZeit0"))
                ' Opened from the file, 21.5 is shown as a whole degree, while a fresh read shows
                ' the decimal.
                Assert.Equal("22°C", Feld("txtT10"))
                Assert.Equal("65°C", Feld("txtT60"))
                ' The mark's text ends with a space.
                Assert.Equal("57 cm ", Feld("txtHygMarke0"))
                Assert.Equal("K002", Feld("txtName1"))
                ' Only two records were saved, so no third row is built.
                Assert.Null(Forms.frmÜbersicht.pnlGesamt.Controls("txtName2"))

                ' A write that fails (a full disk, through a link to /dev/full) is not passed over.
                IO.File.Delete(datei)
                ' The link makes the file exist, so the overwrite question appears; Yes lets the
                ' write go to /dev/full, which fails for lack of space, and the IOException must
                ' reach the click.
                Process.Start("ln", "-s /dev/full " & datei).WaitForExit()
                Dim voll As New Dialoge(DialogResult.Yes)
                Assert.ThrowsAny(Of IO.IOException)(Sub() Forms.frmHintergrund.tsmnuSpeichern.PerformClick())
                voll.Dispose()
                ' Only the overwrite question was seen, so no success message followed the failed
                ' write.
                Assert.Equal({globDatenSpeichern_DateiVorhandenCaption}, voll.Titel)
            End Sub)
    End Sub

    <Fact>
    Public Sub EnglischGespeicherteWerteKommenGleichZurück()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                Dim ordner As String = IO.Path.Combine(IO.Path.GetTempPath, "tp62-" & Guid.NewGuid.ToString)
                TP62.My.MySettings.Default.SpeicherPfad = ordner
                ' The desktop stays German (see UI); the program's language is English.
                TP62.My.MySettings.Default.Sprache = "en"
                Try
                    ' Drops a table left by an earlier test, answering its save question with No,
                    ' so the read starts from an empty overview.
                    NeueÜbersicht()
                    Lesen("14.12.2026 08:15" & vbTab & "40.0" & vbTab & "50.0" & vbTab & "60.0" & vbTab & "62.0" & vbTab & "64.0" & vbTab & "66.0" & vbTab & "0" & vbTab & "K001")
                    ' Under English the value keeps a decimal point, although the thread culture
                    ' stays German.
                    Assert.Equal("40.0°C", Feld("txtT10"))
                    Assert.Equal("en-GB", Thread.CurrentThread.CurrentUICulture.Name)

                    Using New Dialoge()
                        Forms.frmHintergrund.tsmnuSpeichern.PerformClick()
                    End Using
                    Dim datei As String = IO.Path.Combine(ordner, "TP62_" & Format(Now, "yyMMdd") & ".xls")
                    ' The six temperatures follow the first three columns and are written with a
                    ' point, as they were read.
                    Assert.Equal({"40.0", "50.0", "60.0", "62.0", "64.0", "66.0"}, IO.File.ReadAllLines(datei)(1).Split(vbTab).Skip(3).Take(6))

                    Using New Dialoge(DialogResult.No, datei)
                        Forms.frmHintergrund.mnuÖffnen.PerformClick()
                    End Using
                    ' Parsed with German rules, "40.0" would become 400; a shown 40 proves the
                    ' point was read as a decimal point.
                    Assert.Equal("40°C", Feld("txtT10"))
                    Assert.Equal("66°C", Feld("txtT60"))
                Finally
                    ' Settings and cultures are shared with later tests on the same thread, so
                    ' German is restored and the culture applied again.
                    TP62.My.MySettings.Default.Sprache = "de"
                    TP62.Globale.globKulturelles()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub DruckBrichtNach23ZeilenUmUndBeginntNeu()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                ' Draws one page onto a bitmap by calling AusDruck directly, without a
                ' PrintDocument, and returns whether another page is asked for.
                Dim seite = Function() As Boolean
                                Using bild As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(bild)
                                    Dim e As New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 850, 1100), New Rectangle(0, 0, 850, 1100), Nothing)
                                    Forms.frmHintergrund.AusDruck(g, e)
                                    Return e.HasMorePages
                                End Using
                            End Function

                Lesen(Datensätze(23))
                ' 23 rows fit on one page.
                Assert.False(seite())

                ' 24 rows need a second page, and the second call ends the print.
                Lesen(Datensätze(24))
                Assert.True(seite())
                Assert.False(seite())
                ' The next print starts again at the first row.
                Assert.True(seite())
                Assert.False(seite())
            End Sub)
    End Sub

    <Fact>
    Public Sub BeendenMitDatenBietetSpeichernAn()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                Lesen(Datensätze(1))
                ' Yes answers the exit question; Cancel on the save offer must stop the close.
                Dim beenden As New Dialoge(DialogResult.Yes, DialogResult.Cancel)
                Forms.frmHintergrund.Close()
                beenden.Dispose()

                ' The captions, in order, show that the exit question came first and the save
                ' offer second.
                Assert.Equal({frmHintergrundBeendenCaption, globlöscheTabelle_DatenSpeichernCaption}, beenden.Titel)
                ' The window is still shown, so Cancel kept the program running.
                Assert.True(Forms.frmHintergrund.Visible)
            End Sub)
    End Sub

End Class
