''' <summary>
''' Displays a heat map of the terrain given the plot points read in from the terrain grid file
''' </summary>
''' <remarks></remarks>
Public Class frmViewTerrain
    ''' <summary>
    ''' The caller's list is stored by reference, so the control reads whatever the list holds when
    ''' the form loads.
    ''' </summary>
    Private m_plotPoints As List(Of DataModel.PlotPoint)
    Private ReadOnly m_terrainFileName As String
    Private ReadOnly m_unitString As String
    ''' <summary>
    ''' Stores the three variables needed to create a heat map of the terrain
    ''' </summary>
    ''' <param name="plotPoints">A list of DataModel.PlotPoint objects containing X, Y, and Z data for each point of the terrain</param>
    ''' <param name="terrainFileName">The name of the terrain file (usually a file containing ".REL" - a regularized terrain file)</param>
    ''' <param name="unitString">A string containing the measurement used for the Z (height) direction</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal plotPoints As List(Of DataModel.PlotPoint), ByVal terrainFileName As String, ByVal unitString As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_plotPoints = plotPoints
        m_terrainFileName = terrainFileName
        m_unitString = unitString
    End Sub
    ''' <summary>
    ''' Passes the terrain variables to the plot file view control for use in creating a heat map of the terrain
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmViewTerrain_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' This runs in Load rather than the constructor, so reading the points waits until the
        ' form is first shown.
        PlotFileViewControl1.LoadPlotPoints(m_plotPoints, m_terrainFileName, m_unitString)
    End Sub
    ''' <summary>
    ''' Checks for an existing *.GRD file and loads it into surfer if it is found
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub viewInSurferBtn_Click(sender As System.Object, e As System.EventArgs) Handles viewInSurferBtn.Click
        Dim terrainGridFilename As String
        ' Replace is case-sensitive and changes every "REL" in the whole path, folders included.
        ' For example, C:\RELIEF\HILL.REL becomes C:\GRDIEF\HILL.GRD.
        terrainGridFilename = m_terrainFileName.Replace("REL", "GRD")
        ' With no grid file, warn and return without starting Surfer.
        If Not IO.File.Exists(terrainGridFilename) Then
            MessageBox.Show("No grid file to view in SURFER", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Errors while opening Surfer are shown to the user instead of leaving the click handler.
        Try
            TT.SurferInterface.OpenInSurfer(terrainGridFilename)
        Catch ex As Exception
            MessageBox.Show("Error opening plot in SURFER: " & ex.Message, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Closes the view terrain plot window
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButOK_Click(sender As System.Object, e As System.EventArgs) Handles ButOK.Click
        Me.Close()
    End Sub

    Private Sub frmViewTerrain_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ContextSensitiveHelp.ShowHelp(HelpId.Overview, Me)
    End Sub
End Class
