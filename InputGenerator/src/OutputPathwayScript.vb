' Builds the AERMOD output (OU) pathway from the averaging-period flags in modelControl and the
' file choices in output. Fixed RECTABLE and MAXTABLE lines are written first, then RECTABLE lines
' for extra ranks and enabled periods. After those come RANKFILE, MAXIFILE, PLOTFILE and POSTFILE
' lines for each enabled output file. Extra plot files are visited twice, once for their RECTABLE
' and once for their PLOTFILE.
Imports DataModel

Public Class OutputPathwayScript
    Public Shared Function GenerateScript(modelControl As ModelControl, output As OutputSpecification) As Script

        Dim script = New Script()

        script.AddComment("AERMOD Output Pathway")
        script.AddLoopStarting("OU")

        ' These two RECTABLE lines are always written: first-highest for all averages and
        ' ninth-highest for the 1-hour average.
        script.AddIndent().AddKeyword("RECTABLE").AddKeyword("ALLAVE").AddKeyword("1ST").NewLine()
        script.AddIndent().AddKeyword("RECTABLE").AddKeyword("1").AddKeyword("9TH").NewLine()

        'Extra plot files
        For Each extraPlotFile In output.ExtraPlotFiles
            ' Ranks 1 and 9 get no RECTABLE here; the two fixed lines above already request
            ' first-highest for all averages and ninth-highest for 1-hour.
            If extraPlotFile.Rank <> 1 And extraPlotFile.Rank <> 9 Then
                script.AddIndent().AddKeyword("RECTABLE").AddKeyword(extraPlotFile.AverageTime).AddKeyword(extraPlotFile.Rank).NewLine()
            End If
        Next

        'Period options: 2, 3, 4, 6, 8, 12, 24Hr, Month, 
        If modelControl.IsPolutantPeriod2Hour Then script.AddIndent().AddKeyword("RECTABLE").AddKeyword("2").AddKeyword("1ST").NewLine()
        ' Each enabled period gets a first-highest table, in the same order as the AVERTIME tokens
        ' in the control pathway.
        If modelControl.IsPolutantPeriod3Hour Then script.AddIndent().AddKeyword("RECTABLE").AddKeyword("3").AddKeyword("1ST").NewLine()
        If modelControl.IsPolutantPeriod4Hour Then script.AddIndent().AddKeyword("RECTABLE").AddKeyword("4").AddKeyword("1ST").NewLine()
        If modelControl.IsPolutantPeriod6Hour Then script.AddIndent().AddKeyword("RECTABLE").AddKeyword("6").AddKeyword("1ST").NewLine()
        If modelControl.IsPolutantPeriod8Hour Then script.AddIndent().AddKeyword("RECTABLE").AddKeyword("8").AddKeyword("1ST").NewLine()
        If modelControl.IsPolutantPeriod12Hour Then script.AddIndent().AddKeyword("RECTABLE").AddKeyword("12").AddKeyword("1ST").NewLine()
        If modelControl.IsPolutantPeriod24Hour Then script.AddIndent().AddKeyword("RECTABLE").AddKeyword("24").AddKeyword("1ST").NewLine()
        If modelControl.IsPolutantPeriodMonth Then script.AddIndent().AddKeyword("RECTABLE").AddKeyword("MONTH").AddKeyword("1ST").NewLine()

        ' MAXTABLE requests the 999 highest values for every averaging time.
        script.AddIndent().AddKeyword("MAXTABLE").AddKeyword("ALLAVE").AddKeyword("999").NewLine()

        If output.OutputFileWith100Table.IsEnabled Then
            ' RANKFILE is always written for the 1-hour average with 100 ranks.
            script.AddIndent().AddKeyword("RANKFILE").AddKeyword("1").AddKeyword("100").AddKeyword(output.OutputFileWith100Table.ActualFilename).NewLine()
        End If

        If output.OutputFileWithExceedances.IsEnabled Then
            ' MAXIFILE writes values above output.ExceedanceLevel for the chosen averaging time
            ' and source group.
            script.AddIndent().AddKeyword("MAXIFILE").AddKeyword(output.OutputFileWithExceedances.AverageTime).AddKeyword(output.OutputFileWithExceedances.SourceGroupNumber).AddKeyword(output.ExceedanceLevel).AddKeyword(output.OutputFileWithExceedances.ActualFilename).NewLine()
        End If

        ' The ninth-highest plot is written only when the 1-hour period is on. Its rank falls back
        ' to 1ST for 24, MONTH, PERIOD or ANNUAL averaging. For example, averaging time "1" gives
        ' 9TH and "24" gives 1ST.
        If modelControl.IsPolutantPeriod1Hour AndAlso output.PlotFileWith9Highest.IsEnabled Then
            Dim rank As String = "9TH"
            If output.PlotFileWith9Highest.AverageTime = "24" Or output.PlotFileWith9Highest.AverageTime = "MONTH" Or output.PlotFileWith9Highest.AverageTime = "PERIOD" Or output.PlotFileWith9Highest.AverageTime = "ANNUAL" Then
                rank = "1ST"
            End If
            script.AddIndent().AddKeyword("PLOTFILE").AddKeyword(output.PlotFileWith9Highest.AverageTime).AddKeyword(output.PlotFileWith9Highest.SourceGroupNumber).AddKeyword(rank).AddKeyword(output.PlotFileWith9Highest.ActualFilename).NewLine()
        End If


        If output.PlotFileWithHighest.IsEnabled Then
            script.AddIndent().AddKeyword("PLOTFILE").AddKeyword(output.PlotFileWithHighest.AverageTime).AddKeyword(output.PlotFileWithHighest.SourceGroupNumber).AddKeyword("1ST").AddKeyword(output.PlotFileWithHighest.ActualFilename).NewLine()
        End If

        If output.PlotFileWithPeriodAnnual.IsEnabled Then
            ' Unlike the other PLOTFILE lines, the period/annual plot carries no rank token.
            script.AddIndent().AddKeyword("PLOTFILE").AddKeyword(output.PlotFileWithPeriodAnnual.AverageTime).AddKeyword(output.PlotFileWithPeriodAnnual.SourceGroupNumber).AddKeyword(output.PlotFileWithPeriodAnnual.ActualFilename).NewLine()
        End If

        ' Every extra plot file gets a PLOTFILE line, including the rank 1 and rank 9 ones skipped
        ' in the RECTABLE loop.
        For Each extraPlotFile In output.ExtraPlotFiles
            script.AddIndent().AddKeyword("PLOTFILE").AddKeyword(extraPlotFile.AverageTime).AddKeyword(extraPlotFile.SourceGroupNumber).AddKeyword(extraPlotFile.Rank).AddKeyword(extraPlotFile.ActualFilename).NewLine()
        Next

        If output.OutputFileWithAllCalculations.IsEnabled Then
            ' POSTFILE always uses the PLOT format keyword.
            script.AddIndent().AddKeyword("POSTFILE").AddKeyword(output.OutputFileWithAllCalculations.AverageTime).AddKeyword(output.OutputFileWithAllCalculations.SourceGroupNumber).AddKeyword("PLOT").AddKeyword(output.OutputFileWithAllCalculations.ActualFilename).NewLine()
        End If

        script.AddLoopFinished("OU")

        Return script
    End Function



End Class
