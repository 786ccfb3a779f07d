<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfo))
        Me.lblUE = New System.Windows.Forms.Label()
        Me.llblEmail = New System.Windows.Forms.LinkLabel()
        Me.llblWWW = New System.Windows.Forms.LinkLabel()
        Me.btnSchließen = New System.Windows.Forms.Button()
        Me.tmrButtonFreigabe = New System.Windows.Forms.Timer(Me.components)
        Me.picUELogo = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSoftVersion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComPort = New System.IO.Ports.SerialPort(Me.components)
        CType(Me.picUELogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblUE
        '
        resources.ApplyResources(Me.lblUE, "lblUE")
        Me.lblUE.Name = "lblUE"
        '
        'llblEmail
        '
        resources.ApplyResources(Me.llblEmail, "llblEmail")
        Me.llblEmail.Name = "llblEmail"
        Me.llblEmail.TabStop = True
        '
        'llblWWW
        '
        resources.ApplyResources(Me.llblWWW, "llblWWW")
        Me.llblWWW.Name = "llblWWW"
        Me.llblWWW.TabStop = True
        '
        'btnSchließen
        '
        Me.btnSchließen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnSchließen, "btnSchließen")
        Me.btnSchließen.Name = "btnSchließen"
        Me.btnSchließen.UseVisualStyleBackColor = True
        '
        'tmrButtonFreigabe
        '
        Me.tmrButtonFreigabe.Interval = 1000
        '
        'picUELogo
        '
        Me.picUELogo.Image = My.Resources.Resources.UE_Logo
        resources.ApplyResources(Me.picUELogo, "picUELogo")
        Me.picUELogo.Name = "picUELogo"
        Me.picUELogo.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSoftVersion)
        Me.GroupBox1.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtSoftVersion
        '
        resources.ApplyResources(Me.txtSoftVersion, "txtSoftVersion")
        Me.txtSoftVersion.Name = "txtSoftVersion"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'frmInfo
        '
        Me.AcceptButton = Me.btnSchließen
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSchließen
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSchließen)
        Me.Controls.Add(Me.llblWWW)
        Me.Controls.Add(Me.llblEmail)
        Me.Controls.Add(Me.lblUE)
        Me.Controls.Add(Me.picUELogo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmInfo"
        CType(Me.picUELogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picUELogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblUE As System.Windows.Forms.Label
    Friend WithEvents llblEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents llblWWW As System.Windows.Forms.LinkLabel
    Friend WithEvents btnSchließen As System.Windows.Forms.Button
    Friend WithEvents tmrButtonFreigabe As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSoftVersion As System.Windows.Forms.TextBox
    Friend WithEvents ComPort As System.IO.Ports.SerialPort
End Class
