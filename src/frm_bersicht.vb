' Shows the main overview screen: it centres its controls when loading, paints a grid of vertical
' lines with a rotated company name, and starts a data read from a button or a key. The flag
' geladen is set only after the layout is finished. Paint and the per-row visibility loop in
' AnzeigenÄnderung both check it. Reads go through Globale, whose DatenGelesen and
' VerbindungsProbleme flags decide whether the read button shows again.
Imports System.IO.Ports

Public Class frmÜbersicht

    Private geladen As Boolean = False

    ''' <summary>
    ''' Konstruktor
    ''' </summary>
    Public Sub New()
        ' Runs before InitializeComponent, so its effects are in place before any designer control
        ' is created.
        Globale.globKulturelles()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Hilfe Aufruf
    ''' </summary>
    Private Sub frmÜbersicht_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Help.ShowHelp(Me, frmHintergrund.meineHilfe.HelpNamespace, HelpNavigator.TopicId, "1007")
    End Sub

    ''' <summary>
    ''' Loadroutine
    ''' </summary>
    Private Sub frmÜbersicht_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call TextAnzeige()
        Me.WindowState = FormWindowState.Maximized
        Globale.DatenGelesen = False
        ' geladen is still False here, so only the panel layout runs and the per-row loop is
        ' skipped.
        Call AnzeigenÄnderung()

        ' Runs after maximizing, so it centres on the full width; for example, Width 1920 and
        ' label 400 gives Left 760.
        lblTP.Left = ((Me.Width / 2) - (lblTP.Width / 2))

        picUELogo.Left = Me.Width - 221
        picUELogo.Top = Me.Height - 164

        lblBitteWarten.Top = (Me.Height / 2) - (lblBitteWarten.Height / 2)
        lblBitteWarten.Left = (Me.Width / 2) - (lblBitteWarten.Width / 2)

        btnLesen.Left = (pnlGesamt.Width / 2) - (btnLesen.Width / 2)
        ' DatenGelesen was just set to False, so the button always starts out visible.
        btnLesen.Visible = Not Globale.DatenGelesen

        geladen = True


    End Sub

    ''' <summary>
    ''' Paintroutine
    ''' </summary>
    Private Sub frmÜbersicht_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If Not geladen Then Exit Sub
        Dim linienStift As New Pen(Color.Gainsboro, 1)
        Dim count% = 5

        ' Draws a line every 5 pixels, running past the top and bottom edges; a width of 1920
        ' gives lines at 5 to 1915.
        Do While count < (Me.Width)
            e.Graphics.DrawLine(linienStift, count, -10, count, Me.Height + 20) ' draw a vertical line
            count = count + 5
        Loop

        Dim schrift As Font = CustomFont.GetInstance(36, FontStyle.Regular)
        Dim ausrichtung As New StringFormat
        ausrichtung.Alignment = StringAlignment.Far

        Dim FirmenName As String = "Musterfirma Messsysteme AG"

        ' With a -90 degree rotation, a drawing point (x, y) lands at screen (y, -x), so the text
        ' reads upward in a column 20 pixels from the left edge. Far alignment puts the end of the
        ' string 10 pixels above lblTP.
        e.Graphics.RotateTransform(-90)

        e.Graphics.DrawString(FirmenName, schrift, Brushes.Snow, ((lblTP.Top - 10) * -1), 20, ausrichtung)
        ' Resets the rotation so that later drawing on this Graphics is not rotated.
        e.Graphics.ResetTransform()
        linienStift.Dispose()
        schrift.Dispose()
        ausrichtung.Dispose()


    End Sub

    ''' <summary>
    ''' Anzeigen weiterhin anzeigen
    ''' </summary>
    Public Sub AnzeigenÄnderung()

        lblHygMarke.Visible = My.Settings.AnzHygMarke
        ' The panel is 840 pixels wide with the hygiene-marker column and 757 without it.
        pnlGesamt.Width = IIf(My.Settings.AnzHygMarke, 840, 757)

        pnlGesamt.Left = (Me.Width / 2) - (pnlGesamt.Width / 2)


        btnLesen.Left = (pnlGesamt.Width / 2) - (btnLesen.Width / 2)
        lblNoData.Left = (pnlGesamt.Width / 2) - (lblNoData.Width / 2)

        If geladen Then
            Try
                ' Runs through ZeilenZahl-1 rows; for example, 11 gives txtHygMarke0 to
                ' txtHygMarke9. A missing name throws, and the empty Catch ends the loop there.
                For i = 0 To (Globale.ZeilenZahl - 2)
                    Me.pnlGesamt.Controls("txtHygMarke" & CStr(i)).Visible = My.Settings.AnzHygMarke

                Next
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Sprachabhängige Texte ausgeben
    ''' </summary>
    Private Sub TextAnzeige()
        lblTP.Text = My.Resources.frmÜbersicht_lblTP

        lblNoData.Text = My.Resources.frmÜbersicht_lblNoData


        lblBitteWarten.Text = My.Resources.frmÜbersicht_lblBitteWarten1 & vbNewLine & _
        My.Resources.frmÜbersicht_lblBitteWarten2

        btnLesen.Text = My.Resources.frmÜbersicht_btnLesen

        lblDatum.Text = My.Resources.frmÜbersicht_lblDatum

        lblZeit.Text = My.Resources.frmÜbersicht_lblZeit

        lblName.Text = My.Resources.frmÜbersicht_lblName

        lblHygMarke.Text = My.Resources.frmÜbersicht_lblHygMarke

    End Sub


    ''' <summary>
    ''' Checken ob O oder R gedrückt wurden
    ''' </summary>
    Private Sub frmÜbersicht_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Accepts the letter in either case.
        If CStr(e.KeyChar) = "O" Or CStr(e.KeyChar) = "o" Then
            Me.Cursor = Cursors.AppStarting
            frmSetup.ShowDialog()
            Me.Cursor = Cursors.Default
        End If

        If CStr(e.KeyChar) = "R" Or CStr(e.KeyChar) = "r" Then
            Call DatenLesen()
        End If
    End Sub


    ''' <summary>
    ''' Daten lesen
    ''' </summary>
    Private Sub btnLesen_Click(sender As Object, e As EventArgs) Handles btnLesen.Click
        Call DatenLesen()
    End Sub


    Private Sub picUELogo_DoubleClick(sender As Object, e As EventArgs) Handles picUELogo.DoubleClick
        ' Uses an equality test, so only Ctrl on its own qualifies, not Ctrl combined with other
        ' modifiers.
        If Control.ModifierKeys = Keys.Control Then
            Call Globale.UhrzeitLesen()
        End If
    End Sub

    ''' <summary>
    ''' Datenlesen abarbeiten
    ''' </summary>
    Private Sub DatenLesen()
        Me.Cursor = System.Windows.Forms.Cursors.AppStarting

        btnLesen.Visible = False

        Globale.DatenGelesen = False
        If Not Globale.VerbindungsProbleme Then
            Globale.globDatenLesen()
        End If

        ' After a connection problem, the wait label is hidden and the button is shown again so
        ' the user can retry.
        If Globale.VerbindungsProbleme Then
            lblBitteWarten.Visible = False
        End If

        If Globale.VerbindungsProbleme Then
            btnLesen.Visible = True
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Cleared on every call, so a problem only affects the current pass.
        Globale.VerbindungsProbleme = False
    End Sub

End Class
