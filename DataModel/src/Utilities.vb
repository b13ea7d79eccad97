' Finds an enum member by its display text and shows a message box whose buttons are chosen at run
' time. GetEnumValueFromDescription uses reflection to scan an enum's members and compares each
' one's Description, or its name if it has none, with the given text. MsgBox lays out an icon and
' a message in the top row and a button panel across the row below. SetButtons must add the
' buttons before the box is shown. Each button records its 1-based position in DialogBoxResult and
' closes the box, and closing the box any other way leaves the default, None.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

Namespace Global.Utilities

    Public Class EnumUtilities
        ''' <summary>
        ''' Returns the boxed member of enumType whose Description (or, without one, whose name)
        ''' equals description, else Nothing.
        ''' </summary>
        Public Shared Function GetEnumValueFromDescription(enumType As Type, description As String) As Object
            ' Enum members are public static fields, while the enum's own value field is an
            ' instance field, so only the members are scanned.
            For Each field As FieldInfo In enumType.GetFields(BindingFlags.Public Or BindingFlags.Static)
                Dim attributes = DirectCast(field.GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())
                ' The first Description wins, and a member without one is matched by its name, so
                ' "Button2" finds DialogBoxResult.Button2.
                Dim text As String = If(attributes.Length > 0, attributes(0).Description, field.Name)
                If text = description Then
                    Return field.GetValue(Nothing)
                End If
            Next
            ' Nothing means no member matched, so callers must check before converting the result.
            Return Nothing
        End Function
    End Class

    ''' <summary>
    ''' The answer of a MsgBox: the position of the button pressed, None when it was closed.
    ''' </summary>
    Public Enum DialogBoxResult
        None
        Button1
        Button2
        Button3
        Button4
        Button5
        Button6
    End Enum

    ''' <summary>
    ''' A message box whose buttons are set at run time by SetButtons.
    ''' </summary>
    Public Class MsgBox
        Inherits Form

        Private ReadOnly m_buttonPanel As New FlowLayoutPanel

        Public Property DialogBoxResult As DialogBoxResult

        Public Sub New(message As String, caption As String, icon As MessageBoxIcon)
            Text = caption
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterParent
            MaximizeBox = False
            MinimizeBox = False
            AutoSize = True
            AutoSizeMode = AutoSizeMode.GrowAndShrink

            Dim layout As New TableLayoutPanel With {.AutoSize = True, .ColumnCount = 2, .Padding = New Padding(10)}
            Dim picture As New PictureBox With {.Size = New Size(32, 32), .Image = IconFor(icon)}
            ' A maximum height of 0 means no height limit, so long text wraps at 500 pixels and
            ' grows downward.
            Dim label As New Label With {.Text = message, .AutoSize = True, .MaximumSize = New Size(500, 0)}
            m_buttonPanel.AutoSize = True
            layout.Controls.Add(picture, 0, 0)
            layout.Controls.Add(label, 1, 0)
            layout.Controls.Add(m_buttonPanel, 0, 1)
            layout.SetColumnSpan(m_buttonPanel, 2)
            Controls.Add(layout)
        End Sub

        Private Shared Function IconFor(icon As MessageBoxIcon) As Image
            Select Case icon
                Case MessageBoxIcon.Question
                    Return SystemIcons.Question.ToBitmap
                Case MessageBoxIcon.Error
                    Return SystemIcons.Error.ToBitmap
                Case MessageBoxIcon.Warning
                    Return SystemIcons.Warning.ToBitmap
                Case MessageBoxIcon.Information
                    Return SystemIcons.Information.ToBitmap
            End Select
            ' Any other icon, such as None, gives no image, but the 32x32 picture box still takes
            ' its space.
            Return Nothing
        End Function

        ''' <summary>
        ''' One button a label; pressing the n-th closes the box with Button n.
        ''' </summary>
        Public Sub SetButtons(labels As String())
            For i As Integer = 0 To labels.Length - 1
                ' Each button's handler captures its own copy, so the first label gives Button1
                ' and the third gives Button3.
                Dim result = CType(i + 1, DialogBoxResult)
                Dim button As New Button With {.Text = labels(i), .AutoSize = True}
                AddHandler button.Click, Sub()
                                             DialogBoxResult = result
                                             Close()
                                         End Sub
                m_buttonPanel.Controls.Add(button)
            Next
        End Sub
    End Class

End Namespace
