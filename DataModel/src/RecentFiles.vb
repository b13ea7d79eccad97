Imports System.Xml.Serialization
Imports System.IO

Public Class RecentFileFactory
    Public Const RecentFilesFilename As String = "RecentFiles.xml"

    ''' <summary>
    ''' Moves an existing entry to the front rather than adding a duplicate. Any error is silently
    ''' ignored.
    ''' </summary>
    Public Shared Sub AddRecentFile(ByVal filename As String)
        Try
            ' Get the current recent file list and add the new file
            Dim fileList = LoadRecentFileList()
            ' Remove the file from the list if it already exists
            fileList.Files.RemoveAll(Function(f As String) f = filename)
            fileList.Files.Insert(0, filename)

            ' Save the file to XML
            Dim s As New StreamWriter(GetRecentFilesFilename)
            Dim serializer As New XmlSerializer(fileList.GetType)
            serializer.Serialize(s, fileList)
            s.Close()
        Catch ex As Exception
            ' Do nothing
        End Try
    End Sub

    Public Shared Function GetRecentFiles() As List(Of String)
        ' Get the current recent file list
        Dim fileList = LoadRecentFileList()

        ' Only return files that still exist
        Return fileList.Files.Where(Function(f As String) IO.File.Exists(f)).ToList()
    End Function

    ''' <summary>
    ''' An unreadable file yields an empty list, so the next AddRecentFile overwrites it with the
    ''' new file alone.
    ''' </summary>
    Private Shared Function LoadRecentFileList() As RecentFileList
        If File.Exists(RecentFilesFilename) Then
            Try
                Using s As New StreamReader(GetRecentFilesFilename)
                    Dim serializer As New XmlSerializer(GetType(RecentFileList))
                    Dim o = serializer.Deserialize(s)
                    Return DirectCast(o, RecentFileList)
                End Using
            Catch ex As Exception
                ' Do nothing
            End Try
        End If

        Return New RecentFileList()
    End Function

    ''' <summary>
    ''' Resolves against the working directory as it is at the time of the call.
    ''' </summary>
    Private Shared Function GetRecentFilesFilename() As String
        Return Path.Combine(Environment.CurrentDirectory, RecentFilesFilename)
    End Function
End Class

Public Class RecentFileList
    Public Property Files() As List(Of String) = New List(Of String)()
End Class
