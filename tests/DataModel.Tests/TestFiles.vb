Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Writes each test's files into a fresh temp folder, and runs code that may show a modal
''' MessageBox on its own thread, so a message box fails the test instead of blocking it.
''' </summary>
Friend Module TestFiles
    Function WriteTempFile(name As String, ParamArray lines As String()) As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim filename = Path.Combine(folder, name)
        File.WriteAllLines(filename, lines)
        Return filename
    End Function

    Function WithoutMessageBox(Of T)(job As Func(Of T)) As T
        Dim result As T
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         result = job()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                 End Sub) With {.IsBackground = True}
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        Assert.True(worker.Join(15000), "A message box was shown.")
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
        Return result
    End Function
End Module
