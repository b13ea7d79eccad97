' Holds a registered name and serial, read from an XML file in the current directory. The expiry
' is parsed out of the serial, and trial mode is decided by the name alone.
Imports System.Xml.Serialization
Imports System.IO

Public Class Registration
    Public Const RegistrationFile As String = "Registration.xml"
    Public Const TrialUserName As String = "Trial"

    Public Property Name As String
    Public Property Serial As String

    Public Function GetExpiry() As DateTime
        Try
            ' Only a 40-character serial is parsed. Its last eight characters are read as four
            ' year, two month and two day digits.
            If Serial IsNot Nothing AndAlso Serial.Length = 40 Then
                Dim expiry = Serial.Substring(32, 8)
                Return New DateTime(Int32.Parse(expiry.Substring(0, 4)), Int32.Parse(expiry.Substring(4, 2)), Int32.Parse(expiry.Substring(6, 2)))
            End If
        Catch ex As Exception
            ' Do nothing
        End Try

        ' Returned for a missing or wrong-length serial, and for digits that fail to parse or form
        ' no valid date.
        Return DateTime.MinValue
    End Function

    Public Shared Function ReadRegistration() As Registration
        ' When no file exists, a blank registration is returned. Deserialization errors are not
        ' caught here and reach the caller.
        If File.Exists(RegistrationFile) Then
            Dim s As New StreamReader(RegistrationFile)
            Dim serializer As New XmlSerializer(GetType(Registration))
            Dim obj = serializer.Deserialize(s)
            s.Close()
            Return DirectCast(obj, Registration)
        End If

        Return New Registration
    End Function

    Public Shared Function IsTrialMode() As Boolean
        ' A blank registration has a Nothing name, which compares unequal to the trial name, so a
        ' missing file does not mean trial mode.
        If ReadRegistration().Name = TrialUserName Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
