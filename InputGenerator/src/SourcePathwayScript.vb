' Builds the AERMOD source pathway block as one Script, wrapped between "SO STARTING" and "SO
' FINISHED". GenerateScript sorts sources into lists by exact runtime type, then writes sections
' in a fixed order: LOCATION, background, SRCPARAM (with AREAVERT and BLPINPUT), HOUREMIS and
' EMISFACT, CONCUNIT, BPIPPRMS lines read from a file, particle settings, and SRCGROUP. The shared
' helpers AddSourceLocation and AddEmissionFactor append to the Script they are given, so their
' output lands wherever GenerateScript is in that order. Every source ID is written with all
' spaces removed, the same way in every keyword, so that references to a source match across
' sections.
Imports DataModel
Imports System.IO

''' <summary>
''' Generates AERMOD's source input code block.
''' </summary>
Public Class SourcePathwayScript

    ''' <summary>
    ''' The name of the BPIP output file, read from the project directory.
    ''' </summary>
    Public Const BpipOutputFilename As String = "BPIPOutput.OUT"

   ''' <summary>
    ''' Generates the AERMOD source input script.
    ''' </summary>
    ''' <param name="sources">The sources data.</param>
    ''' <param name="modelControl">The model control data.</param>
    ''' <param name="sourceGroups">The source group data.</param>
    ''' <param name="buildingInfo">The building data.</param>
    ''' <param name="projectFilename">The project filename (used to find buiding output file)</param>
    ''' <returns>The source input script.</returns>
    Public Shared Function GenerateScript(sources As List(Of Source), modelControl As ModelControl,
                           sourceGroups As List(Of SourceGroup), buildingInfo As BuildingInfo,
                           ByVal projectFilename As String) As Script
        Dim sourceScript As New Script

        ' Opens the SO block. The block is closed only by the AddLoopFinished call at the end, so
        ' every section must be written between the two.
        sourceScript.AddComment("AERMOD Source Pathway").
                    AddLoopStarting("SO")

        'Seperate sources by type
        Dim pointSources = (From s In sources Where s.GetType = GetType(PointSource)).ToList.Cast(Of PointSource).ToList
        ' The filters compare GetType for equality, so an instance of a subclass of these types is
        ' left out of every list. It then gets no LOCATION or SRCPARAM line, but the loops over
        ' the full sources list still write its emission and particle lines. Only the point list
        ' is cast to PointSource; the others stay as Source and are cast by the typed For Each
        ' loops.
        Dim areaSources = (From s In sources Where s.GetType = GetType(AreaSource)).ToList
        Dim volumeSources = (From s In sources Where s.GetType = GetType(VolumeSource)).ToList
        Dim openPitSources = (From s In sources Where s.GetType = GetType(OpenPitSource)).ToList
        Dim lineSources = (From s In sources Where s.GetType = GetType(LineSource)).ToList
        Dim bLineSources = (From s In sources Where s.GetType = GetType(BLineSource)).ToList

        'Source locations
        For Each s As PointSource In pointSources
            ' LOCATION lines come out grouped by type (point, area, volume, open pit, line,
            ' buoyant line), not in input order.
            AddSourceLocation(sourceScript, s)
        Next
        For Each s As AreaSource In areaSources
            AddSourceLocation(sourceScript, s)
        Next
        For Each s As VolumeSource In volumeSources
            AddSourceLocation(sourceScript, s)
        Next
        For Each s As OpenPitSource In openPitSources
            AddSourceLocation(sourceScript, s)
        Next
        For Each s As LineSource In lineSources
            AddSourceLocation(sourceScript, s)
        Next
        For Each s As BLineSource In bLineSources
            AddSourceLocation(sourceScript, s)
        Next

        'Background Concentration
        If modelControl.BackgroundType = ModelBackgroudType.Constant Then

            ' A constant background gives a line such as "   BACKGRND ANNUAL 12.500", followed by
            ' a BACKUNIT line that uses the description of PollutantUnits. When the background
            ' type is neither Constant nor Variable, neither line is written.
            sourceScript.AddIndent.AddKeyword("BACKGRND").AddKeyword("ANNUAL").
                        AddKeyword(modelControl.BackgroundConstant.ToString("0.000")).NewLine()

            sourceScript.AddIndent().AddKeyword("BACKUNIT").AddEnum(modelControl.PollutantUnits).NewLine()

        ElseIf modelControl.BackgroundType = ModelBackgroudType.Variable Then

            ' Path.GetFileName drops the directory, so only the bare name appears. Chr(34) wraps
            ' it in double quotes, so a name that contains spaces stays one field.
            sourceScript.AddIndent().AddKeyword("BACKGRND").AddKeyword("HOURLY").
                AddKeyword(Chr(34) & Path.GetFileName(modelControl.VariableBackgroundFilename) & Chr(34)).NewLine()

            sourceScript.AddIndent.AddKeyword("BACKUNIT").AddEnum(modelControl.PollutantUnits).NewLine()

        End If

        'SRCPARAM
        'Point Sources
        For Each source As PointSource In pointSources
            ' Only one AddValueIf writes the temperature field. Ambient writes 0.000, and Fixed
            ' converts degrees Celsius to kelvin, so 25 becomes 298.150. If TemperatureType is
            ' neither, no temperature field is written and velocity takes its place.
            sourceScript.AddIndent().AddKeyword("SRCPARAM").AddKeyword(source.ID.Replace(" ", "")).
                        AddKeyword(source.ConstantEmissionFactor.ToString("0.00000")).AddKeyword(source.Height.ToString("0.000")).
                        AddValueIf(source.TemperatureType = TemperatureType.Ambient, (0).ToString("0.000")).
                        AddValueIf(source.TemperatureType = TemperatureType.Fixed, (source.Temperature + 273.15).ToString("0.000")).
                        AddKeyword(source.Velocity.ToString("0.000")).AddKeyword(source.Diameter.ToString("0.000")).NewLine()
        Next

        'Area Sources
        For Each source As AreaSource In areaSources
            ' Polygon areas write the vertex count, which must match the number of coordinate
            ' pairs in the AREAVERT lines below. Any other shape writes CircleRadius followed by a
            ' literal 20. Both count values are Integers passed to a String parameter, so they
            ' depend on implicit conversion.
            If source.Shape = Shapes.Polygon Then
                sourceScript.AddIndent().AddKeyword("SRCPARAM").AddKeyword(source.ID.Replace(" ", "")).
                            AddKeyword(source.ConstantEmissionFactor.ToString("0.00000")).AddKeyword(source.Height.ToString("0.000")).
                            AddKeyword((source.Vertices.Count)).AddKeyword(source.VerticalSpread.ToString("0.000")).NewLine()
            Else
                sourceScript.AddIndent().AddKeyword("SRCPARAM").AddKeyword(source.ID.Replace(" ", "")).
                        AddKeyword(source.ConstantEmissionFactor.ToString("0.00000")).AddKeyword(source.Height.ToString("0.000")).
                        AddKeyword(source.CircleRadius.ToString("0.000")).AddKeyword(20).AddKeyword(source.VerticalSpread.ToString("0.000")).NewLine()
            End If

        Next

        'Areavert
        For Each source As AreaSource In areaSources
            If source.Shape = Shapes.Polygon Then
                ' AREAVERT is written only for polygons, in a second pass after all area SRCPARAM
                ' lines.
                sourceScript.AddIndent.AddKeyword("AREAVERT").AddKeyword(source.ID.Replace(" ", ""))

                For index = 0 To source.Vertices.Count - 1
                    Dim point As Coordinate = source.Vertices(index)
                    sourceScript.AddKeyword(point.X.ToString("0.000")).AddKeyword(point.Y.ToString("0.000"))
                    ' Each line holds two vertices, and a new "AREAVERT id" line starts after
                    ' every odd index unless that vertex is the last. With five vertices the lines
                    ' hold indices 0–1, 2–3 and 4. With four vertices, index 3 is the last, so no
                    ' empty continuation line is opened. A polygon with no vertices still gets an
                    ' "AREAVERT id" line with no coordinates.
                    If index Mod 2 = 1 And index <> source.Vertices.Count - 1 Then
                        sourceScript.NewLine().AddIndent
                        sourceScript.AddKeyword("AREAVERT").AddKeyword(source.ID.Replace(" ", ""))
                    End If

                Next

                ' Ends the last AREAVERT line, which the loop itself never closes.
                sourceScript.NewLine()
            End If
        Next

        'Volume Sources
        For Each source As VolumeSource In volumeSources

            ' Volume fields are emission factor, release height, horizontal spread and vertical
            ' spread.
            sourceScript.AddIndent().AddKeyword("SRCPARAM").AddKeyword(source.ID.Replace(" ", "")).
                    AddKeyword(source.ConstantEmissionFactor.ToString("0.00000")).
                    AddKeyword(source.ReleaseHeight.ToString("0.000")).AddKeyword(source.HorizontalSpread.ToString("0.000")).
                    AddKeyword(source.VerticalSpread.ToString("0.000")).NewLine()

        Next

        'Open Pit Sources
        For Each source As OpenPitSource In openPitSources
            ' Open pit fields are emission factor, emission depth, width, length and volume, then
            ' the pit angle rounded to one decimal.
            sourceScript.AddIndent().AddKeyword("SRCPARAM").AddKeyword(source.ID.Replace(" ", "")).
                        AddKeyword(source.ConstantEmissionFactor.ToString("0.00000")).
                        AddKeyword(source.EmissionDepth.ToString("0.000")).AddKeyword(source.OpenWidth.ToString("0.000")).
                        AddKeyword(source.OpenLength.ToString("0.000")).AddKeyword(source.Volume.ToString("0.000")).
                        AddKeyword(source.PitAngle.ToString("0.0")).NewLine()
        Next

        'Line Sources
        For Each source As LineSource In lineSources
            sourceScript.AddIndent().AddKeyword("SRCPARAM").AddKeyword(source.ID.Replace(" ", "")).
                        AddKeyword(source.ConstantEmissionFactor.ToString("0.00000")).AddKeyword(source.LineHeight.ToString("0.000")).
                        AddKeyword(source.LineWidth.ToString("0.000")).
                        AddKeyword(source.VerticalSpread.ToString("0.000")).NewLine()
        Next

        For Each source As BLineSource In bLineSources
            ' Buoyant line sources get two lines. SRCPARAM uses BuildingHeight as the release
            ' height. BLPINPUT then adds the building length, height and width, exit velocity,
            ' separation, and the value from CalculateBuoyancyParameter.
            sourceScript.AddIndent().AddKeyword("SRCPARAM").AddKeyword(source.ID.Replace(" ", "")).
                        AddKeyword(source.ConstantEmissionFactor.ToString("0.00000")).AddKeyword(source.BuildingHeight.ToString("0.000")).NewLine()
            sourceScript.AddIndent().AddKeyword("BLPINPUT").AddKeyword(source.BuildingLength.ToString("0.000")).
                        AddKeyword(source.BuildingHeight.ToString("0.000")).AddKeyword(source.BuildingWidth.ToString("0.000")).
                        AddKeyword(source.ExitVelocity.ToString("0.000")).AddKeyword(source.BuildingSeparation.ToString("0.000")).
                        AddKeyword(source.CalculateBuoyancyParameter().ToString("0.000")).NewLine()
        Next

        ' This loop walks the original list in input order rather than by type. HOUREMIS depends
        ' only on VrbEmissionFile, so a source can get both HOUREMIS and EMISFACT lines.
        For Each source In sources
            'EMISFCT - Variable
            If source.VrbEmissionFile Then
                sourceScript.AddIndent.AddKeyword("HOUREMIS").AddKeyword(Chr(34) & Path.GetFileName(source.VariableEmissionFilename) & Chr(34)).
                             AddKeyword(source.ID.Replace(" ", "")).NewLine()
            End If

            'Emission Factors
            If source.EmissionType <> EmissionType.Constant Then
                ' AddEmissionFactor wraps values six per line, and HRDOW7 wraps eight per line.
                ' For example, 24 hour-of-day factors give four EMISFACT lines of six values each.
                If source.EmissionType = EmissionType.Hourofday Then
                    For index = 0 To source.HourOfDayEmissionFactors.Count - 1
                        AddEmissionFactor(sourceScript, source.ID, "HROFDY", index, source.HourOfDayEmissionFactors(index).Factor, 6)
                    Next
                ElseIf source.EmissionType = EmissionType.HourandSeason Then
                    ' The four seasons are written in the order summer, autumn, winter, spring,
                    ' and index restarts at 0 for each season. When the count is a multiple of
                    ' six, every season ends its own last line, so the next season opens a fresh
                    ' EMISFACT line.
                    For index = 0 To source.HourAndSeasonEmissionFactors.Count - 1
                        AddEmissionFactor(sourceScript, source.ID, "SEASHR", index, source.HourAndSeasonEmissionFactors(index).SummerFactor, 6)
                    Next
                    For index = 0 To source.HourAndSeasonEmissionFactors.Count - 1
                        AddEmissionFactor(sourceScript, source.ID, "SEASHR", index, source.HourAndSeasonEmissionFactors(index).AutumnFactor, 6)
                    Next
                    For index = 0 To source.HourAndSeasonEmissionFactors.Count - 1
                        AddEmissionFactor(sourceScript, source.ID, "SEASHR", index, source.HourAndSeasonEmissionFactors(index).WinterFactor, 6)
                    Next
                    For index = 0 To source.HourAndSeasonEmissionFactors.Count - 1
                        AddEmissionFactor(sourceScript, source.ID, "SEASHR", index, source.HourAndSeasonEmissionFactors(index).SpringFactor, 6)
                    Next
                ElseIf source.EmissionType = EmissionType.Month Then
                    For index = 0 To source.MonthEmissionFactors.Count - 1
                        AddEmissionFactor(sourceScript, source.ID, "MONTH", index, source.MonthEmissionFactors(index).Factor, 6)
                    Next
                ElseIf source.EmissionType = EmissionType.HourAndWindCat Then
                    For index = 0 To source.WindCatFactors.Count - 1
                        AddEmissionFactor(sourceScript, source.ID, "WSPEED", index, source.WindCatFactors(index).WindCatFactor, 6)
                    Next
                ElseIf source.EmissionType = EmissionType.HourDayOfWeek Then
                    ' j restarts at 0 for each day entry, so each entry's factors begin a new
                    ' EMISFACT HRDOW7 line, eight values per line.
                    For index = 0 To source.HourDayOfWeekFactors.Count - 1
                        Dim dayFactors = source.HourDayOfWeekFactors(index)
                        For j = 0 To dayFactors.Factors.Count - 1
                            AddEmissionFactor(sourceScript, source.ID, "HRDOW7", j, dayFactors.Factors(j), 8)
                        Next
                    Next
                End If
                ' Closes a final partial EMISFACT line. When the last factor already ended a line,
                ' as with 24 hourly factors, this adds an empty line.
                sourceScript.NewLine()
            End If
        Next

        'CNCUNIT
        Dim concentrationunit = Script.GetEnumDescription(modelControl.ConcentrationUnit)
        ' The enum description is the default label, and these four units are replaced with
        ' AERMOD's short forms. Any other unit keeps its description.
        Select Case modelControl.ConcentrationUnit
            Case ConcentrationUnits.MicrogramsPerCubicMetre : concentrationunit = "ug/m3"
            Case ConcentrationUnits.MilligramsPerCubicMetre : concentrationunit = "mg/m3"
            Case ConcentrationUnits.MicrogramsPerSquareMetre : concentrationunit = "ug/m2"
            Case ConcentrationUnits.MilligramsPerSquareMetre : concentrationunit = "mg/m2"
        End Select
        ' CONCUNIT writes the conversion factor, then the emission-rate unit description, then the
        ' concentration label.
        sourceScript.AddIndent().AddKeyword("CONCUNIT").AddKeyword(modelControl.ConversionFactor).
                     AddEnum(modelControl.EmissionRateUnit).AddKeyword(concentrationunit).NewLine()

        'BPIPPRMS
        If buildingInfo.IsActive And pointSources.Any(Function(s) s.IncludeBuildingWakeEffect) Then

            'Read BpipOutput.OUT from the project directory to get BPIPPRMS.
            'Add each line (could be multiple) to the script. 
            Dim bpip As List(Of String) = BpipReader.ReadBpipOutput(IO.Path.Combine(
                                                        IO.Path.GetDirectoryName(projectFilename), BpipOutputFilename))
            ' These lines are written only when building info is active and at least one point
            ' source includes building wake effects. The file is read from the project file's
            ' directory under BpipOutputFilename. Each line read is indented and ended as is.
            For Each line In bpip
                sourceScript.AddIndent.AddLine(line)
            Next

        End If

        'Gravitational Settings 
        If modelControl.OutputType = ModelOutputType.Deposition Or
            modelControl.IsDepletionWet Or modelControl.IsDepletionDry Then
            ' Particle lines are written when deposition is the output type or when wet or dry
            ' depletion is on. Every source then gets PARTDIAM, MASSFRAX and PARTDENS lines, each
            ' listing one value per gravitational setting in the same order. A source with no
            ' settings still gets the keyword and ID.
            For Each source In sources
                sourceScript.AddIndent.AddKeyword("PARTDIAM").AddKeyword(source.ID.Replace(" ", ""))
                For Each gravset In source.GravitationalSettings
                    sourceScript.AddKeyword(gravset.ParticleSize.ToString("0.000"))
                Next
                sourceScript.NewLine()
                sourceScript.AddIndent().AddKeyword("MASSFRAX").AddKeyword(source.ID.Replace(" ", ""))
                For Each gravset In source.GravitationalSettings
                    sourceScript.AddKeyword(gravset.MassFraction.ToString("0.000"))
                Next
                sourceScript.NewLine()
                sourceScript.AddIndent.AddKeyword("PARTDENS").AddKeyword(source.ID.Replace(" ", ""))
                For Each gravset In source.GravitationalSettings
                    sourceScript.AddKeyword(gravset.ParticleDensity.ToString("0.000"))
                Next
                sourceScript.NewLine()
            Next
        End If

        'SRCGROUP
        For Each group In sourceGroups
            ' Member names are stripped of spaces to match the IDs written above. BACKGROUND is
            ' added only when a background is configured and the group is flagged to include it.
            sourceScript.AddIndent().AddKeyword("SRCGROUP").AddKeyword(group.GroupNumber)
            For Each s In group.Sources
                sourceScript.AddKeyword(s.Replace(" ", ""))
            Next
            If modelControl.BackgroundType <> ModelBackgroudType.None And group.IsBackground Then _
                sourceScript.AddKeyword("BACKGROUND")

            sourceScript.NewLine()
        Next
        ' A final ALL group is always written, and it includes BACKGROUND whenever any background
        ' type is in use.
        If modelControl.BackgroundType <> ModelBackgroudType.None Then
            sourceScript.AddIndent().AddLine("SRCGROUP ALL BACKGROUND")
        Else
            sourceScript.AddIndent.AddLine("SRCGROUP ALL")
        End If

        sourceScript.AddLoopFinished("SO")

        Return sourceScript
    End Function

    ''' <summary>
    ''' Adds a line of emission factor values to the script when needed.
    ''' </summary>
    ''' <param name="script">The script to which the emission factor is added.</param>
    ''' <param name="sourceId">The source ID containing the emission factors.</param>
    ''' <param name="keyword">The keyword representing the emission factor type.</param>
    ''' <param name="index">The emission factor index.</param>
    ''' <param name="factor">The emission factor value.</param>
    ''' <param name="countPerLine">The number of values per line.</param>
    Private Shared Sub AddEmissionFactor(script As Script, sourceId As String, keyword As String, index As Integer,
                                         factor As Double, countPerLine As Integer)
        ' Opens a new "EMISFACT id keyword" line when index starts a line-sized block, and ends
        ' the line after the block's last slot. With countPerLine 6, index 0 opens a line, 5
        ' closes it, and 6 opens the next. A block left unfilled stays open for the caller to
        ' close.
        If index Mod countPerLine = 0 Then
            script.AddIndent.AddKeyword("EMISFACT").AddKeyword(sourceId.Replace(" ", ""))
            script.AddKeyword(keyword)
        End If
        script.AddKeyword(factor.ToString("0.00000"))
        If index Mod countPerLine = countPerLine - 1 Then script.NewLine()
    End Sub

    ''' <summary>
    ''' Adds a given source location to the model input script.
    ''' </summary>
    ''' <param name="script">The script to which the source location is to be added.</param>
    ''' <param name="source">The source containing the location..</param>
    Private Shared Sub AddSourceLocation(script As Script, source As Source)

        ' The type label starts as the SourceType description. Area sources append the shape
        ' description. Point sources with capped or horizontal exits are replaced by POINTCAP or
        ' POINTHOR, and other point exits keep the description.
        Dim sourcetype = Script.GetEnumDescription(source.SourceType)
        'Aermod needs: areacirc or arearect
        If source.SourceType = SourceTypes.Area Then
            Dim areaSource = CType(source, AreaSource)
            sourcetype &= Script.GetEnumDescription(areaSource.Shape)
        End If
        If source.SourceType = SourceTypes.Point Then
            Dim ps = CType(source, PointSource)
            If ps.ExitType = ExitType.Capped Then
                sourcetype = "POINTCAP"
            ElseIf ps.ExitType = ExitType.Horizontal Then
                sourcetype = "POINTHOR"
            End If
        End If

        If source.SourceType = SourceTypes.Line Then
            Dim lineSource = CType(source, LineSource)
            ' Line and buoyant line sources write both endpoints and then the elevation. Every
            ' other type writes a single X, Y, Z.
            script.AddIndent.AddKeyword("LOCATION").AddKeyword(source.ID.Replace(" ", "")).
                           AddKeyword(sourcetype).AddKeyword(lineSource.Point1.X.ToString("0.000")).
                          AddKeyword(lineSource.Point1.Y.ToString("0.000")).AddKeyword(lineSource.Point2.X.ToString("0.000")).
                          AddKeyword(lineSource.Point2.Y.ToString("0.000")).
                          AddKeyword(lineSource.ZCoord.ToString("0.000")).NewLine()
        ElseIf source.SourceType = SourceTypes.BLine Then
            Dim bLineSource = CType(source, BLineSource)
            script.AddIndent.AddKeyword("LOCATION").AddKeyword(source.ID.Replace(" ", "")).
                           AddKeyword(sourcetype).AddKeyword(bLineSource.Point1.X.ToString("0.000")).
                          AddKeyword(bLineSource.Point1.Y.ToString("0.000")).AddKeyword(bLineSource.Point2.X.ToString("0.000")).
                          AddKeyword(bLineSource.Point2.Y.ToString("0.000")).
                          AddKeyword(bLineSource.ZCoord.ToString("0.000")).NewLine()
        Else
            script.AddIndent.AddKeyword("LOCATION").AddKeyword(source.ID.Replace(" ", "")).
                          AddKeyword(sourcetype).AddKeyword(source.Xcoord.ToString("0.000")).
                          AddKeyword(source.YCoord.ToString("0.000")).AddKeyword(source.ZCoord.ToString("0.000")).NewLine()
        End If

    End Sub

End Class
