' Shows a dialog for editing a computational grid's centre, spacing and extent, and shows the
' site's address details beside it. The constructor stores the inputs, builds
' CurrentComputationalDomain and fills the controls from it. OK rejects zero spacing, writes the
' controls back into CurrentComputationalDomain and sets Result to Ok. Cancel and the address
' button set Result to Cancel, and the address button also sets ChangeAddressOnClose so the caller
' can go back to address entry. The Google Earth link turns the grid's corners, as currently
' entered, into latitude and longitude and opens them from a KML file next to the project.
Imports DataModel


Public Class CompDomainForm

#Region " Class Variables "
    ''' <summary>
    ''' Provides the address labels, plus the latitude, longitude and UTM zone used for the Google
    ''' Earth export.
    ''' </summary>
    Private ReadOnly m_domainInfo As DomainInfo
    ''' <summary>
    ''' Used only to build the KML path, which sits beside the project file.
    ''' </summary>
    Private ReadOnly m_currentProjectFilename As String
#End Region

#Region " Constructors and Destructors "

    Public Sub New(ByVal computationalDomain As ComputationalDomain, ByVal domainInfo As DomainInfo, ByVal currentProjectFilename As String)

        m_domainInfo = domainInfo
        m_currentProjectFilename = currentProjectFilename

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CurrentComputationalDomain = New ComputationalDomain(computationalDomain)
        ' Must follow InitializeComponent, because the controls exist only after it, and the
        ' property assignment, because it reads CurrentComputationalDomain.
        PopulateFields()
    End Sub
#End Region


#Region " Properties "

    ''' <summary>
    ''' Set only by the button handlers here, so closing the window another way leaves it at its
    ''' default.
    ''' </summary>
    Public Property Result() As FormResult

    Public Property CurrentComputationalDomain() As ComputationalDomain


    ''' <summary>
    ''' True only when the user confirms the address button, telling the caller to reopen address
    ''' entry.
    ''' </summary>
    Public Property ChangeAddressOnClose() As Boolean

#End Region

#Region " Private Methods "

    Private Sub PopulateFields()

        numCentreX.Value = CurrentComputationalDomain.GridCentreX
        numCentreY.Value = CurrentComputationalDomain.GridCentreY
        numSpacingX.Value = CurrentComputationalDomain.GridSpacingX
        numSpacingY.Value = CurrentComputationalDomain.GridSpacingY
        numExtentX.Value = CurrentComputationalDomain.GridExtentX
        numExtentY.Value = CurrentComputationalDomain.GridExtentY

        addressLabel.Text = m_domainInfo.Address
        stateLabel.Text = m_domainInfo.State
        countryLabel.Text = m_domainInfo.Country

        ' A centre of zero or below on either axis is taken to mean no site has been located. For
        ' example, GridCentreX = 0 shows the warning and relabels the button "Specify Address".
        If CurrentComputationalDomain.GridCentreX <= 0 Or CurrentComputationalDomain.GridCentreY <= 0 Then
            MessageBox.Show("Specify application site address", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            updateAddressButton.Text = "Specify Address"
        Else
            updateAddressButton.Text = "Change Address"
        End If


    End Sub

    Private Sub UpdateDataFromFields()
        ' CInt rounds a decimal to the nearest integer and sends halves to even, so a control
        ' value of 2.5 is stored as 2.
        CurrentComputationalDomain.GridCentreX = CInt(numCentreX.Value)
        CurrentComputationalDomain.GridCentreY = CInt(numCentreY.Value)
        CurrentComputationalDomain.GridSpacingX = CInt(numSpacingX.Value)
        CurrentComputationalDomain.GridSpacingY = CInt(numSpacingY.Value)
        CurrentComputationalDomain.GridExtentX = CInt(numExtentX.Value)
        CurrentComputationalDomain.GridExtentY = CInt(numExtentY.Value)
    End Sub

#End Region

#Region " Event Handlers "
    Private Sub updateAddressButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles updateAddressButton.Click

        ' Any answer except No goes ahead. UpdateDataFromFields is never called on this path, so
        ' grid edits are dropped.
        If MessageBox.Show("Any changes to grids will be lost." & Environment.NewLine & _
                       "Are you sure want to close the form without saving changes?", _
                       "talriRel", _
                       MessageBoxButtons.YesNo, _
                       MessageBoxIcon.Question _
               ) <> Windows.Forms.DialogResult.No Then

            ChangeAddressOnClose = True
            Result = FormResult.Cancel
            Close()
        End If



    End Sub

    Private Sub ButNo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButNo.Click
        ChangeAddressOnClose = False
        Result = FormResult.Cancel
        Close()
    End Sub

    Private Sub ButOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButOK.Click
        ' Only zero is rejected, and the form stays open. Negative spacing passes this check.
        If numSpacingX.Value = 0 Or numSpacingY.Value = 0 Then
            MessageBox.Show("Grid spacing cannot equal zero", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        UpdateDataFromFields()
        ChangeAddressOnClose = False
        Result = FormResult.Ok
        Close()
    End Sub


    Private Sub linkGoogleEarth_LinkClicked(ByVal sender As Object, ByVal arg As LinkLabelLinkClickedEventArgs) Handles linkGoogleEarth.LinkClicked

        ' The hemisphere comes from the sign of the site's latitude, so a latitude of exactly zero
        ' counts as North.
        Dim hemisphere As GeoUTMConverter.Hemisphere
        If m_domainInfo.Latitude < 0 Then
            hemisphere = GeoUTMConverter.Hemisphere.South
        Else
            hemisphere = GeoUTMConverter.Hemisphere.North
        End If

        ' Each corner is the centre plus or minus half the extent. For example, centre X 500000
        ' with extent X 2000 gives X values of 499000 and 501000. Unsaved edits in the controls
        ' are used.
        Dim bottomLeft As GeoUTMConverter = New GeoUTMConverter
        bottomLeft.ToLatLon(CDbl(numCentreX.Value - (numExtentX.Value / 2)), CDbl(numCentreY.Value - (numExtentY.Value / 2)), m_domainInfo.UTMZone, hemisphere)

        Dim topLeft As GeoUTMConverter = New GeoUTMConverter
        topLeft.ToLatLon(CDbl(numCentreX.Value - (numExtentX.Value / 2)), CDbl(numCentreY.Value + (numExtentY.Value / 2)), m_domainInfo.UTMZone, hemisphere)

        Dim topRight As GeoUTMConverter = New GeoUTMConverter
        topRight.ToLatLon(CDbl(numCentreX.Value + (numExtentX.Value / 2)), CDbl(numCentreY.Value + (numExtentY.Value / 2)), m_domainInfo.UTMZone, hemisphere)

        Dim bottomRight As GeoUTMConverter = New GeoUTMConverter
        bottomRight.ToLatLon(CDbl(numCentreX.Value + (numExtentX.Value / 2)), CDbl(numCentreY.Value - (numExtentY.Value / 2)), m_domainInfo.UTMZone, hemisphere)

        ' Swaps the project file's extension, so "site.prj" becomes "site.kml".
        Dim filePath As String = System.IO.Path.ChangeExtension(m_currentProjectFilename, "kml")

        ' Corners are added in the order bottom-left, top-left, top-right, bottom-right, tracing
        ' the rectangle. Latitudes and longitudes must stay paired by index.
        Dim latitudes As List(Of Double) = New List(Of Double)()
        latitudes.Add(bottomLeft.Latitude)
        latitudes.Add(topLeft.Latitude)
        latitudes.Add(topRight.Latitude)
        latitudes.Add(bottomRight.Latitude)

        Dim longitudes As List(Of Double) = New List(Of Double)()
        longitudes.Add(bottomLeft.Longitude)
        longitudes.Add(topLeft.Longitude)
        longitudes.Add(topRight.Longitude)
        longitudes.Add(bottomRight.Longitude)

        GoogleEarthInterface.OpenInGoogleEarth(filePath, m_domainInfo.Latitude, m_domainInfo.Longitude, True, latitudes, longitudes)
    End Sub

#End Region

End Class
