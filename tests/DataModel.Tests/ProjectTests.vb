Public Class ProjectTests
    <Fact>
    Public Sub NewProjectIsSavedAndLoadedBack()
        Dim file = Path.GetTempFileName()
        Dim project As New AusModProject
        project.ModelControl.SimulationTitle1 = "Saved"
        Assert.True(ProjectFactory.SaveProject(project, file))
        Assert.Equal("Saved", ProjectFactory.LoadProject(file).ModelControl.SimulationTitle1)
    End Sub
End Class
