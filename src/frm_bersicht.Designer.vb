<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmÜbersicht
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmÜbersicht))
        Me.btnLesen = New System.Windows.Forms.Button()
        Me.lblNoData = New System.Windows.Forms.Label()
        Me.txtHygMarke = New System.Windows.Forms.TextBox()
        Me.lblHygMarke = New System.Windows.Forms.Label()
        Me.txtT6 = New System.Windows.Forms.TextBox()
        Me.lblT6 = New System.Windows.Forms.Label()
        Me.txtT5 = New System.Windows.Forms.TextBox()
        Me.lblT5 = New System.Windows.Forms.Label()
        Me.txtT4 = New System.Windows.Forms.TextBox()
        Me.lblT4 = New System.Windows.Forms.Label()
        Me.txtT3 = New System.Windows.Forms.TextBox()
        Me.lblT3 = New System.Windows.Forms.Label()
        Me.txtT2 = New System.Windows.Forms.TextBox()
        Me.lblT2 = New System.Windows.Forms.Label()
        Me.txtT1 = New System.Windows.Forms.TextBox()
        Me.lblT1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtZeit = New System.Windows.Forms.TextBox()
        Me.lblZeit = New System.Windows.Forms.Label()
        Me.txtDatum = New System.Windows.Forms.TextBox()
        Me.lblNr = New System.Windows.Forms.Label()
        Me.lblDatum = New System.Windows.Forms.Label()
        Me.lblBitteWarten = New System.Windows.Forms.Label()
        Me.picUELogo = New System.Windows.Forms.PictureBox()
        Me.ComPort = New System.IO.Ports.SerialPort(Me.components)
        Me.lblTP = New System.Windows.Forms.Label()
        Me.pnlGesamt = New System.Windows.Forms.Panel()
        CType(Me.picUELogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGesamt.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnLesen
        '
        resources.ApplyResources(Me.btnLesen, "btnLesen")
        Me.btnLesen.Name = "btnLesen"
        Me.btnLesen.UseVisualStyleBackColor = True
        '
        'lblNoData
        '
        resources.ApplyResources(Me.lblNoData, "lblNoData")
        Me.lblNoData.BackColor = System.Drawing.Color.Transparent
        Me.lblNoData.Name = "lblNoData"
        '
        'txtHygMarke
        '
        resources.ApplyResources(Me.txtHygMarke, "txtHygMarke")
        Me.txtHygMarke.Name = "txtHygMarke"
        '
        'lblHygMarke
        '
        resources.ApplyResources(Me.lblHygMarke, "lblHygMarke")
        Me.lblHygMarke.Name = "lblHygMarke"
        '
        'txtT6
        '
        resources.ApplyResources(Me.txtT6, "txtT6")
        Me.txtT6.Name = "txtT6"
        '
        'lblT6
        '
        resources.ApplyResources(Me.lblT6, "lblT6")
        Me.lblT6.Name = "lblT6"
        '
        'txtT5
        '
        resources.ApplyResources(Me.txtT5, "txtT5")
        Me.txtT5.Name = "txtT5"
        '
        'lblT5
        '
        resources.ApplyResources(Me.lblT5, "lblT5")
        Me.lblT5.Name = "lblT5"
        '
        'txtT4
        '
        resources.ApplyResources(Me.txtT4, "txtT4")
        Me.txtT4.Name = "txtT4"
        '
        'lblT4
        '
        resources.ApplyResources(Me.lblT4, "lblT4")
        Me.lblT4.Name = "lblT4"
        '
        'txtT3
        '
        resources.ApplyResources(Me.txtT3, "txtT3")
        Me.txtT3.Name = "txtT3"
        '
        'lblT3
        '
        resources.ApplyResources(Me.lblT3, "lblT3")
        Me.lblT3.Name = "lblT3"
        '
        'txtT2
        '
        resources.ApplyResources(Me.txtT2, "txtT2")
        Me.txtT2.Name = "txtT2"
        '
        'lblT2
        '
        resources.ApplyResources(Me.lblT2, "lblT2")
        Me.lblT2.Name = "lblT2"
        '
        'txtT1
        '
        resources.ApplyResources(Me.txtT1, "txtT1")
        Me.txtT1.Name = "txtT1"
        '
        'lblT1
        '
        resources.ApplyResources(Me.lblT1, "lblT1")
        Me.lblT1.Name = "lblT1"
        '
        'txtName
        '
        resources.ApplyResources(Me.txtName, "txtName")
        Me.txtName.Name = "txtName"
        '
        'lblName
        '
        resources.ApplyResources(Me.lblName, "lblName")
        Me.lblName.Name = "lblName"
        '
        'txtZeit
        '
        resources.ApplyResources(Me.txtZeit, "txtZeit")
        Me.txtZeit.Name = "txtZeit"
        '
        'lblZeit
        '
        resources.ApplyResources(Me.lblZeit, "lblZeit")
        Me.lblZeit.Name = "lblZeit"
        '
        'txtDatum
        '
        resources.ApplyResources(Me.txtDatum, "txtDatum")
        Me.txtDatum.Name = "txtDatum"
        '
        'lblNr
        '
        resources.ApplyResources(Me.lblNr, "lblNr")
        Me.lblNr.Name = "lblNr"
        '
        'lblDatum
        '
        resources.ApplyResources(Me.lblDatum, "lblDatum")
        Me.lblDatum.Name = "lblDatum"
        '
        'lblBitteWarten
        '
        resources.ApplyResources(Me.lblBitteWarten, "lblBitteWarten")
        Me.lblBitteWarten.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblBitteWarten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBitteWarten.Name = "lblBitteWarten"
        '
        'picUELogo
        '
        resources.ApplyResources(Me.picUELogo, "picUELogo")
        Me.picUELogo.Image = My.Resources.Resources.UE_Logo
        Me.picUELogo.Name = "picUELogo"
        Me.picUELogo.TabStop = False
        '
        'ComPort
        '
        Me.ComPort.ReadTimeout = 500
        '
        'lblTP
        '
        resources.ApplyResources(Me.lblTP, "lblTP")
        Me.lblTP.BackColor = System.Drawing.SystemColors.Control
        Me.lblTP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTP.Name = "lblTP"
        '
        'pnlGesamt
        '
        resources.ApplyResources(Me.pnlGesamt, "pnlGesamt")
        Me.pnlGesamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGesamt.Controls.Add(Me.btnLesen)
        Me.pnlGesamt.Controls.Add(Me.lblNoData)
        Me.pnlGesamt.Controls.Add(Me.lblDatum)
        Me.pnlGesamt.Controls.Add(Me.txtHygMarke)
        Me.pnlGesamt.Controls.Add(Me.lblNr)
        Me.pnlGesamt.Controls.Add(Me.lblHygMarke)
        Me.pnlGesamt.Controls.Add(Me.txtDatum)
        Me.pnlGesamt.Controls.Add(Me.txtT6)
        Me.pnlGesamt.Controls.Add(Me.lblZeit)
        Me.pnlGesamt.Controls.Add(Me.lblT6)
        Me.pnlGesamt.Controls.Add(Me.txtZeit)
        Me.pnlGesamt.Controls.Add(Me.txtT5)
        Me.pnlGesamt.Controls.Add(Me.lblName)
        Me.pnlGesamt.Controls.Add(Me.lblT5)
        Me.pnlGesamt.Controls.Add(Me.txtName)
        Me.pnlGesamt.Controls.Add(Me.txtT4)
        Me.pnlGesamt.Controls.Add(Me.lblT1)
        Me.pnlGesamt.Controls.Add(Me.lblT4)
        Me.pnlGesamt.Controls.Add(Me.txtT1)
        Me.pnlGesamt.Controls.Add(Me.txtT3)
        Me.pnlGesamt.Controls.Add(Me.lblT2)
        Me.pnlGesamt.Controls.Add(Me.lblT3)
        Me.pnlGesamt.Controls.Add(Me.txtT2)
        Me.pnlGesamt.Name = "pnlGesamt"
        '
        'frmÜbersicht
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlGesamt)
        Me.Controls.Add(Me.lblTP)
        Me.Controls.Add(Me.lblBitteWarten)
        Me.Controls.Add(Me.picUELogo)
        Me.KeyPreview = True
        Me.Name = "frmÜbersicht"
        CType(Me.picUELogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGesamt.ResumeLayout(False)
        Me.pnlGesamt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnLesen As System.Windows.Forms.Button
    Friend WithEvents lblNoData As System.Windows.Forms.Label
    Friend WithEvents txtHygMarke As System.Windows.Forms.TextBox
    Friend WithEvents lblHygMarke As System.Windows.Forms.Label
    Friend WithEvents txtT6 As System.Windows.Forms.TextBox
    Friend WithEvents lblT6 As System.Windows.Forms.Label
    Friend WithEvents txtT5 As System.Windows.Forms.TextBox
    Friend WithEvents lblT5 As System.Windows.Forms.Label
    Friend WithEvents txtT4 As System.Windows.Forms.TextBox
    Friend WithEvents lblT4 As System.Windows.Forms.Label
    Friend WithEvents txtT3 As System.Windows.Forms.TextBox
    Friend WithEvents lblT3 As System.Windows.Forms.Label
    Friend WithEvents txtT2 As System.Windows.Forms.TextBox
    Friend WithEvents lblT2 As System.Windows.Forms.Label
    Friend WithEvents txtT1 As System.Windows.Forms.TextBox
    Friend WithEvents lblT1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtZeit As System.Windows.Forms.TextBox
    Friend WithEvents lblZeit As System.Windows.Forms.Label
    Friend WithEvents txtDatum As System.Windows.Forms.TextBox
    Friend WithEvents lblNr As System.Windows.Forms.Label
    Friend WithEvents lblDatum As System.Windows.Forms.Label
    Friend WithEvents lblBitteWarten As System.Windows.Forms.Label
    Friend WithEvents picUELogo As System.Windows.Forms.PictureBox
    Friend WithEvents ComPort As System.IO.Ports.SerialPort
    Friend WithEvents lblTP As System.Windows.Forms.Label
    Friend WithEvents pnlGesamt As System.Windows.Forms.Panel
End Class
