' Builds the AERMOD control (CO) pathway as a Script. Lines are appended in a fixed order between
' the CO start and end markers: titles, MODELOPT, AVERTIME, POLLUTID, an optional FLAGPOLE,
' RUNORNOT, optional LOW_WIND and NO2 options, and ERRORFIL. The option tokens come from flags on
' modelControl, plus a check over the point sources and the wind-averaging flag on metfiles.
' Discrete-receptor flagpole settings and the project file name feed the FLAGPOLE and ERRORFIL
' lines.
Imports System.Linq
Imports DataModel

Public Class ControlPathwayScript
    Public Shared Function GenerateScript(sources As List(Of Source), modelControl As ModelControl, discreteReceptors As DiscreteReceptors, metfiles As Metfiles, projectFilename As String) As Script

        Dim script = New Script()

        ' Only sources typed as Point are cast to PointSource, so a Point-typed source of another
        ' class makes Cast throw. An empty source list gives False. When True, this adds a BETA
        ' token to MODELOPT in every branch below.
        Dim hasCappedOrHorizontalPointSource = sources.Where(Function(s) s.SourceType = SourceTypes.Point).Cast(Of PointSource).Any(Function(s) s.ExitType = ExitType.Horizontal Or s.ExitType = ExitType.Capped)

        script.AddComment("AERMOD Control Pathway")
        script.AddLoopStarting("CO")

        If Not String.IsNullOrEmpty(modelControl.SimulationTitle1) Then
            script.AddIndent().AddKeyword("TITLEONE").AddLine(modelControl.SimulationTitle1)
        End If

        If Not String.IsNullOrEmpty(modelControl.SimulationTitle2) Then
            script.AddIndent().AddKeyword("TITLETWO").AddLine(modelControl.SimulationTitle2)
        End If

        ' Only Concentration and Deposition output types write a MODELOPT line; any other output
        ' type leaves it out entirely.
        If modelControl.OutputType = ModelOutputType.Concentration Then
            ' This branch runs when neither low wind nor NOx conversion is on. Only here does the
            ' friction-velocity flag add BETA. Each flag appends its own token independently, so
            ' BETA can appear more than once on the line when several flags are set.
            If Not modelControl.UseLowWind And Not modelControl.IsNoxConversionUsed Then
                script.AddIndent().AddKeyword("MODELOPT").AddEnum(modelControl.OutputType).AddValueIf(modelControl.IsDepletionDry, "DRYDPLT").AddValueIf(modelControl.IsDepletionWet, "WETDPLT").AddEnum(modelControl.TerrainType).AddKeyword("NOCHKD").AddValueIf(modelControl.IsAdjustFrictionVelocity, "BETA").AddValueIf(hasCappedOrHorizontalPointSource, "BETA").AddValueIf(metfiles.WindAveragingVector, "BETA VECTORWS").NewLine()
            Else
                ' Low wind or NOx conversion is on here. The friction-velocity flag is not
                ' consulted. Low wind adds "BETA" followed by the low-wind type's enum
                ' description, and NOx conversion adds "OLM BETA".
                script.AddIndent().AddKeyword("MODELOPT").AddEnum(modelControl.OutputType).AddValueIf(modelControl.IsDepletionDry, "DRYDPLT").AddValueIf(modelControl.IsDepletionWet, "WETDPLT").AddEnum(modelControl.TerrainType).AddKeyword("NOCHKD").AddValueIf(modelControl.UseLowWind, "BETA " & Script.GetEnumDescription(modelControl.LowWindType)).AddValueIf(modelControl.IsNoxConversionUsed, "OLM BETA").AddValueIf(hasCappedOrHorizontalPointSource, "BETA").AddValueIf(metfiles.WindAveragingVector, "BETA VECTORWS").NewLine()
            End If

        ElseIf modelControl.OutputType = ModelOutputType.Deposition Then
            ' The deposition branches never look at NOx conversion. They add DDEP and WDEP tokens
            ' after the depletion tokens and before the terrain type.
            If Not modelControl.UseLowWind Then
                script.AddIndent().AddKeyword("MODELOPT").AddEnum(modelControl.OutputType).AddValueIf(modelControl.IsDepletionDry, "DRYDPLT").AddValueIf(modelControl.IsDepletionWet, "WETDPLT").AddValueIf(modelControl.IsDepositionDry, "DDEP").AddValueIf(modelControl.IsDepositionWet, "WDEP").AddEnum(modelControl.TerrainType).AddKeyword("NOCHKD").AddValueIf(modelControl.IsAdjustFrictionVelocity, "BETA").AddValueIf(hasCappedOrHorizontalPointSource, "BETA").AddValueIf(metfiles.WindAveragingVector, "BETA VECTORWS").NewLine()
            Else
                script.AddIndent().AddKeyword("MODELOPT").AddEnum(modelControl.OutputType).AddValueIf(modelControl.IsDepletionDry, "DRYDPLT").AddValueIf(modelControl.IsDepletionWet, "WETDPLT").AddValueIf(modelControl.IsDepositionDry, "DDEP").AddValueIf(modelControl.IsDepositionWet, "WDEP").AddEnum(modelControl.TerrainType).AddKeyword("NOCHKD").AddValueIf(modelControl.UseLowWind, "BETA " & Script.GetEnumDescription(modelControl.LowWindType)).AddValueIf(hasCappedOrHorizontalPointSource, "BETA").AddValueIf(metfiles.WindAveragingVector, "BETA VECTORWS").NewLine()
            End If
        End If

        ' AVERTIME always starts with 1, and the optional periods follow in this fixed order
        ' whatever order they were chosen in. For example, with the 3-hour, 24-hour and period
        ' flags set the tokens are 1, 3, 24, PERIOD.
        script.AddIndent().AddKeyword("AVERTIME").AddKeyword("1").AddValueIf(modelControl.IsPolutantPeriod2Hour, "2").AddValueIf(modelControl.IsPolutantPeriod3Hour, "3").AddValueIf(modelControl.IsPolutantPeriod4Hour, "4").AddValueIf(modelControl.IsPolutantPeriod6Hour, "6").AddValueIf(modelControl.IsPolutantPeriod8Hour, "8").AddValueIf(modelControl.IsPolutantPeriod12Hour, "12").AddValueIf(modelControl.IsPolutantPeriod24Hour, "24").AddValueIf(modelControl.IsPolutantPeriodMonth, "MONTH").AddValueIf(modelControl.IsPolutantPeriod, "PERIOD").AddValueIf(modelControl.IsPolutantYear, "ANNUAL").NewLine()

        script.AddIndent().AddKeyword("POLLUTID").AddEnum(modelControl.Pollutant).NewLine()

        If (discreteReceptors.IsFlagpole) Then
            ' The flagpole height is written with one decimal, so 1.5 is written as 1.5 and 2 as
            ' 2.0.
            script.AddIndent().AddKeyword("FLAGPOLE").AddKeyword(discreteReceptors.FlagpoleHeight.ToString("0.0")).NewLine()
        End If

        script.AddIndent().AddKeyword("RUNORNOT").AddKeyword("RUN").NewLine()

        ' LOW_WIND is written only when low wind is enabled and its type is LOWWIND3. Minimum wind
        ' speed, sigma-v and the meander value each get four decimals, so 0.5 becomes 0.5000.
        If (modelControl.UseLowWind And modelControl.LowWindType = LowWindTypes.LOWWIND3) Then
            script.AddIndent().AddKeyword("LOW_WIND").AddKeyword(modelControl.MinWindSpeed.ToString("0.0000")).AddKeyword(modelControl.SigmaV.ToString("0.0000")).AddKeyword(modelControl.MaxMeandar.ToString("0.0000")).NewLine()
        End If

        If modelControl.IsNoxConversionUsed Then
            script.AddComment("NO2 Conversion Options")

            ' The in-stack and ambient NO2 ratios are written only for the ozone-limiting
            ' conversion type, each with one decimal.
            If modelControl.NoxConversionInfo.NoxConversionType = NoxConversionTypes.OzoneLimiting Then
                script.AddIndent().AddKeyword("NO2STACK").AddKeyword(modelControl.NoxConversionInfo.InStackRatio.ToString("0.0")).NewLine()
                script.AddIndent().AddKeyword("NO2EQUIL").AddKeyword(modelControl.NoxConversionInfo.AmbientRatio.ToString("0.0")).NewLine()
            End If

            ' A constant ozone background is written as a one-decimal value in PPB.
            If modelControl.NoxConversionInfo.OzoneBackgroundType = OzoneBackgroundTypes.Constant Then
                script.AddIndent().AddKeyword("OZONEVAL").AddKeyword(modelControl.NoxConversionInfo.BackgroundConstant.ToString("0.0")).AddKeyword("PPB").NewLine()

            End If

            ' An hourly-varying background writes the file path in double quotes with units PPB.
            ' Any background type other than these two writes neither OZONEVAL nor OZONEFIL.
            If modelControl.NoxConversionInfo.OzoneBackgroundType = OzoneBackgroundTypes.HourlyVarying Then
                script.AddIndent().AddKeyword("OZONEFIL").AddKeyword("""" & modelControl.NoxConversionInfo.HourlyVaryingFile & """").AddKeyword("PPB").NewLine()
            End If

        End If

        ' The error file takes the project file name with its directory and extension removed, so
        ' a project file named site.inp gives "site.err".
        script.AddIndent().AddKeyword("ERRORFIL").AddKeyword("""" & IO.Path.GetFileNameWithoutExtension(projectFilename) & ".err""").NewLine()

        ' The closing CO marker must come after every CO line above. The other pathway scripts
        ' follow the same start and finish pattern.
        script.AddLoopFinished("CO")

        Return script
    End Function
End Class
