Namespace My
Partial Class MyApplication

  Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException

    e.ExitApplication = False ' Programm läuft weiter (Vorsicht! Endlosschleifen möglich!)

    Dim stack As String = e.Exception.StackTrace

    Dim arr As String()
    arr = stack.Split(vbCr)

    ' The first stack line is the fallback when no frame names TP62.
    Dim zeile As String = arr(0)
    For Each teil As String In arr
      If teil.Contains("TP62") Then
        zeile = teil
        Exit For
      End If
    Next

    ' Math.Max keeps the whole line when it lacks "TP62"; Remove(-1) would throw.
    Dim ursache As String = zeile.Remove(0, Math.Max(zeile.IndexOf("TP62"), 0))
    ' Cuts after the first ")"; with none, Remove(0) leaves the cause empty.
    fehlerMeldung = e.Exception.Message & ControlChars.CrLf & "Ursache: " & ursache.Remove(ursache.IndexOf(")") + 1)

    ' Logged before the timestamp is prepended.
    logData("Fehler: " & Globale.fehlerMeldung.Replace(vbCrLf, " - "))

    fehlerMeldung = Now & ControlChars.CrLf & fehlerMeldung ' Datum und linefeed voranstellen

    If errMeldungOffen Then ' wenn ein message form offen ist, dann füge zusätzliche fehler vom anderen Form an den Text an
      frmFehlerMeldg.txtFehlerMeldg.Text &= ControlChars.CrLf & fehlerMeldung
    Else
      ' Maske startet nicht modal, so ist das Programm weiter am Laufen und im Auge zu behalten
      frmFehlerMeldg.Show()
    End If
  End Sub

End Class
End Namespace
