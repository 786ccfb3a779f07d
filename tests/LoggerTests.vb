Imports TP62.My.MyProject
Imports TP62.My.Resources

Public Class LoggerTests
    Private Const K001 As String = "14.12.2026 08:15" & vbTab & "21.5" & vbTab & "35.0" & vbTab & "48.5" & vbTab & "56.0" & vbTab & "61.5" & vbTab & "65.0" & vbTab & "57" & vbTab & "K001"

    ''' <summary>
    ''' Returns Nothing for a missing control, so a row that was not built can be asserted as Null.
    ''' </summary>
    Private Shared Function Feld(ByVal name As String) As String
        Dim element As Control = Forms.frmÜbersicht.pnlGesamt.Controls(name)
        Return If(element Is Nothing, Nothing, element.Text)
    End Function

    ''' <summary>
    ''' Reads as Extras > Daten auslesen does; a table already shown is dropped without saving.
    ''' </summary>
    Private Shared Function Lesen() As Dialoge
        ' No answers the question whether to save a table already shown; the disposed Dialoge is
        ' returned so callers can check the captions it saw.
        Dim dialog As New Dialoge(DialogResult.No)
        Forms.frmHintergrund.mnuRead.PerformClick()
        dialog.Dispose()
        Return dialog
    End Function

    <Fact>
    Public Sub LesenZeigtDieDatensätze()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                TP62.My.MySettings.Default.HygTemperatur = 55
                ' Two records that differ only in their name.
                Using New LoggerLeitung(K001, K001.Replace("K001", "K002"))
                    Lesen()
                End Using

                ' Rows are numbered from 1, while the control names count from 0.
                Assert.Equal("1", Feld("lblNr0"))
                Assert.Equal("K001", Feld("txtName0"))
                Assert.Equal("08:15", Feld("txtZeit0"))
                ' A Decimal joined to a string uses the thread's culture, de-DE, so this expects
                ' "21,5°C".
                Assert.Equal(21.5D & "°C", Feld("txtT10"))
                ' Parsed from "65.0", the decimal keeps its one decimal place, so this expects
                ' "65,0°C".
                Assert.Equal(Decimal.Parse("65.0", Globalization.CultureInfo.InvariantCulture) & "°C", Feld("txtT60"))
                Assert.Equal("57 cm ", Feld("txtHygMarke0"))
                Assert.Equal("K002", Feld("txtName1"))
                Assert.Null(Feld("txtName2"))
                Assert.True(Forms.frmHintergrund.mnuSpeichern.Enabled)
                Assert.True(Forms.frmHintergrund.tsmnuDrucken.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub HygieneMarkeWirdBeiAndererGrenzeBerechnet()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                ' With the limit at 50, none of the rows shows the stored 99, so each mark comes
                ' from the temperatures.
                TP62.My.MySettings.Default.HygTemperatur = 50
                Dim zeile As String = "14.12.2026 08:15" & vbTab & "{0}" & vbTab & "99" & vbTab & "A00{1}"
                Using New LoggerLeitung(String.Format(zeile, "58.0" & vbTab & "10" & vbTab & "10" & vbTab & "10" & vbTab & "10" & vbTab & "10", 1),
                                        String.Format(zeile, "30.0" & vbTab & "35.0" & vbTab & "45.0" & vbTab & "55.0" & vbTab & "60" & vbTab & "65", 2),
                                        String.Format(zeile, "30.0" & vbTab & "35.0" & vbTab & "40.0" & vbTab & "45.0" & vbTab & "49" & vbTab & "49.5", 3))
                    Lesen()
                End Using
                ' The setting is shared with later tests, so it goes back to 55 once the rows are
                ' built.
                TP62.My.MySettings.Default.HygTemperatur = 55

                ' Row one already has 58 at T1, above the limit, and shows 0.
                Assert.Equal("0 cm ", Feld("txtHygMarke0"))
                ' Row two crosses 50 between T3 at 45 and T4 at 55.
                Assert.Equal("49 cm ", Feld("txtHygMarke1"))
                ' Row three peaks at 49.5, never reaches 50, and shows 101.
                Assert.Equal("101 cm ", Feld("txtHygMarke2"))
            End Sub)
    End Sub

    <Fact>
    Public Sub LeererSpeicherWarntOhneZeilen()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                ' The first read leaves a table shown, so the next read first asks whether to save
                ' it.
                Using New LoggerLeitung(K001)
                    Lesen()
                End Using
                Dim dialog As Dialoge
                Using New LoggerLeitung()
                    dialog = Lesen()
                End Using

                ' No declines saving the old table, and then the empty-memory warning follows.
                Assert.Equal({globlöscheTabelle_DatenSpeichernCaption, globDatenLesen_SpeicherLeerCaption}, dialog.Titel)
                Assert.Null(Feld("txtName0"))
                ' After an empty read, the no-data label and the read button are shown.
                Assert.True(Forms.frmÜbersicht.lblNoData.Visible)
                Assert.True(Forms.frmÜbersicht.btnLesen.Visible)

                ' The table is gone, so the next read does not offer to save it.
                Using New LoggerLeitung()
                    Assert.Equal({globDatenLesen_SpeicherLeerCaption}, Lesen().Titel)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub OhneLoggerKommtDieFehlermeldung()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                ' A port that does not exist cannot be opened.
                TP62.My.MySettings.Default.ComPort = "/dev/ttyUSB-fehlt"
                Dim zu As Dialoge = Lesen()
                ' The caption begins with the port's name.
                Assert.Contains("/dev/ttyUSB-fehlt" & globAnFrage_COMPortProblemCaption, zu.Titel)
                Assert.True(Forms.frmÜbersicht.btnLesen.Visible)

                ' A port that opens, but where no logger answers: Mono's ReadExisting times out there.
                Using leitung As New LoggerLeitung(Nothing)
                    Dim stumm As Dialoge = Lesen()
                    Assert.Contains(leitung.Port & globAnFrage_COMPortProblemCaption, stumm.Titel)
                    Assert.True(Forms.frmÜbersicht.btnLesen.Visible)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub LöschenLeertDenSpeicherUndStelltDieUhr()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                Using New LoggerLeitung(K001)
                    Lesen()
                    ' One answer is queued: No for saving the shown table; the delete confirmation
                    ' then gets OK.
                    Dim löschen As New Dialoge(DialogResult.No)
                    Forms.frmHintergrund.mnuDelete.PerformClick()
                    löschen.Dispose()
                    Assert.Equal({globlöscheTabelle_DatenSpeichernCaption, globDatenLöschen_LöschBestCaption}, löschen.Titel)
                    Assert.StartsWith(Format(Now, "dd.MM.yyyy"), TP62.Globale.antwort)

                    ' The memory is now empty, so the read warns and builds no rows.
                    Dim danach As Dialoge = Lesen()
                    Assert.Contains(globDatenLesen_SpeicherLeerCaption, danach.Titel)
                    Assert.Null(Feld("txtName0"))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub UhrStellenUndLesen()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                Using New LoggerLeitung(K001)
                    ' Created first, so it answers any dialog shown until it is disposed after the
                    ' second clock read.
                    Dim dialog As New Dialoge()
                    TP62.Globale.UhrzeitLesen()
                    Assert.StartsWith("01.01.2000", TP62.Globale.antwort)

                    Forms.frmHintergrund.mnuSet.PerformClick()
                    Assert.Equal("Clock-update", dialog.Titel.Last)

                    TP62.Globale.UhrzeitLesen()
                    dialog.Dispose()
                    ' Setting drops the seconds and reading drops them again: set at 10:00:59 and
                    ' read at 10:01:10, it shows 10:00, so it can lag by nearly two minutes.
                    Dim uhr As Date = Date.ParseExact(TP62.Globale.antwort, "dd.MM.yyyy HH:mm", Nothing)
                    Assert.InRange(uhr, Now.AddMinutes(-2), Now)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub SpezialAuslesenSchreibtDenSpeicherAufDenDesktop()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                ' The dump goes to the desktop folder, which may not exist on a test machine, so
                ' it is created; an old file is removed so that only this run's dump is checked.
                Dim datei As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "SpeicherInhalt.ue")
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(datei))
                IO.File.Delete(datei)
                Using New LoggerLeitung(K001)
                    Using New Dialoge()
                        Forms.frmHintergrund.tsmnuAuslesenSpezial.PerformClick()
                    End Using
                End Using

                Assert.Equal("s" & K001 & vbCrLf & "e", IO.File.ReadAllText(datei))
            End Sub)
    End Sub

    <Fact>
    Public Sub EinrichtungFindetDenLogger()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                Using leitung As New LoggerLeitung(K001)
                    ' With the automatic search off, the setup only lists the ports, and the pty
                    ' link must be among them.
                    TP62.My.MySettings.Default.AutoComPort = False
                    Forms.frmSetup.Show()
                    Assert.Contains(leitung.Port, Forms.frmSetup.cboComPort.Items.Cast(Of String))

                    ' Checking the box must find the pty; two Yes answers are ready for questions
                    ' shown meanwhile.
                    Using New Dialoge(DialogResult.Yes, DialogResult.Yes)
                        Forms.frmSetup.chkAutoInterface.Checked = True
                        Assert.Equal(leitung.Port, Forms.frmSetup.cboComPort.Text)
                        ' The port found is marked as working.
                        Assert.True(Forms.frmSetup.picPortOK.Visible)
                        Forms.frmSetup.Close()
                    End Using
                End Using
            End Sub)
    End Sub

End Class
