''' <summary>
''' Stand-in for the TP62 temperature logger (a device), on the far end of a pty pair. It keeps a
''' memory of records and a clock and answers the commands that TP62 sends:
''' "(v)" the memory as "s" + records joined by CR LF + CR LF + "e" ("se" when empty),
''' "(i)" its clock, which starts at 01.01.2000 00:00 as after a power loss,
''' "(n)" empties the memory and "(h" + year, day, month, hour, minute as bytes + ")" sets the clock;
''' both answer with the clock. Each record is a line of the data file: "dd.MM.yyyy HH:mm", tab,
''' T1 to T6, tab, the logger's hygiene mark, tab, four-character name.
''' Start: TP62Logger.exe &lt;pty of the logger's end&gt; [&lt;data file&gt;]
''' </summary>
Public Class Logger
    Private ReadOnly Speicher As New List(Of String)
    Private uhrStand As Date = #1/1/2000#
    Private gestellt As Date = Now
    Private ReadOnly leitung As FileStream
    Private ReadOnly eingang As New List(Of Byte)

    Public Sub New(ByVal pty As String, ByVal datensätze As IEnumerable(Of String))
        leitung = New FileStream(pty, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Speicher.AddRange(datensätze)
    End Sub

    Public Shared Sub Main(ByVal args As String())
        Dim datensätze As String() = If(args.Length > 1, File.ReadAllLines(args(1)), New String() {})
        Dim gerät As New Logger(args(0), datensätze.Where(Function(z) z <> ""))
        Console.WriteLine("TP62 logger stand-in on " & args(0) & ", " & gerät.Speicher.Count & " records")
        gerät.Bedienen()
    End Sub

    ''' <summary>
    ''' Reads the line until it closes and answers every complete command.
    ''' </summary>
    Public Sub Bedienen()
        Dim puffer(255) As Byte
        Try
            Do
                Dim anzahl As Integer = leitung.Read(puffer, 0, puffer.Length)
                If anzahl <= 0 Then Exit Do
                eingang.AddRange(puffer.Take(anzahl))
                Do While Befehl()
                Loop
            Loop
        Catch ex As IOException
        End Try
    End Sub

    ''' <summary>
    ''' Takes one command from the start of the input and answers it; False when none is complete.
    ''' </summary>
    Private Function Befehl() As Boolean
        Dim start As Integer = eingang.IndexOf(AscW("("))
        If start < 0 Then eingang.Clear()
        If start < 0 Or eingang.Count < start + 3 Then Return False
        eingang.RemoveRange(0, start)

        Select Case ChrW(eingang(1))
            Case "v"c
                Antworten(If(Speicher.Count = 0, "se", "s" & String.Join(vbCrLf, Speicher) & vbCrLf & "e"))
            Case "i"c
                Antworten(Uhr())
            Case "n"c
                Speicher.Clear()
                Antworten(Uhr())
            Case "h"c
                If eingang.Count < 8 Then Return False
                uhrStand = New Date(2000 + eingang(2), eingang(4), eingang(3), eingang(5), eingang(6), 0)
                gestellt = Now
                Antworten(Uhr())
                eingang.RemoveRange(0, 8)
                Return True
        End Select
        eingang.RemoveRange(0, 3)
        Return True
    End Function

    Private Function Uhr() As String
        Return Format(uhrStand + (Now - gestellt), "dd.MM.yyyy HH:mm")
    End Function

    Private Sub Antworten(ByVal text As String)
        Dim bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(text)
        leitung.Write(bytes, 0, bytes.Length)
        leitung.Flush()
    End Sub

End Class
