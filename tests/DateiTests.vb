Imports TP62.My.MyProject
Imports TP62.My.Resources

Public Class DateiTests
    Private Shared Function Datensätze(ByVal anzahl As Integer) As String()
        Return Enumerable.Range(1, anzahl).Select(Function(i) "14.12.2026 08:15" & vbTab & "21.5" & vbTab & "35.0" & vbTab & "48.5" & vbTab & "56.0" & vbTab & "61.5" & vbTab & "65.0" & vbTab & "57" & vbTab & "K" & i.ToString("000")).ToArray
    End Function

    Private Shared Sub Lesen(ByVal anzahl As Integer)
        TP62.My.MySettings.Default.HygTemperatur = 55
        Using New LoggerLeitung(Datensätze(anzahl))
            Using New Dialoge(DialogResult.No)
                Forms.frmHintergrund.mnuRead.PerformClick()
            End Using
        End Using
    End Sub

    Private Shared Function Feld(ByVal name As String) As String
        Return Forms.frmÜbersicht.pnlGesamt.Controls(name).Text
    End Function

    <Fact>
    Public Sub SpeichernUndÖffnenGebenDieZeilenZurück()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                Dim ordner As String = IO.Path.Combine(IO.Path.GetTempPath, "tp62-" & Guid.NewGuid.ToString)
                TP62.My.MySettings.Default.SpeicherPfad = ordner
                Lesen(2)

                Dim speichern As New Dialoge()
                Forms.frmHintergrund.tsmnuSpeichern.PerformClick()
                speichern.Dispose()
                Dim datei As String = IO.Path.Combine(ordner, "TP62_" & Format(Now, "yyMMdd") & ".xls")
                Assert.Equal({globDatenSpeichern_ErfolgreichCaption}, speichern.Titel)
                Dim zeilen As String() = IO.File.ReadAllLines(datei)
                Assert.Equal(3, zeilen.Length)
                Assert.StartsWith(ExcelSpaltenKopf_Datum & vbTab & ExcelSpaltenKopf_Uhrzeit, zeilen(0))

                ' Saving again asks before it overwrites; No keeps the file.
                IO.File.WriteAllText(datei, zeilen(0) & vbCrLf & zeilen(2) & vbCrLf)
                Dim nochmal As New Dialoge(DialogResult.No)
                Forms.frmHintergrund.mnuSpeichern.PerformClick()
                nochmal.Dispose()
                Assert.Equal({globDatenSpeichern_DateiVorhandenCaption}, nochmal.Titel)
                Assert.Equal(2, IO.File.ReadAllLines(datei).Length)

                IO.File.WriteAllLines(datei, zeilen)
                Using New Dialoge(DialogResult.No, datei)
                    Forms.frmHintergrund.mnuÖffnen.PerformClick()
                End Using
                Assert.Equal("K001", Feld("txtName0"))
                Assert.Equal("14.12.2026", Feld("txtDatum0"))
                Assert.Equal("08:15", Feld("txtZeit0"))
                Assert.Equal("22°C", Feld("txtT10"))
                Assert.Equal("65°C", Feld("txtT60"))
                Assert.Equal("57 cm ", Feld("txtHygMarke0"))
                Assert.Equal("K002", Feld("txtName1"))
                Assert.Null(Forms.frmÜbersicht.pnlGesamt.Controls("txtName2"))
            End Sub)
    End Sub

    <Fact>
    Public Sub DruckBrichtNach23ZeilenUmUndBeginntNeu()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                Dim seite = Function() As Boolean
                                Using bild As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(bild)
                                    Dim e As New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 850, 1100), New Rectangle(0, 0, 850, 1100), Nothing)
                                    Forms.frmHintergrund.AusDruck(g, e)
                                    Return e.HasMorePages
                                End Using
                            End Function

                Lesen(23)
                Assert.False(seite())

                Lesen(24)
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
                Lesen(1)
                Dim beenden As New Dialoge(DialogResult.Yes, DialogResult.Cancel)
                Forms.frmHintergrund.Close()
                beenden.Dispose()

                Assert.Equal({frmHintergrundBeendenCaption, globlöscheTabelle_DatenSpeichernCaption}, beenden.Titel)
                Assert.True(Forms.frmHintergrund.Visible)
            End Sub)
    End Sub

End Class
