''' <summary>
''' Declares frmSpezial as a Windows Forms form; this code adds no members of its own.
''' </summary>
Public Class frmSpezial
    Inherits System.Windows.Forms.Form

End Class
