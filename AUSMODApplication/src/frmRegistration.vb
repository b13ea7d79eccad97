Imports System.IO
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports DataModel

Public Class frmRegistration
    ''' <summary>
    ''' Registration being edited; Load fills or creates it, each TextChanged handler writes its
    ''' box's text into it, and OK serializes it to disk.
    ''' </summary>
    Private m_registration As Registration

    ' Registration file name
    Public Const RegistrationFile As String = "Registration.xml"

    ''' <summary>
    ''' When true, Cancel ends the whole application rather than just closing the form.
    ''' </summary>
    Public Property ExitOnCancel

    Private Sub frmRegistration_Load(sender As [Object], e As EventArgs) Handles MyBase.Load
        ' If reading fails, an empty registration is created instead, so the text box handlers
        ' always have an object to write into.
        Try
            ' Read the registration
            m_registration = Registration.ReadRegistration

            ' Populate the form
            nameText.Text = m_registration.Name
            serialNumberText.Text = m_registration.Serial

            ' Assigning the text boxes raises TextChanged only when a value actually changes, so
            ' this explicit check makes the OK button's state match the loaded values.
            CheckSerialNumber()
        Catch ex As Exception
            ' No registration first time
            m_registration = New Registration
        End Try
    End Sub

    Private Sub CheckSerialNumber()
        If IsSerialValid(m_registration) Then
            invalidSerialLabel.Hide()
            ButOK.Enabled = True
        Else
            invalidSerialLabel.Show()
            ButOK.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' A valid serial is 40 characters: the first 32 are the hex MD5 of the name, the last 8
    ''' characters and a fixed suffix; the last 8 are a version tag.
    ''' </summary>
    Shared Function IsSerialValid(registration As Registration) As Boolean
        If String.IsNullOrEmpty(registration.Name) Or String.IsNullOrEmpty(registration.Serial) Then
            Return False
        End If

        If registration.Serial.Length <> 40 Then
            Return False
        End If

        ' Version
        Dim version = registration.Serial.Substring(32, 8)

        ' Entry is valid:
        Dim fullString As String = registration.Name + version + "talriRelSerialVersion5"

        ' ASCII encoding turns non-ASCII characters in the name into '?', and the name's case is
        ' significant.
        Dim md5Hasher As MD5 = System.Security.Cryptography.MD5.Create
        Dim AsciiBytes() = System.Text.Encoding.ASCII.GetBytes(fullString)
        Dim hashBytes() As Byte = md5Hasher.ComputeHash(AsciiBytes)

        Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder()

        For i As Integer = 0 To hashBytes.Length - 1
            sb.Append(hashBytes(i).ToString("X2"))
        Next

        ' The hash is written as uppercase hex and the serial's first 32 characters are
        ' uppercased, so the serial's letter case does not matter.
        Return String.Compare(sb.ToString, registration.Serial.Substring(0, 32).ToUpper()) = 0
    End Function

    Private Sub nameText_TextChanged(sender As [Object], e As EventArgs) Handles nameText.TextChanged
        m_registration.Name = nameText.Text
        CheckSerialNumber()
    End Sub

    Private Sub serialNumberText_TextChanged(sender As [Object], e As EventArgs) Handles serialNumberText.TextChanged
        m_registration.Serial = serialNumberText.Text
        CheckSerialNumber()
    End Sub

    Private Sub emailButton_Click(sender As [Object], e As EventArgs) Handles emailButton.Click
        Dim p As New Process()
        ' Opens the default mail client through a mailto URI with a preset subject.
        p.StartInfo.FileName = "mailto:support@modelling-help.example?subject=Request AUSMOD Update" & "&body="
        p.Start()

    End Sub

    Private Sub ButOK_Click(sender As [Object], e As EventArgs) Handles ButOK.Click
        Try
            ' The relative path is resolved against the current working directory.
            Dim writer As New StreamWriter(RegistrationFile)
            Dim s As New XmlSerializer(GetType(Registration))
            s.Serialize(writer, m_registration)
            writer.Close()
        Catch ex As Exception
            MessageBox.Show("Error saving registration details: " & ex.Message, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The form closes even if saving failed.
        Close()
    End Sub

    Private Sub cancelBtn_Click(sender As [Object], e As EventArgs) Handles cancelBtn.Click
        If ExitOnCancel Then
            Environment.Exit(0)
        Else
            Close()
        End If
    End Sub

    Private Sub frmRegistration_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        ContextSensitiveHelp.ShowHelp(HelpId.HelpDesk, Me)
    End Sub

End Class
