' Stand-in for cmd.exe, the Windows command interpreter, which this machine does not have.
' The run forms start it with redirected input and send a program line, then "Exit". Each line
' is run as program and arguments in the current folder: the program is looked up in that folder,
' then on PATH. Its output passes on to this program's output; "Exit" or the end of input ends.
Module Cmd

    Function Main() As Integer
        Dim exitCode As Integer = 0
        Dim line As String = Console.ReadLine()
        Do While line IsNot Nothing
            line = line.Trim()
            If line.Equals("exit", StringComparison.OrdinalIgnoreCase) Then Exit Do
            If line.Length > 0 Then
                Console.WriteLine(Environment.CurrentDirectory & ">" & line)
                exitCode = RunLine(line)
            End If
            line = Console.ReadLine()
        Loop
        Return exitCode
    End Function

    ''' <summary>
    ''' Runs one line: the first word (or the quoted text) is the program, the rest its arguments.
    ''' </summary>
    Private Function RunLine(line As String) As Integer
        Dim programName As String
        Dim arguments As String
        If line.StartsWith("""") Then
            Dim closing = line.IndexOf(""""c, 1)
            If closing < 0 Then closing = line.Length
            programName = line.Substring(1, closing - 1)
            arguments = line.Substring(Math.Min(line.Length, closing + 1)).Trim()
        Else
            Dim space = line.IndexOf(" "c)
            If space < 0 Then space = line.Length
            programName = line.Substring(0, space)
            arguments = line.Substring(space).Trim()
        End If

        Dim programPath = FindProgram(programName)
        If programPath Is Nothing Then
            Console.Error.WriteLine("'" & programName & "' is not recognized as an internal or external command, operable program or batch file.")
            Return 9009
        End If

        ' The program writes straight to this program's output and error streams; the lines that
        ' follow are for this program, so the program's input is closed.
        Dim info As New ProcessStartInfo(programPath, arguments)
        info.UseShellExecute = False
        info.RedirectStandardInput = True
        info.WorkingDirectory = Environment.CurrentDirectory
        Using child As Process = Process.Start(info)
            child.StandardInput.Close()
            child.WaitForExit()
            Return child.ExitCode
        End Using
    End Function

    Private Function FindProgram(programName As String) As String
        Dim folders As New List(Of String) From {Environment.CurrentDirectory}
        folders.AddRange((If(Environment.GetEnvironmentVariable("PATH"), "")).Split(Path.PathSeparator))
        For Each folder In folders.Where(Function(f) f.Length > 0)
            For Each candidate In {programName, programName & ".exe"}
                Dim fullPath = Path.Combine(folder, candidate)
                If File.Exists(fullPath) Then Return fullPath
            Next
        Next
        Return Nothing
    End Function

End Module
