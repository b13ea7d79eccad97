' Builds the AERMOD meteorology (ME) pathway from the metfiles settings and the run period in
' modelSetup. It writes the surface and profile file names, station ids and years, and profile
' base elevation. It then adds optional STARTEND, WINDCATS and DAYRANGE lines, all between the ME
' start and end markers.
Imports DataModel

Public Class MeteorologyPathwayScript
    Public Shared Function GenerateScript(metfiles As Metfiles, modelSetup As ModelSetup) As Script

        Dim script = New Script()

        script.AddComment("AERMOD Meteorology Pathway")
        script.AddLoopStarting("ME")

        ' Only the file name is kept, with the directory dropped. It is wrapped in double quotes.
        script.AddIndent().AddKeyword("SURFFILE").AddKeyword("""" & IO.Path.GetFileName(metfiles.SurfaceFile) & """").NewLine()
        script.AddIndent().AddKeyword("PROFFILE").AddKeyword("""" & IO.Path.GetFileName(metfiles.ProfileFile) & """").NewLine()

        script.AddIndent().AddKeyword("SURFDATA").AddKeyword(metfiles.SurfaceStationNumber).AddKeyword(metfiles.SurfaceStationYear).NewLine()
        script.AddIndent().AddKeyword("UAIRDATA").AddKeyword(metfiles.UpperairStationNumber).AddKeyword(metfiles.UpperairStationYear).NewLine()
        script.AddIndent().AddKeyword("PROFBASE").AddKeyword(metfiles.BaseAnemometerElevation).AddKeyword("METERS").NewLine()

        If (modelSetup.RunPeriodType = RunPeriodType.SpecifyPeriod) Then
            ' The period runs from hour 1 of the start date to hour 24 of the end date, as year,
            ' month and day for each.
            script.AddIndent().AddKeyword("STARTEND").AddKeyword(modelSetup.StartDate.Year).AddKeyword(modelSetup.StartDate.Month).AddKeyword(modelSetup.StartDate.Day).AddKeyword(1).AddKeyword(modelSetup.EndDate.Year).AddKeyword(modelSetup.EndDate.Month).AddKeyword(modelSetup.EndDate.Day).AddKeyword(24).NewLine()
        End If

        If (metfiles.UseWindSpeedCategories) Then
            script.AddIndent().AddKeyword("WINDCATS")
            For Each s In metfiles.ModifiedWindSpeeds
                ' Each modified wind speed goes on the same WINDCATS line with two decimals, for
                ' example 1.54 as 1.54 and 3 as 3.00.
                script.AddKeyword(s.ToString("0.00"))
            Next
            script.NewLine()
        End If

        If (metfiles.UseDayRanges) Then
            For Each dayRange In metfiles.DayRanges
                ' Each range becomes month/day-month/day, for example 1/1-3/31, and gets its own
                ' DAYRANGE line.
                Dim dr = dayRange.StartMonth & "/" & dayRange.StartDay & "-" & dayRange.EndMonth & "/" & dayRange.EndDay
                script.AddIndent().AddKeyword("DAYRANGE").AddKeyword(dr).NewLine()
            Next
        End If

        script.AddLoopFinished("ME")

        Return script
    End Function

End Class
