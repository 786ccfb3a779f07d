''' <summary>
''' An about dialog that shows the published version and can't be closed until a countdown of five
''' timer ticks ends. Each tick lowers the counter and shows it on the close button, while
''' FormClosing cancels any close request as long as the counter is above zero. At zero the button
''' text becomes "Schließen", the button is enabled and the timer stops, and only then does a click
''' close the form. Link labels start a prefilled mail message or open a web page, and a Ctrl
''' double-click on the logo opens frmSpezial.
''' </summary>
Public Class frmInfo
    Private Declare Function ShellExecute Lib "Shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Long, ByVal lpOperation As String, _
                                         ByVal lpFile As String, ByVal lpParameters As String, _
                                         ByVal lpDirectory As String, ByVal nShowCmd As Long) As Long
    ''' <summary>
    ''' The timer stops when this reaches 0, so the Byte never goes below zero.
    ''' </summary>
    Dim zähler As Byte = 5

    Private Sub frmInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnSchließen.Text = "[ " & zähler & " ]"

        txtSoftVersion.Text = Globale.Veröffentlichungsversion()

        tmrButtonFreigabe.Start()
    End Sub
    Private Sub frmInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This also blocks the title-bar close button, not just btnSchließen.
        If zähler > 0 Then
            e.Cancel = True
        Else
            tmrButtonFreigabe.Stop()

        End If
    End Sub

    Private Sub tmrButtonFreigabe_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrButtonFreigabe.Tick
        zähler -= 1
        btnSchließen.Text = "[ " & zähler & " ]"

        If zähler = 0 Then
            btnSchließen.Text = "Schließen"
            btnSchließen.Enabled = True
            tmrButtonFreigabe.Stop()
        End If
    End Sub

    Private Sub btnSchließen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSchließen.Click
        ' The label is the only gate here, so clicks during the countdown do nothing.
        If sender.text = "Schließen" Then
            Me.Close()
        End If
    End Sub
    Private Sub llblEmail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblEmail.LinkClicked
        NeueNachricht("info@hersteller.example", "Rottegrad- Messssyetm RM 82 - Programmversion " & Me.ProductVersion, "Geben Sie hier Ihren Text ein")
    End Sub

    Private Sub NeueNachricht(ByVal sRecipient As String, Optional ByVal sSubject As String = "", Optional ByVal sBody As String = "")
        Dim sAllParam As String = ""
        If sSubject.Length > 0 Then AddMailParam(sAllParam, "subject=" & sSubject)
        ' CR and LF are percent-encoded so line breaks in the body stay in the mailto text.
        If sBody.Length > 0 Then AddMailParam(sAllParam, "body=" & sBody.Replace(vbCr, "%0d").Replace(vbLf, "%0a"))
        Process.Start("mailto: " & sRecipient & sAllParam)
    End Sub

    ''' <summary>
    ''' The first parameter gets "?" and later ones get "&amp;", so subject "A" and body "B" give
    ''' "?subject=A&amp;body=B".
    ''' </summary>
    Private Sub AddMailParam(ByRef sAllParam As String, ByVal sParam As String)
        If sAllParam = String.Empty Then
            sAllParam = "?" & sParam
        Else
            sAllParam = sAllParam & "&" & sParam
        End If
    End Sub

    Private Sub llblWWW_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblWWW.LinkClicked
        Process.Start("http://www.hersteller.example/")
    End Sub

    Private Sub picUELogo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picUELogo.DoubleClick
        ' The equality test needs Ctrl alone, so Ctrl+Shift won't open the form.
        If Control.ModifierKeys = Keys.Control Then
            frmSpezial.Show()
        End If
    End Sub
    Private Sub frmInfo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        If Control.ModifierKeys = Keys.Control Then

        End If
    End Sub



End Class
