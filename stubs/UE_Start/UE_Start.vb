''' <summary>
''' Stand-in for UE_Start.exe, the restart helper that TP62 starts beside itself when its language
''' changes. Arguments: the program's path, its file name and the language code. It waits until the
''' program that started it (its parent process) has ended, then starts it again from that path.
''' </summary>
Module UE_Start

    Sub Main(ByVal args As String())
        Dim eltern As Integer = CInt(File.ReadAllText("/proc/self/stat").Split(" "c)(3))
        Try
            Process.GetProcessById(eltern).WaitForExit()
        Catch ex As ArgumentException
            ' Already ended.
        End Try
        Process.Start(New ProcessStartInfo(args(0)) With {.UseShellExecute = False, .WorkingDirectory = Path.GetDirectoryName(args(0))})
    End Sub

End Module
