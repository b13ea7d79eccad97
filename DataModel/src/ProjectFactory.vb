' Saves and loads a project as XML. Saving reports any failure in a message box and returns False.
' Loading deserializes the file and runs each source's Init so its factor lists have the expected
' sizes. On any failure it shows a message and returns a new empty project instead of Nothing.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Windows.Forms

Public Class ProjectFactory
    Public Shared Function SaveProject(project As AusModProject, filename As String) As Boolean
        Try
            Using s As New StreamWriter(filename)
                Dim serializer As New XmlSerializer(project.GetType)
                serializer.Serialize(s, project)
            End Using
        Catch ex As Exception
            MessageBox.Show("Error saving project: " & ex.Message, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return True
    End Function

    Public Shared Function LoadProject(filename As String) As AusModProject
        Try
            Dim obj As Object
            Using s As New StreamReader(filename)
                Dim serializer As New XmlSerializer(GetType(AusModProject))
                obj = serializer.Deserialize(s)
            End Using

            Dim project = DirectCast(obj, AusModProject)

            ' Call any initialisation functions
            For Each ausSource As Source In project.Sources
                ' Lists read from a file may be absent or the wrong size, and Init rebuilds them
                ' with default entries.
                ausSource.Init()
            Next

            Return project
        Catch ex As Exception
            MessageBox.Show("Error loading project: " & ex.Message, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached only after a caught exception, so a caller cannot tell a failed load from an
        ' empty project by the return value.
        Return New AusModProject()
    End Function
End Class
