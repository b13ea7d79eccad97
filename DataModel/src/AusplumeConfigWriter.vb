Imports System.IO
''' <summary>
''' Writes an AUSPLUME configuration in the order AusplumeConfigReader reads it: the version on the
''' first line, then one braced line per value, fields separated by spaces.
''' </summary>
Public Class AusplumeConfigWriter
    ''' <summary>
    ''' Writes the project. Only point, area and volume sources with constant, monthly, hour-of-day
    ''' or hour-and-season emissions can be written; any other throws InvalidOperationException.
    ''' </summary>
    Public Shared Sub WriteAusplumeFile(ByVal configFilename As String, ByVal project As AusModProject, ByVal outputFilename As String,
                                        ByVal metFilename As String, ByVal concentrationFilename As String, ByVal projectFilename As String)
        Dim control As ModelControl = project.ModelControl
        Dim emissionUnit As String = EmissionUnitText(control.EmissionRateUnit)
        Using writer As New StreamWriter(configFilename)
            writer.WriteLine(control.Version)
            Value(writer, control.SimulationTitle1)
            ' Output type, emission unit, concentration unit, background constant, variable
            ' background flag and a sixth field.
            Value(writer, (control.OutputType = ModelOutputType.Concentration).ToString.ToLower, emissionUnit,
                  ConcentrationUnitText(control.ConcentrationUnit), control.BackgroundConstant,
                  (control.BackgroundType = ModelBackgroudType.Variable).ToString.ToLower, 0)
            Value(writer, If(control.TerrainType = TerrainTypes.Elevated, 2, 1))
            Value(writer, 0)

            Value(writer, project.SourceGroups.Count)
            Value(writer, project.Sources.Count)
            For Each group As SourceGroup In project.SourceGroups
                Value(writer, group.Sources.Count)
                Value(writer, String.Join(" ", group.Sources.Select(Function(id) id.Replace(" ", ""))))
            Next
            Value(writer, 0)

            Value(writer, project.BuildingInfo.Buildings.Count)
            For Each building As Building In project.BuildingInfo.Buildings
                Value(writer, building.BuildingId, building.Base, building.Tiers.Count)
                For Each tier As BuildingTier In building.Tiers
                    Value(writer, tier.Height, tier.Corners.Count)
                    Value(writer, String.Join(" ", tier.Corners.Select(Function(c) c.X)))
                    Value(writer, String.Join(" ", tier.Corners.Select(Function(c) c.Y)))
                Next
            Next

            For Each source As Source In project.Sources
                Dim id As String = source.ID.Replace(" ", "")
                Select Case source.SourceType
                    Case SourceTypes.Point
                        Dim pointSource As PointSource = CType(source, PointSource)
                        Value(writer, id, 1, source.Xcoord, source.YCoord, source.ZCoord)
                        Value(writer, pointSource.Height, pointSource.Diameter)
                        ' The file holds the temperature in kelvin.
                        Value(writer, pointSource.Temperature + 273.15, pointSource.Velocity, 0, 0)
                        WriteEmissionRates(writer, source, emissionUnit)
                    Case SourceTypes.Area
                        Dim areaSource As AreaSource = CType(source, AreaSource)
                        Dim isCircle As Boolean = areaSource.Shape = Shapes.Circle
                        ' Vertical spread, length, breadth, angle and radius; the corner rectangle
                        ' (shape 4) is not used, so length, breadth and angle are 0.
                        Dim shapeParameters As String = String.Join(" ", areaSource.VerticalSpread, 0, 0, 0, areaSource.CircleRadius)
                        Value(writer, id, 2, source.Xcoord, source.YCoord, source.ZCoord)
                        Value(writer, areaSource.Height)
                        Value(writer, If(isCircle, 5, 6))
                        Value(writer, shapeParameters)
                        WriteEmissionRates(writer, source, emissionUnit)
                        Value(writer, shapeParameters)
                        If isCircle Then
                            Value(writer, source.Xcoord, source.YCoord)
                        Else
                            Value(writer, String.Join(" ", areaSource.Vertices.Select(Function(v) v.X)))
                            Value(writer, String.Join(" ", areaSource.Vertices.Select(Function(v) v.Y)))
                        End If
                    Case SourceTypes.Volume
                        Dim volumeSource As VolumeSource = CType(source, VolumeSource)
                        Value(writer, id, 3, source.Xcoord, source.YCoord, source.ZCoord)
                        Value(writer, volumeSource.ReleaseHeight)
                        ' Horizontal spread and cross-sectional area (the square of the side).
                        Value(writer, volumeSource.HorizontalSpread, volumeSource.SideLength * volumeSource.SideLength)
                        WriteEmissionRates(writer, source, emissionUnit)
                    Case Else
                        Throw New InvalidOperationException("AUSPLUME takes only point, area and volume sources: " & source.ID)
                End Select
            Next

            ' One receptor type, that of the first active receptor, applies to all of them.
            Dim receptors As List(Of DiscreteGrid) = project.DiscreteReceptors.DiscreteGrids.Where(Function(r) r.IsActive).ToList
            Dim isPolarReceptors As Boolean = receptors.Count > 0 AndAlso receptors(0).ReceptorType = DiscreteReceptorType.Polar
            Value(writer, If(isPolarReceptors, 0, 1), receptors.Count)
            For Each receptor As DiscreteGrid In receptors
                Value(writer, receptor.Axis1, receptor.Axis2, receptor.ZFlagPole)
            Next

            ' The regular Cartesian grid when enabled, else the regular polar grid.
            Dim cartesianGrid As CartesianGrid = project.ModelGrids.RegularCartesianGrid
            Dim polarGrid As PolarGrid = project.ModelGrids.RegularPolarGrid
            Dim axis1 As GridAxis = If(cartesianGrid.IsEnabled, cartesianGrid.XAxis, polarGrid.RAxis)
            Dim axis2 As GridAxis = If(cartesianGrid.IsEnabled, cartesianGrid.YAxis, polarGrid.ThetaAxis)
            Value(writer, If(cartesianGrid.IsEnabled, 1, 0), axis1.ActualGridLines.Count, axis2.ActualGridLines.Count, 0)
            Value(writer, String.Join(" ", axis1.ActualGridLines))
            Value(writer, String.Join(" ", axis2.ActualGridLines))

            Value(writer, metFilename)
            Value(writer, project.Metfiles.SurfaceStationName)
            ' 1, 2, 3, 4, 6, 8, 12 and 24 hours, three unused positions, then the whole period.
            Dim periods As Boolean() = {control.IsPolutantPeriod1Hour, control.IsPolutantPeriod2Hour, control.IsPolutantPeriod3Hour,
                                        control.IsPolutantPeriod4Hour, control.IsPolutantPeriod6Hour, control.IsPolutantPeriod8Hour,
                                        control.IsPolutantPeriod12Hour, control.IsPolutantPeriod24Hour, False, False, False,
                                        control.IsPolutantPeriod}
            Value(writer, String.Join(" ", periods.Select(Function(p) If(p, 1, 0))))
            ' Six lines the reader skips: the output and concentration files, then four unused.
            Value(writer, outputFilename)
            Value(writer, concentrationFilename)
            For i As Integer = 1 To 4
                Value(writer, 0)
            Next
            Value(writer, (control.OutputType = ModelOutputType.Deposition).ToString.ToLower, control.IsDepositionDry.ToString.ToLower,
                  control.IsDepositionWet.ToString.ToLower, control.IsDepletionDry.ToString.ToLower, control.IsDepletionWet.ToString.ToLower)
        End Using
    End Sub

    ''' <summary>
    ''' Writes a type-and-unit line, then that type's factor line: 1 constant, 2 twelve months,
    ''' 3 twenty-four hours, 5 ninety-six hour-and-season factors (summer, autumn, winter, spring).
    ''' </summary>
    Private Shared Sub WriteEmissionRates(ByVal writer As StreamWriter, ByVal source As Source, ByVal emissionUnit As String)
        Select Case source.EmissionType
            Case EmissionType.Constant
                Value(writer, 1, emissionUnit)
                Value(writer, source.ConstantEmissionFactor)
            Case EmissionType.Month
                Value(writer, 2, emissionUnit)
                Value(writer, String.Join(" ", source.MonthEmissionFactors.Select(Function(f) f.Factor)))
            Case EmissionType.HourOfDay
                Value(writer, 3, emissionUnit)
                Value(writer, String.Join(" ", source.HourOfDayEmissionFactors.Select(Function(f) f.Factor)))
            Case EmissionType.HourAndSeason
                Dim factors As List(Of HourAndSeasonEmissionFactor) = source.HourAndSeasonEmissionFactors
                Value(writer, 5, emissionUnit)
                Value(writer, String.Join(" ", factors.Select(Function(f) f.SummerFactor).Concat(factors.Select(Function(f) f.AutumnFactor)).
                                               Concat(factors.Select(Function(f) f.WinterFactor)).Concat(factors.Select(Function(f) f.SpringFactor))))
            Case Else
                Throw New InvalidOperationException("AUSPLUME takes no " & source.EmissionType.ToString & " emission rates: " & source.ID)
        End Select
    End Sub

    ''' <summary>
    ''' Writes one braced line, for example "{1 2 3}".
    ''' </summary>
    Private Shared Sub Value(ByVal writer As StreamWriter, ByVal ParamArray values() As Object)
        writer.WriteLine("{" & String.Join(" ", values) & "}")
    End Sub

    Private Shared Function EmissionUnitText(ByVal unit As EmissionRateUnits) As String
        Select Case unit
            Case EmissionRateUnits.OUVperSecond : Return "ouv/second"
            Case EmissionRateUnits.OUVperMinute : Return "ouv/min"
            Case EmissionRateUnits.GramPerSecond : Return "grams/second"
            Case EmissionRateUnits.GramPerMinute : Return "grams/minute"
            Case EmissionRateUnits.KgPerHour : Return "kg/hour"
            Case Else : Return "tonnes/year"
        End Select
    End Function

    Private Shared Function ConcentrationUnitText(ByVal unit As ConcentrationUnits) As String
        Select Case unit
            Case ConcentrationUnits.OdourUnits : Return "odour_units"
            Case ConcentrationUnits.MicrogramsPerCubicMetre : Return "microgram/m3"
            Case ConcentrationUnits.MilligramsPerCubicMetre : Return "milligrams/m3"
            Case ConcentrationUnits.MicrogramsPerSquareMetre : Return "microgram/m2"
            Case Else : Return "milligram/m2"
        End Select
    End Function
End Class
