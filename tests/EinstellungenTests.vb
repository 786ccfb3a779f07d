Imports TP62.My.MyProject
Imports TP62.My.Resources

''' <summary>
''' Tests of the setup window: keeping saved values, recomputing the shown hygiene mark after a new
''' limit, and the warning on cancelling with changes.
''' </summary>
Public Class EinstellungenTests

    <Fact>
    Public Sub SpeichernBehältDieEinstellungen()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                ' An existing folder, so the path saved is one that is really there.
                Dim ordner As String = IO.Path.GetTempPath
                Forms.frmSetup.Show()
                Forms.frmSetup.txtKunde.Text = "Molkerei Nord"
                Forms.frmSetup.txtEmail.Text = "labor@molkerei.example"
                Forms.frmSetup.txtSpeicherPfad.Text = ordner
                Forms.frmSetup.btnSpeichern.PerformClick()

                ' Reload discards the values in memory and reads the stored ones, so the
                ' assertions check what was written, not just what was assigned.
                TP62.My.MySettings.Default.Reload()
                Assert.Equal("Molkerei Nord", TP62.My.MySettings.Default.Kunde)
                Assert.Equal("labor@molkerei.example", TP62.My.MySettings.Default.AbsEmail)
                Assert.Equal(ordner, TP62.My.MySettings.Default.SpeicherPfad)

                ' Showing the form again fills its fields from the stored settings.
                Forms.frmSetup.Show()
                Assert.Equal("Molkerei Nord", Forms.frmSetup.txtKunde.Text)
                Assert.Equal("labor@molkerei.example", Forms.frmSetup.txtEmail.Text)
                Forms.frmSetup.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub NeueGrenzeBerechnetDieGezeigteMarkeNeu()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                TP62.My.MySettings.Default.HygTemperatur = 55
                ' With the limit at 55, the record's own mark of 99 is shown.
                Using New LoggerLeitung("14.12.2026 08:15" & vbTab & "40" & vbTab & "60" & vbTab & "61" & vbTab & "62" & vbTab & "63" & vbTab & "64" & vbTab & "99" & vbTab & "K001")
                    Using New Dialoge(DialogResult.No)
                        Forms.frmHintergrund.mnuRead.PerformClick()
                    End Using
                End Using
                Assert.Equal("99 cm ", Forms.frmÜbersicht.pnlGesamt.Controls("txtHygMarke0").Text)

                Forms.frmSetup.Show()
                ' A limit of 50 saved through the setup rewrites the mark of the row already
                ' shown.
                Forms.frmSetup.numHygTemperatur.Value = 50
                Forms.frmSetup.btnSpeichern.PerformClick()
                ' Restores the shared setting for later tests; assigning it directly does not
                ' redraw the row, which still shows the mark for 50.
                TP62.My.MySettings.Default.HygTemperatur = 55

                Assert.Equal("10 cm ", Forms.frmÜbersicht.pnlGesamt.Controls("txtHygMarke0").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AbbrechenMitÄnderungenFragtNach()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                TP62.My.MySettings.Default.Kunde = "Alt"
                Forms.frmSetup.Show()
                Forms.frmSetup.txtKunde.Text = "Neu"

                ' No on the cancel warning keeps the window open with the edit in place.
                Dim nein As New Dialoge(DialogResult.No)
                Forms.frmSetup.btnAbbrechen.PerformClick()
                nein.Dispose()
                Assert.Equal({frmSetup_AbbrechenWarnungCaption}, nein.Titel)
                Assert.True(Forms.frmSetup.Visible)
                Assert.Equal("Neu", Forms.frmSetup.txtKunde.Text)

                ' Yes closes the window and drops the change, so the stored customer stays "Alt".
                Using New Dialoge(DialogResult.Yes)
                    Forms.frmSetup.Close()
                End Using
                Assert.False(Forms.frmSetup.Visible)
                Assert.Equal("Alt", TP62.My.MySettings.Default.Kunde)
            End Sub)
    End Sub

End Class
