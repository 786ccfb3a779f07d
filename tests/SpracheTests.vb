Imports System.Threading
Imports TP62.My.MyProject
Imports TP62.My.Resources

Public Class SpracheTests

    <Fact>
    Public Sub SpracheGibtDieKultur()
        UI.Ausführen(
            Sub()
                For Each paar As String() In {({"de", "de-DE"}), ({"en", "en-GB"}), ({"fr", "fr-FR"}), ({"es", "es-ES"}), ({"it", "it-IT"}), ({"nl", "de-DE"}), ({"", "de-DE"})}
                    TP62.My.MySettings.Default.Sprache = paar(0)
                    TP62.Globale.globKulturelles()
                    Assert.Equal(paar(1), Thread.CurrentThread.CurrentCulture.Name)
                    Assert.Equal(paar(1), Thread.CurrentThread.CurrentUICulture.Name)
                Next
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

                Dim ohneNeustart As New Dialoge(DialogResult.Cancel)
                Forms.frmHintergrund.tsmFr.PerformClick()
                ohneNeustart.Dispose()
                Assert.Equal({"Changer de langue"}, ohneNeustart.Titel)
                Assert.Equal("fr", TP62.My.MySettings.Default.Sprache)
                Assert.True(Forms.frmHintergrund.tsmnuFr.Checked)
                Assert.False(Forms.frmHintergrund.tsmnuDe.Checked)
                Assert.Equal("&Fichier", mnuDatei)

                ' The overview is shown again, with its texts in French.
                Assert.True(Forms.frmÜbersicht.Visible)
                Assert.Equal("Aucune donnée n'a encore été lue !", Forms.frmÜbersicht.lblNoData.Text)

                Using New Dialoge(DialogResult.Cancel)
                    Forms.frmHintergrund.tsmnuDe.PerformClick()
                End Using
                NeueÜbersicht()
                Assert.Equal("de", TP62.My.MySettings.Default.Sprache)
                Assert.Equal(frmÜbersicht_lblNoData, Forms.frmÜbersicht.lblNoData.Text)
                Assert.Equal("Es wurden noch keine Daten eingelesen!", Forms.frmÜbersicht.lblNoData.Text)
            End Sub)
    End Sub

End Class
