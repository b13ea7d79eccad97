Imports System.Text
Imports System.ComponentModel

''' <summary>
''' For generating model input scripts.
''' </summary>
Public Class Script
    ''' <summary>
    ''' The <see cref="Stringbuilder"/> containing the script.
    ''' </summary>
    Private ReadOnly m_stringBuilder As StringBuilder

    ''' <summary>
    ''' Basic constructor.
    ''' </summary>
    Public Sub New()
        m_stringBuilder = New StringBuilder
    End Sub

    ''' <summary>
    ''' Creates a string containing the script.
    ''' </summary>
    ''' <returns>A string containing the script.</returns>
    Public Overloads Function ToString() As String
        ' Declared Overloads rather than Overrides, so this text is returned only when ToString is
        ' called through a Script reference; through an Object reference the base ToString runs
        ' instead.
        Return m_stringBuilder.ToString()
    End Function

    ''' <summary>
    ''' Adds a comment line to the model input script.
    ''' </summary>
    ''' <param name="comment">The text of the comment.</param>
    ''' <returns>This script.</returns>
    Public Function AddComment(comment As String) As Script
        ' The model treats lines starting with "** " as comments.
        m_stringBuilder.AppendLine("** " & comment)
        Return Me
    End Function

    ''' <summary>
    ''' Adds a line to indicate the start of a loop in the model input script.
    ''' </summary>
    ''' <param name="prefix">The loop ID.</param>
    ''' <returns>This script.</returns>
    Public Function AddLoopStarting(prefix As String) As Script
        m_stringBuilder.AppendLine(prefix & " STARTING")
        Return Me
    End Function

    ''' <summary>
    ''' Adds a line to indicate the end of a loop in the model input script.
    ''' </summary>
    ''' <param name="prefix">The loop ID.</param>
    ''' <returns>This script.</returns>
    Public Function AddLoopFinished(prefix As String) As Script
        m_stringBuilder.AppendLine(prefix & " FINISHED")
        Return Me
    End Function

    ''' <summary>
    ''' Adds a given line to the model input script.
    ''' </summary>
    ''' <param name="line">The line to add.</param>
    ''' <returns>This script.</returns>
    Public Function AddLine(line As String) As Script
        m_stringBuilder.AppendLine(line)
        Return Me
    End Function

    ''' <summary>
    ''' Adds a keyword and space to the end of the model input script.
    ''' </summary>
    ''' <param name="keyword">The keyword to add.</param>
    ''' <returns>This script.</returns>
    Public Function AddKeyword(keyword As String) As Script
        ' No line break is added. Each token carries a trailing space as its separator, and a line
        ' ends only through NewLine, AddLine or AddComment.
        m_stringBuilder.Append(keyword & " ")
        Return Me
    End Function

    ''' <summary>
    ''' Adds an enum value to the model input script.
    ''' </summary>
    ''' <param name="value">The enum valu to add.</param>
    ''' <returns>This script.</returns>
    Public Function AddEnum(value As [Enum]) As Script

        ' Writes the enum's Description text when it has one, otherwise the member name.
        m_stringBuilder.Append(GetEnumDescription(value) & " ")

        Return Me
    End Function

    ''' <summary>
    ''' Adds a given keyword to the end of the model input script if the condition
    ''' is true.
    ''' </summary>
    ''' <param name="condition">Condition to check.</param>
    ''' <param name="keyword">Keyword to add.</param>
    ''' <returns>This script.</returns>
    Public Function AddValueIf(condition As Boolean, keyword As String) As Script
        ' When the condition is false nothing is appended, so that field is left out of the line
        ' entirely.
        If condition Then m_stringBuilder.Append(keyword & " ")
        Return Me
    End Function

    ''' <summary>
    ''' Adds a new line to end of the model input script.
    ''' </summary>
    ''' <returns>This script.</returns>
    Public Function NewLine() As Script
        m_stringBuilder.AppendLine()
        Return Me
    End Function

    ''' <summary>
    ''' Adds another script to the end of this script.
    ''' </summary>
    ''' <param name="script">The script to add.</param>
    ''' <returns>This script.</returns>
    Public Function AddScript(script As Script) As Script

        ' A line break is appended after the other script's text. If that text already ends in a
        ' line break, the result has an empty line.
        m_stringBuilder.AppendLine(script.ToString)

        Return Me
    End Function

    ''' <summary>
    ''' Adds spaces to the end of the model input script, to the default indentation.
    ''' </summary>
    ''' <returns>This script.</returns>
    Public Function AddIndent() As Script
        ' The default indentation is three spaces.
        AddIndent(3)
        Return Me
    End Function

    ''' <summary>
    ''' Adds spaces to the end of the model input script.
    ''' </summary>
    ''' <param name="numSpaces">The number of spaces to add.</param>
    ''' <returns>This script.</returns>
    Public Function AddIndent(numSpaces As Integer) As Script

        ' A count of zero or less appends nothing.
        For index = 0 To numSpaces - 1
            m_stringBuilder.Append(" ")
        Next

        Return Me
    End Function

    ''' <summary>
    ''' Gets the <see cref="DescriptionAttribute"/> of an <see cref="Enum"/> value
    ''' </summary>
    ''' <param name="value">The <see cref="Enum"/> value.</param>
    ''' <returns>A description (<see cref="String"/>) of an <see cref="Enum"/>.</returns>
    Public Shared Function GetEnumDescription(value As System.Enum) As String

        ' Get the Description attribute value for the enum value
        Dim fi = value.GetType().GetField(value.ToString())
        ' The value must be a single defined member. For an undefined or combined value, ToString
        ' gives no field name, GetField returns Nothing and this line throws.
        Dim attributes As DescriptionAttribute() =
            DirectCast(fi.GetCustomAttributes(GetType(DescriptionAttribute), False),
        DescriptionAttribute())

        ' Only the first Description attribute is used.
        If attributes.Length > 0 Then
            Return attributes(0).Description
        End If

        Return value.ToString
    End Function

End Class
