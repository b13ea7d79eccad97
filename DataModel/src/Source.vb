Imports System.Xml.Serialization
''' <summary>
''' Each subclass must be listed here so XmlSerializer can write and read it inside the project's
''' source list. A new source type needs its own XmlInclude.
''' </summary>
<XmlInclude(GetType(PointSource))>
<XmlInclude(GetType(AreaSource))>
<XmlInclude(GetType(VolumeSource))>
<XmlInclude(GetType(OpenPitSource))>
<XmlInclude(GetType(LineSource))>
<XmlInclude(GetType(BLineSource))>
Public Class Source
    'Define source properties
    Public ID As String
    Public SourceType As SourceTypes 'Point, area, line, volume
    Public Xcoord As Double
    Public YCoord As Double
    Public ZCoord As Double
    Public ScavInfo As Scav
    Public EmissionType As EmissionType 'Constant, Variable, SiteSpecific

    ''' <summary>
    ''' A constant-time-period emission factor
    ''' </summary>
    ''' <remarks></remarks>
    Public ConstantEmissionFactor As Double = 1
    ''' <summary>
    ''' A collection of 24 hour-of-day emission factors
    ''' </summary>
    ''' <remarks></remarks>
    Public HourOfDayEmissionFactors As List(Of HourOfDayEmissionFactor)

    ''' <summary>
    ''' A collection of 24x4 hour-and-season emission factors (hour rows, summer, autumn, winter and spring columns)
    ''' </summary>
    ''' <remarks></remarks>
    Public HourAndSeasonEmissionFactors As List(Of HourAndSeasonEmissionFactor)

    ''' <summary>
    ''' A collection of 12 monthly emission factors
    ''' </summary>
    ''' <remarks></remarks>
    Public MonthEmissionFactors As List(Of MonthEmissionFactor)

    ''' <summary>
    ''' A collection of 6 wind category emission factors
    ''' </summary>
    ''' <remarks></remarks>
    Public WindCatFactors As List(Of HourAndWindCatFactor)

    ''' <summary>
    ''' A collection of 7x24 day-of-week-versus-hour emission factors
    ''' Rows are ordered Monday, Tuesday, ..., Sunday
    ''' Columns are hours 1 to 24
    ''' </summary>
    ''' <remarks></remarks>
    Public HourDayOfWeekFactors As List(Of HourDayOfWeekFactor)


    Public GravitationalSettings As List(Of GravitationalSetting)
    Public VrbEmissionFile As Boolean
    ''' <summary>
    ''' The name of the emission file (*.VRB).
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property VariableEmissionFilename As String
    Public Property Comment As String

    ''' <summary>
    ''' Any list that is Nothing or the wrong length is replaced, which discards its values. Rebuilt
    ''' entries have all factors 0.
    ''' </summary>
    Public Sub Init()
        ' Check all the lists and initialise them if necessary
        If IsNullOrWrongSize(HourOfDayEmissionFactors, 24) Then
            ' Initialise the hour-of-day list
            HourOfDayEmissionFactors = New List(Of HourOfDayEmissionFactor)
            For hour As Integer = 1 To 24
                Dim factor As New HourOfDayEmissionFactor() With {
                    .Hour = hour
                }
                Me.HourOfDayEmissionFactors.Add(factor)
            Next
        End If

        If IsNullOrWrongSize(HourAndSeasonEmissionFactors, 24) Then
            ' Initialise the hour-of-day and season list
            HourAndSeasonEmissionFactors = New List(Of HourAndSeasonEmissionFactor)
            For hour As Integer = 1 To 24
                Dim factor As New HourAndSeasonEmissionFactor() With {
                    .Hour = hour
                }
                Me.HourAndSeasonEmissionFactors.Add(factor)
            Next
        End If

        If IsNullOrWrongSize(MonthEmissionFactors, 12) Then
            ' Initialise the monthly emission factors list
            MonthEmissionFactors = New List(Of MonthEmissionFactor)
            For month As Integer = 1 To 12
                Dim factor As New MonthEmissionFactor() With {
                    .Month = month
                }
                MonthEmissionFactors.Add(factor)
            Next
        End If

        ' Six entries, numbered 1 to 6 through the Hour field.
        If IsNullOrWrongSize(WindCatFactors, 6) Then
            WindCatFactors = New List(Of HourAndWindCatFactor)
            For hour As Integer = 1 To 6
                Dim factor As New HourAndWindCatFactor
                factor.Hour = hour
                WindCatFactors.Add(factor)
            Next
        End If

        ' Only the row count is checked. Each rebuilt row gets 24 zero factors.
        If IsNullOrWrongSize(HourDayOfWeekFactors, 7) Then
            HourDayOfWeekFactors = New List(Of HourDayOfWeekFactor)
            For dayOfWeek = 1 To 7
                Dim factor As New HourDayOfWeekFactor
                factor.Factors = New List(Of Double)
                For hour As Integer = 1 To 24
                    factor.Factors.Add(0.0)
                Next
                HourDayOfWeekFactors.Add(factor)
            Next
        End If

        If GravitationalSettings Is Nothing Then GravitationalSettings = New List(Of GravitationalSetting)
    End Sub

    ''' <summary>
    ''' Returns True for Nothing or any count other than size, including an empty list when size is
    ''' positive.
    ''' </summary>
    Public Function IsNullOrWrongSize(Of T)(list As List(Of T), size As Integer) As Boolean
        If list Is Nothing Then Return True
        If list.Count <> size Then Return True
        Return False
    End Function
End Class
