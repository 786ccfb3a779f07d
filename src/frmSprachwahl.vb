''' <summary>
''' Lets the user pick one of five languages through image radio buttons, then applies and stores
''' that choice. The part of the checked button's name after the underscore becomes the culture
''' code, and the chosen button shows its highlighted image. OK switches the UI culture to that
''' code, saves it in the settings and closes the form.
''' </summary>
Public Class frmSprachWahl

    ''' <summary>
    ''' Holds the code from the last radio button that raised CheckedChanged, and stays unset until
    ''' one does.
    ''' </summary>
    Dim idiom As String

    '=====Help-Datei=======================================================================================
    Private Sub frmSprachWahl_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, frmHintergrund.meineHilfe.HelpNamespace, HelpNavigator.TopicId, "1002")
    End Sub

    Private Sub rdbSprache_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdb_de.CheckedChanged, rdb_en.CheckedChanged, rdb_fr.CheckedChanged, rdb_es.CheckedChanged, rdb_it.CheckedChanged
        ' A sender named rdb_fr gives "fr".
        idiom = Split(sender.name, "_")(1)
        SprachUmstellung()
    End Sub

    Private Sub SprachUmstellung()
        ' All five images are reset first, so only the selected button keeps its highlighted
        ' variant.
        rdb_de.Image = My.Resources.de
        rdb_en.Image = My.Resources.en
        rdb_fr.Image = My.Resources.fr
        rdb_es.Image = My.Resources.es
        rdb_it.Image = My.Resources.it
        Select Case idiom
            Case "de"
                rdb_de.Image = My.Resources.de_1
            Case "en"
                rdb_en.Image = My.Resources.en_1
            Case "fr"
                rdb_fr.Image = My.Resources.fr_1
            Case "es"
                rdb_es.Image = My.Resources.es_1
            Case "it"
                rdb_it.Image = My.Resources.it_1
        End Select
        ' OK is enabled once a language has been chosen.
        btnOK.Enabled = True

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'Sprachumstellung des Programmes Hinzugefügt am 24.6.13
        My.Application.ChangeUICulture(idiom)
        ' Hier neu wichtig damit die geänderte Sprache auch nach dem Start gilt.
        My.Settings.Sprache = idiom

        My.Settings.Save()
        Me.Close()
    End Sub

End Class
