' Reads a keyword-based dispersion model input text file into a new AusModProject.
' ReadGenericAermodFile tracks the current pathway from STARTING and FINISHED marker lines, splits
' every other line on spaces and passes it to one reader per pathway. Those readers fill the
' shared project, a warnings list and, for source lines, a list of building rows. Some readers
' pull extra lines from the same StreamReader to read multi-line blocks. Once the whole file is
' read, warnings go to a log beside the input, each source's Init runs, and the building rows are
' copied into a separate file.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports Utilities


''' <summary>
''' Every member is Shared and no state is kept between calls. All state for one load lives in
''' locals of ReadGenericAermodFile, which are passed down to the pathway readers.
''' </summary>
Public Class GenericAermodReader
    ''' <summary>
    ''' Returns a project filled from filename. A line that fails to parse is shown in a message box
    ''' and skipped, so the result can be partial. Side files are written into the input's folder.
    ''' </summary>
    Shared Function ReadGenericAermodFile(filename As String) As AusModProject
        Dim project As New AusModProject
        ' ReadSourcePathwayLine gathers BUILDHGT, BUILDWID, BUILDLEN, XBADJ and YBADJ lines here.
        ' They are written out together after the whole file is read.
        Dim bpipRows As New List(Of String)
        ' Lines read while the pathway is None match no Case below and are dropped. That covers
        ' text before the first STARTING line and after FINISHED.
        Dim currentPathway As AermodPathway = AermodPathway.None
        Dim warnings As New List(Of String)

        ' Using closes the reader on any exit. The pathway readers share this reader and may take
        ' extra lines from it, and the loop never sees those lines.
        Using fileReader As StreamReader = New StreamReader(filename)
            While (fileReader.Peek() <> -1)
                ' Trim strips indentation so the keyword becomes token 0. A line that still starts
                ' with its two-letter pathway prefix, such as "SO LOCATION", has that prefix as
                ' token 0 and matches no keyword Case.
                Dim currentLine As String = fileReader.ReadLine.Trim
                ' A "**" anywhere in a line marks the whole line as a comment, not just the text
                ' after the marker.
                If InStr(currentLine, "**") > 0 OrElse String.IsNullOrEmpty(currentLine) Then Continue While

                ' InStr returns a 1-based position or 0, and VB treats any nonzero Integer as
                ' True. So a marker found anywhere in the line switches the pathway, and that line
                ' is not parsed further.
                If InStr(currentLine, "CO STARTING") Then
                    currentPathway = AermodPathway.Control
                ElseIf InStr(currentLine, "SO STARTING") Then
                    currentPathway = AermodPathway.Source
                ElseIf InStr(currentLine, "RE STARTING") Then
                    currentPathway = AermodPathway.Receptor
                ElseIf InStr(currentLine, "ME STARTING") Then
                    currentPathway = AermodPathway.Meteorology
                ElseIf InStr(currentLine, "OU STARTING") Then
                    currentPathway = AermodPathway.Output
                ElseIf InStr(currentLine, "FINISHED") Then
                    currentPathway = AermodPathway.None
                Else
                    ' Splitting on runs of spaces turns "LOCATION S1 POINT 10 20 0" into six
                    ' tokens. Tabs are not separators, and because the line was trimmed there is
                    ' no empty first token.
                    Dim tokens As List(Of String) = New Regex(" +").Split(currentLine).ToList

                    ' Catching here stops one malformed line from ending the load. Indexing past
                    ' the last token, a failed number conversion, or a cast to the wrong source
                    ' type all land in this block.
                    Try
                        Select Case currentPathway
                            Case AermodPathway.Control
                                ReadControlPathwayLine(fileReader, project, currentLine, tokens, warnings)
                            Case AermodPathway.Source
                                ReadSourcePathwayLine(fileReader, project, currentLine, tokens, warnings, bpipRows)
                            Case AermodPathway.Receptor
                                ReadReceptorPathwayLine(fileReader, project, currentLine, tokens, warnings)
                            Case AermodPathway.Meteorology
                                ReadMeteorologyPathwayLine(fileReader, project, currentLine, tokens, warnings)
                            Case AermodPathway.Output
                                ReadOutputPathwayLine(fileReader, project, currentLine, tokens, warnings)
                        End Select
                    Catch ex As Exception
                        ' The message names the pathway and the failing line. Any lines a handler
                        ' already consumed stay consumed, so reading resumes after them.
                        MessageBox.Show("Error loading " & currentPathway.ToString & " pathway:" & Environment.NewLine & currentLine, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                End If

            End While
        End Using

        ' A reader adds a warning, with no message box, when a keyword names a source that does
        ' not exist yet. The log collects all such lines at once.
        If warnings.Count > 0 Then
            Dim warningsFilename As String = Path.Combine(Path.GetDirectoryName(filename), "GenericAermodWarnings.log")
            ' WriteAllLines creates or replaces the log, so it holds only the warnings from the
            ' latest load into that folder.
            File.WriteAllLines(warningsFilename, warnings)
            MessageBox.Show("File is partially loaded. See " & warningsFilename, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' Init runs only after every line has been read. It therefore sees the coordinates,
        ' parameters, vertices and factors gathered from all SO lines for that source.
        For Each src As Source In project.Sources
            src.Init()
        Next

        ' Building rows are not parsed into the project. They are copied into a file in the
        ' input's folder, and the building section is switched on but flagged so its definition is
        ' not edited here.
        If bpipRows.Count > 0 Then
            Dim bpipOutputFile As String = Path.Combine(Path.GetDirectoryName(filename), "BPIPOutput.OUT")
            CreateBPIPOutputFile(bpipRows, bpipOutputFile)
            project.BuildingInfo.IsActive = True
            project.BuildingInfo.DisableBuildingDefinition = True

        End If

        Return project

    End Function

    ''' <summary>
    ''' Handles one CO keyword line. MODELOPT and AVERTIME flags are reassigned from whether their
    ''' token appears, so a later line with the same keyword replaces the earlier settings rather
    ''' than adding to them.
    ''' </summary>
    Private Shared Sub ReadControlPathwayLine(reader As StreamReader, project As AusModProject, currentLine As String, tokens As List(Of String), warnings As List(Of String))
        Dim control As ModelControl = project.ModelControl
        Dim receptors As DiscreteReceptors = project.DiscreteReceptors

        Dim tag As String = tokens.Item(0)

        Select Case tag
            Case "TITLEONE"
                control.SimulationTitle1 = JoinTokens(1, tokens)
            Case "TITLETWO"
                control.SimulationTitle2 = JoinTokens(1, tokens)
            Case "MODELOPT"
                ' The first token that matches a ModelOutputType description wins. A line with no
                ' match leaves the earlier output type in place.
                Dim outputType As Object = GetEnumValueIfDescriptionFound(GetType(ModelOutputType), tokens)
                If outputType IsNot Nothing Then control.OutputType = DirectCast(outputType, ModelOutputType)
                ' Each depletion and deposition flag comes from token presence. For example,
                ' MODELOPT CONC DDEP turns on dry deposition and clears the other three flags.
                control.IsDepletionDry = tokens.Contains("DRYDPLT")
                control.IsDepletionWet = tokens.Contains("WETDPLT")
                control.IsDepositionDry = tokens.Contains("DDEP")
                control.IsDepositionWet = tokens.Contains("WDEP")
                Dim terrainType As Object = GetEnumValueIfDescriptionFound(GetType(TerrainTypes), tokens)
                If terrainType IsNot Nothing Then control.TerrainType = DirectCast(terrainType, TerrainTypes)
            Case "AVERTIME"
                ' Tokens are compared as whole strings, so "1" does not match inside "12".
                ' AVERTIME 1 24 PERIOD sets the 1-hour, 24-hour and period flags and clears the
                ' rest. RECTABLE in the output pathway can set some of these back to True later.
                control.IsPolutantPeriod1Hour = tokens.Contains("1")
                control.IsPolutantPeriod2Hour = tokens.Contains("2")
                control.IsPolutantPeriod3Hour = tokens.Contains("3")
                control.IsPolutantPeriod4Hour = tokens.Contains("4")
                control.IsPolutantPeriod6Hour = tokens.Contains("6")
                control.IsPolutantPeriod8Hour = tokens.Contains("8")
                control.IsPolutantPeriod12Hour = tokens.Contains("12")
                control.IsPolutantPeriod24Hour = tokens.Contains("24")
                control.IsPolutantPeriodMonth = tokens.Contains("MONTH")
                control.IsPolutantPeriod = tokens.Contains("PERIOD")
                control.IsPolutantYear = tokens.Contains("ANNUAL")
            Case "POLLUTID"
                ' An identifier that matches no PollutantType description falls back to Other; it
                ' does not keep the earlier value.
                Dim pollutant As Object = GetEnumValueIfDescriptionFound(GetType(PollutantType), tokens)
                If pollutant IsNot Nothing Then
                    control.Pollutant = DirectCast(pollutant, PollutantType)
                Else
                    control.Pollutant = PollutantType.Other
                End If
            ' The DISCCART and DISCPOLR handlers read IsFlagpole. So a per-receptor flagpole
            ' height is only taken for receptors read after this line.
            Case "FLAGPOLE"
                receptors.IsFlagpole = True
                receptors.FlagpoleHeight = Convert.ToDouble(tokens(1))
            ' RUNORNOT and ERRORFIL are accepted and ignored, as is any control keyword without a
            ' Case.
            Case "RUNORNOT"
            ' Three numbers must follow the keyword. With fewer, tokens(3) is out of range and the
            ' line is reported, but the properties assigned before the failing index keep their
            ' new values.
            Case "LOW_WIND"
                control.UseLowWind = True
                control.LowWindType = LowWindTypes.LowWind2
                control.MinWindSpeed = Convert.ToDouble(tokens(1))
                control.SigmaV = Convert.ToDouble(tokens(2))
                control.MaxMeandar = Convert.ToDouble(tokens(3))
            ' NO2STACK and NO2EQUIL both select OzoneLimiting, and each stores only its own ratio.
            ' They can therefore appear in either order without clearing each other.
            Case "NO2STACK"
                control.IsNoxConversionUsed = True
                control.NoxConversionInfo.NoxConversionType = NoxConversionTypes.OzoneLimiting
                control.NoxConversionInfo.InStackRatio = Convert.ToDouble(tokens(1))
            Case "NO2EQUIL"
                control.IsNoxConversionUsed = True
                control.NoxConversionInfo.NoxConversionType = NoxConversionTypes.OzoneLimiting
                control.NoxConversionInfo.AmbientRatio = Convert.ToDouble(tokens(1))
            ' OZONEVAL and OZONEFIL each set the background type, so whichever comes last decides
            ' it.
            Case "OZONEVAL"
                control.IsNoxConversionUsed = True
                control.NoxConversionInfo.OzoneBackgroundType = OzoneBackgroundTypes.Constant
                control.NoxConversionInfo.BackgroundConstant = Convert.ToDouble(tokens(1))
            Case "OZONEFIL"
                control.IsNoxConversionUsed = True
                control.NoxConversionInfo.OzoneBackgroundType = OzoneBackgroundTypes.HourlyVarying
                ' The last token is dropped when optional fields follow the name, so "OZONEFIL
                ' ozone.dat x" and "OZONEFIL ozone.dat" both give ozone.dat.
                control.NoxConversionInfo.HourlyVaryingFile = JoinTokens(1, Math.Max(1, tokens.Count - 2), tokens)
            Case "ERRORFIL"
        End Select

    End Sub

    ''' <summary>
    ''' Handles one SO keyword line. Most keywords look up an existing source by ID, so a source's
    ''' LOCATION must come before its SRCPARAM, AREAVERT, HOUREMIS, EMISFACT and particle lines.
    ''' Otherwise a warning is logged and the line is skipped.
    ''' </summary>
    Private Shared Sub ReadSourcePathwayLine(reader As StreamReader, project As AusModProject, currentLine As String, tokens As List(Of String), warnings As List(Of String), bpipRows As List(Of String))
        Dim Sources As List(Of Source) = project.Sources
        Dim control As ModelControl = project.ModelControl

        Dim tag As String = tokens.Item(0)
        Select Case tag
            Case "LOCATION"
                Dim sourceId As String = tokens(1)
                ' SingleOrDefault returns Nothing when no source matches. It throws when two
                ' sources share the ID, which sends the line to the outer catch.
                Dim src As Source = Sources.SingleOrDefault(Function(s) s.ID = sourceId)
                If src Is Nothing Then
                    ' tokens(2) is the source type. Each Case reads x, y and elevation, except
                    ' LINE and BLINE, whose elevation comes after the two end points.
                    Select Case tokens(2)
                        Case "POINT"
                            src = New PointSource
                            src.SourceType = SourceTypes.Point
                            src.Xcoord = Convert.ToDouble(tokens(3))
                            src.YCoord = Convert.ToDouble(tokens(4))
                            src.ZCoord = Convert.ToDouble(tokens(5))
                        Case "VOLUME"
                            src = New VolumeSource
                            src.SourceType = SourceTypes.Volume
                            src.Xcoord = Convert.ToDouble(tokens(3))
                            src.YCoord = Convert.ToDouble(tokens(4))
                            src.ZCoord = Convert.ToDouble(tokens(5))
                        Case "OPENPIT"
                            src = New OpenPitSource
                            src.SourceType = SourceTypes.OpenPit
                            src.Xcoord = Convert.ToDouble(tokens(3))
                            src.YCoord = Convert.ToDouble(tokens(4))
                            src.ZCoord = Convert.ToDouble(tokens(5))

                        Case "LINE"
                            src = New LineSource
                            src.SourceType = SourceTypes.Line
                            src.Xcoord = Convert.ToDouble(tokens(3))
                            src.YCoord = Convert.ToDouble(tokens(4))
                            src.ZCoord = Convert.ToDouble(tokens(7))
                            ' This assignment narrows Source to LineSource at run time. It holds
                            ' because src was just created as a LineSource.
                            Dim line1 As LineSource = src
                            With line1
                                .Point1.X = Convert.ToDouble(tokens(3))
                                .Point1.Y = Convert.ToDouble(tokens(4))
                                .Point2.X = Convert.ToDouble(tokens(5))
                                .Point2.Y = Convert.ToDouble(tokens(6))
                            End With

                        Case "BLINE"
                            src = New BLineSource
                            ' A later SRCPARAM for this source is handled by the
                            ' SourceTypes.BLine case.
                            src.SourceType = SourceTypes.BLine
                            src.Xcoord = Convert.ToDouble(tokens(3))
                            src.YCoord = Convert.ToDouble(tokens(4))
                            src.ZCoord = Convert.ToDouble(tokens(7))
                            Dim bline As BLineSource = src
                            With bline
                                .Point1.X = Convert.ToDouble(tokens(3))
                                .Point1.Y = Convert.ToDouble(tokens(4))
                                .Point2.X = Convert.ToDouble(tokens(5))
                                .Point2.Y = Convert.ToDouble(tokens(6))
                            End With

                        ' AREA and AREAPOLY start as polygons and AREACIRC starts as a circle. The
                        ' token count of the later SRCPARAM line sets the final shape.
                        Case "AREA"
                            src = New AreaSource
                            src.SourceType = SourceTypes.Area
                            src.Xcoord = Convert.ToDouble(tokens(3))
                            src.YCoord = Convert.ToDouble(tokens(4))
                            src.ZCoord = Convert.ToDouble(tokens(5))
                            CType(src, AreaSource).Shape = Shapes.Polygon
                        Case "AREAPOLY"
                            src = New AreaSource
                            src.SourceType = SourceTypes.Area
                            src.Xcoord = Convert.ToDouble(tokens(3))
                            src.YCoord = Convert.ToDouble(tokens(4))
                            src.ZCoord = Convert.ToDouble(tokens(5))
                            CType(src, AreaSource).Shape = Shapes.Polygon
                        Case "AREACIRC"
                            src = New AreaSource
                            src.SourceType = SourceTypes.Area
                            src.Xcoord = Convert.ToDouble(tokens(3))
                            src.YCoord = Convert.ToDouble(tokens(4))
                            src.ZCoord = Convert.ToDouble(tokens(5))
                            CType(src, AreaSource).Shape = Shapes.Circle
                    End Select

                    ' A type word that no Case matches leaves src as Nothing. This line then
                    ' throws, and the location is reported by the outer catch.
                    src.ID = sourceId
                End If
                Sources.Add(src)
            ' ANNUAL takes one constant. HOURLY joins the rest of the line into a file name, so
            ' names containing spaces survive. Any other form leaves the background unchanged.
            Case "BACKGRND"
                Select Case tokens(1)
                    Case "ANNUAL"
                        control.BackgroundType = ModelBackgroudType.Constant
                        control.BackgroundConstant = Convert.ToDouble(tokens(2))
                    Case "HOURLY"
                        control.BackgroundType = ModelBackgroudType.Variable
                        control.VariableBackgroundFilename = JoinTokens(2, tokens)
                End Select
            Case "SRCPARAM"
                Dim sourceId As String = tokens(1)
                Dim src As Source = Sources.SingleOrDefault(Function(s) s.ID = sourceId)
                If src Is Nothing Then
                    warnings.Add("Source associated with SRCPARAM not found: " & sourceId)
                Else
                    ' SRCPARAM fields are read according to the type set at LOCATION. Tokens 2 and
                    ' 3 are rate and height-like values for every type; the remaining tokens
                    ' differ per type.
                    Select Case src.SourceType
                        Case SourceTypes.Area
                            CType(src, AreaSource).ConstantEmissionFactor = Convert.ToDouble(tokens(2))
                            CType(src, AreaSource).Height = Convert.ToDouble(tokens(3))
                            ' The area form is told apart by token count. Six tokens (tag, id,
                            ' rate, height, vertex count, vertical spread) means a polygon whose
                            ' vertices come from AREAVERT. Seven adds a radius for a circle. Eight
                            ' means a rectangle built below. Any other count sets only rate and
                            ' height.
                            If tokens.Count = 6 Then
                                CType(src, AreaSource).Shape = Shapes.Polygon
                                CType(src, AreaSource).VerticalSpread = Convert.ToDouble(tokens(5))
                            ElseIf tokens.Count = 7 Then
                                CType(src, AreaSource).Shape = Shapes.Circle
                                CType(src, AreaSource).CircleRadius = Convert.ToDouble(tokens(4))
                                CType(src, AreaSource).VerticalSpread = Convert.ToDouble(tokens(6))
                            ElseIf tokens.Count = 8 Then
                                CType(src, AreaSource).Shape = Shapes.Polygon
                                CType(src, AreaSource).VerticalSpread = Convert.ToDouble(tokens(7))
                                ' Token 4 becomes the side that lies along north at angle 0, and
                                ' token 5 the side that lies along east.
                                Dim length As Double = Double.Parse(tokens(4))
                                Dim width As Double = Double.Parse(tokens(5))
                                Dim angle As Double = Double.Parse(tokens(6))
                                Dim x As Double = Double.Parse(src.Xcoord)
                                Dim y As Double = Double.Parse(src.YCoord)

                                ' The sides are rotated clockwise by angle around the source
                                ' point. With x=0, y=0, tokens 4 and 5 of 10 and 4, angle 0 gives
                                ' (0,0), (4,0), (4,10), (0,10). Angle 90 gives (0,0), (0,-4),
                                ' (10,-4), (10,0).
                                Dim angleInRadians As Double = angle * Math.PI / 180.0

                                ' Vertices are appended, so any vertices already on this source
                                ' stay in front of these four corners.
                                Call CType(src, AreaSource).Vertices.Add(New Coordinate(x, y))
                                Call CType(src, AreaSource).Vertices.Add(New Coordinate(x + width * Math.Cos(angleInRadians), y - width * Math.Sin(angleInRadians)))
                                Call CType(src, AreaSource).Vertices.Add(New Coordinate(x + length * Math.Sin(angleInRadians) + width * Math.Cos(angleInRadians),
                                                                         y + length * Math.Cos(angleInRadians) - width * Math.Sin(angleInRadians)))
                                Call CType(src, AreaSource).Vertices.Add(New Coordinate(x + length * Math.Sin(angleInRadians),
                                                                         y + length * Math.Cos(angleInRadians)))
                            End If
                        ' OpenPit reads tokens 2 to 7 in order: rate, emission depth, width,
                        ' length, volume and pit angle. With fewer than eight tokens, the first
                        ' missing index throws after the earlier fields are set.
                        Case SourceTypes.OpenPit
                            With CType(src, OpenPitSource)
                                .ConstantEmissionFactor = Convert.ToDouble(tokens(2))
                                .EmissionDepth = Convert.ToDouble(tokens(3))
                                .OpenWidth = Convert.ToDouble(tokens(4))
                                .OpenLength = Convert.ToDouble(tokens(5))
                                .Volume = Convert.ToDouble(tokens(6))
                                .PitAngle = Convert.ToDouble(tokens(7))
                            End With
                        Case SourceTypes.Point
                            With CType(src, PointSource)
                                .ConstantEmissionFactor = Convert.ToDouble(tokens(2))
                                .Height = Convert.ToDouble(tokens(3))
                                ' The exit temperature is in Kelvin on the line and is stored in
                                ' Celsius, with 0 meaning ambient. For example, 400 gives Fixed at
                                ' 126.85.
                                Dim exitTemperature As Double = Convert.ToDouble(tokens(4))
                                If exitTemperature = 0.0 Then
                                    .TemperatureType = TemperatureType.Ambient
                                Else
                                    .TemperatureType = TemperatureType.Fixed
                                    .Temperature = exitTemperature - 273.15
                                End If
                                .Velocity = Convert.ToDouble(tokens(5))
                                .Diameter = Convert.ToDouble(tokens(6))
                            End With
                        Case SourceTypes.Volume
                            With CType(src, VolumeSource)
                                .ConstantEmissionFactor = Convert.ToDouble(tokens(2))
                                .ReleaseHeight = Convert.ToDouble(tokens(3))
                                .HorizontalSpread = Convert.ToDouble(tokens(4))
                                .VerticalSpread = Convert.ToDouble(tokens(5))
                            End With
                        Case SourceTypes.Line
                            With CType(src, LineSource)
                                .ConstantEmissionFactor = Convert.ToDouble(tokens(2))
                                .LineHeight = Convert.ToDouble(tokens(3))
                                .LineWidth = Convert.ToDouble(tokens(4))
                                .VerticalSpread = Convert.ToDouble(tokens(5))
                            End With
                        ' BLINE takes only rate and building height; any other fields on the line
                        ' are ignored.
                        Case SourceTypes.BLine
                            With CType(src, BLineSource)
                                .ConstantEmissionFactor = Convert.ToDouble(tokens(2))
                                .BuildingHeight = Convert.ToDouble(tokens(3))
                            End With
                    End Select
                End If

            ' Coordinates are read as x,y pairs from token 2 onward and appended to the area's
            ' vertices. Several AREAVERT lines for one source therefore build one polygon in file
            ' order. An odd count throws on the last pair, after the earlier pairs are added.
            Case "AREAVERT"
                Dim sourceId As String = tokens(1)
                Dim src As Source = Sources.SingleOrDefault(Function(s) s.ID = sourceId)
                If src Is Nothing Then
                    warnings.Add("Source associated with AREAVERT not found: " & sourceId)
                Else
                    ' The source must be an AreaSource. For any other type this narrowing
                    ' conversion throws and the line goes to the outer catch.
                    Dim area As AreaSource = src
                    If tokens.Count > 2 Then
                        For i As Integer = 2 To tokens.Count - 1 Step +2
                            Dim vertex As New Coordinate(Convert.ToDouble(tokens(i)), Convert.ToDouble(tokens(i + 1)))
                            area.Vertices.Add(vertex)
                        Next
                    End If
                End If
            Case "HOUREMIS"
                ' HOUREMIS puts the source ID last, after the file name. With "HOUREMIS my
                ' file.dat S1", sourceId is S1 and the name is tokens 1 through Count-2, which
                ' gives "my file.dat".
                Dim sourceId As String = tokens.Last
                Dim src As Source = Sources.SingleOrDefault(Function(s) s.ID = sourceId)
                If src Is Nothing Then
                    warnings.Add("Source associated with HOUREMIS not found: " & sourceId)
                Else
                    ' A failure in this block logs the line as skipped instead of showing a
                    ' message box.
                    Try
                        Dim hourEmisFile As String = JoinTokens(1, tokens.Count - 2, tokens)
                        src.VrbEmissionFile = True
                        src.EmissionType = EmissionType.Variable
                        src.VariableEmissionFilename = hourEmisFile
                    Catch ex As Exception
                        warnings.Add("Skipped: " & currentLine)
                    End Try
                End If

            Case "EMISFACT"
                Dim sourceId As String = tokens(1)
                Dim src As Source = Sources.SingleOrDefault(Function(s) s.ID = sourceId)
                If src Is Nothing Then
                    warnings.Add("Source associated with EMISFACT not found: " & sourceId)
                Else
                    ' HROFDY, MONTH and WSPEED append values to lists kept on the source,
                    ' numbering each by its place in the list. Values spread over several lines
                    ' continue the count: two HROFDY lines of 12 factors give hours 1 to 24.
                    ' Earlier values are not cleared.
                    Select Case tokens(2)
                        Case "HROFDY"
                            src.EmissionType = EmissionType.HourOfDay
                            For i As Integer = 3 To tokens.Count - 1
                                Dim emisFact As New HourOfDayEmissionFactor
                                emisFact.Factor = CDbl(tokens(i))
                                If src.HourOfDayEmissionFactors Is Nothing Then
                                    src.HourOfDayEmissionFactors = New List(Of HourOfDayEmissionFactor)
                                End If
                                emisFact.Hour = src.HourOfDayEmissionFactors.Count + 1
                                src.HourOfDayEmissionFactors.Add(emisFact)
                            Next
                        Case "MONTH"
                            src.EmissionType = EmissionType.Month
                            For i As Integer = 3 To tokens.Count - 1
                                Dim emisFact As New MonthEmissionFactor
                                emisFact.Factor = CDbl(tokens(i))
                                If src.MonthEmissionFactors Is Nothing Then
                                    src.MonthEmissionFactors = New List(Of MonthEmissionFactor)
                                End If
                                emisFact.Month = src.MonthEmissionFactors.Count + 1
                                src.MonthEmissionFactors.Add(emisFact)
                            Next
                        Case "WSPEED"
                            ' Each WSPEED value is stored as a wind-category factor, with its
                            ' 1-based position held in the Hour field.
                            src.EmissionType = EmissionType.HourAndWindCat
                            For i As Integer = 3 To tokens.Count - 1
                                Dim windFact As New HourAndWindCatFactor
                                windFact.WindCatFactor = CDbl(tokens(i))
                                If src.WindCatFactors Is Nothing Then
                                    src.WindCatFactors = New List(Of HourAndWindCatFactor)
                                End If
                                windFact.Hour = src.WindCatFactors.Count + 1
                                src.WindCatFactors.Add(windFact)
                            Next

                        ' SEASHR takes this line plus the next 15 raw lines as its block. They are
                        ' read straight from the reader, so a comment or blank line inside the
                        ' block counts as a row and fails the check in
                        ' ReadHourAndSeasonEmissionFactors.
                        Case "SEASHR"
                            src.EmissionType = EmissionType.HourAndSeason
                            Dim hourAndSeasonEmissionFactorsRows As New List(Of String)
                            hourAndSeasonEmissionFactorsRows.Add(currentLine)
                            For i As Integer = 1 To 15
                                hourAndSeasonEmissionFactorsRows.Add(reader.ReadLine.Trim)
                            Next
                            ReadHourAndSeasonEmissionFactors(hourAndSeasonEmissionFactorsRows, src)
                        ' HRDOW7 takes this line and the next 20 raw lines, 21 rows in all, read
                        ' the same way.
                        Case "HRDOW7"
                            src.EmissionType = EmissionType.HourDayOfWeek
                            Dim hourDayOfWeekEmissionFactorsRows As New List(Of String)
                            hourDayOfWeekEmissionFactorsRows.Add(currentLine)
                            For i As Integer = 1 To 20
                                hourDayOfWeekEmissionFactorsRows.Add(reader.ReadLine.Trim)
                            Next
                            ReadHourDayOfWeekEmissionFactors(hourDayOfWeekEmissionFactorsRows, src)
                    End Select
                End If

            ' Token 1 is the numeric factor. Tokens 2 and 3 are matched against the descriptions
            ' of the two unit enums.
            Case "CONCUNIT"
                control.ConversionFactor = Convert.ToDouble(tokens(1))
                control.EmissionRateUnit = CType(Utilities.EnumUtilities.GetEnumValueFromDescription(GetType(EmissionRateUnits), tokens(2)), EmissionRateUnits)
                control.ConcentrationUnit = CType(Utilities.EnumUtilities.GetEnumValueFromDescription(GetType(ConcentrationUnits), tokens(3)), ConcentrationUnits)

            ' The five building keywords are kept as whole trimmed lines, in file order, without
            ' parsing.
            Case "BUILDHGT"
                bpipRows.Add(currentLine)
            Case "BUILDWID"
                bpipRows.Add(currentLine)
            Case "BUILDLEN"
                bpipRows.Add(currentLine)
            Case "XBADJ"
                bpipRows.Add(currentLine)
            Case "YBADJ"
                bpipRows.Add(currentLine)

            ' PARTDIAM, MASSFRAX and PARTDENS share one list of settings per source. The first of
            ' them to arrive creates one entry per value, and the others fill the matching entry
            ' by position, so they may come in any order. A later line with more values than
            ' entries throws once it runs past the list.
            Case "PARTDIAM"
                Dim sourceId As String = tokens(1)
                Dim src As Source = Sources.SingleOrDefault(Function(s) s.ID = sourceId)
                If src Is Nothing Then
                    warnings.Add("Source associated with PARTDIAM not found: " & sourceId)
                Else
                    Dim hasToCreate As Boolean = False
                    If src.GravitationalSettings Is Nothing Then
                        src.GravitationalSettings = New List(Of GravitationalSetting)
                        hasToCreate = True
                    End If

                    For i As Integer = 2 To tokens.Count - 1
                        If hasToCreate Then
                            Dim gs As New GravitationalSetting
                            gs.ParticleSize = Convert.ToDouble(tokens(i))
                            src.GravitationalSettings.Add(gs)
                        Else
                            src.GravitationalSettings(i - 2).ParticleSize = Convert.ToDouble(tokens(i))
                        End If
                    Next
                End If

            Case "MASSFRAX"
                Dim sourceId As String = tokens(1)
                Dim src As Source = Sources.SingleOrDefault(Function(s) s.ID = sourceId)
                If src Is Nothing Then
                    warnings.Add("Source associated with MASSFRAX not found: " & sourceId)
                Else
                    Dim hasToCreate As Boolean = False
                    If src.GravitationalSettings Is Nothing Then
                        src.GravitationalSettings = New List(Of GravitationalSetting)
                        hasToCreate = True
                    End If

                    For i As Integer = 2 To tokens.Count - 1
                        If hasToCreate Then
                            Dim gs As New GravitationalSetting
                            gs.MassFraction = Convert.ToDouble(tokens(i))
                            src.GravitationalSettings.Add(gs)
                        Else
                            src.GravitationalSettings(i - 2).MassFraction = Convert.ToDouble(tokens(i))
                        End If
                    Next

                End If
            Case "PARTDENS"
                Dim sourceId As String = tokens(1)
                Dim src As Source = Sources.SingleOrDefault(Function(s) s.ID = sourceId)
                If src Is Nothing Then
                    warnings.Add("Source associated with PARTDENS not found: " & sourceId)
                Else
                    Dim hasToCreate As Boolean = False
                    If src.GravitationalSettings Is Nothing Then
                        src.GravitationalSettings = New List(Of GravitationalSetting)
                        hasToCreate = True
                    End If

                    For i As Integer = 2 To tokens.Count - 1
                        If hasToCreate Then
                            Dim gs As New GravitationalSetting
                            gs.ParticleDensity = Convert.ToDouble(tokens(i))
                            src.GravitationalSettings.Add(gs)
                        Else
                            src.GravitationalSettings(i - 2).ParticleDensity = Convert.ToDouble(tokens(i))
                        End If
                    Next
                End If

            Case "SRCGROUP"
                ' ALL is not a project group (the generator writes it itself); only its
                ' BACKGROUND flag is taken. Only groups defined before this line are marked.
                If tokens(1) = "ALL" Then
                    If tokens.Contains("BACKGROUND") Then
                        For Each srcGroup As SourceGroup In project.SourceGroups
                            srcGroup.IsBackground = True
                        Next
                    End If
                Else
                    ' A BACKGROUND line for a named group creates the group if needed and marks
                    ' it. It does not add any source IDs from that line.
                    If tokens.Contains("BACKGROUND") Then
                        Dim sourceGroupId As String = tokens(1)
                        Dim srcGroup As SourceGroup = project.SourceGroups.SingleOrDefault(Function(s) s.GroupNumber = sourceGroupId)
                        If srcGroup Is Nothing Then
                            srcGroup = New SourceGroup
                            srcGroup.GroupNumber = sourceGroupId
                            project.SourceGroups.Add(srcGroup)
                        End If
                        srcGroup.IsBackground = True
                    Else
                        ' Source IDs are appended to the group as written, without checking them
                        ' against the sources. Several lines for one group add up.
                        Dim sourceGroupId As String = tokens(1)
                        Dim srcGroup As SourceGroup = project.SourceGroups.SingleOrDefault(Function(s) s.GroupNumber = sourceGroupId)
                        If srcGroup Is Nothing Then
                            srcGroup = New SourceGroup
                            srcGroup.GroupNumber = sourceGroupId
                            project.SourceGroups.Add(srcGroup)
                        End If

                        For i As Integer = 2 To tokens.Count - 1
                            srcGroup.Sources.Add(tokens(i))
                        Next
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Builds seven day rows of 24 hourly factors, all zeroed first, then fills them from 21 rows
    ''' of 8 values. Row r goes to day r\3, starting at hour (r mod 3)*8. For example, row 4 fills
    ''' day index 1, hours 8 to 15.
    ''' </summary>
    Private Shared Sub ReadHourDayOfWeekEmissionFactors(lines As List(Of String), src As Source)
        src.HourDayOfWeekFactors = New List(Of HourDayOfWeekFactor)
        For i As Integer = 0 To 6
            Dim hrDayOfWeekFactor As New HourDayOfWeekFactor
            hrDayOfWeekFactor.Factors = New List(Of Double)
            For j As Integer = 0 To 23
                hrDayOfWeekFactor.Factors.Add(0.0)
            Next
            src.HourDayOfWeekFactors.Add(hrDayOfWeekFactor)
        Next

        For iRow As Integer = 0 To 20
            Dim tokens As List(Of String) = New Regex(" +").Split(lines.Item(iRow)).ToList
            ' Each row must read EMISFACT id HRDOW7 followed by at least eight values. Otherwise
            ' this throws, and the caller reports the line that began the block.
            If tokens.Item(0) <> "EMISFACT" Or tokens.Item(2) <> "HRDOW7" Then
                Throw New Exception("Expected HRDOW7 but found: " & lines.Item(iRow))
            End If

            ' The string values are assigned to Double entries and converted implicitly, so a
            ' non-numeric value throws at that assignment.
            Dim factor As List(Of String) = tokens.GetRange(3, 8)
            Dim dayIndex As Integer = Math.Floor(iRow / 3)
            Dim startHour As Integer = (iRow Mod 3) * 8
            For i As Integer = 0 To 7
                Dim iHour As Integer = startHour + i
                src.HourDayOfWeekFactors.Item(dayIndex).Factors.Item(iHour) = factor.Item(i)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Creates 24 hourly entries, where index i holds hour i+1. They are then filled from 16 rows
    ''' of six values: rows 0-3 are summer, 4-7 autumn, 8-11 winter and 12-15 spring, with each row
    ''' covering six hours.
    ''' </summary>
    Private Shared Sub ReadHourAndSeasonEmissionFactors(lines As List(Of String), src As Source)
        src.HourAndSeasonEmissionFactors = New List(Of HourAndSeasonEmissionFactor)
        For i As Integer = 1 To 24
            Dim hourFactor As New HourAndSeasonEmissionFactor
            hourFactor.Hour = i
            src.HourAndSeasonEmissionFactors.Add(hourFactor)
        Next

        For iRow As Integer = 0 To 15
            Dim tokens As List(Of String) = New Regex(" +").Split(lines.Item(iRow)).ToList
            If tokens.Item(0) <> "EMISFACT" Or tokens.Item(2) <> "SEASHR" Then
                Throw New Exception("Expected SEASHR but found: " & lines.Item(iRow))
            End If

            Dim factor As List(Of String) = tokens.GetRange(3, 6)
            For iFactor As Integer = 0 To 5
                ' Row mod 4 picks the quarter of the day. For example, row 5 is autumn, and (5 mod
                ' 4)*6 = 6 gives indices 6 to 11, which are hours 7 to 12.
                Dim iHour As Integer = (iRow Mod 4) * 6 + iFactor
                Dim hourFactor As HourAndSeasonEmissionFactor = src.HourAndSeasonEmissionFactors.Item(iHour)
                If iRow < 4 Then
                    hourFactor.SummerFactor = factor.Item(iFactor)
                ElseIf iRow < 8 Then
                    hourFactor.AutumnFactor = factor.Item(iFactor)
                ElseIf iRow < 12 Then
                    hourFactor.WinterFactor = factor.Item(iFactor)
                Else
                    hourFactor.SpringFactor = factor.Item(iFactor)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Handles one RE keyword line. GRIDCART and GRIDPOLR act only on their STA line and pull the
    ''' grid body straight from the reader. Their END line reaches here later through the main loop
    ''' and matches nothing, as do other keywords.
    ''' </summary>
    Private Shared Sub ReadReceptorPathwayLine(reader As StreamReader, project As AusModProject, currentLine As String, tokens As List(Of String), warnings As List(Of String))
        Dim grids As ModelGrids = project.ModelGrids
        Dim receptors As DiscreteReceptors = project.DiscreteReceptors

        Select Case tokens.Item(0)
            Case "GRIDCART"
                Dim gridId As String = tokens(1)
                ' The project holds one regular and one irregular Cartesian grid. A second grid
                ' block of the same kind overwrites the ID and appends its lines to the first
                ' grid's axes.
                If tokens(2) = "STA" Then

                    Dim gridPointsLine As String = reader.ReadLine.Trim
                    Dim gridPointsTokens As List(Of String) = New Regex(" +").Split(gridPointsLine).ToList
                    ' The line after STA decides the grid kind. If its first word is anything
                    ' else, that line is consumed and no grid is set.
                    If gridPointsTokens(0) = "XPNTS" Then

                        ' The Y line is simply the next line; its keyword is not checked, and its
                        ' token 0 is skipped.
                        Dim yAxisLine As String = reader.ReadLine.Trim
                        Dim yAxisTokens As List(Of String) = New Regex(" +").Split(yAxisLine).ToList
                        grids.IrregularCartesianGrid.IsEnabled = True
                        grids.IrregularCartesianGrid.GridId = gridId
                        grids.IrregularCartesianGrid.GridRegularity = GridRegularity.Irregular

                        For i As Integer = 1 To gridPointsTokens.Count - 1
                            grids.IrregularCartesianGrid.XAxis.ActualGridLines.Add(gridPointsTokens(i))
                        Next

                        For i As Integer = 1 To yAxisTokens.Count - 1
                            grids.IrregularCartesianGrid.YAxis.ActualGridLines.Add(yAxisTokens(i))
                        Next
                    ElseIf gridPointsTokens(0) = "XYINC" Then

                        grids.RegularCartesianGrid.IsEnabled = True
                        grids.RegularCartesianGrid.GridId = gridId
                        grids.RegularCartesianGrid.GridRegularity = GridRegularity.Regular
                        ' XYINC order is x start, x count, x spacing, then y start, y count, y
                        ' spacing. The strings are converted on assignment.
                        grids.RegularCartesianGrid.XAxis.MinValue = gridPointsTokens(1)
                        grids.RegularCartesianGrid.XAxis.NumberOfLines = gridPointsTokens(2)
                        grids.RegularCartesianGrid.XAxis.Spacing = gridPointsTokens(3)
                        grids.RegularCartesianGrid.YAxis.MinValue = gridPointsTokens(4)
                        grids.RegularCartesianGrid.YAxis.NumberOfLines = gridPointsTokens(5)
                        grids.RegularCartesianGrid.YAxis.Spacing = gridPointsTokens(6)
                    End If
                End If
            Case "GRIDPOLR"
                Dim gridId As String = tokens(1)
                If tokens(2) = "STA" Then
                    Dim lines As New List(Of String)
                    Dim parts As New List(Of List(Of String))
                    ' Exactly three lines are taken: origin, distances, then a GDIR or DDIR line
                    ' whose keyword picks the grid kind. If the third keyword is neither, all
                    ' three lines are consumed and nothing is set.
                    For i As Integer = 1 To 3
                        Dim gridLine As String = reader.ReadLine.Trim
                        lines.Add(gridLine)
                        parts.Add(New Regex(" +").Split(gridLine).ToList)
                    Next
                    If parts(2)(0) = "GDIR" Then
                        grids.RegularPolarGrid.IsEnabled = True
                        grids.RegularPolarGrid.GridId = gridId
                        grids.RegularPolarGrid.GridRegularity = GridRegularity.Regular
                        grids.RegularPolarGrid.OriginX = parts(0)(1)
                        grids.RegularPolarGrid.OriginY = parts(0)(2)
                        For i As Integer = 1 To parts(1).Count - 1
                            grids.RegularPolarGrid.RAxis.ActualGridLines.Add(parts(1)(i))
                        Next
                        ' GDIR gives the count, the first direction and the step between
                        ' directions, in that order.
                        grids.RegularPolarGrid.ThetaAxis.NumberOfLines = parts(2)(1)
                        grids.RegularPolarGrid.ThetaAxis.MinValue = parts(2)(2)
                        grids.RegularPolarGrid.ThetaAxis.Spacing = parts(2)(3)
                    ElseIf parts(2)(0) = "DDIR" Then
                        grids.IrregularPolarGrid.IsEnabled = True
                        grids.IrregularPolarGrid.GridId = gridId
                        grids.IrregularPolarGrid.GridRegularity = GridRegularity.Irregular
                        grids.IrregularPolarGrid.OriginX = parts(0)(1)
                        grids.IrregularPolarGrid.OriginY = parts(0)(2)
                        For i As Integer = 1 To parts(1).Count - 1
                            grids.IrregularPolarGrid.RAxis.ActualGridLines.Add(parts(1)(i))
                        Next
                        For i As Integer = 1 To parts(2).Count - 1
                            grids.IrregularPolarGrid.ThetaAxis.ActualGridLines.Add(parts(2)(i))
                        Next
                    End If
                End If
            Case "DISCCART"
                Dim grid As New DiscreteGrid
                grid.IsActive = True
                grid.ReceptorType = DiscreteReceptorType.Cartesian
                grid.Axis1 = CDbl(tokens(1))
                grid.Axis2 = CDbl(tokens(2))
                grid.Z = CDbl(tokens(3))
                ' The flagpole height is read only when FLAGPOLE has already appeared and the line
                ' has a fifth token. Otherwise ZFlagPole keeps its default.
                If receptors.IsFlagpole And tokens.Count > 4 Then
                    grid.ZFlagPole = CDbl(tokens(4))
                End If
                receptors.DiscreteGrids.Add(grid)
            Case "DISCPOLR"
                Dim grid As New DiscreteGrid
                grid.IsActive = True
                grid.ReceptorType = DiscreteReceptorType.Polar
                grid.Axis1 = CDbl(tokens(1))
                grid.Axis2 = CDbl(tokens(2))
                grid.Z = CDbl(tokens(3))
                If receptors.IsFlagpole And tokens.Count > 4 Then
                    grid.ZFlagPole = CDbl(tokens(4))
                End If
                receptors.DiscreteGrids.Add(grid)
        End Select
    End Sub

    ''' <summary>
    ''' Handles one ME keyword line; keywords without a Case are ignored.
    ''' </summary>
    Private Shared Sub ReadMeteorologyPathwayLine(reader As StreamReader, project As AusModProject, currentLine As String, tokens As List(Of String), warnings As List(Of String))
        Dim metData As Metfiles = project.Metfiles
        Dim setup As ModelSetup = project.ModelSetup

        Select Case tokens.Item(0)
            ' File names are rebuilt from all remaining tokens, rejoined with single spaces.
            Case "SURFFILE"
                metData.SurfaceFile = JoinTokens(1, tokens)
            Case "PROFFILE"
                metData.ProfileFile = JoinTokens(1, tokens)
            Case "SURFDATA"
                metData.SurfaceStationNumber = tokens(1)
                metData.SurfaceStationYear = Convert.ToInt32(tokens(2))
            Case "UAIRDATA"
                metData.UpperairStationNumber = tokens(1)
                metData.UpperairStationYear = Convert.ToInt32(tokens(2))
            Case "PROFBASE"
                metData.BaseAnemometerElevation = Convert.ToDouble(tokens(1))
            Case "STARTEND"
                Dim startYear As Integer = Convert.ToInt32(tokens(1))
                Dim startMonth As Integer = Convert.ToInt32(tokens(2))
                Dim startDay As Integer = Convert.ToInt32(tokens(3))
                setup.StartDate = New DateTime(startYear, startMonth, startDay)

                ' The end date follows the start hour, as in STARTEND yyyy mm dd hh yyyy mm dd hh,
                ' or the start date where the hours are left out. An impossible date throws in the
                ' DateTime constructor and the line is reported.
                Dim endIndex As Integer = If(tokens.Count = 7, 4, 5)
                ' Only year, month and day are stored; any hours on the line are dropped.
                Dim endYear As Integer = Convert.ToInt32(tokens(endIndex))
                Dim endMonth As Integer = Convert.ToInt32(tokens(endIndex + 1))
                Dim endDay As Integer = Convert.ToInt32(tokens(endIndex + 2))
                setup.EndDate = New DateTime(endYear, endMonth, endDay)
            Case "WINDCATS"
                metData.UseWindSpeedCategories = True
                ' Values are appended, so repeated WINDCATS lines add to one list.
                For iToken As Integer = 1 To tokens.Count - 1
                    metData.ModifiedWindSpeeds.Add(Convert.ToDouble(tokens(iToken)))
                Next
            Case "DAYRANGE"
                For iToken As Integer = 1 To tokens.Count - 1
                    ' Each range must split on / and - into four parts. For example, 3/1-5/31
                    ' gives start 3/1 and end 5/31. A token with fewer parts throws and the line
                    ' is reported, with earlier ranges from the same line already added.
                    Dim dateTokens() As String = tokens(iToken).Split("/"c, "-"c)
                    Dim rangeEntry As New DayRange
                    rangeEntry.StartMonth = CInt(dateTokens(0))
                    rangeEntry.StartDay = CInt(dateTokens(1))
                    rangeEntry.EndMonth = CInt(dateTokens(2))
                    rangeEntry.EndDay = CInt(dateTokens(3))
                    metData.DayRanges.Add(rangeEntry)
                Next
                metData.UseDayRanges = True
        End Select
    End Sub

    ''' <summary>
    ''' Handles one OU keyword line. Each keyword fills one output selection, and a repeat of the
    ''' same keyword overwrites it. The exception is extra PLOTFILE ranks, which accumulate.
    ''' </summary>
    Private Shared Sub ReadOutputPathwayLine(reader As StreamReader, project As AusModProject, currentLine As String, tokens As List(Of String), warnings As List(Of String))
        Dim control As ModelControl = project.ModelControl
        Dim outputSpec As OutputSpecification = project.OutputSpecification

        Select Case tokens.Item(0)
            Case "RECTABLE"
                Dim tag1 As String = tokens(1)
                Dim tag2 As String = tokens(2)
                ' RECTABLE only ever sets averaging flags to True, adding to those set by
                ' AVERTIME. A 1-hour table is recognised only with rank 9TH; the other periods are
                ' recognised only with 1ST.
                If tag2 = "1ST" Then
                    Select Case tag1
                        Case "2" : control.IsPolutantPeriod2Hour = True
                        Case "3" : control.IsPolutantPeriod3Hour = True
                        Case "4" : control.IsPolutantPeriod4Hour = True
                        Case "6" : control.IsPolutantPeriod6Hour = True
                        Case "8" : control.IsPolutantPeriod8Hour = True
                        Case "12" : control.IsPolutantPeriod12Hour = True
                        Case "24" : control.IsPolutantPeriod24Hour = True
                        Case "MONTH" : control.IsPolutantPeriodMonth = True
                    End Select
                ElseIf tag1 = "1" And tag2 = "9TH" Then
                    control.IsPolutantPeriod1Hour = True
                End If
            Case "RANKFILE"
                outputSpec.OutputFileWith100Table.IsEnabled = True
                ' tokens(1), the averaging period, is not stored. tokens(2) is the rank, and the
                ' file name starts at token 3.
                outputSpec.OutputFileWith100Table.Rank = CInt(tokens(2))
                outputSpec.OutputFileWith100Table.ActualFilename = JoinTokens(3, tokens)
            Case "MAXIFILE"
                outputSpec.OutputFileWithExceedances.IsEnabled = True
                ' The tokens are averaging time, source group and threshold, then the file name
                ' from token 4 onward.
                outputSpec.OutputFileWithExceedances.AverageTime = tokens(1)
                outputSpec.OutputFileWithExceedances.SourceGroupNumber = tokens(2)
                outputSpec.ExceedanceLevel = Convert.ToDouble(tokens(3))
                outputSpec.OutputFileWithExceedances.ActualFilename = JoinTokens(4, tokens)

            Case "PLOTFILE"
                Dim avgTime As String = tokens(1)
                Dim groupId As String = tokens(2)
                Dim rank As String = tokens(3)
                Dim filename As String = JoinTokens(4, tokens)
                ' The rank field is tested before the averaging period. PERIOD and ANNUAL lines
                ' carry no rank, so their token 3 is the start of the file name; that is why their
                ' branch joins from index 3.
                If rank = "9TH" Then
                    outputSpec.PlotFileWith9Highest.IsEnabled = True
                    outputSpec.PlotFileWith9Highest.AverageTime = avgTime
                    outputSpec.PlotFileWith9Highest.SourceGroupNumber = groupId
                    outputSpec.PlotFileWith9Highest.ActualFilename = filename

                ElseIf rank = "1ST" Then
                    outputSpec.PlotFileWithHighest.IsEnabled = True
                    outputSpec.PlotFileWithHighest.AverageTime = avgTime
                    outputSpec.PlotFileWithHighest.SourceGroupNumber = groupId
                    outputSpec.PlotFileWithHighest.ActualFilename = filename

                ElseIf (avgTime = "PERIOD") Or (avgTime = "ANNUAL") Then
                    outputSpec.PlotFileWithPeriodAnnual.IsEnabled = True
                    outputSpec.PlotFileWithPeriodAnnual.AverageTime = avgTime
                    outputSpec.PlotFileWithPeriodAnnual.SourceGroupNumber = groupId
                    outputSpec.PlotFileWithPeriodAnnual.ActualFilename = JoinTokens(3, tokens)

                Else
                    ' Any other rank is kept as an extra plot file. CInt must accept the rank
                    ' token, or the line is reported by the outer catch.
                    Dim plotFile As New PlotFileSelection
                    plotFile.AverageTime = avgTime
                    plotFile.SourceGroupNumber = groupId
                    plotFile.Rank = CInt(rank)
                    plotFile.ActualFilename = filename
                    outputSpec.ExtraPlotFiles.Add(plotFile)
                End If

            Case "POSTFILE"
                Dim tag1 As String = tokens(1)
                Dim tag2 As String = tokens(2)
                ' tokens(3) is skipped and the file name is taken from token 4 onward. Only one
                ' such selection exists, so the last POSTFILE line wins.
                Dim filename As String = JoinTokens(4, tokens)

                outputSpec.OutputFileWithAllCalculations.IsEnabled = True
                outputSpec.OutputFileWithAllCalculations.AverageTime = tag1
                outputSpec.OutputFileWithAllCalculations.SourceGroupNumber = tag2
                outputSpec.OutputFileWithAllCalculations.ActualFilename = filename
        End Select
    End Sub

    ''' <summary>
    ''' Writes the collected building rows in read order, adding the "SO " prefix back to each. Any
    ''' existing file of that name is replaced.
    ''' </summary>
    Private Shared Sub CreateBPIPOutputFile(bpipRows As List(Of String), bpipOutputFile As String)
        Using writer As StreamWriter = New StreamWriter(bpipOutputFile)
            For Each bpipRow As String In bpipRows
                writer.WriteLine("SO " & bpipRow)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Tries each token, the keyword included, against the enum's descriptions and returns the
    ''' first result that is not Nothing, as an Object. Returns Nothing if no token matches. Callers
    ''' cast the value only after checking for Nothing.
    ''' </summary>
    Private Shared Function GetEnumValueIfDescriptionFound(enumType As Type, tokens As List(Of String)) As Object

        For Each token As String In tokens
            Dim probable As Object = EnumUtilities.GetEnumValueFromDescription(enumType, token)
            If probable IsNot Nothing Then
                Return probable
            End If
        Next
        Return Nothing

    End Function

    ''' <summary>
    ''' Returns the tokens from startIndex to the end, joined by single spaces. It works on a copy,
    ''' so the caller's list is untouched. For example, index 1 of [SURFFILE, my, met.sfc] gives "my
    ''' met.sfc". A startIndex past Count makes RemoveRange throw.
    ''' </summary>
    Private Shared Function JoinTokens(startIndex As Integer, tokens As List(Of String)) As String
        Dim result As New List(Of String)(tokens)
        result.RemoveRange(0, startIndex)
        Return String.Join(" ", result)
    End Function

    ''' <summary>
    ''' Keeps tokens startIndex through endIndex inclusive. For [HOUREMIS, my, file.dat, S1] with 1
    ''' and 2, the first removal leaves [my, file.dat, S1]. Since Count 4 &gt; 3, the second removes
    ''' one item at index 2, giving "my file.dat". When endIndex is already the last index, nothing
    ''' more is removed.
    ''' </summary>
    Private Shared Function JoinTokens(startIndex As Integer, endIndex As Integer, tokens As List(Of String)) As String
        Dim result As New List(Of String)(tokens)
        result.RemoveRange(0, startIndex)
        If tokens.Count > endIndex + 1 Then result.RemoveRange(endIndex + 1 - startIndex, tokens.Count - endIndex - 1)
        Return String.Join(" ", result)
    End Function

    ''' <summary>
    ''' Skips lines until one contains "**" or the stream ends. It returns that line without its
    ''' first and last characters, trimmed. A line shorter than two characters makes Substring
    ''' throw.
    ''' </summary>
    Public Shared Function NextLine(ByRef objReader As StreamReader) As String
        Dim linetemp As String = ""
        Dim blnStart As Boolean = False
        While objReader.Peek() <> -1 And blnStart = False
            linetemp = objReader.ReadLine.Trim
            blnStart = InStr(linetemp, "**") > 0
        End While
        Return linetemp.Substring(1, linetemp.Length - 2).Trim
    End Function

    ''' <summary>
    ''' Runs NextLine and splits its text on runs of spaces, the same splitting the main loop uses.
    ''' </summary>
    Public Shared Function NextLineSplit(ByRef objReader As StreamReader) As String()
        Dim nextText As String = NextLine(objReader)
        Dim objRegEx As Regex = New Regex(" +")
        Return objRegEx.Split(nextText)
    End Function

    ''' <summary>
    ''' Returns the next raw line, untrimmed, or an empty string at the end of the stream. Callers
    ''' therefore cannot tell the end of the stream from a blank line.
    ''' </summary>
    Public Shared Function Line(ByRef objReader As StreamReader) As String
        Dim stringline As String = ""
        If objReader.Peek() <> -1 Then
            stringline = objReader.ReadLine
        End If
        Return stringline
    End Function

    ''' <summary>
    ''' The section of the file currently being read. None covers text outside any STARTING/FINISHED
    ''' pair, which is read but not interpreted.
    ''' </summary>
    Public Enum AermodPathway
        None
        Control
        Source
        Receptor
        Meteorology
        Output
    End Enum

End Class
