' Reads measurement records from a device over a serial port, shows them as a table of generated
' controls on the overview form, and saves or loads that table as a tab-separated file. Parsed
' values sit in parallel module arrays indexed by row, and createTable copies them into per-row
' controls. Saving reads the text back from those controls, not from the arrays, so createTable
' must run before globDatenSpeichern. Reading or loading first calls löscheTabelle, which may ask
' to save and, on Cancel, sets abBruch so the caller stops. Every serial exchange goes through
' AnFrage, which opens and closes the port for each request; shared flags such as
' VerbindungsProbleme and DatenGelesen carry state between the calls.
Imports System.IO.Ports
Imports System.Math
Imports System.IO
Imports System.Threading
Imports System.Threading.Thread
Imports System.Globalization

Module Globale
    ''' <summary>
    ''' Log path inside the settings folder of the program directory, with year and month in the
    ''' name, so each month writes to its own file.
    ''' </summary>
    Public logFile As String = My.Application.Info.DirectoryPath & "\settings\ereignisse_" & Format(Today, "yyMM") & ".lgf"
    ''' <summary>
    ''' Parallel row arrays: index n in each array belongs to the same measurement. Date and time
    ''' are kept as text, either a converted date or the raw substring when conversion fails.
    ''' </summary>
    Dim Messdatum(), Messzeit(), EName() As String
    Dim T1(), T2(), T3(), T4(), T5(), T6() As Decimal
    Dim HygMarke() As Integer
    ''' <summary>
    ''' Raw lines of a loaded file; element 0 is the header line, so data row x sits at x + 1.
    ''' </summary>
    Dim DatenZeile(1) As String
    ''' <summary>
    ''' Count of pieces in the device reply, or of file lines including the header, so the number of
    ''' table rows is ZeilenZahl - 1 and row loops run to ZeilenZahl - 2; 0 means no table is built.
    ''' </summary>
    Public ZeilenZahl As Integer = 0
    ''' <summary>
    ''' While True, AnFrage shows no "no data" message, so the erase command may go unanswered
    ''' without an error box.
    ''' </summary>
    Dim LöscheDaten As Boolean = False
    Public antwort As String = ""
    Public StandardDrucker As String = ""
    Public dateiName As String
    Public errMeldungOffen As Boolean
    Public DatenGelesen As Boolean = False
    ''' <summary>
    ''' VerbindungsProbleme is set after a failed exchange and suppresses further error boxes and
    ''' the save prompt in löscheTabelle until an exchange succeeds; WarteZeit is the pause in
    ''' milliseconds between sending a request and reading the reply.
    ''' </summary>
    Public VerbindungsProbleme As Boolean = False, WarteZeit As Integer = My.Settings.LesePause
    Public fehlerMeldung As String = ""
    Public tabVorhanden As Boolean = False
    ''' <summary>
    ''' Set when the user cancels the save prompt in löscheTabelle; globDatenLesen and
    ''' globDateiLesen then return without touching the table. It changes only when that prompt is
    ''' shown again.
    ''' </summary>
    Dim abBruch As Boolean = False
    Public löschAbbruch As Boolean = False
    ''' <summary>
    ''' Maps the language setting to a culture, falling back to de-DE for any value not listed, and
    ''' sets both the format culture and the UI culture of the current thread, so number and date
    ''' formatting and the localised resource strings follow the chosen language.
    ''' </summary>
    Public Sub globKulturelles()

        Dim culture As String = "de-DE"

        Select Case My.Settings.Sprache
            Case "en"
                culture = "en-GB"
            Case "fr"
                culture = "fr-FR"
            Case "es"
                culture = "es-ES"
            Case "it"
                culture = "it-IT"
        End Select

        Thread.CurrentThread.CurrentCulture = New CultureInfo(culture)
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(culture)

    End Sub
    ''' <summary>
    ''' Requests all records with "(v)" and waits for the end marker. Records are separated by CR:
    ''' characters 1 to 10 hold the date, 12 to 16 the time, tab fields 1 to 6 the six temperatures,
    ''' field 7 the hygiene mark, and the last four characters the name.
    ''' </summary>
    Public Sub globDatenLesen()

        ' Clearing an existing table may prompt to save; a Cancel there sets abBruch and this read
        ' is abandoned.
        If ZeilenZahl > 0 Then löscheTabelle()

        If abBruch Then Exit Sub

        ' Lets the form repaint before the blocking serial call, so the "please wait" label is
        ' actually visible.
        Application.DoEvents()

        If VerbindungsProbleme = False Then
            frmÜbersicht.lblBitteWarten.Visible = True
            frmÜbersicht.btnLesen.Visible = False
        End If

        Application.DoEvents()

        ' An empty reply means the port failed or nothing answered, and AnFrage has already
        ' reported it. "se" is the device's reply when its memory is empty.
        Dim DatenString As String = AnFrage("(v)", True)

        If DatenString <> "" Then

            frmÜbersicht.btnLesen.Visible = False
            frmÜbersicht.lblNoData.Visible = False

            ' Save and print are enabled for any non-empty reply.
            frmHintergrund.mnuSpeichern.Enabled = True
            frmHintergrund.mnuSpeichernUnter.Enabled = True
            frmHintergrund.tsmnuSpeichern.Enabled = True
            frmHintergrund.mnuDrucken.Enabled = True
            frmHintergrund.tsmnuDrucken.Enabled = True

            If DatenString = "se" Then
                'Keine Daten im Speicher gefunden
                DatenGelesen = False

                frmÜbersicht.lblBitteWarten.Visible = False
                frmÜbersicht.lblNoData.Visible = True

                Application.DoEvents()

                MessageBox.Show(My.Resources.globDatenLesen_SpeicherLeerText, My.Resources.globDatenLesen_SpeicherLeerCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                frmÜbersicht.btnLesen.Visible = True

                DatenGelesen = False
                Exit Sub
            End If

            Dim zeilen() As String
            ' The piece after the last CR holds the end marker and is not a record, which is why
            ' the loop stops at ZeilenZahl - 2. For example, "rec1" CR "rec2" CR "e" gives
            ' ZeilenZahl 3 and parses rows 0 and 1.
            zeilen = DatenString.Split(vbCr)
            ZeilenZahl = zeilen.Length


            ' Rows are 34 pixels apart, matching TabellenZeile; with ZeilenZahl 3 the panel
            ' becomes 60 + 2 * 34 = 128 pixels high.
            frmÜbersicht.pnlGesamt.Height = 60 + (ZeilenZahl - 1) * 34

            ' The logo moves below the panel only when the panel is taller than the background
            ' form.
            If frmÜbersicht.pnlGesamt.Height > frmHintergrund.Height Then frmÜbersicht.picUELogo.Top = frmÜbersicht.pnlGesamt.Height - 9

            ' Arrays get ZeilenZahl + 1 elements; the top two indices are never filled.
            ReDim Messdatum(ZeilenZahl), Messzeit(ZeilenZahl), EName(ZeilenZahl)
            ReDim T1(ZeilenZahl), T2(ZeilenZahl), T3(ZeilenZahl), T4(ZeilenZahl), T5(ZeilenZahl), T6(ZeilenZahl)
            ReDim HygMarke(ZeilenZahl)

            ' German culture lets CDate read the device's date text and CDec read decimal commas;
            ' this is why every dot is replaced by a comma first, e.g. "21.5" becomes "21,5" and
            ' parses as 21.5.
            My.Application.ChangeUICulture("de")
            My.Application.ChangeCulture("de")

            For n As Integer = 0 To ZeilenZahl - 2
                Try
                    ' If the date text does not convert, the raw ten characters are kept, and
                    ' createTable later shows them unchanged.
                    Messdatum(n) = CDate(zeilen(n).Substring(1, 10))
                Catch ex As Exception
                    Messdatum(n) = zeilen(n).Substring(1, 10)
                End Try

                Try
                    Messzeit(n) = CDate(zeilen(n).Substring(12, 5))
                Catch ex As Exception
                    Messzeit(n) = zeilen(n).Substring(12, 5)
                End Try

                ' Each value is taken by splitting the whole record again; field 0 holds the
                ' leading date and time text.
                T1(n) = CDec(Split(zeilen(n), vbTab, , vbBinaryCompare)(1).Replace(".", ","))
                T2(n) = CDec(Split(zeilen(n), vbTab, , vbBinaryCompare)(2).Replace(".", ","))
                T3(n) = CDec(Split(zeilen(n), vbTab, , vbBinaryCompare)(3).Replace(".", ","))
                T4(n) = CDec(Split(zeilen(n), vbTab, , vbBinaryCompare)(4).Replace(".", ","))
                T5(n) = CDec(Split(zeilen(n), vbTab, , vbBinaryCompare)(5).Replace(".", ","))
                T6(n) = CDec(Split(zeilen(n), vbTab, , vbBinaryCompare)(6).Replace(".", ","))
                ' With TP62_S set, no hygiene mark is kept. At a threshold of exactly 55 the mark
                ' the device sends in field 7 is used; any other threshold is computed here from
                ' the temperatures.
                If My.Settings.TP62_S = False Then
                    If My.Settings.HygTemperatur = 55 Then
                        HygMarke(n) = CInt((Split(zeilen(n), vbTab, , vbBinaryCompare)(7)))
                    Else
                        globHygieneBerechnung(n)

                    End If
                End If

                ' Count on a String is its character count, so this takes the final four
                ' characters.
                EName(n) = zeilen(n).Substring(zeilen(n).Count - 4)
            Next

            ' Restores the culture of the chosen language, in which the table is shown and saved.
            globKulturelles()

            createTable(ZeilenZahl)
        Else
            ' With no reply, createTable(0) runs löscheTabelle, which empties the arrays and
            ' brings the overview form back in its empty state.
            createTable(0)
            If VerbindungsProbleme = False Then frmÜbersicht.lblNoData.Visible = True
            frmÜbersicht.btnLesen.Visible = True
        End If

        frmÜbersicht.lblBitteWarten.Visible = False

    End Sub
    ''' <summary>
    ''' Finds the first of T1 to T6 at or above the hygiene threshold and turns its position into a
    ''' mark. Consecutive sensors count as 20 apart, so the gap between sensor k and k+1 starts at
    ''' 20 * (k - 1). T1 already at the threshold gives 0, and no sensor reaching it gives 101.
    ''' </summary>
    Private Sub globHygieneBerechnung(ByVal i As Integer)
        Dim Grenzt As Integer = My.Settings.HygTemperatur

        If T1(i) >= Grenzt Then
            HygMarke(i) = 0
        Else
            If T2(i) >= Grenzt Then
                HygMarke(i) = globBerechneMarke(0, T1(i), T2(i))
            Else
                If T3(i) >= Grenzt Then
                    HygMarke(i) = globBerechneMarke(20, T2(i), T3(i))
                Else
                    If T4(i) >= Grenzt Then
                        HygMarke(i) = globBerechneMarke(40, T3(i), T4(i))
                    Else
                        If T5(i) >= Grenzt Then
                            HygMarke(i) = globBerechneMarke(60, T4(i), T5(i))
                        Else
                            If T6(i) >= Grenzt Then
                                HygMarke(i) = globBerechneMarke(80, T5(i), T6(i))
                            Else
                                HygMarke(i) = 101
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Splits the gap between the lower and upper readings into 20 equal steps and returns the
    ''' offset plus the first step whose rounded-up rise reaches the threshold. Example with
    ''' threshold 55, lower 50, upper 60, offset 20: the delta is 0.5; at b = 8 Ceiling(4.0) gives
    ''' 54, still below; at b = 9 Ceiling(4.5) gives 55, so the result is 29.
    ''' </summary>
    Private Function globBerechneMarke(ByVal UAbstand As Integer, ByVal Tunterhalb As Decimal, ByVal Toberhalb As Decimal) As Integer
        Dim Delta100 As Decimal = (Toberhalb - Tunterhalb) / 20

        Dim b As Integer
        ' Callers only pass an upper reading at or above the threshold, so b = 20 (lower plus the
        ' full rounded-up gap) always satisfies the test and the loop exits within 20 steps.
        For b = 1 To 20
            If Tunterhalb + Ceiling(Delta100 * b) >= My.Settings.HygTemperatur Then
                Exit For
            End If
        Next

        Return UAbstand + b
    End Function
    ''' <summary>
    ''' Recomputes every mark from the stored temperatures, e.g. after the threshold setting
    ''' changed, and writes it into the existing row controls. It needs a built table with hygiene
    ''' boxes (TP62_S off); otherwise the control lookup returns Nothing.
    ''' </summary>
    Public Sub globAktualisiereMarke()
        For i As Integer = 0 To ZeilenZahl - 2
            globHygieneBerechnung(i)
            frmÜbersicht.pnlGesamt.Controls("txtHygMarke" & i).Text = HygMarke(i) & " cm "
        Next
    End Sub
    ''' <summary>
    ''' Loads a file in the layout globDatenSpeichern writes: a header line, then per row date,
    ''' time, "_" plus name, T1 to T6 and the hygiene mark, separated by tabs.
    ''' </summary>
    Public Sub globDateiLesen()

        If ZeilenZahl > 0 Then löscheTabelle()

        If abBruch Then Exit Sub

        frmÜbersicht.btnLesen.Visible = False
        frmÜbersicht.lblNoData.Visible = False
        frmHintergrund.mnuDrucken.Enabled = True
        frmHintergrund.tsmnuDrucken.Enabled = True

        Dim x As Integer = 0

        frmHintergrund.dlgDateiPfad.InitialDirectory = My.Settings.SpeicherPfad

        ' Cancel puts the form back in its "no data" state and disables printing again.
        If frmHintergrund.dlgDateiPfad.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            frmÜbersicht.btnLesen.Visible = True
            frmÜbersicht.lblNoData.Visible = True
            frmHintergrund.mnuDrucken.Enabled = False
            frmHintergrund.tsmnuDrucken.Enabled = False
            Exit Sub
        End If

        Dim dateiPfad As String = frmHintergrund.dlgDateiPfad.FileName

        ' Keeps only the file name; it stays in the shared dateiName, so a later plain save writes
        ' under this name in the storage folder.
        dateiName = dateiPfad.Remove(0, dateiPfad.LastIndexOf("\") + 1)

        ' A missing file offers one more pick from the dialog; No or Cancel leaves the table
        ' cleared.
        If Not File.Exists(dateiPfad) Then
            Dim dResult As DialogResult = MessageBox.Show(My.Resources.globDateiLaden_DateiNichtVorhandenText1 & dateiName & My.Resources.globDateiLaden_DateiNichtVorhandenText2, My.Resources.globDateiLaden_DateiNichtVorhandenCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
            If dResult = DialogResult.Yes Then
                If frmHintergrund.dlgDateiPfad.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                Else
                    dateiPfad = frmHintergrund.dlgDateiPfad.FileName
                    dateiName = dateiPfad.Remove(0, dateiPfad.LastIndexOf("\") + 1)
                End If
            Else
                Exit Sub
            End If
        End If

        Dim SR As New StreamReader(dateiPfad)

        ' Each line grows the array by one, and x ends as the total line count, header included.
        Do While Not SR.EndOfStream
            ReDim Preserve DatenZeile(x)
            DatenZeile(x) = SR.ReadLine
            x += 1
        Loop
        SR.Close()

        ' The header is counted, so rows = ZeilenZahl - 1, as in globDatenLesen.
        ZeilenZahl = x
        frmÜbersicht.pnlGesamt.Height = 60 + (ZeilenZahl - 1) * 34
        frmÜbersicht.picUELogo.Top = frmÜbersicht.pnlGesamt.Height - 9

        ReDim Messdatum(ZeilenZahl), Messzeit(ZeilenZahl), EName(ZeilenZahl)
        ReDim T1(ZeilenZahl), T2(ZeilenZahl), T3(ZeilenZahl), T4(ZeilenZahl), T5(ZeilenZahl), T6(ZeilenZahl)
        ReDim HygMarke(ZeilenZahl)

        ' The current culture is remembered so it can be restored after parsing with German rules.
        Dim aktKultur As String = My.Application.Culture.ToString
        My.Application.ChangeUICulture("de")
        My.Application.ChangeCulture("de")

        ' x is the row index; the file line is x + 1 because of the header. Upper bound minus one
        ' equals ZeilenZahl - 2.
        For x = 0 To DatenZeile.GetUpperBound(0) - 1
            If Not IsNothing(DatenZeile(x + 1)) Then

                ' The time column is the first eight characters, optionally followed after a space
                ' by "a.m." or "p.m.". "03:15:00 p.m." becomes 15:15, and "12:05:00 a.m." gets 12
                ' hours added, ending at 00:05 of the next day. If the text does not convert, the
                ' value stays at midnight.
                Dim messZeitText As String = DatenZeile(x + 1).Split(vbTab)(1)
                Dim messZeitWert As DateTime
                Try
                    messZeitWert = CDate(Left(messZeitText, 8))
                Catch ex As Exception

                End Try


                If messZeitText.Count > 8 Then
                    If messZeitText.Substring(9) = "p.m." And Not Hour(messZeitWert) = 12 Then messZeitWert = messZeitWert.AddHours(12)

                    If messZeitText.Substring(9) = "a.m." And Hour(messZeitWert) = 12 Then messZeitWert = messZeitWert.AddHours(12)
                End If


                Try
                    Messdatum(x) = CDate(DatenZeile(x + 1).Split(vbTab)(0))
                Catch ex As Exception
                    Messdatum(x) = DatenZeile(x + 1).Split(vbTab)(0)
                End Try

                ' Assigning the DateTime to the String array converts it with the German culture
                ' active here; createTable reformats it for display.
                Messzeit(x) = messZeitWert

                ' Removes the "_" that globDatenSpeichern puts in front of each name.
                EName(x) = DatenZeile(x + 1).Split(vbTab)(2).Substring(1)

                ' The file holds the numbers in the language's format; as in globDatenLesen the
                ' dots become commas. CInt rounds to whole numbers, so a saved 21,5 loads as 22.
                T1(x) = CInt(DatenZeile(x + 1).Split(vbTab)(3).Replace(".", ","))
                T2(x) = CInt(DatenZeile(x + 1).Split(vbTab)(4).Replace(".", ","))
                T3(x) = CInt(DatenZeile(x + 1).Split(vbTab)(5).Replace(".", ","))
                T4(x) = CInt(DatenZeile(x + 1).Split(vbTab)(6).Replace(".", ","))
                T5(x) = CInt(DatenZeile(x + 1).Split(vbTab)(7).Replace(".", ","))
                T6(x) = CInt(DatenZeile(x + 1).Split(vbTab)(8).Replace(".", ","))
                HygMarke(x) = CInt(DatenZeile(x + 1).Split(vbTab)(9))

            End If
        Next

        ' Restores the remembered culture before the controls are filled, so dates and times
        ' appear in the user's format.
        My.Application.ChangeUICulture(aktKultur)
        My.Application.ChangeCulture(aktKultur)

        createTable(ZeilenZahl)
    End Sub
    ''' <summary>
    ''' Erases the device memory. With unsaved read data it offers to save (Cancel sets löschAbbruch
    ''' and stops). Otherwise it warns and offers to read the data first (Cancel stops). It then
    ''' probes the device with "(i)" and sends the erase command "(n)".
    ''' </summary>
    Public Sub globDatenLöschen()
        globKulturelles()

        If DatenGelesen Then
            Dim speich As DialogResult = MessageBox.Show(My.Resources.globlöscheTabelle_DatenSpeichernText, My.Resources.globlöscheTabelle_DatenSpeichernCaption, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If speich = DialogResult.Yes Then
                globDatenSpeichern()
                DatenGelesen = False
            End If
            If speich = DialogResult.Cancel Then
                löschAbbruch = True
                Exit Sub
            End If
        Else
            Dim dResult As DialogResult = MessageBox.Show(My.Resources.globDatenLöschen_AbFrageText1 & vbCrLf & My.Resources.globDatenLöschen_AbFrageText2, My.Resources.globDatenLöschen_AbFrageCaption, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)

            If dResult = DialogResult.Cancel Then Exit Sub
            ' Reading first runs the usual clearing and prompting path, so the user can still save
            ' the data before it is erased.
            If dResult = DialogResult.Yes Then globDatenLesen()
        End If

        Dim geantwortet As Boolean
        ' The confirmation is shown only if the device answered this probe, since the reply to the
        ' erase command is not checked.
        If AnFrage("(i)", False) <> "" Then geantwortet = True

        ' Set only around the erase command, so its empty reply raises no error box.
        LöscheDaten = True
        AnFrage("(n)", False)

        If geantwortet Then MessageBox.Show(My.Resources.globDatenLöschen_LöschBestText, My.Resources.globDatenLöschen_LöschBestCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        LöscheDaten = False
    End Sub
    ''' <summary>
    ''' Builds rows 0 to anzahlZeilen - 2 through TabellenZeile and fills them. Dates use the short
    ''' date format "d" and times the short time format "t" of the current culture, falling back to
    ''' the raw text. The "°C" and " cm " suffixes are what globDatenSpeichern splits on when
    ''' reading the values back.
    ''' </summary>
    Private Sub createTable(ByVal anzahlZeilen As Integer)
        If anzahlZeilen > 0 Then
            For i As Integer = 0 To anzahlZeilen - 2
                TabellenZeile(i)

                ' Row labels are numbered from 1.
                frmÜbersicht.pnlGesamt.Controls("lblNr" & i).Text = i + 1

                Try
                    frmÜbersicht.pnlGesamt.Controls("txtDatum" & i).Text = Format(CDate(Messdatum(i)), "d")
                Catch ex As Exception
                    frmÜbersicht.pnlGesamt.Controls("txtDatum" & i).Text = Messdatum(i)
                End Try

                Try
                    frmÜbersicht.pnlGesamt.Controls("txtZeit" & i).Text = Format(CDate(Messzeit(i)), "t")
                Catch ex As Exception
                    frmÜbersicht.pnlGesamt.Controls("txtZeit" & i).Text = Messzeit(i)
                End Try

                frmÜbersicht.pnlGesamt.Controls("txtName" & i).Text = EName(i)

                frmÜbersicht.pnlGesamt.Controls("txtT1" & i).Text = T1(i) & "°C"
                frmÜbersicht.pnlGesamt.Controls("txtT2" & i).Text = T2(i) & "°C"
                frmÜbersicht.pnlGesamt.Controls("txtT3" & i).Text = T3(i) & "°C"
                frmÜbersicht.pnlGesamt.Controls("txtT4" & i).Text = T4(i) & "°C"
                frmÜbersicht.pnlGesamt.Controls("txtT5" & i).Text = T5(i) & "°C"
                frmÜbersicht.pnlGesamt.Controls("txtT6" & i).Text = T6(i) & "°C"
                If My.Settings.TP62_S = False Then
                    frmÜbersicht.pnlGesamt.Controls("txtHygMarke" & i).Text = HygMarke(i) & " cm "
                End If
            Next

            ' Marks the table as present, so the next clearing asks about saving.
            tabVorhanden = True
        Else
            ' Zero rows means clearing everything and showing the read button again.
            löscheTabelle()
            tabVorhanden = False
            frmÜbersicht.btnLesen.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Removes all generated row controls and resets arrays, flags and menus. When data or a table
    ''' exists, it first asks to save, unless connection problems are flagged; in that case the
    ''' result stays at its default, no button, so nothing is saved and clearing goes ahead. Cancel
    ''' leaves everything untouched and returns with abBruch set.
    ''' </summary>
    Public Sub löscheTabelle()

        globKulturelles()

        If DatenGelesen = True Or tabVorhanden Then
            Dim wasSpeichern As DialogResult
            If VerbindungsProbleme = False Then wasSpeichern = MessageBox.Show(My.Resources.globlöscheTabelle_DatenSpeichernText, My.Resources.globlöscheTabelle_DatenSpeichernCaption, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            abBruch = (wasSpeichern = DialogResult.Cancel)

            If wasSpeichern = DialogResult.Yes Then globDatenSpeichern()
            If wasSpeichern = DialogResult.Cancel Then Exit Sub
            DatenGelesen = False
        End If

        ' Uses the current ZeilenZahl to find the control names, so ZeilenZahl must still describe
        ' the table being removed; the callers set the new count afterwards.
        For i As Integer = 0 To ZeilenZahl - 2
            frmÜbersicht.pnlGesamt.Controls.RemoveByKey("lblNr" & i)
            frmÜbersicht.pnlGesamt.Controls.RemoveByKey("txtDatum" & i)
            frmÜbersicht.pnlGesamt.Controls.RemoveByKey("txtZeit" & i)
            frmÜbersicht.pnlGesamt.Controls.RemoveByKey("txtName" & i)
            frmÜbersicht.pnlGesamt.Controls.RemoveByKey("txtT1" & i)
            frmÜbersicht.pnlGesamt.Controls.RemoveByKey("txtT2" & i)
            frmÜbersicht.pnlGesamt.Controls.RemoveByKey("txtT3" & i)
            frmÜbersicht.pnlGesamt.Controls.RemoveByKey("txtT4" & i)
            frmÜbersicht.pnlGesamt.Controls.RemoveByKey("txtT5" & i)
            frmÜbersicht.pnlGesamt.Controls.RemoveByKey("txtT6" & i)
            ' The hygiene box exists only when TP62_S is off.
            Try
                frmÜbersicht.pnlGesamt.Controls.RemoveByKey("txtHygMarke" & i)
            Catch ex As Exception
            End Try
        Next

        ReDim Messdatum(1), Messzeit(1), EName(1)
        ReDim T1(1), T2(1), T3(1), T4(1), T5(1), T6(1)
        ReDim HygMarke(1)
        DatenGelesen = False
        tabVorhanden = False

        frmHintergrund.mnuSpeichern.Enabled = False
        frmHintergrund.mnuSpeichernUnter.Enabled = False
        frmHintergrund.tsmnuSpeichern.Enabled = False
        frmHintergrund.mnuDrucken.Enabled = False
        frmHintergrund.tsmnuDrucken.Enabled = False

        ' Closing the default instance and showing it again as a child of the background form
        ' brings the overview back with its designer layout.
        frmÜbersicht.Close()
        frmÜbersicht.MdiParent = frmHintergrund
        frmÜbersicht.Show()
    End Sub
    ''' <summary>
    ''' Creates one row of controls. Position and width are copied from the designer template
    ''' controls on frmÜbersicht, and the top is shifted by 34 pixels per row. Names are the
    ''' template's prefix plus the row number, the keys that createTable and löscheTabelle look up.
    ''' </summary>
    Private Sub TabellenZeile(ByVal ZNr As Integer)
        Dim y As Integer = frmÜbersicht.txtDatum.Top + 34 * ZNr
        ' Alternating background: row 0 gets WhiteSmoke, row 1 Gainsboro, and so on.
        Dim farbe As Integer = (ZNr + 1) Mod 2
        Dim schrift As New Font("Arial", 10)

        Dim hgFarbe As Color = IIf(farbe = 0, Color.FromName("Gainsboro"), Color.FromName("WhiteSmoke"))

        Dim neuLabel As New Label

        With neuLabel
            .Name = "lblNr" & ZNr
            .Font = schrift
            .Top = y + 2
            .Left = frmÜbersicht.lblNr.Left
            .Width = frmÜbersicht.lblNr.Width
            .TextAlign = ContentAlignment.MiddleRight
        End With

        frmÜbersicht.pnlGesamt.Controls.Add(neuLabel)

        Dim neuTxt As New TextBox
        ' The row number uses Arial 10; all text boxes use Arial 11.
        schrift = New Font("Arial", 11)

        With neuTxt
            .Name = "txtDatum" & ZNr
            .Font = schrift
            .Top = y
            .Left = frmÜbersicht.txtDatum.Left
            .Width = frmÜbersicht.txtDatum.Width
            .BackColor = hgFarbe
            .ReadOnly = True
            .TextAlign = HorizontalAlignment.Center
        End With

        frmÜbersicht.pnlGesamt.Controls.Add(neuTxt)

        neuTxt = New TextBox
        With neuTxt
            .Name = "txtZeit" & ZNr
            .Font = schrift
            .Top = y
            .Left = frmÜbersicht.txtZeit.Left
            .Width = frmÜbersicht.txtZeit.Width
            .BackColor = hgFarbe
            .ReadOnly = True
            .TextAlign = HorizontalAlignment.Center
        End With

        frmÜbersicht.pnlGesamt.Controls.Add(neuTxt)

        neuTxt = New TextBox
        With neuTxt
            .Name = "txtName" & ZNr
            .Font = schrift
            .Top = y
            .Left = frmÜbersicht.txtName.Left
            .Width = frmÜbersicht.txtName.Width
            .BackColor = hgFarbe
            .ReadOnly = True
            .TextAlign = HorizontalAlignment.Center
        End With

        frmÜbersicht.pnlGesamt.Controls.Add(neuTxt)

        neuTxt = New TextBox
        With neuTxt
            .Name = "txtT1" & ZNr
            .Font = schrift
            .Top = y
            .Left = frmÜbersicht.txtT1.Left
            .Width = frmÜbersicht.txtT1.Width
            .BackColor = hgFarbe
            .ReadOnly = True
            .TextAlign = HorizontalAlignment.Center
        End With

        frmÜbersicht.pnlGesamt.Controls.Add(neuTxt)

        neuTxt = New TextBox
        With neuTxt
            .Name = "txtT2" & ZNr
            .Font = schrift
            .Top = y
            .Left = frmÜbersicht.txtT2.Left
            .Width = frmÜbersicht.txtT2.Width
            .BackColor = hgFarbe
            .ReadOnly = True
            .TextAlign = HorizontalAlignment.Center
        End With

        frmÜbersicht.pnlGesamt.Controls.Add(neuTxt)

        neuTxt = New TextBox
        With neuTxt
            .Name = "txtT3" & ZNr
            .Font = schrift
            .Top = y
            .Left = frmÜbersicht.txtT3.Left
            .Width = frmÜbersicht.txtT3.Width
            .BackColor = hgFarbe
            .ReadOnly = True
            .TextAlign = HorizontalAlignment.Center
        End With

        frmÜbersicht.pnlGesamt.Controls.Add(neuTxt)

        neuTxt = New TextBox
        With neuTxt
            .Name = "txtT4" & ZNr
            .Font = schrift
            .Top = y
            .Left = frmÜbersicht.txtT4.Left
            .Width = frmÜbersicht.txtT4.Width
            .BackColor = hgFarbe
            .ReadOnly = True
            .TextAlign = HorizontalAlignment.Center
        End With

        frmÜbersicht.pnlGesamt.Controls.Add(neuTxt)

        neuTxt = New TextBox
        With neuTxt
            .Name = "txtT5" & ZNr
            .Font = schrift
            .Top = y
            .Left = frmÜbersicht.txtT5.Left
            .Width = frmÜbersicht.txtT5.Width
            .BackColor = hgFarbe
            .ReadOnly = True
            .TextAlign = HorizontalAlignment.Center
        End With

        frmÜbersicht.pnlGesamt.Controls.Add(neuTxt)

        neuTxt = New TextBox
        With neuTxt
            .Name = "txtT6" & ZNr
            .Font = schrift
            .Top = y
            .Left = frmÜbersicht.txtT6.Left
            .Width = frmÜbersicht.txtT6.Width
            .BackColor = hgFarbe
            .ReadOnly = True
            .TextAlign = HorizontalAlignment.Center
        End With

        frmÜbersicht.pnlGesamt.Controls.Add(neuTxt)

        ' The hygiene box is created even when AnzHygMarke hides it, so saving and
        ' globAktualisiereMarke still find it.
        If My.Settings.TP62_S = False Then
            neuTxt = New TextBox
            With neuTxt
                .Name = "txtHygMarke" & ZNr
                .Font = schrift
                .Top = y
                .Left = frmÜbersicht.txtHygMarke.Left
                .Width = frmÜbersicht.txtHygMarke.Width
                .BackColor = hgFarbe
                .ReadOnly = True
                .TextAlign = HorizontalAlignment.Right
                .Visible = My.Settings.AnzHygMarke
            End With

            frmÜbersicht.pnlGesamt.Controls.Add(neuTxt)
        End If
    End Sub
    ''' <summary>
    ''' Appends one line to the monthly log. Creating a missing file is not inside the Try, so a
    ''' failure there propagates; write errors are ignored.
    ''' </summary>
    Public Sub logData(ByVal text As String)
        If Not File.Exists(logFile) Then File.Create(logFile).Close()

        Try
            Dim swLogFile As New StreamWriter(logFile, True)
            swLogFile.WriteLine(text)
            swLogFile.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sends a request at 4800 baud, 8N1, on the port from the settings and returns the reply, with
    ''' the port closed afterwards. Success clears VerbindungsProbleme. An empty reply or an
    ''' exception returns "", sets the flag and shows a message only if the flag was not already
    ''' set. If the port is already open, nothing is sent and "" is returned.
    ''' </summary>
    Public Function AnFrage(ByVal nachricht As String, abWarten As Boolean) As String
        Dim timeOut As Short = 0
        antwort = ""

        With frmÜbersicht.ComPort
            If Not .IsOpen Then
                .PortName = My.Settings.ComPort
                .BaudRate = 4800
                .DataBits = 8
                .Parity = Parity.None
                .StopBits = StopBits.One

                Try
                    .Open()

                    ' The request is repeated until something arrives, at most three times with
                    ' WarteZeit between send and read; with a pause of 500 ms this gives up after
                    ' about 1.5 seconds.
                    Do While antwort = ""
                        .Write(nachricht)

                        Sleep(WarteZeit)

                        antwort = .ReadExisting

                        timeOut += 1

                        If timeOut = 3 Then Exit Do
                    Loop

                    ' A full transfer ends with "e". A reply is extended in 1-second steps until
                    ' its last character is "e" or a step brings nothing more.
                    If abWarten Then
                        Do Until antwort = "" OrElse antwort.Chars(antwort.Count - 1) = "e"
                            Sleep(1000)
                            Dim weiter As String = .ReadExisting
                            If weiter = "" Then Exit Do
                            antwort &= weiter
                        Loop

                    End If

                    ' Set only for the reply to a read request, not for "(i)" and "(n)".
                    If abWarten Then DatenGelesen = True

                    ' LöscheDaten keeps the erase command's silent reply from counting as a
                    ' reported failure, though the port is still closed and "" returned.
                    If antwort = "" And LöscheDaten = False And VerbindungsProbleme = False Then

                        MessageBox.Show(My.Resources.globAnFrage_KeineDatenanCOMText1 & frmÜbersicht.ComPort.PortName & My.Resources.globAnFrage_KeineDatenanCOMText2 & vbCrLf & My.Resources.globAnFrage_KeineDatenanCOMText3, My.Resources.globAnFrage_KeineDatenanCOMCaption & My.Settings.ComPort, MessageBoxButtons.OK, MessageBoxIcon.Error)

                        .Close()
                        VerbindungsProbleme = True
                        DatenGelesen = False
                        Return ""
                    End If
                Catch ex As Exception
                    If VerbindungsProbleme = False Then
                        MessageBox.Show(My.Resources.globAnFrage_COMPortProblemText1 & frmÜbersicht.ComPort.PortName & My.Resources.globAnFrage_COMPortProblemText2 & vbCrLf & My.Resources.globAnFrage_COMPortProblemText3, My.Settings.ComPort & My.Resources.globAnFrage_COMPortProblemCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    .Close()
                    VerbindungsProbleme = True
                    Return ""
                End Try
            End If
            .Close()
            VerbindungsProbleme = False
            Return antwort
        End With
    End Function
    ''' <summary>
    ''' Sets the device clock by sending "(h", five raw bytes (two-digit year, day, month, hour,
    ''' minute), then ")". Any reply within 2.5 seconds counts as success, and only when
    ''' einzelAufruf is True is success reported to the user. The outer Finally closes the port on
    ''' every path, including the early Exit Sub.
    ''' </summary>
    Public Sub globUhrStellen(ByVal einzelAufruf As Boolean)
        'Uhrzeit Stellen
        frmÜbersicht.lblBitteWarten.Visible = True
        Application.DoEvents()
        Dim nachricht(4) As Byte
        nachricht(0) = CInt(Format(Now, "yy"))
        nachricht(1) = Now.Day
        nachricht(2) = Month(Now)
        nachricht(3) = Hour(Now)
        nachricht(4) = Minute(Now)

        ' Cleared first so a failure here is always reported.
        VerbindungsProbleme = False

        With frmÜbersicht.ComPort
            If Not .IsOpen Then
                .PortName = My.Settings.ComPort
                .BaudRate = 4800
                .DataBits = 8
                .Parity = Parity.None
                .StopBits = StopBits.One

                Try
                    Try
                        .Open()
                        .Write("(h")
                        .Write(nachricht, 0, nachricht.Count)
                        .Write(")")

                        Sleep(2500)

                        antwort = .ReadExisting

                        If antwort = "" And VerbindungsProbleme = False Then
                            MessageBox.Show(My.Resources.globAnFrage_KeineDatenanCOMText1 & frmÜbersicht.ComPort.PortName & My.Resources.globAnFrage_KeineDatenanCOMText2 & vbCrLf & My.Resources.globAnFrage_KeineDatenanCOMText3, My.Resources.globAnFrage_KeineDatenanCOMCaption & My.Settings.ComPort, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            .Close()
                            VerbindungsProbleme = True
                            Exit Sub
                        End If
                        If einzelAufruf Then MessageBox.Show("Clock updated sucessfully.", "Clock-update")
                        VerbindungsProbleme = False
                    Catch ex As Exception
                        If VerbindungsProbleme = False Then
                            MessageBox.Show(My.Resources.globAnFrage_COMPortProblemText1 & frmÜbersicht.ComPort.PortName & My.Resources.globAnFrage_COMPortProblemText2 & vbCrLf & My.Resources.globAnFrage_COMPortProblemText3, My.Settings.ComPort & My.Resources.globAnFrage_COMPortProblemCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        .Close()
                        VerbindungsProbleme = True
                    End Try
                Finally
                    .Close()
                End Try
            End If
        End With
    End Sub
    ''' <summary>
    ''' Shows the raw reply to the "(i)" request; an empty string if the exchange failed.
    ''' </summary>
    Public Sub UhrzeitLesen()
        Dim uhrzeit As String = AnFrage("(i)", False)

        MessageBox.Show(uhrzeit)

    End Sub
    ''' <summary>
    ''' Writes the table as shown in the controls to a tab-separated file with a header row. Values
    ''' are parsed back from the displayed text with the current culture and written in that
    ''' culture's number format. SpUnter True treats dateiName as a full path; otherwise the file
    ''' goes into the storage folder. Once dateiName is set, later saves reuse it without asking.
    ''' </summary>
    Public Sub globDatenSpeichern(Optional ByVal SpUnter As Boolean = False)

        globKulturelles()

        If dateiName = "" Then
            ' The proposed name is "TP62_" plus the date in yyMMdd format and ".xls".
            dateiName = InputBox(My.Resources.globDatenSpeichern_dateiNameText, My.Resources.globDatenSpeichern_dateiNameCaption, "TP62_" & Format(Now, "yy") & Format(Now, "MM") & Format(Now, "dd") & ".xls")
            If dateiName = "" Then
                MessageBox.Show(My.Resources.globDatenSpeichern_KeinDateiNameText, My.Resources.globDatenSpeichern_KeinDateiNameCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        If Not Directory.Exists(My.Settings.SpeicherPfad) Then
            MkDir(My.Settings.SpeicherPfad)
        End If


        Dim sPfad As String = IIf(SpUnter = True, dateiName, System.IO.Path.Combine(My.Settings.SpeicherPfad, dateiName))

        If Not File.Exists(sPfad) Then
            File.Create(sPfad).Close()
        Else
            ' An existing file is overwritten only after the user confirms.
            Dim dResult As DialogResult = MessageBox.Show(My.Resources.globDatenSpeichern_DateiVorhandenText1 & My.Settings.SpeicherPfad & My.Resources.globDatenSpeichern_DateiVorhandenText2 & dateiName & My.Resources.globDatenSpeichern_DateiVorhandenText3, My.Resources.globDatenSpeichern_DateiVorhandenCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dResult = DialogResult.No Then Exit Sub
        End If

        ' An error while writing is passed on; the file is closed in any case.
        Dim wrDaten As StreamWriter = Nothing
        Try
            With frmÜbersicht.pnlGesamt
                wrDaten = New StreamWriter(sPfad, False)

                Dim Kopf_Hyg As String = IIf(My.Settings.TP62_S, "", My.Resources.ExcelSpaltenKopf_Hyg)
                'Spaltenüberschriften
                wrDaten.WriteLine(My.Resources.ExcelSpaltenKopf_Datum & vbTab & My.Resources.ExcelSpaltenKopf_Uhrzeit & vbTab & My.Resources.ExcelSpaltenKopf_Bez & vbTab & "T1" & vbTab & "T2" & vbTab & "T3" & vbTab & "T4" & vbTab & "T5" & vbTab & "T6" & vbTab & Kopf_Hyg)

                For i As Integer = 0 To ZeilenZahl - 2
                    Dim print_Hyg As String = ""

                    ' The mark is the text before the space in " cm ".
                    If My.Settings.TP62_S = False Then print_Hyg = CDec(Split(.Controls("txtHygMarke" & i).Text, " ")(0))

                    ' "_" in front of the name is removed again by globDateiLesen.
                    wrDaten.WriteLine(.Controls("txtDatum" & i).Text & vbTab & .Controls("txtZeit" & i).Text & vbTab & "_" & .Controls("txtName" & i).Text & vbTab & CDec(Split(.Controls("txtT1" & i).Text, "°")(0)) & vbTab & CDec(Split(.Controls("txtT2" & i).Text, "°")(0)) & vbTab & CDec(Split(.Controls("txtT3" & i).Text, "°")(0)) & vbTab & CDec(Split(.Controls("txtT4" & i).Text, "°")(0)) & vbTab & CDec(Split(.Controls("txtT5" & i).Text, "°")(0)) & vbTab & CDec(Split(.Controls("txtT6" & i).Text, "°")(0)) & vbTab & print_Hyg)
                Next
                wrDaten.Close()
                MessageBox.Show(My.Resources.globDatenSpeichern_ErfolgreichText1 & dateiName & My.Resources.globDatenSpeichern_ErfolgreichText2 & My.Settings.SpeicherPfad & My.Resources.globDatenSpeichern_ErfolgreichText3, My.Resources.globDatenSpeichern_ErfolgreichCaption)
            End With
        Catch ex As Exception
            Throw
        Finally
            If wrDaten IsNot Nothing Then wrDaten.Close()
        End Try
    End Sub

    Public Function Veröffentlichungsversion() As String

        Dim myInfo As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo = My.Application.Info
        Dim xVersion As String = myInfo.Version.ToString
        xVersion = xVersion.Substring(0, xVersion.LastIndexOf(".") + 2)

        Dim strManifestFile As String = myInfo.DirectoryPath & "\" & myInfo.AssemblyName & ".exe.manifest"

        If My.Computer.FileSystem.FileExists(strManifestFile) = False Then
            Return xVersion
        End If

        Dim strManifestText As String
        Try
            strManifestText = My.Computer.FileSystem.ReadAllText(strManifestFile)
        Catch ex As Exception
            Return xVersion
        End Try

        Dim startPos As Integer = strManifestText.IndexOf("<asmv1:assemblyIdentity name=""TP62.exe"" version=")

        If startPos = -1 Then
            Return xVersion
        End If

        ' The search text is 48 characters long; moving 45 lands inside "version=", so the next
        ' quote found opens the version value.
        startPos += 45

        Dim firstQuote As Integer = strManifestText.IndexOf(ControlChars.Quote, startPos)
        Dim secondQuote As Integer = strManifestText.IndexOf(ControlChars.Quote, firstQuote + 1)

        ' A missing closing quote makes IndexOf return -1, which is caught here and falls back to
        ' the assembly version.
        If secondQuote < firstQuote Then
            Return xVersion
        End If

        Return strManifestText.Substring(firstQuote + 1, secondQuote - firstQuote - 1)
    End Function
    ''' <summary>
    ''' Mails the text in fehlerMeldung with a timestamp to a fixed recipient, through the SMTP
    ''' server from the settings on port 587 with SSL and fixed credentials. An empty sender address
    ''' cancels. The customer name in the subject comes from the settings or is asked for, and send
    ''' failures only show a message.
    ''' </summary>
    Public Sub globSendeFehler()

        Dim mail As New System.Net.Mail.MailMessage
        Dim anmeldeInfo As New System.Net.NetworkCredential


        anmeldeInfo.UserName = "<SMTP_USER>"
        anmeldeInfo.Password = "<SMTP_PASSWORD>"

        Dim absender As String = InputBox("Bitte geben Sie Ihre Email-Adresse als Absender ein.", "Abesenderadresse")
        If absender = "" Then Exit Sub

        mail.From = New System.Net.Mail.MailAddress(absender)
        mail.To.Add("software@vendor.example")

        Dim anlage As String = My.Settings.Kunde

        If My.Settings.Kunde = "" Then anlage = InputBox("Bitte geben Sie einen Absender ein:", "Anlagenname")

        mail.Subject = "Fehlermeldung TP62 - Kunde: " & anlage

        mail.Body = "Fehlermeldung vom " & Format(Now, "dd.MM.yyyy HH:mm") & ":" & vbCrLf & vbCrLf & fehlerMeldung
        Dim smtp As New System.Net.Mail.SmtpClient
        smtp.Host = My.Settings.SmtpServer
        smtp.Port = 587
        smtp.EnableSsl = True
        smtp.UseDefaultCredentials = False
        smtp.Credentials = anmeldeInfo


        Try
            smtp.Send(mail)
            MessageBox.Show("Fehlermeldung gesendet!")
        Catch ex As Exception
            MessageBox.Show("Probleme beim Senden der Fehlermeldung!")
        End Try
    End Sub
End Module
