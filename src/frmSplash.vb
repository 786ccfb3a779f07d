''' <summary>
''' Start screen that My.Application shows while frmHintergrund loads.
''' </summary>
Public Class frmSplash
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.BackgroundImage = My.Resources.Logo
        Me.ClientSize = My.Resources.Logo.Size
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

End Class
