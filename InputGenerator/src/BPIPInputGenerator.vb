Imports DataModel

''' <summary>
''' Generates the BPIPPRM input for the project's buildings and point sources.
''' </summary>
Public Class BPIPInputGenerator

    ''' <summary>
    ''' Generates the BPIPPRM input: title, process flag, units, coordinate flag, the buildings with
    ''' their tiers and corners, then the point sources that include building wake effects.
    ''' </summary>
    ''' <param name="project">The project.</param>
    ''' <returns>The BPIPPRM input text.</returns>
    Public Shared Function GenerateInput(project As AusModProject) As String
        Dim script As New Script
        Dim buildingInfo = project.BuildingInfo
        Dim stacks = project.Sources.OfType(Of PointSource).Where(Function(s) s.IncludeBuildingWakeEffect).ToList

        script.AddLine("'" & buildingInfo.Title & "'")
        script.AddLine("'" & Script.GetEnumDescription(buildingInfo.Process) & "'")
        script.AddLine("'METERS' 1.0")
        ' The plant north angle is 0: coordinates are not rotated.
        script.AddLine("'" & Script.GetEnumDescription(project.ModelGrids.CoordinateZone) & "' 0.0")

        script.AddLine(buildingInfo.Buildings.Count)
        For Each building In buildingInfo.Buildings
            script.AddKeyword("'" & building.BuildingId & "'").AddKeyword(building.Tiers.Count).AddKeyword(building.Base.ToString("0.000")).NewLine()
            For Each tier In building.Tiers
                script.AddIndent().AddKeyword(tier.Corners.Count).AddKeyword(tier.Height.ToString("0.000")).NewLine()
                For Each corner In tier.Corners
                    script.AddIndent(6).AddKeyword(corner.X.ToString("0.000")).AddKeyword(corner.Y.ToString("0.000")).NewLine()
                Next
            Next
        Next

        ' Stack ids are written as in the AERMOD input, so the BPIPPRM output lines match them.
        script.AddLine(stacks.Count)
        For Each stack In stacks
            script.AddKeyword("'" & stack.ID.Replace(" ", "") & "'").AddKeyword(stack.ZCoord.ToString("0.000")).AddKeyword(stack.Height.ToString("0.000")).
                AddKeyword(stack.Xcoord.ToString("0.000")).AddKeyword(stack.YCoord.ToString("0.000")).NewLine()
        Next

        Return script.ToString()
    End Function

End Class
