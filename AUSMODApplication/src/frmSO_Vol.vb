Imports DataModel

Public Class frmSO_Vol
    Inherits frmSO_BaseSource

    Sub New(currentProject As DataModel.AusmodProject, currentProjectFilename As String)
        MyBase.New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        CurrentAusmodProject = currentProject
        m_currentProjectFilename = currentProjectFilename

        ' This form only handles Volume sources (not area or point)
        Me.Initialise(GetType(DataModel.VolumeSource))

        Me.sourceCoordsGroup.Text = "Source Coordinates - SW Corner"
    End Sub

    Private Sub frmSO_Vol_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Call the initialise method of the source form base
        Me.Initialise(GetType(DataModel.VolumeSource))
    End Sub

    Protected Overrides Sub PopulateControlsFromSource(ByRef source As DataModel.Source)
        ' Set the _ignoreControlChange flag so that the control changed event isn't handled
        ' during programatic update of the controls
        m_ignoreControlChange = True
        Try
            ' Call the base version of this method to handle to main source details
            MyBase.PopulateControlsFromSource(source)
            ' This implicit cast throws InvalidCastException if the source is not a VolumeSource.
            Dim volumeSource As DataModel.VolumeSource = source

            ' Extract the values from the passed Volume Source to the various controls
            Me.numReleaseHeight.Value = volumeSource.ReleaseHeight
            Me.numSideLength.Value = volumeSource.SideLength
            Me.numVerticalSpread.Value = volumeSource.VerticalSpread
            Me.numHorizontalSpread.Value = volumeSource.HorizontalSpread
        Finally
            ' Have finished programatic update so reset flag
            m_ignoreControlChange = False
        End Try
    End Sub

    Protected Overrides Sub UpdateSourceFromControls(ByRef source As Source)
        ' Call the base version of this method to handle to main source details
        MyBase.UpdateSourceFromControls(source)
        ' If the passed object is a volume source (it should be) populate the volume source
        ' details using the values from the controls
        Dim volumeSource As DataModel.VolumeSource = source
        ' Decimal values with two places are narrowed to Single, so they may not be stored
        ' exactly.
        volumeSource.ReleaseHeight = Me.numReleaseHeight.Value
        volumeSource.SideLength = Me.numSideLength.Value
        volumeSource.VerticalSpread = Me.numVerticalSpread.Value
        volumeSource.HorizontalSpread = Me.numHorizontalSpread.Value
    End Sub

    Protected Overrides Sub ShowSourceControls()
        MyBase.ShowSourceControls()
        ' Show the controls specific to this source type
        srcCharsGroup.Show()
    End Sub

    Protected Overrides Sub HideSourceControls()
        MyBase.HideSourceControls()
        ' Hide the controls specific to this source type
        srcCharsGroup.Hide()
    End Sub

    Protected Overrides Function CheckSourceValidity() As Boolean
        ' Call the base class validation method to handle the core source data (ID, coords, etc.)
        If MyBase.CheckSourceValidity Then
            ' Get a list of the current sources of this type in the CurrentAusmodProject
            Dim sources = (From s In CurrentAusmodProject.Sources
                           Where s.GetType = CurrentSourceType).ToList
            ' Check source specific criteria here
            ' Cast each source object (s) to a volume source
            For Each s In sources
                Dim source = CType(s, DataModel.VolumeSource)
            Next
            ' All validation checks have been passed
            Return True
        End If
        Return False
    End Function

    Protected Overrides Function ExtractSources(ByVal sourceData As DataTable) As List(Of Source)
        ' Extract the sources form the source data passed in and put them into a list of sources
        Dim sources = New List(Of Source)

        For Each row In sourceData.Rows
            Dim source As Source = CreateNewSource()
            ' An empty cell arrives as DBNull, which makes CStr throw. A blank or non-numeric
            ' coordinate makes Double.Parse throw a FormatException.
            source.ID = CStr(row(0))
            source.Xcoord = Double.Parse(CStr(row(1)))
            source.YCoord = Double.Parse(CStr(row(2)))
            ' If the source data is from a VS.dat file then set the extra data elements
            If (sourceData.Columns.Count = 8) Then
                Dim volSource As DataModel.VolumeSource = source
                ' Columns 3 to 6 are parsed as Double and narrowed to Single, while column 7 stays
                ' Double. Double.Parse uses the current culture, so a file written with a comma
                ' decimal separator will not read back the same way.
                volSource.ReleaseHeight = CSng(Double.Parse(CStr(row(3))))
                volSource.SideLength = CSng(Double.Parse(CStr(row(4))))
                volSource.VerticalSpread = CSng(Double.Parse(CStr(row(5))))
                volSource.HorizontalSpread = CSng(Double.Parse(CStr(row(6))))
                volSource.ConstantEmissionFactor = Double.Parse(CStr(row(7)))
            End If
            sources.Add(source)
        Next
        Return sources
    End Function

    Protected Overrides Sub ExportSources()
        ' Create/Open a stream writer
        Dim outputFilename = IO.Path.Combine(IO.Path.GetDirectoryName(m_currentProjectFilename), "VS.DAT")
        ' Any existing VS.DAT in the project folder is overwritten.
        Dim sw As New IO.StreamWriter(outputFilename)

        ' Write the column headings for this source type
        sw.WriteLine("ID,Easting,Northing,Release Height,Side Length,Vertical Spread,Horizontal Spread,Constant Emission Factor")

        ' Loop through the current AusmodProject sources
        For Each vs In (From s In CurrentAusmodProject.Sources
                        Where s.SourceType = DataModel.SourceTypes.Volume)
            Dim volSource As DataModel.VolumeSource = vs
            ' And write out a line for each source
            sw.WriteLine("{0},{1},{2},{3},{4},{5},{6},{7}", volSource.ID, volSource.Xcoord, volSource.YCoord, volSource.ReleaseHeight, volSource.SideLength, volSource.VerticalSpread, volSource.HorizontalSpread, volSource.ConstantEmissionFactor)
        Next
        sw.Close()
    End Sub

    Private Sub ButNo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNo.Click

        Me.ButCancel_Click(sender, e)

    End Sub

    Private Sub ButOK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click

        Me.ButOK_Click(sender, e)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.linkGoogleEarth_LinkClicked(sender, e)

    End Sub

End Class
