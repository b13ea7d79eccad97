' Builds a new AusModProject from a text configuration file by reading it strictly in order
' through one StreamReader, so every section must appear in the sequence the code expects: header,
' options, source groups, buildings, sources, discrete and regular receptor grids, averaging
' periods and run flags. Nearly all values come from lines wrapped in braces, which NextLine
' strips and NextLineSplit breaks on spaces; only the first line is taken raw through Line.
' ExtractEmissionRates is called in the middle of each source block and advances the same reader,
' so the lines it consumes are part of the file layout. Unknown codes raise
' InvalidOperationException, and a modal warning box appears for terrain code 2 and for one
' emission profile code.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
''' <summary>
''' Holds only shared members and keeps no state between calls; the reader is passed to each helper
''' instead.
''' </summary>
Public Class AusplumeConfigReader
    ''' <summary>
    ''' Returns a fully populated project or throws; the Using block disposes the reader on both
    ''' paths. Bad numbers surface as FormatException, and a line with fewer fields than the code
    ''' indexes raises IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function ReadAusplumeFile(ByVal filename As String) As AusModProject
        Dim objAusModProject As New AusModProject
        Using objReader As New System.IO.StreamReader(filename)
            ' The version is read raw, without brace stripping, so it must be the very first
            ' physical line; at end of file it becomes an empty string.
            objAusModProject.ModelControl.Version = Line(objReader)
            objAusModProject.ModelControl.SimulationTitle1 = NextLine(objReader)
            Dim vls() As String
            ' This options line carries space-separated fields in fixed order: output flag,
            ' emission unit, concentration unit, background constant, background flag and a sixth
            ' field.
            vls = NextLineSplit(objReader)

            ' Values are lower-cased first, so "True" and "TRUE" both match; the run flags near
            ' the end assign OutputType again and replace this value.
            Select Case vls(0).ToLower
                Case "true"
                    objAusModProject.ModelControl.OutputType = ModelOutputType.Concentration
                Case "false"
                    objAusModProject.ModelControl.OutputType = ModelOutputType.Deposition
                Case Else
                    Throw New InvalidOperationException
            End Select

            Select Case vls(1).ToLower
                Case "ouv/second"
                    objAusModProject.ModelControl.EmissionRateUnit = EmissionRateUnits.OUVperSecond
                Case "ouv/min"
                    objAusModProject.ModelControl.EmissionRateUnit = EmissionRateUnits.OUVperMinute
                Case "grams/second"
                    objAusModProject.ModelControl.EmissionRateUnit = EmissionRateUnits.GramPerSecond
                Case "grams/minute"
                    objAusModProject.ModelControl.EmissionRateUnit = EmissionRateUnits.GramPerMinute
                Case "kg/hour"
                    objAusModProject.ModelControl.EmissionRateUnit = EmissionRateUnits.KgPerHour
                Case "tonnes/year"
                    objAusModProject.ModelControl.EmissionRateUnit = EmissionRateUnits.TonnesPerYear
                Case Else
                    Throw New InvalidOperationException
            End Select

            Select Case vls(2).ToLower
                Case "odour_units"
                    objAusModProject.ModelControl.ConcentrationUnit = ConcentrationUnits.OdourUnits
                Case "microgram/m3"
                    objAusModProject.ModelControl.ConcentrationUnit = ConcentrationUnits.MicrogramsPerCubicMetre
                Case "milligrams/m3"
                    objAusModProject.ModelControl.ConcentrationUnit = ConcentrationUnits.MilligramsPerCubicMetre
                Case "microgram/m2"
                    objAusModProject.ModelControl.ConcentrationUnit = ConcentrationUnits.MicrogramsPerSquareMetre
                Case "milligram/m2"
                    objAusModProject.ModelControl.ConcentrationUnit = ConcentrationUnits.MilligramsPerSquareMetre
                Case Else
                    Throw New InvalidOperationException
            End Select
            ' Must run after both unit selections, because it combines the two units just parsed.
            objAusModProject.ModelControl.ConversionFactor = ModelControlHelper.CalculateConversionFactor(objAusModProject.ModelControl.EmissionRateUnit, objAusModProject.ModelControl.ConcentrationUnit)

            objAusModProject.ModelControl.BackgroundConstant = vls(3)

            Select Case vls(4).ToLower
                Case "true"
                    objAusModProject.ModelControl.BackgroundType = ModelBackgroudType.Variable

                Case "false"
                    objAusModProject.ModelControl.BackgroundType = ModelBackgroudType.None

                Case Else
                    Throw New InvalidOperationException
            End Select

            Dim temp As String = vls(5)

            ' The returned text is compared numerically with the Case values; code 0 leaves
            ' TerrainType untouched.
            Select Case NextLine(objReader)
                Case 0
                Case 1
                    objAusModProject.ModelControl.TerrainType = TerrainTypes.Flat
                Case 2
                    objAusModProject.ModelControl.TerrainType = TerrainTypes.Elevated
                    ' The dialog is modal, so loading pauses until the user dismisses it.
                    MessageBox.Show("Processed terrain running AERMAP", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case Else
                    Throw New InvalidOperationException
            End Select
            ' One line is consumed and its fields ignored to keep the reader aligned.
            NextLineSplit(objReader)

            ' packetCount sizes the source-group loop just below, while packetSources is held
            ' until after the buildings to size the source loop.
            Dim packetCount As Integer = Integer.Parse(NextLine(objReader))
            Dim packetSources As Integer = Integer.Parse(NextLine(objReader))

            For packetID As Integer = 0 To packetCount - 1
                Dim objSourceGroup As New SourceGroup()
                ' Each group takes two lines: a count, then a space-separated ID list; only the
                ' first count IDs are used, and a shorter list raises IndexOutOfRangeException.
                ' Example: count 2 with the line "{S1 S2 S3}" adds S1 and S2.
                Dim sourceIDCount As Integer = Integer.Parse(NextLine(objReader))

                Dim sourceID_s() As String = NextLineSplit(objReader)
                For sourceID As Integer = 0 To sourceIDCount - 1
                    objSourceGroup.Sources.Add(sourceID_s(sourceID))
                Next
                objAusModProject.SourceGroups.Add(objSourceGroup)
            Next
            ' Renumbering runs once, after every group has been added.
            objAusModProject.ReNumberSourceGroups()
            ' This consumed line keeps the building count on the line that follows.
            NextLine(objReader) ' Next Packet
            Dim buildingCount As Integer = Integer.Parse(NextLine(objReader))

            For buildingID As Integer = 0 To buildingCount - 1
                ' Each building line holds ID, base and tier count; every tier then contributes a
                ' height-and-vertex-count line followed by one line of X values and one of Y
                ' values, paired by index.
                Dim buildingParam_s() As String = NextLineSplit(objReader)
                Dim objBuilding As New Building()
                objAusModProject.BuildingInfo.Buildings.Add(objBuilding)
                objBuilding.BuildingId = buildingParam_s(0)
                objBuilding.Base = Double.Parse(buildingParam_s(1))
                For buildingTierID As Integer = 0 To Integer.Parse(buildingParam_s(2)) - 1
                    Dim buildingTierParam_s() As String = NextLineSplit(objReader)
                    Dim objBuildingTier As New BuildingTier
                    objBuilding.Tiers.Add(objBuildingTier)
                    objBuildingTier.Height = buildingTierParam_s(0)
                    Dim vertexCount As Integer = Integer.Parse(buildingTierParam_s(1))

                    Dim xValues_s() As String = NextLineSplit(objReader)
                    Dim yValues_s() As String = NextLineSplit(objReader)
                    ' Only vertexCount pairs are taken; extra values on the X or Y lines are
                    ' ignored, and fewer values throw.
                    For vertexID As Integer = 0 To vertexCount - 1
                        Dim objCorner As New BuildingCorner
                        objBuildingTier.Corners.Add(objCorner)
                        objCorner.X = xValues_s(vertexID)
                        objCorner.Y = yValues_s(vertexID)
                    Next
                Next
            Next
            Dim objSource As Source
            ' Every source starts with one header line of ID, type code and X, Y, Z; the type code
            ' decides how many further lines belong to the source, so a wrong code misaligns
            ' everything read after it.
            For sourceID As Integer = 0 To packetSources - 1
                Dim sourceInfos_s() As String = NextLineSplit(objReader)
                Dim sourceID_s As String = sourceInfos_s(0)
                Dim sourceType_s As String = sourceInfos_s(1)
                Dim coordX_s As String = sourceInfos_s(2)
                Dim coordY_s As String = sourceInfos_s(3)
                Dim coordZ_s As String = sourceInfos_s(4)
                ' The type text is compared numerically with 1, 2 and 3; any other code throws,
                ' which also guarantees objSource is assigned before it is stored below.
                Select Case sourceType_s
                    Case 1  ' Initialise the values for Point Source
                        Dim objPointSource As New PointSource
                        objSource = objPointSource
                        objSource.Init()
                        Dim pointSourceParams_s() As String = NextLineSplit(objReader)

                        objPointSource.Height = pointSourceParams_s(0)
                        objPointSource.Diameter = pointSourceParams_s(1)
                        pointSourceParams_s = NextLineSplit(objReader)
                        ' The file temperature is treated as kelvin and stored in degrees Celsius
                        ' by subtracting 273.15; for example 373.15 becomes 100.
                        objPointSource.Temperature = pointSourceParams_s(0) - 273.15
                        objPointSource.Velocity = pointSourceParams_s(1)
                        Dim isVelocityAtAmbientTemperature_s As String = pointSourceParams_s(2)
                        Dim isBuoyancyOnly_s As String = pointSourceParams_s(3)


                        ExtractEmissionRates(objReader, objSource, sourceID_s)

                        ' Peek inspects the next character without consuming it, so up to five
                        ' following lines whose first character is an uppercase B are skipped; a B
                        ' line holding no brace makes NextLine also consume the next braced line.
                        If objReader.Peek = Asc("B") Then NextLine(objReader)
                        If objReader.Peek = Asc("B") Then NextLine(objReader)
                        If objReader.Peek = Asc("B") Then NextLine(objReader)
                        If objReader.Peek = Asc("B") Then NextLine(objReader)
                        If objReader.Peek = Asc("B") Then NextLine(objReader)

                        ' Coordinates are set after the emission data, from the strings on the
                        ' header line.
                        objSource.Xcoord = coordX_s
                        objSource.YCoord = coordY_s
                        objSource.ZCoord = coordZ_s
                    Case 2 'Initialise values for Area Source
                        Dim objAreaSource As New AreaSource
                        objSource = objAreaSource
                        objSource.Init()
                        Dim areaSourceParams_s() As String = NextLineSplit(objReader)
                        objAreaSource.Height = areaSourceParams_s(0)
                        ' The area block is: height line, shape-code line, one line consumed
                        ' without being kept, the emission rates, then a line of vertical spread,
                        ' length, breadth, orientation and radius, and finally the shape's own
                        ' coordinate lines.
                        Dim shapeType As Integer = Integer.Parse(NextLine(objReader))
                        areaSourceParams_s = NextLineSplit(objReader)

                        ExtractEmissionRates(objReader, objSource, sourceID_s)
                        areaSourceParams_s = NextLineSplit(objReader)

                        objAreaSource.VerticalSpread = areaSourceParams_s(0)

                        Dim length_s As Double = Double.Parse(areaSourceParams_s(1))
                        Dim breadth_s As Double = Double.Parse(areaSourceParams_s(2))
                        Dim orientation_s As Double = Double.Parse(areaSourceParams_s(3))
                        ' The radius is stored for every shape code, not only for circles.
                        objAreaSource.CircleRadius = Double.Parse(areaSourceParams_s(4))
                        ' A shape code other than 4, 5 or 6 sets no shape and no coordinates and
                        ' reads no further lines.
                        Select Case shapeType
                            Case 4
                                objAreaSource.Shape = Shapes.Polygon
                                areaSourceParams_s = NextLineSplit(objReader)
                                Dim cornerX_s As Double = Double.Parse(areaSourceParams_s(0))
                                Dim cornerY_s As Double = Double.Parse(areaSourceParams_s(1))

                                ' Code 4 builds a rectangle from its first corner, with breadth
                                ' along the X direction and length along the Y direction, both
                                ' turned clockwise by orientation degrees. Example: corner (0,0),
                                ' length 10, breadth 5, orientation 0 gives (0,0), (5,0), (5,10),
                                ' (0,10); orientation 90 gives about (0,0), (0,-5), (10,-5),
                                ' (10,0).
                                Dim angleRad As Double = orientation_s * System.Math.PI / 180
                                objAreaSource.Vertices.Add(New Coordinate(cornerX_s, cornerY_s))
                                objAreaSource.Vertices.Add(New Coordinate(cornerX_s + breadth_s * Math.Cos(angleRad), cornerY_s - breadth_s * Math.Sin(angleRad)))
                                objAreaSource.Vertices.Add(New Coordinate(cornerX_s + length_s * Math.Sin(angleRad) + breadth_s * Math.Cos(angleRad), cornerY_s + length_s * Math.Cos(angleRad) - breadth_s * Math.Sin(angleRad)))
                                objAreaSource.Vertices.Add(New Coordinate(cornerX_s + length_s * Math.Sin(angleRad), cornerY_s + length_s * Math.Cos(angleRad)))
                                ' The source position is the rectangle's first corner, not its
                                ' centre.
                                objSource.Xcoord = cornerX_s
                                objSource.YCoord = cornerY_s
                                objSource.ZCoord = coordZ_s
                            Case 5
                                objAreaSource.Shape = Shapes.Circle
                                areaSourceParams_s = NextLineSplit(objReader)

                                Dim centreX_s As Double = Double.Parse(areaSourceParams_s(0))
                                Dim centreY_s As Double = Double.Parse(areaSourceParams_s(1))

                                ' The circle's centre doubles as the source position.
                                objAreaSource.CircleCentreX = centreX_s
                                objAreaSource.CircleCentreY = centreY_s
                                objSource.Xcoord = centreX_s
                                objSource.YCoord = centreY_s
                                objSource.ZCoord = coordZ_s
                            Case 6
                                objAreaSource.Shape = Shapes.Polygon
                                areaSourceParams_s = NextLineSplit(objReader)
                                Dim pointsX_s() As String = areaSourceParams_s
                                areaSourceParams_s = NextLineSplit(objReader)
                                Dim pointsY_s() As String = areaSourceParams_s
                                ' The vertex count comes from the X line; the Y line must hold at
                                ' least as many values or indexing fails. The first vertex becomes
                                ' the source position.
                                For vertexID As Integer = 0 To pointsX_s.Length - 1
                                    Dim vertex As New Coordinate(CDbl(pointsX_s(vertexID)), CDbl(pointsY_s(vertexID)))
                                    objAreaSource.Vertices.Add(vertex)
                                Next
                                If pointsX_s.Length > 0 Then
                                    objSource.Xcoord = pointsX_s(0)
                                    objSource.YCoord = pointsY_s(0)
                                End If
                                objSource.ZCoord = coordZ_s
                        End Select
                    Case 3 ' Initialise values for Volume Source
                        Dim objVolumeSource As New VolumeSource
                        objSource = objVolumeSource
                        objSource.Init()
                        Dim volumeSourceParams_s() As String = NextLineSplit(objReader)
                        ' Vertical spread is derived by dividing the release height by 2.15; for
                        ' example 4.3 gives 2.
                        objVolumeSource.ReleaseHeight = volumeSourceParams_s(0)
                        objVolumeSource.VerticalSpread = objVolumeSource.ReleaseHeight / 2.15
                        volumeSourceParams_s = NextLineSplit(objReader)
                        ' Horizontal spread is the first field of this line; the emission-rate
                        ' lines follow it directly.
                        objVolumeSource.HorizontalSpread = Double.Parse(volumeSourceParams_s(0))
                        Dim cross_sectional_area_s As String = volumeSourceParams_s(1)

                        ExtractEmissionRates(objReader, objSource, sourceID_s)

                        objSource.Xcoord = coordX_s
                        objSource.YCoord = coordY_s
                        objSource.ZCoord = coordZ_s

                    Case Else
                        Throw New InvalidOperationException
                End Select
                ' The ID is applied after the type-specific setup, on whichever subclass instance
                ' the branch created.
                objSource.ID = sourceID_s
                objAusModProject.Sources.Add(objSource)

            Next
            Dim gridType_s() As String
            ' One line gives the receptor type code and the number of discrete receptor lines; all
            ' discrete grids share that single type.
            gridType_s = NextLineSplit(objReader)

            Dim receptorType As DiscreteReceptorType

            Select Case gridType_s(0)
                Case 0
                    receptorType = DiscreteReceptorType.Polar
                Case 1
                    receptorType = DiscreteReceptorType.Cartesian
                Case Else
                    Throw New InvalidOperationException
            End Select

            Dim discreteGridCount As Integer = Integer.Parse(gridType_s(1))

            ' Each receptor line supplies two axis values and a flagpole height, and every grid
            ' read is marked active.
            For discreteGridID As Integer = 0 To discreteGridCount - 1
                Dim objDiscreteGrid As DiscreteGrid
                objDiscreteGrid = New DiscreteGrid()
                objAusModProject.DiscreteReceptors.DiscreteGrids.Add(objDiscreteGrid)
                Dim discreteGrid_s() As String = NextLineSplit(objReader)
                objDiscreteGrid.ReceptorType = receptorType
                objDiscreteGrid.Axis1 = discreteGrid_s(0)
                objDiscreteGrid.Axis2 = discreteGrid_s(1)
                objDiscreteGrid.ZFlagPole = discreteGrid_s(2)
                objDiscreteGrid.IsActive = True
            Next
            ' The regular-grid line holds type code, first-axis count, second-axis count and a
            ' fourth field; both value lines are read before the type is checked, so they are
            ' consumed even when the code throws.
            Dim regularGridType_s() As String = NextLineSplit(objReader)
            Dim radiusCount_i As Integer = Integer.Parse(regularGridType_s(1))
            Dim thetaCount_i As Integer = Integer.Parse(regularGridType_s(2))
            Dim minimalDoseAngle As String = regularGridType_s(3)
            Dim regularGridDistance_s() As String = NextLineSplit(objReader)
            Dim regularGridTheta_s() As String = NextLineSplit(objReader)

            ' Code 0 fills the polar R and theta axes, code 1 fills the Cartesian X and Y axes
            ' from the same two lines; SetRegularGridValues runs on each axis only after its list
            ' is complete.
            Select Case regularGridType_s(0)
                Case 0
                    objAusModProject.ModelGrids.RegularPolarGrid.IsEnabled = True
                    For distanceID As Integer = 0 To radiusCount_i - 1
                        objAusModProject.ModelGrids.RegularPolarGrid.RAxis.ActualGridLines.Add(regularGridDistance_s(distanceID))
                    Next
                    objAusModProject.ModelGrids.RegularPolarGrid.RAxis.SetRegularGridValues()
                    For thetaID As Integer = 0 To thetaCount_i - 1
                        objAusModProject.ModelGrids.RegularPolarGrid.ThetaAxis.ActualGridLines.Add(regularGridTheta_s(thetaID))
                    Next
                    objAusModProject.ModelGrids.RegularPolarGrid.ThetaAxis.SetRegularGridValues()
                Case 1
                    objAusModProject.ModelGrids.RegularCartesianGrid.IsEnabled = True
                    For distanceID As Integer = 0 To radiusCount_i - 1
                        objAusModProject.ModelGrids.RegularCartesianGrid.XAxis.ActualGridLines.Add(regularGridDistance_s(distanceID))
                    Next
                    objAusModProject.ModelGrids.RegularCartesianGrid.XAxis.SetRegularGridValues()
                    For thetaID As Integer = 0 To thetaCount_i - 1
                        objAusModProject.ModelGrids.RegularCartesianGrid.YAxis.ActualGridLines.Add(regularGridTheta_s(thetaID))
                    Next
                    objAusModProject.ModelGrids.RegularCartesianGrid.YAxis.SetRegularGridValues()
                Case Else
                    Throw New InvalidOperationException
            End Select
            ' Three lines are read here; only the third, holding the averaging-period flags, sets
            ' any project values.
            Dim weatherFileName = NextLineSplit(objReader)
            Dim meteorologicalStation = NextLineSplit(objReader)
            Dim period = NextLineSplit(objReader)
            ' Positions 0 to 7 map to the 1, 2, 3, 4, 6, 8, 12 and 24 hour periods and position 11
            ' to the whole-period flag; positions 8 to 10 are not examined. Flags are only
            ' switched on, never off, and each value is parsed as a number, so "1" and "1.0" both
            ' count.
            If CDbl(period(0)) = 1 Then
                objAusModProject.ModelControl.IsPolutantPeriod1Hour = True
            End If
            If CDbl(period(1)) = 1 Then
                objAusModProject.ModelControl.IsPolutantPeriod2Hour = True
            End If
            If CDbl(period(2)) = 1 Then
                objAusModProject.ModelControl.IsPolutantPeriod3Hour = True
            End If
            If CDbl(period(3)) = 1 Then
                objAusModProject.ModelControl.IsPolutantPeriod4Hour = True
            End If
            If CDbl(period(4)) = 1 Then
                objAusModProject.ModelControl.IsPolutantPeriod6Hour = True
            End If
            If CDbl(period(5)) = 1 Then
                objAusModProject.ModelControl.IsPolutantPeriod8Hour = True
            End If
            If CDbl(period(6)) = 1 Then
                objAusModProject.ModelControl.IsPolutantPeriod12Hour = True
            End If
            If CDbl(period(7)) = 1 Then
                objAusModProject.ModelControl.IsPolutantPeriod24Hour = True
            End If

            If CDbl(period(11)) = 1 Then
                objAusModProject.ModelControl.IsPolutantPeriod = True
            End If
            ' Six lines are consumed without use to reach the run-flag line.
            NextLineSplit(objReader)
            NextLineSplit(objReader)
            NextLineSplit(objReader)
            NextLineSplit(objReader)
            NextLineSplit(objReader)
            NextLineSplit(objReader)
            ' CBool accepts "True" or "False" or numeric text, where any non-zero number is True;
            ' other text throws InvalidCastException.
            Dim runFlags_s() As String = NextLineSplit(objReader)
            ' This replaces the output type chosen from the options line, so the run flag decides
            ' the final value: True gives Deposition, False gives Concentration.
            If CBool(runFlags_s(0)) Then
                objAusModProject.ModelControl.OutputType = ModelOutputType.Deposition
            Else
                objAusModProject.ModelControl.OutputType = ModelOutputType.Concentration
            End If
            ' The deposition and depletion flags are only switched on when set, never cleared.
            If CBool(runFlags_s(1)) Then
                objAusModProject.ModelControl.IsDepositionDry = True
            End If
            If CBool(runFlags_s(2)) Then
                objAusModProject.ModelControl.IsDepositionWet = True
            End If
            If CBool(runFlags_s(3)) Then
                objAusModProject.ModelControl.IsDepletionDry = True
            End If

            If CBool(runFlags_s(4)) Then
                objAusModProject.ModelControl.IsDepletionWet = True
            End If
        End Using
        Return objAusModProject
    End Function

    ''' <summary>
    ''' Reads one line of emission type code and unit, then the profile lines that code requires,
    ''' advancing the caller's reader so the source block stays aligned.
    ''' </summary>
    Private Shared Sub ExtractEmissionRates(ByVal objReader As StreamReader, ByVal objSource As Source, ByVal sourceId As String)
        Dim params_s() As String = NextLineSplit(objReader)

        Dim emissionType_s As String = params_s(0)
        Dim emissionRateUnit_s As String = params_s(1)

        ' The code text is compared numerically with the Case values; an unknown code throws.
        Select Case emissionType_s
            Case 1
                objSource.EmissionType = EmissionType.Constant
                ' A constant profile is the single value on the next braced line.
                objSource.ConstantEmissionFactor = NextLine(objReader)
            Case 2
                objSource.EmissionType = EmissionType.Month

                params_s = NextLineSplit(objReader)

                ' A monthly profile needs 12 values on one line, index 0 first; fewer values
                ' throw.
                For monthID As Integer = 0 To 11
                    objSource.MonthEmissionFactors(monthID).Factor = params_s(monthID)
                Next

            Case 3
                objSource.EmissionType = EmissionType.HourOfDay
                params_s = NextLineSplit(objReader)

                ' An hourly profile needs 24 values on one line, index 0 for the first hour.
                For hourID As Integer = 0 To 23
                    objSource.HourOfDayEmissionFactors(hourID).Factor = params_s(hourID)
                Next

            Case 4
                ' Code 4 has no matching emission type: a warning naming the source is shown, its
                ' single profile line is consumed to keep alignment, and EmissionType is left
                ' unchanged.
                Dim errorMsg As New System.Text.StringBuilder
                errorMsg.AppendLine("Source ID: " + sourceId)
                errorMsg.AppendLine("Wind-stability emission rate profile in AUSPLUME cfg file is not available in AUSMOD")
                MessageBox.Show(errorMsg.ToString, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                params_s = NextLineSplit(objReader)
            Case 5
                objSource.EmissionType = EmissionType.HourAndSeason
                params_s = NextLineSplit(objReader)
                ' Code 5 reads 96 values as four consecutive blocks of 24 hours: summer, autumn,
                ' winter, spring. Example: hour 5 takes positions 5, 29, 53 and 77.
                For hourID As Integer = 0 To 23
                    Dim summerPosition As Integer = hourID
                    Dim autumnPosition As Integer = 24 + hourID
                    Dim winterPosition As Integer = 48 + hourID
                    Dim springPosition As Integer = 72 + hourID
                    objSource.HourAndSeasonEmissionFactors(hourID).SummerFactor = params_s(summerPosition)
                    objSource.HourAndSeasonEmissionFactors(hourID).AutumnFactor = params_s(autumnPosition)
                    objSource.HourAndSeasonEmissionFactors(hourID).WinterFactor = params_s(winterPosition)
                    objSource.HourAndSeasonEmissionFactors(hourID).SpringFactor = params_s(springPosition)
                Next
            Case Else
                Throw New InvalidOperationException
        End Select
    End Sub

    ''' <summary>
    ''' Rotates a point counter-clockwise about the origin by angle degrees; cos and sin are
    ''' narrowed to Single, so results carry single precision. Example: angle 90 turns (1,0) into
    ''' about (0,1).
    ''' </summary>
    Public Shared Function RotatePoint(ByVal angle As Single, ByVal pt As Coordinate) As Coordinate
        Dim rad As Double = angle * Math.PI / 180
        Dim cos As Single = Math.Cos(rad)
        Dim sin As Single = Math.Sin(rad)
        Return New Coordinate(pt.X * cos - pt.Y * sin, pt.X * sin + pt.Y * cos)
    End Function

    ''' <summary>
    ''' Skips lines until one contains an opening brace, then drops that line's first and last
    ''' characters and trims, so "{ 3  4 }" returns "3  4". Lines without a brace are skipped. If
    ''' end of file comes first, the last line read, or an empty string, is cut the same way, and
    ''' Substring throws on text shorter than two characters.
    ''' </summary>
    Public Shared Function NextLine(ByRef objReader As StreamReader) As String
        Dim lineText As String
        Dim start As Boolean = False
        lineText = ""

        Do Until objReader.Peek() = -1 Or start
            lineText = objReader.ReadLine().Trim()
            start = InStr(lineText, "{") > 0
        Loop

        Return lineText.Substring(1, lineText.Length - 2).Trim
    End Function

    ''' <summary>
    ''' Splits on runs of spaces, so "3  4" gives "3" and "4"; tabs are not separators, and NextLine
    ''' has already trimmed the ends so no empty edge fields appear. An empty string yields one
    ''' empty field.
    ''' </summary>
    Public Shared Function NextLineSplit(ByRef objReader As StreamReader) As String()
        Dim tStr As String
        tStr = NextLine(objReader)
        Dim objRegEx As New Regex(" +")
        Return objRegEx.Split(tStr)
    End Function

    ''' <summary>
    ''' Reads one physical line with no brace handling and returns an empty string at end of file.
    ''' </summary>
    Public Shared Function Line(ByRef objReader As StreamReader) As String
        Dim lineText As String
        lineText = ""

        If objReader.Peek() <> -1 Then lineText = objReader.ReadLine()

        Return lineText
    End Function
End Class
