<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFehlerMeldg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFehlerMeldg))
        Me.lblFehlerÜSchrift = New System.Windows.Forms.Label()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.txtFehlerMeldg = New System.Windows.Forms.TextBox()
        Me.lblFehlerMeldg = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSchließen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblFehlerÜSchrift
        '
        resources.ApplyResources(Me.lblFehlerÜSchrift, "lblFehlerÜSchrift")
        Me.lblFehlerÜSchrift.Name = "lblFehlerÜSchrift"
        '
        'btnEmail
        '
        resources.ApplyResources(Me.btnEmail, "btnEmail")
        Me.btnEmail.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'txtFehlerMeldg
        '
        resources.ApplyResources(Me.txtFehlerMeldg, "txtFehlerMeldg")
        Me.txtFehlerMeldg.Name = "txtFehlerMeldg"
        '
        'lblFehlerMeldg
        '
        resources.ApplyResources(Me.lblFehlerMeldg, "lblFehlerMeldg")
        Me.lblFehlerMeldg.Name = "lblFehlerMeldg"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnSchließen
        '
        resources.ApplyResources(Me.btnSchließen, "btnSchließen")
        Me.btnSchließen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSchließen.Name = "btnSchließen"
        Me.btnSchließen.UseVisualStyleBackColor = True
        '
        'frmFehlerMeldg
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSchließen
        Me.ControlBox = False
        Me.Controls.Add(Me.txtFehlerMeldg)
        Me.Controls.Add(Me.btnSchließen)
        Me.Controls.Add(Me.btnEmail)
        Me.Controls.Add(Me.lblFehlerMeldg)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblFehlerÜSchrift)
        Me.Name = "frmFehlerMeldg"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFehlerÜSchrift As System.Windows.Forms.Label
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents txtFehlerMeldg As System.Windows.Forms.TextBox
    Friend WithEvents lblFehlerMeldg As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSchließen As System.Windows.Forms.Button
End Class
