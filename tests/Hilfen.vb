Imports System.Collections.Concurrent
Imports System.Threading
Imports TP62.My.MyProject

''' <summary>
''' Runs every test body on one thread, as the program runs its forms on one thread.
''' </summary>
Public Module UI
    Private ReadOnly aufträge As New BlockingCollection(Of Action)
    Private ReadOnly faden As Thread = Starten()

    Private Function Starten() As Thread
        Dim t As New Thread(Sub()
                                For Each auftrag As Action In aufträge.GetConsumingEnumerable()
                                    auftrag()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        ' As on a German desktop, the culture that Globale keeps for showing values.
        t.CurrentCulture = New Globalization.CultureInfo("de-DE")
        t.Start()
        Return t
    End Function

    Public Sub Ausführen(ByVal test As Action)
        Dim fehler As Exception = Nothing
        Dim fertig As New ManualResetEventSlim
        aufträge.Add(Sub()
                         Try
                             test()
                         Catch ex As Exception
                             fehler = ex
                         End Try
                         fertig.Set()
                     End Sub)
        fertig.Wait()
        If fehler IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(fehler).Throw()
    End Sub

    ''' <summary>
    ''' Shows the main window as a start without NeuStart does, once.
    ''' </summary>
    Public Sub Hauptfenster()
        TP62.My.MySettings.Default.NeuStart = False
        TP62.My.MySettings.Default.Sprache = "de"
        If Not Forms.frmHintergrund.Visible Then Forms.frmHintergrund.Show()
    End Sub

    ''' <summary>
    ''' A fresh overview, the program's own way (a shown table is dropped without saving).
    ''' </summary>
    Public Sub NeueÜbersicht()
        Using New Dialoge(DialogResult.No)
            TP62.Globale.löscheTabelle()
        End Using
    End Sub
End Module

''' <summary>
''' Answers the dialogs that the code under test shows, in order, and keeps their captions. A
''' DialogResult answers a message box (OK when none is left); a text is typed into a file dialog
''' or an input box, which is then accepted. Texte keeps each dialog's texts, joined by "|".
''' </summary>
Public Class Dialoge
    Implements IDisposable
    Public ReadOnly Titel As New List(Of String)
    Public ReadOnly Texte As New List(Of String)
    Private ReadOnly antworten As Queue(Of Object)
    Private ReadOnly gesehen As New HashSet(Of Form)
    Private WithEvents uhr As New Windows.Forms.Timer With {.Interval = 100}

    Public Sub New(ByVal ParamArray antworten As Object())
        Me.antworten = New Queue(Of Object)(antworten)
        uhr.Start()
    End Sub

    Private Sub uhr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles uhr.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.Modal AndAlso f.Visible AndAlso f.GetType.Namespace <> "TP62" AndAlso gesehen.Add(f) Then
                Titel.Add(f.Text)
                Texte.Add(String.Join("|", f.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(feld) feld.FieldType Is GetType(String)).Select(Function(feld) CStr(feld.GetValue(f)))))
                Dim antwort As Object = If(antworten.Count > 0, antworten.Dequeue, DialogResult.OK)
                If TypeOf antwort Is String Then
                    Dim feld As Control = f.Controls.OfType(Of TextBox).FirstOrDefault
                    If feld Is Nothing Then feld = f.Controls.OfType(Of ComboBox).Last(Function(c) c.GetType Is GetType(ComboBox))
                    feld.Text = CStr(antwort)
                    f.AcceptButton.PerformClick()
                Else
                    f.DialogResult = CType(antwort, DialogResult)
                End If
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        uhr.Dispose()
    End Sub
End Class

''' <summary>
''' A pty pair from socat with the logger stand-in on one end; Port is the program's end, named so
''' that SerialPort.GetPortNames lists it. Without records (Nothing) no logger answers on the line.
''' </summary>
Public Class LoggerLeitung
    Implements IDisposable
    Public ReadOnly Port As String = "/dev/ttyUSB-test" & Process.GetCurrentProcess.Id
    Private ReadOnly loggerEnde As String = IO.Path.GetTempFileName
    Private ReadOnly socat, logger As Process

    Public Sub New(ByVal ParamArray datensätze As String())
        IO.File.Delete(loggerEnde)
        ' Links left by an aborted run may point to this run's pty.
        For Each alt As String In IO.Directory.GetFiles("/dev", "ttyUSB-test*")
            IO.File.Delete(alt)
        Next
        socat = Process.Start("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0,link=" & loggerEnde)
        Do Until IO.File.Exists(loggerEnde) And IO.File.Exists(Port)
            Thread.Sleep(50)
        Loop
        TP62.My.MySettings.Default.ComPort = Port
        TP62.Globale.WarteZeit = 300
        If datensätze Is Nothing Then Exit Sub
        Dim daten As String = IO.Path.GetTempFileName
        IO.File.WriteAllLines(daten, datensätze)
        Dim start As New ProcessStartInfo("mono", "TP62Logger.exe " & loggerEnde & " " & daten) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        logger = Process.Start(start)
        logger.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If logger IsNot Nothing Then logger.Kill()
        socat.Kill()
        socat.WaitForExit()
        IO.File.Delete(Port)
    End Sub
End Class
