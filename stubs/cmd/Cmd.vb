' Stand-in for cmd.exe, the Windows command interpreter, which this machine does not have.
' The run forms start it with redirected input and send a program line, then "Exit". Each line
' is run as program and arguments in the current folder, where the forms copy the program. Its
' output passes on to this program's output; "Exit" or the end of input ends.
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
    ''' Runs one line: the first word is the program, the rest its arguments.
    ''' </summary>
    Private Function RunLine(line As String) As Integer
        Dim space = line.IndexOf(" "c)
        If space < 0 Then space = line.Length
        Dim programName = line.Substring(0, space)
        Dim programPath = Path.Combine(Environment.CurrentDirectory, programName)
        If Not File.Exists(programPath) Then
            Console.Error.WriteLine("'" & programName & "' is not recognized as an internal or external command, operable program or batch file.")
            Return 9009
        End If

        ' The program writes straight to this program's output and error streams; the lines that
        ' follow are for this program, so the program's input is closed.
        Dim info As New ProcessStartInfo(programPath, line.Substring(space).Trim())
        info.UseShellExecute = False
        info.RedirectStandardInput = True
        info.WorkingDirectory = Environment.CurrentDirectory
        Using child As Process = Process.Start(info)
            child.StandardInput.Close()
            child.WaitForExit()
            Return child.ExitCode
        End Using
    End Function

End Module
