' Stand-in for Windows' explorer.exe, used when MyFilms runs under Mono.
' MyFilms opens web pages, its HTML report and trailer links with Shell("explorer.exe " & target).
' This program opens nothing: it prints what it was asked to open (the whole argument line, with
' the quotes already removed by argument parsing) to standard output, and appends the same text as
' one line to explorer.log, in the folder named by the environment variable EXPLORER_LOG_DIR when
' that is set, else in the current directory. Tests and users read that log to see what was opened.
Module Explorer

    Function Main(ByVal args As String()) As Integer
        Dim target As String = String.Join(" ", args).Replace(Chr(34), "")
        Try
            Console.WriteLine(target)
        Catch ex As IOException
            ' Standard output closed by the starter: the log still gets the line.
        End Try

        Dim logDir As String = Environment.GetEnvironmentVariable("EXPLORER_LOG_DIR")
        If String.IsNullOrEmpty(logDir) Then logDir = Environment.CurrentDirectory
        Dim logFile As String = Path.Combine(logDir, "explorer.log")

        ' Two pages opened in quick succession may both be writing: retry briefly when the log is busy.
        For attempt As Integer = 1 To 20
            Try
                Directory.CreateDirectory(logDir)
                File.AppendAllText(logFile, target & vbLf, New UTF8Encoding(False))
                Return 0
            Catch ex As IOException
                If attempt = 20 Then
                    Console.Error.WriteLine("explorer stand-in: cannot write " & logFile & ": " & ex.Message)
                    Return 1
                End If
                Threading.Thread.Sleep(50)
            Catch ex As Exception
                Console.Error.WriteLine("explorer stand-in: cannot write " & logFile & ": " & ex.Message)
                Return 1
            End Try
        Next
        Return 1
    End Function

End Module
