<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Me.chkAutoInterface = New System.Windows.Forms.CheckBox()
        Me.cboComPort = New System.Windows.Forms.ComboBox()
        Me.lblSchnittStelle = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnSpeichern = New System.Windows.Forms.Button()
        Me.lblSpeicherPfad = New System.Windows.Forms.Label()
        Me.txtSpeicherPfad = New System.Windows.Forms.TextBox()
        Me.btnPfadÄndern = New System.Windows.Forms.Button()
        Me.dlgSpeicherPfad = New System.Windows.Forms.FolderBrowserDialog()
        Me.cboDrucker = New System.Windows.Forms.ComboBox()
        Me.pnlHygieneMarke = New System.Windows.Forms.Panel()
        Me.numHygTemperatur = New System.Windows.Forms.NumericUpDown()
        Me.lblGradC = New System.Windows.Forms.Label()
        Me.lblHygieneMarke = New System.Windows.Forms.Label()
        Me.lblHygTemperatur = New System.Windows.Forms.Label()
        Me.chkAnzHygMarke = New System.Windows.Forms.CheckBox()
        Me.chkTP62S = New System.Windows.Forms.CheckBox()
        Me.picPortOK = New System.Windows.Forms.PictureBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtKunde = New System.Windows.Forms.TextBox()
        Me.lblKunde = New System.Windows.Forms.Label()
        Me.lblDrucker = New System.Windows.Forms.Label()
        Me.pnlHygieneMarke.SuspendLayout()
        CType(Me.numHygTemperatur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPortOK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkAutoInterface
        '
        resources.ApplyResources(Me.chkAutoInterface, "chkAutoInterface")
        Me.chkAutoInterface.Name = "chkAutoInterface"
        Me.chkAutoInterface.UseVisualStyleBackColor = True
        '
        'cboComPort
        '
        Me.cboComPort.FormattingEnabled = True
        resources.ApplyResources(Me.cboComPort, "cboComPort")
        Me.cboComPort.Name = "cboComPort"
        '
        'lblSchnittStelle
        '
        resources.ApplyResources(Me.lblSchnittStelle, "lblSchnittStelle")
        Me.lblSchnittStelle.Name = "lblSchnittStelle"
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnSpeichern
        '
        Me.btnSpeichern.DialogResult = System.Windows.Forms.DialogResult.OK
        resources.ApplyResources(Me.btnSpeichern, "btnSpeichern")
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'lblSpeicherPfad
        '
        resources.ApplyResources(Me.lblSpeicherPfad, "lblSpeicherPfad")
        Me.lblSpeicherPfad.Name = "lblSpeicherPfad"
        '
        'txtSpeicherPfad
        '
        resources.ApplyResources(Me.txtSpeicherPfad, "txtSpeicherPfad")
        Me.txtSpeicherPfad.Name = "txtSpeicherPfad"
        '
        'btnPfadÄndern
        '
        resources.ApplyResources(Me.btnPfadÄndern, "btnPfadÄndern")
        Me.btnPfadÄndern.Name = "btnPfadÄndern"
        Me.btnPfadÄndern.UseVisualStyleBackColor = True
        '
        'dlgSpeicherPfad
        '
        resources.ApplyResources(Me.dlgSpeicherPfad, "dlgSpeicherPfad")
        '
        'cboDrucker
        '
        Me.cboDrucker.FormattingEnabled = True
        resources.ApplyResources(Me.cboDrucker, "cboDrucker")
        Me.cboDrucker.Name = "cboDrucker"
        '
        'pnlHygieneMarke
        '
        Me.pnlHygieneMarke.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHygieneMarke.Controls.Add(Me.numHygTemperatur)
        Me.pnlHygieneMarke.Controls.Add(Me.lblGradC)
        Me.pnlHygieneMarke.Controls.Add(Me.lblHygieneMarke)
        Me.pnlHygieneMarke.Controls.Add(Me.lblHygTemperatur)
        Me.pnlHygieneMarke.Controls.Add(Me.chkAnzHygMarke)
        resources.ApplyResources(Me.pnlHygieneMarke, "pnlHygieneMarke")
        Me.pnlHygieneMarke.Name = "pnlHygieneMarke"
        '
        'numHygTemperatur
        '
        resources.ApplyResources(Me.numHygTemperatur, "numHygTemperatur")
        Me.numHygTemperatur.Maximum = New Decimal(New Integer() {70, 0, 0, 0})
        Me.numHygTemperatur.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numHygTemperatur.Name = "numHygTemperatur"
        Me.numHygTemperatur.Value = New Decimal(New Integer() {55, 0, 0, 0})
        '
        'lblGradC
        '
        resources.ApplyResources(Me.lblGradC, "lblGradC")
        Me.lblGradC.Name = "lblGradC"
        '
        'lblHygieneMarke
        '
        resources.ApplyResources(Me.lblHygieneMarke, "lblHygieneMarke")
        Me.lblHygieneMarke.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lblHygieneMarke.Name = "lblHygieneMarke"
        '
        'lblHygTemperatur
        '
        resources.ApplyResources(Me.lblHygTemperatur, "lblHygTemperatur")
        Me.lblHygTemperatur.Name = "lblHygTemperatur"
        '
        'chkAnzHygMarke
        '
        resources.ApplyResources(Me.chkAnzHygMarke, "chkAnzHygMarke")
        Me.chkAnzHygMarke.Name = "chkAnzHygMarke"
        Me.chkAnzHygMarke.UseVisualStyleBackColor = True
        '
        'chkTP62S
        '
        resources.ApplyResources(Me.chkTP62S, "chkTP62S")
        Me.chkTP62S.Name = "chkTP62S"
        Me.chkTP62S.UseVisualStyleBackColor = True
        '
        'picPortOK
        '
        Me.picPortOK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPortOK.Image = My.Resources.Resources.Haken
        resources.ApplyResources(Me.picPortOK, "picPortOK")
        Me.picPortOK.Name = "picPortOK"
        Me.picPortOK.TabStop = False
        '
        'txtEmail
        '
        resources.ApplyResources(Me.txtEmail, "txtEmail")
        Me.txtEmail.Name = "txtEmail"
        '
        'lblEmail
        '
        resources.ApplyResources(Me.lblEmail, "lblEmail")
        Me.lblEmail.Name = "lblEmail"
        '
        'txtKunde
        '
        resources.ApplyResources(Me.txtKunde, "txtKunde")
        Me.txtKunde.Name = "txtKunde"
        '
        'lblKunde
        '
        resources.ApplyResources(Me.lblKunde, "lblKunde")
        Me.lblKunde.Name = "lblKunde"
        '
        'lblDrucker
        '
        resources.ApplyResources(Me.lblDrucker, "lblDrucker")
        Me.lblDrucker.Name = "lblDrucker"
        '
        'frmSetup
        '
        Me.AcceptButton = Me.btnSpeichern
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.Controls.Add(Me.picPortOK)
        Me.Controls.Add(Me.pnlHygieneMarke)
        Me.Controls.Add(Me.cboDrucker)
        Me.Controls.Add(Me.lblKunde)
        Me.Controls.Add(Me.txtKunde)
        Me.Controls.Add(Me.lblDrucker)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblSpeicherPfad)
        Me.Controls.Add(Me.txtSpeicherPfad)
        Me.Controls.Add(Me.btnPfadÄndern)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.chkTP62S)
        Me.Controls.Add(Me.chkAutoInterface)
        Me.Controls.Add(Me.cboComPort)
        Me.Controls.Add(Me.lblSchnittStelle)
        Me.Name = "frmSetup"
        Me.TopMost = True
        Me.pnlHygieneMarke.ResumeLayout(False)
        Me.pnlHygieneMarke.PerformLayout()
        CType(Me.numHygTemperatur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPortOK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkAutoInterface As System.Windows.Forms.CheckBox
    Friend WithEvents cboComPort As System.Windows.Forms.ComboBox
    Friend WithEvents lblSchnittStelle As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnSpeichern As System.Windows.Forms.Button
    Friend WithEvents lblSpeicherPfad As System.Windows.Forms.Label
    Friend WithEvents txtSpeicherPfad As System.Windows.Forms.TextBox
    Friend WithEvents btnPfadÄndern As System.Windows.Forms.Button
    Friend WithEvents dlgSpeicherPfad As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cboDrucker As System.Windows.Forms.ComboBox
    Friend WithEvents pnlHygieneMarke As System.Windows.Forms.Panel
    Friend WithEvents numHygTemperatur As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGradC As System.Windows.Forms.Label
    Friend WithEvents lblHygTemperatur As System.Windows.Forms.Label
    Friend WithEvents chkAnzHygMarke As System.Windows.Forms.CheckBox
    Friend WithEvents lblHygieneMarke As System.Windows.Forms.Label
    Friend WithEvents chkTP62S As System.Windows.Forms.CheckBox
    Friend WithEvents picPortOK As System.Windows.Forms.PictureBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtKunde As System.Windows.Forms.TextBox
    Friend WithEvents lblKunde As System.Windows.Forms.Label
    Friend WithEvents lblDrucker As System.Windows.Forms.Label
End Class
