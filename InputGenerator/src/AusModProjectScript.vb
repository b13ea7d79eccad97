Imports DataModel

''' <summary>
''' Generates the whole AERMOD input of a project.
''' </summary>
Public Class AusModProjectScript

    ''' <summary>
    ''' Generates the AERMOD input script: the control, source, receptor, meteorology and output
    ''' pathways, in that order.
    ''' </summary>
    ''' <param name="project">The project.</param>
    ''' <param name="projectFilename">The project filename (used for the error, REL and BPIP files).</param>
    ''' <param name="registrationName">The name the product is registered to.</param>
    ''' <returns>The AERMOD input text.</returns>
    Public Shared Function GenerateScript(project As AusModProject, projectFilename As String, registrationName As String) As String

        Dim script As New Script
        script.AddComment("Registered to: " & registrationName)

        script.AddScript(ControlPathwayScript.GenerateScript(project.Sources, project.ModelControl, project.DiscreteReceptors, project.Metfiles, projectFilename))
        script.AddScript(SourcePathwayScript.GenerateScript(project.Sources, project.ModelControl, project.SourceGroups, project.BuildingInfo, projectFilename))
        script.AddScript(ReceptorPathwayScript.GenerateScript(project.ModelGrids, project.DiscreteReceptors, project.ModelControl, projectFilename))
        script.AddScript(MeteorologyPathwayScript.GenerateScript(project.Metfiles, project.ModelSetup))
        script.AddScript(OutputPathwayScript.GenerateScript(project.ModelControl, project.OutputSpecification))

        Return script.ToString()
    End Function

End Class
