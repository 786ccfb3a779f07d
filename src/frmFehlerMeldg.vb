''' <summary>
''' Shows the shared fehlerMeldung text in a dialog and sets the shared errMeldungOffen flag while
''' the dialog is open. The email button calls globSendeFehler before closing, and any close clears
''' the flag through FormClosing.
''' </summary>
Public Class frmFehlerMeldg


    Private Sub frmFehlerMeldg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        errMeldungOffen = False
    End Sub


    Private Sub frmFehlerMeldg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtFehlerMeldg.Text = fehlerMeldung
        errMeldungOffen = True
    End Sub

    Private Sub btnSchließen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchließen.Click
        Me.Close()
    End Sub

    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        globSendeFehler()
        Me.Close()
    End Sub
End Class
