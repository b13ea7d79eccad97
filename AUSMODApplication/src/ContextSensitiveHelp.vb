''' <summary>
''' Opens a compiled HTML help topic for a control. The enum overload turns a HelpId into its topic
''' string, then the string overload opens that topic by id.
''' </summary>
Public Class ContextSensitiveHelp

    Public Shared Sub ShowHelp(ByRef id As HelpId, ByRef control As Control)
        Dim idStr As String = GetEnumDescription(id)
        ShowHelp(idStr, control)
    End Sub

    Public Shared Sub ShowHelp(ByRef helpIdString As String, ByRef control As Control)
        Dim helpFileName As String = "Help\talriRel.chm"
        ' The relative path resolves against the current working directory, and a missing file
        ' makes the request do nothing.
        If IO.File.Exists(helpFileName) Then
            Dim navigator As HelpNavigator = HelpNavigator.TopicId
            Help.ShowHelp(control, helpFileName, navigator, helpIdString)
        End If
    End Sub

    Public Shared Function GetEnumDescription(ByVal value As [Enum]) As String
        ' Reads the Description attribute on the enum member's field, or falls back to the
        ' member's name.
        Dim descr As ComponentModel.DescriptionAttribute() = CType(value.GetType().GetField(value.ToString()).GetCustomAttributes(GetType(ComponentModel.DescriptionAttribute), False), ComponentModel.DescriptionAttribute())
        If descr.Length > 0 Then
            Return descr(0).Description
        End If
        Return value.ToString()
    End Function
End Class
