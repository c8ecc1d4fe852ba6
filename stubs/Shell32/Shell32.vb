''' <summary>
''' Stand-in for ShellExecute of Windows' shell32.dll, which MMain declared and which cannot be had
''' here; it stays in MMain, where callers name it. The file or address goes to the desktop's
''' opener through Process.Start. As the Windows call does, it answers a number above 32 when
''' something opened it and a small one otherwise, without raising an error.
''' </summary>
Partial Module MMain

    Public Function ShellExecute(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        ' A file of the program's folder is named with "\": the opener is handed this system's separator.
        If IO.File.Exists(Trim(lpFile)) Then lpFile = Trim(lpFile).Replace("\"c, IO.Path.DirectorySeparatorChar)
        Try
            Process.Start(Trim(lpFile))
            Return 33
        Catch
            ' Mono's own shell execute fails on an address even where xdg-open is there: call it.
            Try
                Process.Start("xdg-open", """" & Trim(lpFile) & """")
                Return 33
            Catch
                Return 2
            End Try
        End Try
    End Function

End Module
