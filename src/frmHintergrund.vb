' Main MDI window of the program. On load it may run the first-start language and setup dialogs,
' then applies the saved language, fills menu texts, picks a help file and shows frmÜbersicht as
' an MDI child. Menu and toolbar handlers hand reading, deleting, clock setting, opening and
' saving to global routines and then reset the shared flags they use. Printing walks the numbered
' text boxes in frmÜbersicht.pnlGesamt over one or more PrintPage calls, and the position is kept
' in form fields between calls. A language change closes the overview, sets the thread culture and
' saves the choice, and once loading is done it can restart the program through a helper
' executable; closing confirms, offers to save, then ends the process.
Imports System.Threading
Imports System.Globalization
Imports System.IO
Imports System.Drawing.Printing

Public Class frmHintergrund

    ''' <summary>
    ''' False until the end of frmHintergrund_Load. SprachUmstellung offers a restart only when this
    ''' is True, so applying the saved language during Load never triggers one; FormClosing sets it
    ''' back to False.
    ''' </summary>
    Dim geLaden As Boolean
    ''' <summary>
    ''' Set just before the restart helper is launched so FormClosing skips both the quit and the
    ''' save prompts; set back to False if the helper fails to start.
    ''' </summary>
    Dim sprachNeuStart As Boolean = False
    ''' <summary>
    ''' Tick counter for TopMostTimer; the check is "&gt; 3", so the fourth tick ends the overview's
    ''' TopMost state and stops the timer.
    ''' </summary>
    Dim TopMostZähler As Byte = 0
    ''' <summary>
    ''' Page number printed in the footer. It rises by one for each page that has a follow-up page
    ''' and drops back to 1 after the last page, so every print job starts at page 1.
    ''' </summary>
    Dim SeitenZähler As Integer = 1
#Region "Drucken"

    ''' <summary>
    ''' Rows drawn on the current page; the value 1 is what makes AusDruck draw the column header.
    ''' </summary>
    Dim zeilenAufSeite As Integer
    ''' <summary>
    ''' Index of the first panel row that the next PrintPage call prints.
    ''' </summary>
    Dim startZeile As Integer = 0
    ''' <summary>
    ''' Shared drawing font that AusDruck replaces for the title, header, data rows and each footer
    ''' part, and finally leaves as Arial 10.
    ''' </summary>
    Dim mFont As New Font("Arial", 12)

#End Region

#Region "Allgemein"

    ''' <summary>
    ''' Globale.globKulturelles runs before InitializeComponent, so whatever it sets up is already
    ''' in place when the designer code builds the controls and reads their resources.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist erforderlich.
        ' Fügen Sie Initialisierungscode nach dem InitializeComponent()-Aufruf hinzu.
        Globale.globKulturelles()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Unless a language restart is in progress, the user must confirm quitting, and when data has
    ''' been read, may save it first or cancel the close.
    ''' </summary>
    Private Sub frmHintergrund_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Globale.globKulturelles()

        If Not sprachNeuStart Then

            ' Answering No keeps the program open and skips the save prompt entirely.
            If MessageBox.Show(My.Resources.frmHintergrundBeendenText, My.Resources.frmHintergrundBeendenCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If

            ' Yes saves and then closes, No closes without saving, and Cancel aborts the close
            ' with nothing saved.
            If DatenGelesen Then
                Dim mResult As Windows.Forms.DialogResult
                mResult = MessageBox.Show(My.Resources.globlöscheTabelle_DatenSpeichernText, My.Resources.globlöscheTabelle_DatenSpeichernCaption, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                If mResult = DialogResult.Yes Then
                    globDatenSpeichern(False)
                End If

                If mResult = DialogResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If

                ' Cleared so that no later check sees unsaved data after the user has made the
                ' choice.
                DatenGelesen = False
            End If

        End If

        ' Cancel stops the normal close sequence of the form; End then stops the whole process at
        ' once.
        Me.Cursor = Cursors.WaitCursor
        e.Cancel = True
        geLaden = False

        End

    End Sub

    ''' <summary>
    ''' Order matters: first-start dialogs, then language, then menu texts and help file, and only
    ''' then is the overview shown and geLaden set.
    ''' </summary>
    Private Sub frmHintergrund_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim result As DialogResult
        Dim Meldung As String
        Dim mCaption As String

        Me.WindowState = FormWindowState.Maximized

        ' First start: cancelling the language dialog or the setup dialog ends the program before
        ' the main window is usable; only a confirmed setup clears NeuStart.
        If My.Settings.NeuStart Then
            result = frmSprachWahl.ShowDialog
            If result <> Windows.Forms.DialogResult.OK Then End

            Meldung = My.Resources.frmHintergrund_NeuStartText
            mCaption = My.Resources.frmHintergrund_NeuStartCaption
            MessageBox.Show(Meldung, mCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)

            If frmSetup.ShowDialog = Windows.Forms.DialogResult.OK Then
                My.Settings.NeuStart = False
            Else
                Meldung = My.Resources.frmHintergrund_EinstAbbruchText
                MessageBox.Show(Meldung, My.Resources.frmHintergrund_EinstAbbruchCaption)
                End
            End If

        End If

        ' A saved language goes through SprachUmstellung, which sets the culture and the flag
        ' icons; geLaden is still False, so no restart is offered. With no saved language the
        ' German icon and menu check are set without touching the culture.
        If My.Settings.Sprache <> "" Then
            Call SprachUmstellung(My.Settings.Sprache)

        Else
            'Sprach-Icon anpassen 
            frmÜbersicht.MdiParent = Me
            frmÜbersicht.Show()
            tsmDe.Image = My.Resources.de_1
            tsmnuDe.CheckState = CheckState.Checked
        End If
        ' Runs after the culture is set so that the menu and toolbar texts come from the matching
        ' resources.
        Call TextAnzeige()

        ' Runs after the language is known because the help file is chosen from
        ' My.Settings.Sprache.
        Call HilfeEinstellungen()

        ' Saved here as well so that an exit during setup does not repeat the first-start dialogs
        ' next time.
        My.Settings.NeuStart = False  'Vorbereitung für Neues Setup beim Programmstart
        My.Settings.Save()

        ' SprachUmstellung closes frmÜbersicht, so it is attached and shown again here in either
        ' branch.
        frmÜbersicht.MdiParent = Me
        frmÜbersicht.Show()

        ' Set last: from here on a language change asks whether to restart.
        geLaden = True

    End Sub

    Private Sub Test()

        Dim ByteArr1(4) As Byte


        ByteArr1(0) = 0
        ByteArr1(1) = 195
        ByteArr1(2) = 198
        ByteArr1(3) = 66

        Dim mWert As Single

        mWert = BitConverter.ToSingle(ByteArr1, 0)
        System.Threading.Thread.Sleep(100)
        MessageBox.Show(mWert)
        MessageBox.Show(Math.Round(mWert, 1))
    End Sub

    Private Sub TopMostTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopMostTimer.Tick

        TopMostZähler += 1
        ' TopMostZähler is a Byte starting at 0, so this branch runs on the fourth tick and the
        ' timer is stopped there.
        If TopMostZähler > 3 Then
            frmÜbersicht.TopMost = False
            TopMostTimer.Stop()
        End If

    End Sub

    ''' <summary>
    ''' Help defaults to en.chm beside the executing assembly and switches to "&lt;Sprache&gt;.chm"
    ''' from the same folder when that file exists; with Sprache "fr" and no fr.chm present, en.chm
    ''' is kept. It is called only from Load, so the help file follows the language that was active
    ''' at start-up.
    ''' </summary>
    Private Sub HilfeEinstellungen()

        Dim mDateiPfad As New FileInfo(Reflection.Assembly.GetExecutingAssembly.Location)
        meineHilfe.HelpNamespace = mDateiPfad.DirectoryName & "\en.chm"

        If File.Exists(mDateiPfad.DirectoryName & "\" & My.Settings.Sprache & ".chm") Then
            meineHilfe.HelpNamespace = mDateiPfad.DirectoryName & "\" & My.Settings.Sprache & ".chm"
        End If

    End Sub

#End Region

#Region "TSM_Optionen"

    ''' <summary>
    ''' The options dialog is modal; the AppStarting cursor is shown until it closes.
    ''' </summary>
    Private Sub tsmnuOptionen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionen.Click, tsmOptionen.Click

        Me.Cursor = Cursors.AppStarting

        frmSetup.ShowDialog()

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "TSM_Daten auslesen-löschen-uhr stellen"

    ''' <summary>
    ''' Public and bound to four menu items. DatenGelesen is cleared before reading, and the read is
    ''' skipped while VerbindungsProbleme is set. If the flag is set afterwards, the overview hides
    ''' its wait label and shows its read button again. The flag is then reset so the next click
    ''' tries again.
    ''' </summary>
    Public Sub Read_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRead.Click, mnuNeu.Click, tsmnuNeu.Click, tsmmRead.Click

        Me.Cursor = Cursors.AppStarting
        DatenGelesen = False

        If Not VerbindungsProbleme Then globDatenLesen()
        If VerbindungsProbleme Then frmÜbersicht.lblBitteWarten.Visible = False
        If VerbindungsProbleme Then frmÜbersicht.btnLesen.Visible = True
        Me.Cursor = Cursors.Default
        VerbindungsProbleme = False

    End Sub

    ''' <summary>
    ''' The clock is set only when the delete was not aborted; both flags are reset afterwards so
    ''' the next delete starts from a clear state.
    ''' </summary>
    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, tsmmDelete.Click

        Me.Cursor = Cursors.AppStarting
        globDatenLöschen()
        If Not löschAbbruch Then globUhrStellen(False)
        löschAbbruch = False  'reset
        Me.Cursor = Cursors.Default
        VerbindungsProbleme = False

    End Sub

    ''' <summary>
    ''' Calls globUhrStellen with True, whereas Delete_Click calls it with False, then hides the
    ''' overview's wait label and clears the connection flag.
    ''' </summary>
    Private Sub Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSet.Click, tsmmSet.Click

        Me.Cursor = Cursors.AppStarting
        globUhrStellen(True)
        frmÜbersicht.lblBitteWarten.Visible = False
        Me.Cursor = Cursors.Default
        VerbindungsProbleme = False

    End Sub

#End Region

#Region "TSM_Datei Speichern und Dateikonvertierung"

    Private Sub tsmnuÖffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmnuÖffnen.Click, mnuÖffnen.Click

        Me.Cursor = Cursors.AppStarting

        globDateiLesen()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The file name is "TP62_" plus two-digit year, month and day, each from Now, with ".xls";
    ''' False passed to globDatenSpeichern marks this as the automatic save.
    ''' </summary>
    Private Sub tsmnuSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmnuSpeichern.Click, mnuSpeichern.Click

        dateiName = "TP62_" & Format(Now, "yy") & Format(Now, "MM") & Format(Now, "dd") & ".xls"

        Call globDatenSpeichern(False)  'False= auto_Speichern

    End Sub

    ''' <summary>
    ''' The dialog opens in the configured save folder with the same dated default name. Cancel
    ''' returns before dateiName is changed, so an earlier name stays in use.
    ''' </summary>
    Private Sub mnuSpeichernUnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSpeichernUnter.Click

        dlgSpeichern.InitialDirectory = My.Settings.SpeicherPfad
        dlgSpeichern.FileName = "TP62_" & Format(Now, "yy") & Format(Now, "MM") & Format(Now, "dd") & ".xls"
        If dlgSpeichern.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            dateiName = dlgSpeichern.FileName
        End If

        Call globDatenSpeichern(True)  'True= SpeichernUnter

    End Sub

#End Region

#Region "TSM_Drucken"

    Private Sub tsmnuDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmnuDrucken.Click, mnuDrucken.Click

        Dim mDrucker As String

        ' Uses the configured printer, or StandardDrucker when the setting is Nothing or empty.
        mDrucker = IIf(IsNothing(My.Settings.Drucker) Or My.Settings.Drucker = "", StandardDrucker, My.Settings.Drucker)

        Dim pd As New PrintDocument
        pd.DocumentName = "Ausdruck TP 62 @ " & mDrucker

        pd.DefaultPageSettings.Landscape = False
        If Not (IsNothing(mDrucker)) Then
            pd.PrinterSettings.PrinterName = mDrucker
        End If

        ' A new PrintDocument is made per click, so the handler is attached exactly once per print
        ' job.
        AddHandler pd.PrintPage, AddressOf ÜbersichtDrucken
        pd.PrinterSettings.Copies = 1
        ' Print raises PrintPage again for as long as AusDruck leaves HasMorePages True; where to
        ' resume is kept in startZeile and zeilenAufSeite.
        pd.Print()

    End Sub

#End Region

#Region "TSM_Beenden Sprachumstellung Hilfe"

    Private Sub mnuBeenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBeenden.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Each language handler serves both the toolbar flag and the menu item, and returns when that
    ''' language is already checked, so re-selecting it causes no data warning or restart prompt.
    ''' </summary>
    Private Sub tsmDe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDe.Click, tsmnuDe.Click
        If tsmnuDe.CheckState = CheckState.Checked Then Exit Sub
        Call SprachUmstellung("de")
    End Sub

    Private Sub tsmEn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEn.Click, tsmnuEn.Click
        If tsmnuEn.CheckState = CheckState.Checked Then Exit Sub
        Call SprachUmstellung("en")
    End Sub

    Private Sub tsmFr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmFr.Click, tsmnuFr.Click
        If tsmnuFr.CheckState = CheckState.Checked Then Exit Sub
        Call SprachUmstellung("fr")
    End Sub

    Private Sub tsmEs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEs.Click, tsmnuEs.Click
        If tsmnuEs.CheckState = CheckState.Checked Then Exit Sub
        Call SprachUmstellung("es")
    End Sub

    Private Sub tsmIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmIt.Click, tsmnuIt.Click
        If tsmnuIt.CheckState = CheckState.Checked Then Exit Sub
        Call SprachUmstellung("it")
    End Sub

    ''' <summary>
    ''' The three help handlers open the chm file chosen by HilfeEinstellungen at its table of
    ''' contents, index or search page.
    ''' </summary>
    Private Sub mnuInhalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInhalt.Click
        Help.ShowHelp(Me, meineHilfe.HelpNamespace, HelpNavigator.TableOfContents)
    End Sub

    Private Sub mnuIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIndex.Click
        Help.ShowHelp(Me, meineHilfe.HelpNamespace, HelpNavigator.Index)
    End Sub

    Private Sub mnuSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSuchen.Click
        Help.ShowHelp(Me, meineHilfe.HelpNamespace, HelpNavigator.Find)
    End Sub

    ''' <summary>
    ''' The info form is shown without a dialog result, so this window stays usable.
    ''' </summary>
    Private Sub tsmnuHilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo.Click, tsmnuHilfe.Click
        frmInfo.Show()
    End Sub

#End Region

#Region "Drucken 62 Datensätze"

    ''' <summary>
    ''' PrintPage handler; all drawing and paging is done by AusDruck on the event's Graphics.
    ''' </summary>
    Private Sub ÜbersichtDrucken(ByVal obj As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        AusDruck(e.Graphics, e)

    End Sub

    Public Sub AusDruck(ByVal g As Graphics, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim mText As String
        Dim x1, y1 As Integer
        ' Row height in millimetres for both the header row and the data rows.
        Dim zeilenHöhe As Integer = 10

        Globale.globKulturelles()

        ' All coordinates below are millimetres from the page corner, so the table runs from x 20
        ' to x 180.
        g.PageUnit = GraphicsUnit.Millimeter
        Dim mStringFormat As New StringFormat
        Dim mPinsel As New SolidBrush(Color.Black)
        Dim mStift As New Pen(Brushes.Black, 0.25)

        mText = My.Resources.Daten & " TP 62"
        x1 = 20
        y1 = 25

        mFont = New Font("Arial", 12, FontStyle.Underline Or FontStyle.Bold)

        mStringFormat.Alignment = StringAlignment.Center
        ' The title is centred on x 100 because the format's alignment is Center.
        g.DrawString(mText, mFont, mPinsel, 100, 15, mStringFormat)

        Dim mDruckZeile As Short

        ' Each PrintPage call resumes at row startZeile and prints rows startZeile to
        ' ZeilenZahl-2, which is ZeilenZahl-1 rows numbered from 1. Every index in that range
        ' needs txtDatum, txtZeit, txtName, txtT1 to txtT6 (and txtHygMarke when shown) in
        ' frmÜbersicht.pnlGesamt, or Controls(...) returns Nothing and .Text throws. If
        ' startZeile is past the end, the loop does not run and HasMorePages keeps its default
        ' False.
        For mDruckZeile = startZeile To ZeilenZahl - 2
            zeilenAufSeite += 1

            ' zeilenAufSeite counts the loop passes since the last page break, so the column
            ' header is drawn only on the first pass of each page.
            If zeilenAufSeite = 1 Then

                e.Graphics.PageUnit = GraphicsUnit.Millimeter
                mFont = New Font("Arial", 11, FontStyle.Bold)
                mText = "#"
                g.DrawString(mText, mFont, mPinsel, x1 + 5, y1 + 3, mStringFormat)
                mText = My.Resources.ExcelSpaltenKopf_Datum
                g.DrawString(mText, mFont, mPinsel, x1 + 22, y1 + 3, mStringFormat)
                mText = My.Resources.frmHintergrund_AusdruckZeit
                g.DrawString(mText, mFont, mPinsel, x1 + 42, y1 + 3, mStringFormat)
                mText = My.Resources.frmHintergrund_AusdruckName
                g.DrawString(mText, mFont, mPinsel, x1 + 60, y1 + 3, mStringFormat)
                mText = "T1"
                ' With the hygiene column on, T1 to T6 are centred 12 mm apart starting at x1 +
                ' 76, leaving space for that column at x1 + 152; without it they are 15 mm apart
                ' from x1 + 77.5. With x1 = 20, T1 is centred at 96 mm or 97.5 mm.
                g.DrawString(mText, mFont, mPinsel, IIf(My.Settings.AnzHygMarke, x1 + 76, x1 + 77.5), y1 + 3, mStringFormat)
                mText = "T2"
                g.DrawString(mText, mFont, mPinsel, IIf(My.Settings.AnzHygMarke, x1 + 88, x1 + 92.5), y1 + 3, mStringFormat)
                mText = "T3"
                g.DrawString(mText, mFont, mPinsel, IIf(My.Settings.AnzHygMarke, x1 + 100, x1 + 107.5), y1 + 3, mStringFormat)
                mText = "T4"
                g.DrawString(mText, mFont, mPinsel, IIf(My.Settings.AnzHygMarke, x1 + 112, x1 + 122.5), y1 + 3, mStringFormat)
                mText = "T5"
                g.DrawString(mText, mFont, mPinsel, IIf(My.Settings.AnzHygMarke, x1 + 124, x1 + 137.5), y1 + 3, mStringFormat)
                mText = "T6"
                g.DrawString(mText, mFont, mPinsel, IIf(My.Settings.AnzHygMarke, x1 + 136, x1 + 152.5), y1 + 3, mStringFormat)

                ' The hygiene header is two resource texts on two lines and is drawn only when
                ' that column is enabled.
                mText = My.Resources.frmHintergrund_AusdruckHygMarke1 & vbCrLf & My.Resources.frmHintergrund_AusdruckHygMarke2
                If My.Settings.AnzHygMarke Then g.DrawString(mText, mFont, mPinsel, x1 + 152, y1 + 3, mStringFormat)

                ' Both layouts end at x 180: the T6 line is at x1 + 142 with the hygiene column,
                ' whose own line is at x1 + 160, and at x1 + 160 without it, so the box always
                ' meets the horizontal lines.
                g.DrawLine(mStift, x1, y1, 180, y1)  'Obere waagerechte Linie
                g.DrawLine(mStift, x1, y1 + zeilenHöhe, 180, y1 + zeilenHöhe)  'Untere waagerechte Linie
                g.DrawLine(mStift, x1, y1, x1, y1 + zeilenHöhe)     'linke Senkrechte "#"
                g.DrawLine(mStift, x1 + 10, y1, x1 + 10, y1 + zeilenHöhe)  'rechte Senkrechte "#"
                g.DrawLine(mStift, x1 + 35, y1, x1 + 35, y1 + zeilenHöhe)  'rechte Senkrechte "Datum"
                g.DrawLine(mStift, x1 + 50, y1, x1 + 50, y1 + zeilenHöhe)  'rechte Senkrechte "Zeit"
                g.DrawLine(mStift, x1 + 70, y1, x1 + 70, y1 + zeilenHöhe)  'rechte Senkrechte "Name"
                g.DrawLine(mStift, IIf(My.Settings.AnzHygMarke, x1 + 82, x1 + 85), y1, IIf(My.Settings.AnzHygMarke, x1 + 82, x1 + 85), y1 + zeilenHöhe)  'rechte Senkrechte "T1"
                g.DrawLine(mStift, IIf(My.Settings.AnzHygMarke, x1 + 94, x1 + 100), y1, IIf(My.Settings.AnzHygMarke, x1 + 94, x1 + 100), y1 + zeilenHöhe)  'rechte Senkrechte "T2"
                g.DrawLine(mStift, IIf(My.Settings.AnzHygMarke, x1 + 106, x1 + 115), y1, IIf(My.Settings.AnzHygMarke, x1 + 106, x1 + 115), y1 + zeilenHöhe)  'rechte Senkrechte "T3"
                g.DrawLine(mStift, IIf(My.Settings.AnzHygMarke, x1 + 118, x1 + 130), y1, IIf(My.Settings.AnzHygMarke, x1 + 118, x1 + 130), y1 + zeilenHöhe)  'rechte Senkrechte "T4"
                g.DrawLine(mStift, IIf(My.Settings.AnzHygMarke, x1 + 130, x1 + 145), y1, IIf(My.Settings.AnzHygMarke, x1 + 130, x1 + 145), y1 + zeilenHöhe)  'rechte Senkrechte "T5"
                g.DrawLine(mStift, IIf(My.Settings.AnzHygMarke, x1 + 142, x1 + 160), y1, IIf(My.Settings.AnzHygMarke, x1 + 142, x1 + 160), y1 + zeilenHöhe)  'rechte Senkrechte "T6-
                If My.Settings.AnzHygMarke Then g.DrawLine(mStift, x1 + 160, y1, x1 + 160, y1 + zeilenHöhe)  ''äußerste rechte Senkrechte "HygMarke"

            End If

            ' Data rows use a smaller regular font than the bold header.
            mFont = New Font("Arial", 10, FontStyle.Regular)

            ' y1 is advanced before drawing, so the header on each page fills y 25 to 35 and the
            ' first data row starts below it.
            y1 = y1 + zeilenHöhe

            ''Alle weiteren Zeilen , also alle Daten 
            Dim pnlGesamt As Panel

            zeilenHöhe = 10
            ' Rows are read straight from the text boxes on the overview's panel, not from a
            ' separate data store.
            pnlGesamt = frmÜbersicht.pnlGesamt

            mStringFormat.Alignment = StringAlignment.Center

            ' The printed number is the control index plus one, so the controls with suffix 0 are
            ' printed as row 1.
            mText = (mDruckZeile + 1)
            g.DrawString(mText, mFont, mPinsel, x1 + 5, y1 + 3, mStringFormat)
            ' Control names are a prefix plus the row index, for example "txtDatum" & "0" gives
            ' "txtDatum0".
            mText = pnlGesamt.Controls("txtDatum" & CStr(mDruckZeile)).Text
            g.DrawString(mText, mFont, mPinsel, x1 + 22, y1 + 3, mStringFormat)
            mText = pnlGesamt.Controls("txtZeit" & CStr(mDruckZeile)).Text
            g.DrawString(mText, mFont, mPinsel, x1 + 43, y1 + 3, mStringFormat)
            mText = pnlGesamt.Controls("txtName" & CStr(mDruckZeile)).Text
            g.DrawString(mText, mFont, mPinsel, x1 + 60, y1 + 3, mStringFormat)
            mText = pnlGesamt.Controls("txtT1" & CStr(mDruckZeile)).Text
            g.DrawString(mText, mFont, mPinsel, IIf(My.Settings.AnzHygMarke, x1 + 76, x1 + 77.5), y1 + 3, mStringFormat)
            mText = pnlGesamt.Controls("txtT2" & CStr(mDruckZeile)).Text
            g.DrawString(mText, mFont, mPinsel, IIf(My.Settings.AnzHygMarke, x1 + 88, x1 + 92.5), y1 + 3, mStringFormat)
            mText = pnlGesamt.Controls("txtT3" & CStr(mDruckZeile)).Text
            g.DrawString(mText, mFont, mPinsel, IIf(My.Settings.AnzHygMarke, x1 + 100, x1 + 107.5), y1 + 3, mStringFormat)
            mText = pnlGesamt.Controls("txtT4" & CStr(mDruckZeile)).Text
            g.DrawString(mText, mFont, mPinsel, IIf(My.Settings.AnzHygMarke, x1 + 112, x1 + 122.5), y1 + 3, mStringFormat)
            mText = pnlGesamt.Controls("txtT5" & CStr(mDruckZeile)).Text
            g.DrawString(mText, mFont, mPinsel, IIf(My.Settings.AnzHygMarke, x1 + 124, x1 + 137.5), y1 + 3, mStringFormat)
            mText = pnlGesamt.Controls("txtT6" & CStr(mDruckZeile)).Text
            g.DrawString(mText, mFont, mPinsel, IIf(My.Settings.AnzHygMarke, x1 + 136, x1 + 152.5), y1 + 3, mStringFormat)
            ' With the hygiene column off, mText still holds the T6 value, but the next line draws
            ' it only when the column is on.
            If My.Settings.AnzHygMarke Then mText = pnlGesamt.Controls("txtHygMarke" & CStr(mDruckZeile)).Text  'Hygiene Marke
            If My.Settings.AnzHygMarke Then g.DrawString(mText, mFont, mPinsel, x1 + 151, y1 + 3, mStringFormat)

            ' The same grid as in the header, drawn for each data row between y1 and y1 +
            ' zeilenHöhe.
            g.DrawLine(mStift, x1, y1, 180, y1)  'Obere waagerechte Linie
            g.DrawLine(mStift, x1, y1 + zeilenHöhe, 180, y1 + zeilenHöhe)  'Untere waagerechte Linie
            g.DrawLine(mStift, x1, y1, x1, y1 + zeilenHöhe)     'linke Senkrechte "#"
            g.DrawLine(mStift, x1 + 10, y1, x1 + 10, y1 + zeilenHöhe)  'rechte Senkrechte "#"
            g.DrawLine(mStift, x1 + 35, y1, x1 + 35, y1 + zeilenHöhe)  'rechte Senkrechte "Datum"
            g.DrawLine(mStift, x1 + 50, y1, x1 + 50, y1 + zeilenHöhe)  'rechte Senkrechte "Zeit"
            g.DrawLine(mStift, x1 + 70, y1, x1 + 70, y1 + zeilenHöhe)  'rechte Senkrechte "Name"
            g.DrawLine(mStift, IIf(My.Settings.AnzHygMarke, x1 + 82, x1 + 85), y1, IIf(My.Settings.AnzHygMarke, x1 + 82, x1 + 85), y1 + zeilenHöhe)  'rechte Senkrechte "T1"
            g.DrawLine(mStift, IIf(My.Settings.AnzHygMarke, x1 + 94, x1 + 100), y1, IIf(My.Settings.AnzHygMarke, x1 + 94, x1 + 100), y1 + zeilenHöhe)  'rechte Senkrechte "T2"
            g.DrawLine(mStift, IIf(My.Settings.AnzHygMarke, x1 + 106, x1 + 115), y1, IIf(My.Settings.AnzHygMarke, x1 + 106, x1 + 115), y1 + zeilenHöhe)  'rechte Senkrechte "T3"
            g.DrawLine(mStift, IIf(My.Settings.AnzHygMarke, x1 + 118, x1 + 130), y1, IIf(My.Settings.AnzHygMarke, x1 + 118, x1 + 130), y1 + zeilenHöhe)  'rechte Senkrechte "T4"
            g.DrawLine(mStift, IIf(My.Settings.AnzHygMarke, x1 + 130, x1 + 145), y1, IIf(My.Settings.AnzHygMarke, x1 + 130, x1 + 145), y1 + zeilenHöhe)  'rechte Senkrechte "T5"
            g.DrawLine(mStift, IIf(My.Settings.AnzHygMarke, x1 + 142, x1 + 160), y1, IIf(My.Settings.AnzHygMarke, x1 + 142, x1 + 160), y1 + zeilenHöhe)  'rechte Senkrechte "T6-
            If My.Settings.AnzHygMarke Then g.DrawLine(mStift, x1 + 160, y1, x1 + 160, y1 + zeilenHöhe)  ''äußerste rechte Senkrechte "HygMarke"

            ' Rows start at y 35 and step 10 mm, so the row drawn at y 255 is the first to reach
            ' the limit. Each page holds the header plus 23 rows, and the footer sits at y 265.
            ' The last row ends the job even when it fills the page.
            If y1 >= 250 And mDruckZeile < ZeilenZahl - 2 Then
                '2.Seite der Ausdrucks vorbereiten
                zeilenAufSeite = 0
                y1 = 25
                ' startZeile and zeilenAufSeite are form fields because PrintPage is raised once per
                ' page, so the position must survive between calls. Both go back to 0 after the
                ' last row so the next job starts from the top. The next page starts after the row
                ' just drawn.
                startZeile = mDruckZeile + 1
                ' Exit For still lets the footer below be drawn on this page before the print
                ' system asks for the next one.
                e.HasMorePages = True
                Exit For
            Else
                ' The last row resets both paging fields so that the next print job starts at row
                ' 0 with a fresh header.
                If mDruckZeile = ZeilenZahl - 2 Then
                    zeilenAufSeite = 0
                    startZeile = 0
                    e.HasMorePages = False
                    Exit For
                End If
            End If

        Next

        'Datum unten links ausdrucken
        mFont = New Font("Arial", 8)
        ' Short date pattern of the current thread culture, placed at the bottom left.
        mText = Format(Now, "d")
        g.DrawString(mText, mFont, mPinsel, 15, 265)

        'Seitenzahl 

        mFont = New Font("Arial", 10)
        mStringFormat.Alignment = StringAlignment.Center
        ' The page label is fixed text followed by the counter, centred on x 105.
        mText = "Seite " & SeitenZähler
        g.DrawString(mText, mFont, mPinsel, 105, 265, mStringFormat) 'Seitenzahl unten mittig

        'Copyright unten rechts ausdrucken
        mFont = New Font("Arial", 5)
        mStringFormat.Alignment = StringAlignment.Far
        ' The year comes from Now; Far alignment right-aligns the text against x 185.
        mText = "Muster Messtechnik © " & Year(Now)
        g.DrawString(mText, mFont, mPinsel, 185, 265, mStringFormat)

        ' The counter moves on only after this page's footer is drawn, so the next page shows the
        ' next number; after the last page, or when no rows were printed, it goes back to 1.
        If e.HasMorePages = True Then
            SeitenZähler += 1
        End If
        If e.HasMorePages = False Then SeitenZähler = 1

        ' Leaves the shared font at Arial 10 for the next call.
        mFont = New Font("Arial", 10)

    End Sub

#End Region

    ''' <summary>
    ''' Switches the UI language. Read data triggers a warning and a No aborts everything. All flag
    ''' icons and menu checks are reset and only the chosen one is marked; an unknown idiom leaves
    ''' all unchecked with culture de-DE. The overview is closed, the culture set and saved, and
    ''' after Load the user may restart the program.
    ''' </summary>
    Private Sub SprachUmstellung(ByVal idiom As String)
        Dim culture As String
        Dim MyDialog As DialogResult

        If DatenGelesen Then
            MyDialog = MessageBox.Show(My.Resources.frmHintergrund_SprachumstellungWarnung1 & vbCrLf & vbCrLf & _
                         My.Resources.frmHintergrund_SprachumstellungWarnung2, My.Resources.frmHintergrund_SprachumstellungWarnCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If MyDialog = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                ' Cleared because confirming the warning means the read data is discarded with the
                ' closed overview.
                DatenGelesen = False
            End If

        End If

        ' Fallback culture for an idiom not matched by the Select Case below.
        culture = "de-DE"
        tsmDe.Image = My.Resources.de
        tsmEn.Image = My.Resources.en
        tsmFr.Image = My.Resources.fr
        tsmEs.Image = My.Resources.es
        tsmIt.Image = My.Resources.it

        tsmnuDe.CheckState = CheckState.Unchecked
        tsmnuEn.CheckState = CheckState.Unchecked
        tsmnuFr.CheckState = CheckState.Unchecked
        tsmnuEs.CheckState = CheckState.Unchecked
        tsmnuIt.CheckState = CheckState.Unchecked

        Select Case idiom
            Case "de"
                'Sprach-Icon anpassen 
                tsmDe.Image = My.Resources.de_1

                tsmnuDe.CheckState = CheckState.Checked
                culture = "de-DE"

            Case "en"
                tsmEn.Image = My.Resources.en_1
                tsmnuEn.CheckState = CheckState.Checked
                culture = "en-GB"
            Case "fr"
                tsmFr.Image = My.Resources.fr_1
                tsmnuFr.CheckState = CheckState.Checked
                culture = "fr-FR"

            Case "es"
                tsmEs.Image = My.Resources.es_1
                tsmnuEs.CheckState = CheckState.Checked
                culture = "es-ES"

            Case "it"
                tsmIt.Image = My.Resources.it_1
                tsmnuIt.CheckState = CheckState.Checked
                culture = "it-IT"

        End Select

        ' Closing the default instance lets the next use of frmÜbersicht create a fresh form under
        ' the new culture; tabVorhanden is cleared along with it.
        frmÜbersicht.Close()
        tabVorhanden = False

        'Sichert die Kulturinfo über den ganzen Thread
        Thread.CurrentThread.CurrentCulture = New CultureInfo(culture)
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(culture)

        ' Saved before the restart question so that Load applies this language at the next start
        ' even if the user cancels.
        My.Settings.Sprache = idiom
        My.Settings.Save()

        'Nur wenn das Hauptprog geladen ist --: NeuStart nur bei erstmaligem Progstart erforderlich
        If geLaden Then

            Dim MyAntwort As DialogResult
            MyAntwort = MessageBox.Show(My.Resources.SprachUmstFrage_T1 & vbCrLf & My.Resources.SprachUmstFrage_T2, _
                                        My.Resources.SprachUmstFrage_C, MessageBoxButtons.OKCancel, _
                                        MessageBoxIcon.Question)

            ' Cancel keeps the new language saved and active on this thread, without a restart,
            ' and shows a fresh overview again.
            If MyAntwort = Windows.Forms.DialogResult.Cancel Then
                frmÜbersicht.MdiParent = Me
                frmÜbersicht.Show()
                Exit Sub
            End If

            My.Settings.Sprache = idiom
            My.Settings.Save()
            Me.Cursor = Cursors.AppStarting
            sprachNeuStart = True
            Dim progTP62 As New Process

            Dim AktDateiName As String
            ' Takes the part after the last backslash, so "dir\app.exe" becomes "app.exe".
            AktDateiName = Application.ExecutablePath.Substring(Application.ExecutablePath.LastIndexOf("\") + 1)

            ' The helper is expected in the program's startup folder and receives the full
            ' executable path, the bare file name and the idiom, separated by spaces.
            progTP62.StartInfo.FileName = Path.Combine(Application.StartupPath, "UE_Start.exe")
            progTP62.StartInfo.Arguments = Application.ExecutablePath & " " & AktDateiName & " " & idiom
            Try
                ' Once the helper has started, End stops this instance; if starting fails, the
                ' flag is cleared and the exception message is shown with the prefix "1".
                progTP62.Start()

                End
            Catch ex As Exception
                sprachNeuStart = False
                MessageBox.Show("1" & ex.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Every menu caption, toolbar text and tooltip is read from My.Resources, which follows the
    ''' current UI culture, so this must run after the culture is set; it is called only from Load.
    ''' </summary>
    Sub TextAnzeige()

        Me.mnuDatei.Text = My.Resources.mnuDatei
        Me.mnuNeu.Text = My.Resources.mnuDateiNeu
        Me.mnuÖffnen.Text = My.Resources.mnuDateiÖffnen
        Me.mnuSpeichern.Text = My.Resources.mnuDateiSpeichern
        Me.mnuSpeichernUnter.Text = My.Resources.mnuDateiSpeichernUnter
        Me.mnuDrucken.Text = My.Resources.mnuDateiDrucken
        Me.mnuBeenden.Text = My.Resources.mnuDateiBeenden
        Me.mnuExtras.Text = My.Resources.mnuExtras
        Me.mnuOptionen.Text = My.Resources.mnuExtrasOptionen
        Me.mnuRead.Text = My.Resources.mnuExtrasDatenAuslesen
        Me.mnuDelete.Text = My.Resources.mnuExtrasDatenLöschen
        Me.mnuSet.Text = My.Resources.mnuExtrasUhrStellen
        Me.mnuSprache.Text = My.Resources.mnuSprache
        Me.tsmnuDe.Text = My.Resources.mnuSpracheDe
        Me.tsmnuEn.Text = My.Resources.mnuSpracheEn
        Me.tsmnuFr.Text = My.Resources.mnuSpracheFr
        Me.tsmnuEs.Text = My.Resources.mnuSpracheEs
        Me.tsmnuIt.Text = My.Resources.mnuSpracheIt

        Me.mnuHilfe.Text = My.Resources.mnuHilfe
        Me.mnuInhalt.Text = My.Resources.mnuHilfeInhalt
        Me.mnuIndex.Text = My.Resources.mnuHilfeIndex
        Me.mnuSuchen.Text = My.Resources.mnuHilfeSuchen
        Me.mnuInfo.Text = My.Resources.mnuHilfeInfo
        'Toolstrip -- im Toolstrip kann der Text nicht so richtig zentriert werden

        Me.tsmmRead.Text = My.Resources.tsmReadTTT
        Me.tsmmDelete.Text = My.Resources.tsmDeleteTTT
        Me.tsmmSet.Text = My.Resources.tsmSetTTT
        Me.tsmOptionen.Text = My.Resources.tsmOptionenTTT


        'tooltips aktivieren
        Me.tsmnuNeu.ToolTipText = My.Resources.tsmnuNeuTTT
        Me.tsmnuÖffnen.ToolTipText = My.Resources.tsmnuÖffnenTTT
        Me.tsmnuSpeichern.ToolTipText = My.Resources.tsmnuSpeichernTTT
        Me.tsmnuDrucken.ToolTipText = My.Resources.tsmnuDruckenTTT
        Me.tsmnuHilfe.ToolTipText = My.Resources.tsmnuHilfeTTT

    End Sub

    ''' <summary>
    ''' Only a double-click with exactly Ctrl held (Ctrl plus Shift does not match) shows the
    ''' special read item and its separator, and starts SpezialTimer, whose first tick hides them
    ''' again.
    ''' </summary>
    Private Sub tsmnuHaupt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmnuHaupt.DoubleClick, mnuHaupt.DoubleClick
        If Control.ModifierKeys = Keys.Control Then

            Call SpezialTimer.Start()
            tsmnuSepSpezial.Visible = True
            tsmnuAuslesenSpezial.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Hides the special items at once, sends AnFrage the request "(v)" and writes any non-empty
    ''' reply to SpeicherInhalt.ue on the desktop; an empty reply writes no file. DatenGelesen is
    ''' cleared after the request.
    ''' </summary>
    Private Sub tsmnuAuslesenSpezial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmnuAuslesenSpezial.Click

        tsmnuSepSpezial.Visible = False
        tsmnuAuslesenSpezial.Visible = False

        Dim DesktopPath As String = _
        System.Environment.GetFolderPath( _
        System.Environment.SpecialFolder.Desktop)

        Dim returnWert As String = ""

        Try

            returnWert = AnFrage("(v)", True)
            DatenGelesen = False
            If returnWert <> "" Then
                ' A StreamWriter opened on a path overwrites an existing file of that name.
                Using st As New IO.StreamWriter(IO.Path.Combine(DesktopPath, "SpeicherInhalt.ue"))
                    st.Write(returnWert)
                    MessageBox.Show("Datei " & IO.Path.Combine(DesktopPath, "SpeicherInhalt.ue") & " geschrieben.")
                End Using
            End If

        Catch ex As Exception

            ' If AnFrage itself threw, returnWert is still empty and the file holds only the
            ' exception message.
            Using st As New IO.StreamWriter(IO.Path.Combine(DesktopPath, "SpeicherInhalt.ue"))
                st.Write(returnWert & vbCrLf & vbCrLf & ex.Message)
                MessageBox.Show("Datei " & IO.Path.Combine(DesktopPath, "SpeicherInhalt.ue") & " mit Fehlerprotokoll geschrieben.")
            End Using

        End Try

    End Sub

    ''' <summary>
    ''' Stopping on the first tick makes the timer one-shot, so the special items stay visible for a
    ''' single interval.
    ''' </summary>
    Private Sub SpezialTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpezialTimer.Tick

        SpezialTimer.Stop()
        tsmnuSepSpezial.Visible = False
        tsmnuAuslesenSpezial.Visible = False

    End Sub


End Class
