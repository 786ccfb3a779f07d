Imports System.Threading
Imports TP62.My.MyProject
Imports TP62.My.Resources

Public Class SpracheTests

    <Fact>
    Public Sub SpracheGibtDieKultur()
        UI.Ausführen(
            Sub()
                ' Each pair is a setting value and the culture name it must yield; "nl" and the
                ' empty string both expect "de-DE", so a value without its own culture falls back
                ' to German.
                For Each paar As String() In {({"de", "de-DE"}), ({"en", "en-GB"}), ({"fr", "fr-FR"}), ({"es", "es-ES"}), ({"it", "it-IT"}), ({"nl", "de-DE"}), ({"", "de-DE"})}
                    TP62.My.MySettings.Default.Sprache = paar(0)
                    TP62.Globale.globKulturelles()
                    ' Both cultures are checked because formatting follows CurrentCulture while
                    ' the resource lookup follows CurrentUICulture.
                    Assert.Equal(paar(1), Thread.CurrentThread.CurrentCulture.Name)
                    Assert.Equal(paar(1), Thread.CurrentThread.CurrentUICulture.Name)
                Next
                ' The shared settings object keeps the last value, so German is set back and
                ' applied for the tests that run after this one.
                TP62.My.MySettings.Default.Sprache = "de"
                TP62.Globale.globKulturelles()
            End Sub)
    End Sub

    <Fact>
    Public Sub FlaggeStelltDieSpracheUm()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                NeueÜbersicht()
                ' One tab-separated record is fed to the reader, so a read table exists before the
                ' language is switched.
                Using New LoggerLeitung("14.12.2026 08:15" & vbTab & "21.5" & vbTab & "35.0" & vbTab & "48.5" & vbTab & "56.0" & vbTab & "61.5" & vbTab & "65.0" & vbTab & "57" & vbTab & "K001")
                    Using New Dialoge(DialogResult.No)
                        Forms.frmHintergrund.mnuRead.PerformClick()
                    End Using
                End Using

                ' The read table is given up (Yes), the restart is not wanted (Cancel).
                Dim warnung As String = frmHintergrund_SprachumstellungWarnCaption
                Dim ohneNeustart As New Dialoge(DialogResult.Yes, DialogResult.Cancel)
                ' The warning caption was fetched before the click under the German culture; the
                ' first recorded title must match it, while the second box already shows the
                ' French title.
                Forms.frmHintergrund.tsmFr.PerformClick()
                ohneNeustart.Dispose()
                Assert.Equal({warnung, "Changer de langue"}, ohneNeustart.Titel)
                Assert.Equal("fr", TP62.My.MySettings.Default.Sprache)
                Assert.True(Forms.frmHintergrund.tsmnuFr.Checked)
                Assert.False(Forms.frmHintergrund.tsmnuDe.Checked)
                ' The menu text comes from the resources, so "&Fichier" shows that the UI culture
                ' is now French.
                Assert.Equal("&Fichier", mnuDatei)

                ' The overview is shown again, empty, with its texts in French; there is no table
                ' left to save.
                Assert.True(Forms.frmÜbersicht.Visible)
                Assert.Equal("Aucune donnée n'a encore été lue !", Forms.frmÜbersicht.lblNoData.Text)
                ' With the table already given up, clearing it must raise no box, so no title is
                ' recorded.
                Dim leeren As New Dialoge(DialogResult.No)
                TP62.Globale.löscheTabelle()
                leeren.Dispose()
                Assert.Empty(leeren.Titel)

                ' Switching back is answered with Cancel alone, as no table is left to give up.
                Using New Dialoge(DialogResult.Cancel)
                    Forms.frmHintergrund.tsmnuDe.PerformClick()
                End Using
                NeueÜbersicht()
                Assert.Equal("de", TP62.My.MySettings.Default.Sprache)
                ' The resource value and the German literal are both compared, so the label and
                ' the resources must agree on German.
                Assert.Equal(frmÜbersicht_lblNoData, Forms.frmÜbersicht.lblNoData.Text)
                Assert.Equal("Es wurden noch keine Daten eingelesen!", Forms.frmÜbersicht.lblNoData.Text)
            End Sub)
    End Sub

End Class
