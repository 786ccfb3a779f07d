' Edits the program's stored settings in a dialog: serial port, save folder, printer, hygiene-mark
' options, sender email and customer. Load lists the serial ports that open and the installed
' printers, then shows the values from My.Settings. It sets geLaden only at its end, so the change
' handlers record nothing while it fills the controls. After that, each handler sets geändert,
' which FormClosing checks before a close that does not save. Saving writes every control back to
' My.Settings and refreshes only what the two change flags mark.
Imports System.IO.Ports

Public Class frmSetup
    ''' <summary>
    ''' Set by the change handlers once loading has finished; cleared only by a successful save, so
    ''' FormClosing asks for confirmation whenever it is still True.
    ''' </summary>
    Private geändert As Boolean = False
    ''' <summary>
    ''' False while Load fills the controls, so their change events leave geändert untouched; True
    ''' from the end of Load onward.
    ''' </summary>
    Private geLaden As Boolean = False
    ''' <summary>
    ''' Port that answered the auto-detection probe, or an empty string when no port answered.
    ''' </summary>
    Private SchnittStelle As String = ""
    ''' <summary>
    ''' Set when the hygiene-mark checkbox changes after load; on save it makes frmÜbersicht redraw.
    ''' </summary>
    Private AnzeigenÄnderung As Boolean = False
    ''' <summary>
    ''' Set when the hygiene temperature changes after load; on save it makes globAktualisiereMarke
    ''' run.
    ''' </summary>
    Private HygTempÄnderung As Boolean = False
    ''' <summary>
    ''' Extended layout that also shows the TP62_S checkbox; it starts from the stored TP62_S
    ''' setting.
    ''' </summary>
    Private erwAnsicht As Boolean = False
    ''' <summary>
    ''' True while the TP62_S box is unchecked from code after a declined warning, so the handler it
    ''' re-enters skips the warning.
    ''' </summary>
    Private reSet As Boolean = False

    Private Sub frmSetup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No cancels the close and leaves the dialog open with its edits intact. Mono
        ' closes the dialog for the save button before its Click handler clears geändert.
        If geändert And Me.DialogResult <> DialogResult.OK Then
            If MessageBox.Show(My.Resources.frmSetup_AbbrechenWarnungText1 & vbCrLf & _
                               My.Resources.frmSetup_AbbrechenWarnungText2, _
                               My.Resources.frmSetup_AbbrechenWarnungCaption, _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Restores the normal cursor on every close that goes ahead, including when a busy cursor
        ' from loading or saving is still showing.
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub frmSetup_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' Opens a fixed topic ID in the help file whose namespace comes from
        ' frmHintergrund.meineHilfe.
        Help.ShowHelp(Me, frmHintergrund.meineHilfe.HelpNamespace, HelpNavigator.TopicId, "1003")
    End Sub

    Private Sub frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.AppStarting
        ' Captions come first, so the port combo shows its placeholder text until the stored port
        ' replaces it below.
        TextAnzeige()
        cboComPort.Items.Clear()
        'Comports einlesen und Liste sortieren
        Dim AllePorts() As String = SerialPort.GetPortNames
        Array.Sort(AllePorts)
        ' Comboboxen löschen
        cboComPort.Items.Clear()
        'Testen, welche Comports geöffnet werden können und in der Liste einfügen
        Dim ComPort As String
        ' Only ports that can actually be opened are offered. Finally runs after a failed Open
        ' too, and a port that threw is not open, so it is skipped.
        For Each ComPort In AllePorts
            Try
                With SerialPort1
                    .PortName = ComPort
                    .ReadTimeout = 500
                    .Open()
                End With
            Catch ex As Exception
            Finally
                If SerialPort1.IsOpen Then cboComPort.Items.Add(ComPort)
                SerialPort1.Close()
            End Try
        Next

        ' Einstellungen aus My.Settings auslesen
        cboComPort.Text = IIf(My.Settings.ComPort = "", My.Resources.frmSetup_cboComPortText, My.Settings.ComPort)
        ' With automatic detection on, the combo is locked and the OK picture shows that the
        ' stored port came from the probe.
        cboComPort.Enabled = Not My.Settings.AutoComPort
        chkAutoInterface.Checked = My.Settings.AutoComPort
        picPortOK.Visible = My.Settings.AutoComPort
        txtSpeicherPfad.Text = IIf(My.Settings.SpeicherPfad = "" _
                                      Or IsNothing(My.Settings.SpeicherPfad), _
                                   dlgSpeicherPfad.SelectedPath, _
                                   My.Settings.SpeicherPfad)

        cboDrucker.Items.Clear()
        Dim myPD As New System.Drawing.Printing.PrintDocument
        Dim Drucker As String
        For Each Drucker In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            cboDrucker.Items.Add(Drucker)
            ' A new PrintDocument starts on the system default printer, so this finds the default
            ' among the installed printers as a fallback.
            If myPD.PrinterSettings.PrinterName = Drucker Then StandardDrucker = Drucker
        Next
        cboDrucker.Text = IIf( _
                            IsNothing(My.Settings.Drucker) Or My.Settings.Drucker = "", _
                            StandardDrucker, _
                            My.Settings.Drucker)
        ' These assignments fire their handlers while geLaden is still False. chkAnzHygMarke still
        ' enables or disables the temperature controls, but nothing is marked as changed.
        chkTP62S.Checked = My.Settings.TP62_S
        erwAnsicht = My.Settings.TP62_S
        pnlHygieneMarke.Enabled = Not My.Settings.TP62_S
        AnsichtsKorrektur()
        chkAnzHygMarke.Checked = My.Settings.AnzHygMarke
        numHygTemperatur.Value = My.Settings.HygTemperatur
        txtEmail.Text = My.Settings.AbsEmail
        txtKunde.Text = My.Settings.Kunde
        geLaden = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmSetup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        ' Only a double-click with Ctrl held toggles the extended layout. Hiding it also clears
        ' TP62_S and marks the dialog as changed, so the cleared option is saved or warned about.
        If Control.ModifierKeys = Keys.Control Then
            erwAnsicht = Not erwAnsicht
            AnsichtsKorrektur()
            If Not erwAnsicht Then chkTP62S.Checked = False
            If Not erwAnsicht Then geändert = True
        End If
    End Sub
    Private Sub AnsichtsKorrektur()
        ' The extended layout is 48 pixels taller (540 against 492), and every control below the
        ' TP62_S box moves down by the same amount, e.g. the buttons from 393 to 441.
        Me.Height = IIf(erwAnsicht, 540, 492)
        pnlHygieneMarke.Top = IIf(erwAnsicht, 220, 172)
        lblEmail.Top = IIf(erwAnsicht, 349, 301)
        txtEmail.Top = IIf(erwAnsicht, 346, 298)
        lblKunde.Top = IIf(erwAnsicht, 397, 349)
        txtKunde.Top = IIf(erwAnsicht, 394, 346)
        btnSpeichern.Top = IIf(erwAnsicht, 441, 393)
        btnAbbrechen.Top = IIf(erwAnsicht, 441, 393)
        chkTP62S.Visible = erwAnsicht
    End Sub

    Private Sub cboComPort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboComPort.SelectedIndexChanged
        If Not geLaden Then Exit Sub
        ' Index >= 0 bedeutet, dass ein neuer Wert gewählt wurde. 
        ' Die Property "SelectedIndex" wird dabei automatisch aktualisiert
        If sender.SelectedIndex > -1 Then geändert = True
    End Sub

    Private Sub chkAutoInterface_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoInterface.CheckedChanged
        ' This runs even during load and when the box is unchecked from code, so the combo's
        ' enabled state always follows the checkbox.
        cboComPort.Enabled = Not chkAutoInterface.Checked
        picPortOK.Visible = False
        If Not geLaden Then Exit Sub
        picPortOK.Visible = False
        geändert = True
        If chkAutoInterface.Checked = True Then
            Dim ergebnis As DialogResult
            ergebnis = MessageBox.Show(My.Resources.frmSetup_AutoInterfaceFrage1 & vbCrLf & vbCrLf & _
                                    My.Resources.frmSetup_AutoInterfaceFrage2, _
                                    "Auto-Setup", _
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' On No the box is unchecked with geLaden briefly False. The handler it re-enters then
            ' only re-enables the combo and exits, and does not mark a change.
            If ergebnis = DialogResult.No Then
                geLaden = False
                chkAutoInterface.Checked = False
                geLaden = True
                Exit Sub
            End If
            Me.Cursor = Cursors.AppStarting
            ' Interfaces öffnen und testen
            'Comports einlesen und Liste sortieren
            Dim AllePorts() As String = SerialPort.GetPortNames
            Array.Sort(AllePorts)
            Dim Port As String
            SchnittStelle = ""
            ' SerialPort öffnen und prüfen, ob TP62 daran angeschlossen ist
            For Each Port In AllePorts
                cboComPort.Text = Port
                Try
                    With SerialPort1
                        .PortName = Port
                        .BaudRate = 4800
                        .DataBits = 8
                        .Parity = Parity.None
                        .StopBits = StopBits.One
                        .Open()
                        .Write("(i)")
                        ' Eine Weile warten, damit die TP62 Zeit für die Antwort hat
                        Threading.Thread.Sleep(250)
                        .Write("(i)")
                        ' Eine Weile warten, damit die TP62S Zeit (>2000ms) für die
                        ' Antwort hat.
                        Threading.Thread.Sleep(2500)
                        Dim Antwort As String = .ReadExisting
                        If Antwort <> "" Then SchnittStelle = Port
                        ' Exit For leaves the loop from inside Try, and Finally still closes the
                        ' port that answered.
                        If Antwort <> "" Then Exit For
                    End With
                Catch ex As Exception

                Finally
                    SerialPort1.Close()
                End Try
            Next
            If SchnittStelle = "" Then
                MessageBox.Show(My.Resources.frmSetup_TPNichtGefundenText, _
                                My.Resources.frmSetup_TPNichtGefundenCaption, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                ' Unchecking here re-enters this handler with geLaden True, which takes the Else
                ' branch and unlocks the combo for manual selection.
                chkAutoInterface.Checked = False
                cboComPort.Text = My.Resources.frmSetup_cboComPortText
                picPortOK.Visible = False
            Else
                cboComPort.Text = SchnittStelle
                picPortOK.Visible = True
            End If
            Me.Cursor = Cursors.Default
        Else
            cboComPort.Enabled = True
        End If
    End Sub
    Private Sub chkTP62S_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTP62S.CheckedChanged
        If Not geLaden Then Exit Sub
        ' Die Option zur Anzeigung der Hygienemarke ist mit
        ' dem TP62_S nicht möglich
        chkAnzHygMarke.Checked = Not sender.checked
        pnlHygieneMarke.Enabled = Not sender.checked
        If Not sender.checked Or reSet Then Exit Sub
        Dim result As DialogResult
        result = MessageBox.Show("Attention! This option should only be activated " & _
                                 "if you are using the special version ""TP62_S"". " & _
                                 "Do you want to proceed?", _
                                 "ATTENTION!", _
                                 MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If result = DialogResult.No Then
            reSet = True
            ' Unchecking from code re-enters this handler, which re-enables the hygiene panel and
            ' returns early because the box is unchecked.
            sender.checked = False
            reSet = False
        Else
            reSet = False
            geändert = True
        End If
    End Sub
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Abbrechen
        geLaden = False
        Me.Close()
    End Sub

    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        ' Speichern
        Me.Cursor = Cursors.AppStarting
        My.Settings.ComPort = cboComPort.Text
        My.Settings.AutoComPort = chkAutoInterface.Checked
        My.Settings.SpeicherPfad = txtSpeicherPfad.Text
        My.Settings.Drucker = cboDrucker.Text
        My.Settings.TP62_S = chkTP62S.Checked
        My.Settings.AnzHygMarke = chkAnzHygMarke.Checked
        ' The temperature is stored from the NumericUpDown value, which the control keeps within
        ' its Minimum and Maximum.
        My.Settings.HygTemperatur = numHygTemperatur.Value
        My.Settings.AbsEmail = txtEmail.Text
        My.Settings.Kunde = txtKunde.Text
        ' Settings are persisted before the dependent views refresh, so those refreshes read the
        ' new values.
        My.Settings.Save()

        If AnzeigenÄnderung Then frmÜbersicht.AnzeigenÄnderung()
        If HygTempÄnderung Then globAktualisiereMarke()
        Me.Cursor = Cursors.Default
        ' Cleared before Close so that FormClosing does not ask about discarding what was just
        ' saved.
        geändert = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves the path, customer and email boxes. A folder picked with btnPfadÄndern
    ''' also arrives here through TextChanged.
    ''' </summary>
    Private Sub txtSpeicherPfad_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpeicherPfad.TextChanged, txtKunde.TextChanged, txtEmail.TextChanged
        If Not geLaden Then Exit Sub
        geändert = True
    End Sub

    Private Sub btnPfadÄndern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPfadÄndern.Click
        ' Ordner auswählen....
        If dlgSpeicherPfad.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSpeicherPfad.Text = dlgSpeicherPfad.SelectedPath
        End If
    End Sub

    Private Sub cboDrucker_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDrucker.SelectedIndexChanged
        If Not geLaden Then Exit Sub
        ' Index >= 0 bedeutet, dass ein neuer Wert gewählt wurde. 
        ' Die Property "SelectedIndex" wird dabei automatisch aktualisiert
        If sender.SelectedIndex > -1 Then
            geändert = True
        End If
    End Sub

    Private Sub TextAnzeige()
        'Texte anzeigen
        lblSchnittStelle.Text = My.Resources.frmSetup_lblSchnittStelle
        ' Captions are loaded from the resources at runtime, so the dialog follows the language of
        ' the resources in use.
        chkAutoInterface.Text = My.Resources.frmSetup_chkAutoInterface
        cboComPort.Text = My.Resources.frmSetup_cboComPortText
        lblSpeicherPfad.Text = My.Resources.frmSetup_lblSpeicherPfad
        btnPfadÄndern.Text = My.Resources.frmSetup_btnPfadÄndernText
        lblDrucker.Text = My.Resources.frmSetup_lblDrucker
        btnSpeichern.Text = My.Resources.frmSetup_btnSpeichern
        btnAbbrechen.Text = My.Resources.frmSetup_btnAbbrechen
        lblHygieneMarke.Text = My.Resources.frmSetup_grpHygMarke
        chkAnzHygMarke.Text = My.Resources.frmSetup_chkAnzHygMarkeText
        lblHygTemperatur.Text = My.Resources.frmSetup_lblHygTemperatur
    End Sub

    Private Sub chkAnzHygMarke_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAnzHygMarke.CheckedChanged
        ' The temperature controls follow the checkbox on every change, during load too, so they
        ' are disabled whenever the mark is not shown.
        lblHygTemperatur.Enabled = chkAnzHygMarke.Checked
        numHygTemperatur.Enabled = chkAnzHygMarke.Checked
        lblGradC.Enabled = chkAnzHygMarke.Checked
        If geLaden Then geändert = True
        If geLaden Then AnzeigenÄnderung = True
    End Sub

    Private Sub numHygTemperatur_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numHygTemperatur.ValueChanged
        ' Value changes made by Load are ignored; only later edits mark the dialog and request the
        ' mark update on save.
        If geLaden Then geändert = True
        If geLaden Then HygTempÄnderung = True
    End Sub
End Class
