' Edits a project's site location and terrain-grid settings in one dialog with two modes: a domain
' mode that captures address, coordinates and coordinate zone, and a terrain mode that picks
' elevation data files, sizes the receptor grid and starts terrain processing. Latitude and
' longitude drive everything else. Each change to those spin boxes or the hemisphere buttons
' recomputes the UTM zone, the expected data-file names, the UTM easting and northing, and the
' grid corner and size, then refreshes a static map fetched from Google's map service.
' UpdateModelFromFields copies the fields into the AusModProject before processing, before the KML
' link and on OK. In terrain mode, OK needs a successful run of the processing dialog unless a
' processed file is chosen, and can then copy heights from the project's SOU and REL outputs into
' sources, the anemometer, buildings and discrete receptors.
#Region " Imports "

Imports Google.Api.Maps.Service
Imports Google.Api.Maps.Service.Geocoding
Imports Google.Api.Maps.Service.StaticMaps
Imports System.Text
Imports System.IO
Imports System.Net
Imports System.Math
Imports DataModel

#End Region

Public Class frmTerrain

#Region "Fields"

    Private ReadOnly m_currentProjectFilename As String
    ''' <summary>
    ''' Fixed at construction. It decides which controls are shown, which part of the model
    ''' UpdateModelFromFields writes, which picture box gets the map and which help topic opens.
    ''' </summary>
    Private ReadOnly m_isDomainForm As Boolean
    Private m_currentAusModProject As AusModProject
    ''' <summary>
    ''' Position shown on the map. It stays Nothing until Load creates it, so any map refresh
    ''' triggered while the constructor fills the fields is skipped. It is reset to Nothing when
    ''' geocoding fails, which stops later refreshes. On success it is replaced by the geocoder's
    ''' result object, which UpdateMapFromLatLong then changes in place.
    ''' </summary>
    Private m_currentLocation As GeographicPosition
    ''' <summary>
    ''' Set only from the processing dialog's outcome. While it is False, OK in terrain mode refuses
    ''' to close unless a processed file is selected.
    ''' </summary>
    Private m_isTerrainProcessingSuccess As Boolean
    ''' <summary>
    ''' Set to Cancel or Ok only just before the form closes through its own buttons; closing any
    ''' other way leaves the default value.
    ''' </summary>
    Public Property Result As FormResult

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Populating here assigns spin boxes and radio buttons, which fires their change handlers and
    ''' recomputes grid values and data-file names. Load populates again once the map position
    ''' exists, so that pass also reaches the map.
    ''' </summary>
    Public Sub New(currentProject As AusModProject, currentProjectFilename As String, isDomainForm As Boolean)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        CurrentAusModProject = currentProject
        m_currentProjectFilename = currentProjectFilename
        m_isDomainForm = isDomainForm
        ' populate fields from model if poss
        If CurrentAusModProject IsNot Nothing Then
            PopulateFieldsFromModel()
        End If
    End Sub

#End Region

#Region "Properties"

    Public Property CurrentAusModProject() As AusModProject
        Get
            Return m_currentAusModProject
        End Get
        Set(ByVal value As AusModProject)
            m_currentAusModProject = value
        End Set
    End Property

#End Region

#Region " forms load "

    Private Sub frmTerrain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Do not enable update topography check boxes
        m_isTerrainProcessingSuccess = False
        ' The position must exist before UpdateMapFromLatLong, or no map is requested. The second
        ' PopulateFieldsFromModel below then fires the change handlers again, this time with map
        ' refreshes enabled.
        m_currentLocation = New GeographicPosition
        UpdateMapFromLatLong()
        ' check if project exists and display information
        If CurrentAusModProject IsNot Nothing Then
            PopulateFieldsFromModel()
        End If
    End Sub

#End Region

#Region "Methods"

    Private Sub PopulateFieldsFromModel()

        Dim domainInfo As DomainInfo = m_currentAusModProject.DomainInfo
        PopulateAddressFields(domainInfo)

        ' Domain mode hides every terrain, processing and small-map control and shows only
        ' location and zone choices.
        If m_isDomainForm Then
            ' disable terrain fields
            receptorsGroupBox.Visible = False
            dataFilesGroupBox.Visible = False
            btnProcessTopography.Visible = False
            btnProcessOnlyDRs.Visible = False
            pictureMap.Visible = False
            updateGroupBox.Visible = False
            ' change form caption
            Me.Text = "My Domain"
            ' populate fields from model
            If domainInfo.CoordinateZone = GridCoordinateZone.UTM Then
                rbtnUtm.Checked = True
            Else
                rbtnLocal.Checked = True
            End If
        Else
            ' Populate fields
            Dim terrainInfo As TerrainInfo = m_currentAusModProject.TerrainInfo
            ' A DataFileType outside these four values leaves the four buttons as the designer set
            ' them.
            If terrainInfo.DataFileType = DataFileTypes.SingleFile Then
                rbtnSingle.Checked = True
            ElseIf terrainInfo.DataFileType = DataFileTypes.MultipleFiles Then
                rbtnMultiple.Checked = True
            ElseIf terrainInfo.DataFileType = DataFileTypes.UserSpecified Then
                rbtnUserSpecified.Checked = True
            ElseIf terrainInfo.DataFileType = DataFileTypes.ProcessedFile Then
                rbtnProcessedFile.Checked = True
            End If
            dataFolderText.Text = terrainInfo.DataFolder
            userDateFileText.Text = terrainInfo.UserDataFile
            processedFileText.Text = terrainInfo.ProcessedDataFile
            ' Each assignment fires UpdateGridInfo, which recomputes the south-west corner and
            ' domain size from the current easting and northing. The stored GridSWCorner and
            ' GridSize values are never loaded back into their boxes.
            numPointsX.Value = terrainInfo.NumGridPointsX
            numPointsY.Value = terrainInfo.NumGridPointsY
            numSpacingX.Value = CDec(terrainInfo.GridSpacingX)
            numSpacingY.Value = CDec(terrainInfo.GridSpacingY)
            ' Terrain mode uses only the small map. The DR-only button that follows is enabled
            ' when at least one active discrete grid is Cartesian or site-boundary.
            pictureMapLarge.Visible = False
            ' change form caption
            Me.Text = "Input Terrain Information"
            ' Enable or disable processing DRs button
            btnProcessOnlyDRs.Enabled = m_currentAusModProject.DiscreteReceptors.DiscreteGrids. _
                Where(Function(s) (s.ReceptorType = DiscreteReceptorType.Cartesian Or s.ReceptorType = DiscreteReceptorType.SiteBoundary) _
                                  And s.IsActive = True).Count > 0
        End If

        ' The height-update options start disabled and unticked on every population. Only a
        ' successful run in Process enables the group.
        updateGroupBox.Enabled = False
        updateBaseElevationsCheckBox.Checked = False
        updateDRsCheckBox.Checked = False
        updateAnemometerElevationCheckBox.Checked = False
        ' Each point source is cast to PointSource. The building-base option is pre-ticked when
        ' any of them includes the building wake effect, and stays unticked when there are no
        ' point sources.
        Dim pointSources = From s As Source In m_currentAusModProject.Sources Where s.SourceType = SourceTypes.Point Select CType(s, PointSource)
        updateBuildingBaseCheckbox.Checked = pointSources.Any(Function(s As PointSource) s.IncludeBuildingWakeEffect)

    End Sub

    ''' <summary>
    ''' Coordinates go through UpdateLocation, which splits each signed value into a magnitude and a
    ''' hemisphere button.
    ''' </summary>
    Private Sub PopulateAddressFields(domainInfo As DomainInfo)
        ' update address fields
        addressNumberText.Text = domainInfo.Address
        addressStateText.Text = domainInfo.State
        addressCountryText.Text = domainInfo.Country
        ' populate location from model
        UpdateLocation(domainInfo.Longitude, domainInfo.Latitude)
    End Sub

    ' set model from fields
    Private Sub UpdateModelFromFields()

        ' Writes only the part of the model that matches the form's mode. Domain mode writes the
        ' address, coordinates, zone and grid origin. Terrain mode writes TerrainInfo and rebuilds
        ' both axes of the regular Cartesian grid.
        If m_isDomainForm Then
            Dim domainInfo As DomainInfo = m_currentAusModProject.DomainInfo
            UpdateAddressDetailsFromFields(domainInfo)
            ' The Cartesian grid centre and the polar grid origin both come from the UTM easting
            ' and northing. CInt rounds the centre to whole metres with ties to even, while the
            ' polar origin keeps the fraction.
            m_currentAusModProject.ModelGrids.RegularCartesianGrid.ComputationalDomain.GridCentreX = CInt(numEasting.Value)
            m_currentAusModProject.ModelGrids.RegularCartesianGrid.ComputationalDomain.GridCentreY = CInt(numNorthing.Value)
            m_currentAusModProject.ModelGrids.RegularPolarGrid.OriginX = CDbl(numEasting.Value)
            m_currentAusModProject.ModelGrids.RegularPolarGrid.OriginY = CDbl(numNorthing.Value)
            ' Local is stored only when its button is checked; every other state stores UTM.
            If rbtnLocal.Checked Then
                domainInfo.CoordinateZone = GridCoordinateZone.Local
            Else
                domainInfo.CoordinateZone = GridCoordinateZone.UTM
            End If

        Else
            ' Update terrain information
            Dim terrainInfo As TerrainInfo = m_currentAusModProject.TerrainInfo
            If rbtnSingle.Checked Then
                terrainInfo.DataFileType = DataFileTypes.SingleFile
            ElseIf rbtnMultiple.Checked Then
                terrainInfo.DataFileType = DataFileTypes.MultipleFiles
            ElseIf rbtnUserSpecified.Checked Then
                terrainInfo.DataFileType = DataFileTypes.UserSpecified
            ElseIf rbtnProcessedFile.Checked Then
                terrainInfo.DataFileType = DataFileTypes.ProcessedFile
            End If
            terrainInfo.DataFolder = dataFolderText.Text

            ' DataFiles is rebuilt on every call. User-specified mode stores just the chosen file
            ' name. Other modes copy the list box, which is empty in processed-file mode because
            ' UpdateDataFiles clears it and adds nothing then.
            terrainInfo.DataFiles.Clear()
            If rbtnUserSpecified.Checked Then
                terrainInfo.DataFiles.Add(userDateFileText.Text)
            Else
                For i = 0 To dataFilesList.Items.Count - 1
                    terrainInfo.DataFiles.Add(CStr(dataFilesList.Items(i)))
                Next
            End If

            terrainInfo.UserDataFile = userDateFileText.Text
            terrainInfo.ProcessedDataFile = processedFileText.Text
            ' CInt rounds to the nearest integer with ties to even. A spacing of 12.5 is stored as
            ' 12, and a corner of 297500.5 as 297500.
            terrainInfo.NumGridPointsX = CInt(numPointsX.Value)
            terrainInfo.GridSpacingX = CInt(numSpacingX.Value)
            terrainInfo.GridSWCornerX = CInt(numSWCornerX.Value)
            terrainInfo.GridSizeX = CInt(numDomainSizeX.Value)
            terrainInfo.NumGridPointsY = CInt(numPointsY.Value)
            terrainInfo.GridSpacingY = CInt(numSpacingY.Value)
            terrainInfo.GridSWCornerY = CInt(numSWCornerY.Value)
            terrainInfo.GridSizeY = CInt(numDomainSizeY.Value)
            ' AERMAP processes this grid under the regular Cartesian grid's id (RGCART).
            PopulateRegularCartesianGridAxis(m_currentAusModProject.ModelGrids.RegularCartesianGrid.XAxis, terrainInfo.GridSWCornerX, terrainInfo.GridSpacingX, terrainInfo.NumGridPointsX)
            PopulateRegularCartesianGridAxis(m_currentAusModProject.ModelGrids.RegularCartesianGrid.YAxis, terrainInfo.GridSWCornerY, terrainInfo.GridSpacingY, terrainInfo.NumGridPointsY)
        End If

    End Sub

    ''' <summary>
    ''' The hemisphere buttons turn the positive spin-box magnitudes back into signed degrees; for
    ''' example, 33.9 with South checked is stored as -33.9.
    ''' </summary>
    Private Sub UpdateAddressDetailsFromFields(domainInfo As DomainInfo)
        domainInfo.Address = addressNumberText.Text
        domainInfo.State = addressStateText.Text
        domainInfo.Country = addressCountryText.Text
        domainInfo.Longitude = CDbl(numLongitude.Value)
        If rbtnWest.Checked Then domainInfo.Longitude = -1 * domainInfo.Longitude
        domainInfo.Latitude = CDbl(numLatitude.Value)
        If rbtnSouth.Checked Then domainInfo.Latitude = -1 * domainInfo.Latitude
        domainInfo.UTMZone = CInt(numUtmZone.Value)
        domainInfo.Northing = CDbl(numNorthing.Value)
        domainInfo.Easting = CDbl(numEasting.Value)
    End Sub

    ''' <summary>
    ''' Rebuilds the axis's explicit line positions from scratch. A corner of 297500, spacing of 50
    ''' and 3 lines gives 297500, 297550 and 297600. A line count of zero or less leaves the list
    ''' empty.
    ''' </summary>
    Private Sub PopulateRegularCartesianGridAxis(gridAxis As GridAxis, ByVal swCorner As Double, ByVal spacing As Double, ByVal numLines As Integer)
        gridAxis.MinValue = swCorner
        gridAxis.Spacing = spacing
        gridAxis.NumberOfLines = CDbl(numLines)
        gridAxis.ActualGridLines.Clear()
        For i = 0 To numLines - 1
            gridAxis.ActualGridLines.Add(swCorner + (i * spacing))
        Next
    End Sub

#End Region

#Region "Address and Location"

    Private Sub addressUpdateBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addressUpdateBtn.Click

        ' Set cursor to indicate work is in progress
        Dim currentCursor As Cursor = Cursor.Current
        ' The previous cursor is restored after the Try on every path, because the Catch takes any
        ' exception.
        Cursor.Current = Cursors.WaitCursor

        ' create a geocoding request
        Dim request As GeocodingRequest = New GeocodingRequest()
        request.Address = GetAddress()
        request.Sensor = "false"
        Try
            ' make request and update location
            Dim response As GeocodingResponse = GeocodingService.GetResponse(request)

            ' When several matches come back, only the first is used.
            If response.Status = ServiceResponseStatus.Ok Then
                ' Get first result of address
                Dim firstResult As GeocodingResult = response.Results.First
                ' UpdateLocation below fires the coordinate handlers, and each of those also
                ' refreshes the map through UpdateMapFromLatLong. The explicit UpdateMap call is
                ' therefore one of several map requests.
                m_currentLocation = firstResult.Geometry.Location
                '  update the UI
                UpdateLocation(CDbl(m_currentLocation.Longitude), CDbl(m_currentLocation.Latitude))
                ' update map
                UpdateMap(m_currentLocation)
            Else
                ' reset location
                m_currentLocation = Nothing
                ' With the position cleared, zoom, map-type and coordinate changes no longer
                ' refresh the map until a later lookup succeeds.
                MessageBox.Show("Unable to locate address", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' Reached for any exception in the block: a network failure, First on an empty result
            ' list, or a map download error inside UpdateMap.
            MessageBox.Show("Unable to contact Google Geocoding Service. Enter coordinates manually.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Finished with the busy stuff
        Cursor.Current = currentCursor

    End Sub

    ''' <summary>
    ''' Downloads the image synchronously on the UI thread. Errors propagate to the caller, and the
    ''' change handlers catch only WebException. The map size follows whichever picture box the
    ''' form's mode uses.
    ''' </summary>
    Private Sub UpdateMap(position As GeographicPosition)
        ' create a static map request
        Dim map As StaticMap = New StaticMap()
        map.Center = position.Latitude.ToString & "," & position.Longitude.ToString
        map.Zoom = zoomSlider.Value.ToString("0")
        If m_isDomainForm Then
            map.Size = pictureMapLarge.Width.ToString("0") & "x" & pictureMapLarge.Height.ToString("0")
        Else
            map.Size = pictureMap.Width.ToString("0") & "x" & pictureMap.Height.ToString("0")
        End If
        ' The marker uses the same "lat,long" text as the centre, so the pin sits in the middle of
        ' the image.
        map.Markers = map.Center
        map.MapType = CStr(mapTypeCombo.SelectedItem)
        map.Sensor = "false"
        Dim mapImage As Image
        Using response As WebResponse = WebRequest.Create(map.ToUri()).GetResponse()
            Using responseStream As Stream = response.GetResponseStream()
                ' The image is copied into a new Bitmap so it stays usable after the response
                ' stream is disposed. An Image loaded from a stream needs that stream open for its
                ' whole lifetime.
                Using downloaded As Image = Image.FromStream(responseStream)
                    mapImage = New Bitmap(downloaded)
                End Using
            End Using
        End Using

        If m_isDomainForm Then
            pictureMapLarge.Image = mapImage
        Else

            pictureMap.Image = mapImage
        End If
    End Sub

    ''' <summary>
    ''' Spin boxes hold magnitudes only, and the sign goes to the hemisphere buttons; for example,
    ''' latitude -33.9 becomes 33.9 with South checked. Zero counts as East or North. Each
    ''' assignment fires the matching change handlers, so the zone, data files, grid and map all
    ''' recompute.
    ''' </summary>
    Private Sub UpdateLocation(longitude As Double, latitude As Double)
        numLongitude.Value = CDec(Abs(longitude))
        If longitude < 0 Then
            rbtnWest.Checked = True
        Else
            rbtnEast.Checked = True
        End If
        numLatitude.Value = CDec(Abs(latitude))
        If latitude < 0 Then
            rbtnSouth.Checked = True
        Else
            rbtnNorth.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Six-degree zones are counted from 180°W. A longitude of 151.2°E gives 31 + Floor(25.2) = 56;
    ''' 70.5°W gives 31 + Floor(-11.75) = 31 - 12 = 19.
    ''' </summary>
    Private Sub UpdateUtmZone()
        ' Update UTM zone
        Dim longitude As Decimal = numLongitude.Value
        If rbtnWest.Checked Then longitude = -1 * longitude
        ' The calculation
        numUtmZone.Value = 31 + Floor(longitude / 6)
    End Sub

    ''' <summary>
    ''' When both magnitudes are zero, the list is still cleared but no names are built and the
    ''' panels keep their current visibility.
    ''' </summary>
    Private Sub UpdateDataFiles()

        ' Clear list of data files
        dataFilesList.Items.Clear()

        ' build data file names based on lat and long
        If Not (numLatitude.Value = 0 And numLongitude.Value = 0) Then
            ' Math.Round on Decimal rounds ties to even, so 33.5 becomes 34 but 32.5 becomes 32.
            ' For example, 33.6 S and 151.2 E give the single name E151S34.DEM.
            Dim lat As Decimal = Math.Round(numLatitude.Value)
            Dim [long] As Decimal = Math.Round(numLongitude.Value)
            Dim southOrNorth As String = "N"
            If rbtnSouth.Checked Then southOrNorth = "S"
            Dim eastOrWest As String = "E"
            If rbtnWest.Checked Then eastOrWest = "W"
            If rbtnSingle.Checked Then
                userFilePanel.Hide()
                dataFilesList.Show()
                processedFilePanel.Hide()
                AddDataFile(lat, southOrNorth, [long], eastOrWest)
            ElseIf rbtnMultiple.Checked Then
                userFilePanel.Hide()
                dataFilesList.Show()
                processedFilePanel.Hide()
                ' Multiple mode lists the 3×3 block of one-degree tiles around the rounded point
                ' by adding ±1 to the magnitudes. For 34 S, 151 E that gives nine names, from
                ' E150S33.DEM to E152S35.DEM.
                AddDataFile(lat - 1, southOrNorth, [long] - 1, eastOrWest)
                AddDataFile(lat - 1, southOrNorth, [long], eastOrWest)
                AddDataFile(lat - 1, southOrNorth, [long] + 1, eastOrWest)
                AddDataFile(lat, southOrNorth, [long] - 1, eastOrWest)
                AddDataFile(lat, southOrNorth, [long], eastOrWest)
                AddDataFile(lat, southOrNorth, [long] + 1, eastOrWest)
                AddDataFile(lat + 1, southOrNorth, [long] - 1, eastOrWest)
                AddDataFile(lat + 1, southOrNorth, [long], eastOrWest)
                AddDataFile(lat + 1, southOrNorth, [long] + 1, eastOrWest)
            ElseIf rbtnUserSpecified.Checked Then
                ' User-specified and processed modes generate no names; the list box is hidden and
                ' stays empty.
                userFilePanel.Show()
                dataFilesList.Hide()
                processedFilePanel.Hide()
            ElseIf rbtnProcessedFile.Checked Then
                userFilePanel.Hide()
                dataFilesList.Hide()
                processedFilePanel.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The name puts longitude (hemisphere letter then magnitude) before latitude. Whole-number
    ''' values format without a fraction, giving 151 rather than 151.0.
    ''' </summary>
    Private Sub AddDataFile(latitude As Double, latType As String, _
                            longitude As Double, longType As String)
        Dim fileName As String = String.Format("{0}{1}{2}{3}.DEM", longType, longitude, latType, latitude)
        dataFilesList.Items.Add(fileName)
    End Sub

#End Region

#Region "Event Handlers - Location and Morphology"

#Region "Address and Location"

    ''' <summary>
    ''' CheckedChanged fires both for the button losing its check and for the one gaining it, so
    ''' switching the file type runs UpdateDataFiles twice with the same outcome.
    ''' </summary>
    Private Sub rbtnSingle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnSingle.CheckedChanged
        UpdateDataFiles()
    End Sub

    Private Sub rbtnMultiple_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnMultiple.CheckedChanged
        UpdateDataFiles()
    End Sub

    Private Sub rbtnUserSpecified_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnUserSpecified.CheckedChanged
        UpdateDataFiles()
    End Sub

    Private Sub rbtnProcessedFile_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnProcessedFile.CheckedChanged
        ' In processed-file mode the full processing button is disabled, and OK accepts this mode
        ' without a processing run.
        If rbtnProcessedFile.Checked Then
            btnProcessTopography.Enabled = False
        Else
            btnProcessTopography.Enabled = True
        End If
        UpdateDataFiles()
    End Sub


    ''' <summary>
    ''' Centres the grid on the UTM point. With easting 300000, 101 points and 50 m spacing, the
    ''' corner is 300000 - 100*50/2 = 297500 and the size is 100*50 = 5000. A spacing of zero or a
    ''' single point sets the size to 0 and leaves the corner unchanged.
    ''' </summary>
    Private Sub UpdateGridInfo()

        ' Update UTM coordinates
        CalculateUtmCoordinates()

        ' These are read after CalculateUtmCoordinates has refreshed them, so the corner follows
        ' the current latitude and longitude.
        Dim e As Decimal = numEasting.Value
        Dim n As Decimal = numNorthing.Value

        ' update grid sw corner - defined by point sw of easting and northing
        If numSpacingX.Value > 0 And numPointsX.Value > 1 Then
            numSWCornerX.Value = e - ((numPointsX.Value - 1) * numSpacingX.Value / 2)
            ' total size = spacing * (n-1)
            numDomainSizeX.Value = CInt((numPointsX.Value - 1) * numSpacingX.Value)
        Else
            numDomainSizeX.Value = 0
        End If
        If numSpacingY.Value > 0 And numPointsY.Value > 1 Then
            numSWCornerY.Value = n - ((numPointsY.Value - 1) * numSpacingY.Value / 2)
            ' total size = spacing * (n-1)
            numDomainSizeY.Value = CInt((numPointsY.Value - 1) * numSpacingY.Value)
        Else
            numDomainSizeY.Value = 0
        End If
        ' The placeholders are written after the corner is computed, so at 0,0 the corner is based
        ' on the freshly computed coordinates rather than on -9999.
        If numLongitude.Value = 0.0 And numLatitude.Value = 0.0 Then
            ' Display missing data values if long or lat were set to zero
            numNorthing.Value = CDec(-9999.0)
            numEasting.Value = CDec(-9999.0)
            numUtmZone.Value = CDec(-99.0)
        End If

    End Sub

    ''' <summary>
    ''' Transverse Mercator forward series. It takes the zone and central meridian from the signed
    ''' longitude, then adds longitude-difference terms to the scaled meridional arc M to get the
    ''' northing and easting.
    ''' </summary>
    Private Sub CalculateUtmCoordinates()

        ' Calculate UTM information using the World Geodetic System 1984 (WGS84) GPS uses
        ' Reference: USGS professional paper # 1395 (page xvi) or 
        ' http://kartoweb.itc.nl   topic-UTM-zones 
        Dim longitude As Decimal = numLongitude.Value
        If rbtnWest.Checked Then longitude = -1 * longitude
        Dim latitude As Decimal = numLatitude.Value
        If rbtnSouth.Checked Then latitude = -1 * latitude

        Dim a As Integer = 6378137                  ' The equatorial radius of the earth
        Dim kp As Double = 0.9996                   ' UTM Scale factor
        Dim e As Double = 0.08181919191             ' The eccentricity of the earth's curvature
        Dim ee As Double = 0.006739497              ' Squared eccentricity

        Dim A0 As Integer = 6367449                 ' Earth transformation parameter

        Dim A2 As Double = 16038.43                 ' Earth transformation parameter
        Dim A4 As Double = 16.83261                 ' Earth transformation parameter
        Dim A6 As Double = 0.021984                 ' Earth transformation parameter
        Dim A8 As Double = 0.000313                 ' Earth transformation parameter

        'Set zone number
        Dim zoneNumber As Decimal
        zoneNumber = 31 + Floor(longitude / 6)

        ' Calculate the Central Meridian
        Dim cm As Decimal
        ' Zone 56 gives a central meridian of 6*56 - 183 = 153°. A longitude of 151.2°E therefore
        ' lies 1.8° (about 0.0314 rad) west of it, which gives a negative offset from 500000.
        cm = 6 * zoneNumber - 183


        ' The equations, the conversion factors, and some of the suggested names are directly
        ' copied from the above USGS reference. The equations for an Ellipsoidal earth are taken
        ' from the USGS reference; the equations for Rectifying Latitude have been expanded from
        ' the original USGS reference by adding enough terms to allow us to calculate UTM to a
        ' millimetre over the entire project.

        ' Convert UTM degree to radians (pi = 180deg)
        Dim dLongDiff As Double
        Dim dLat0 As Double

        dLongDiff = CDbl(longitude - cm) * PI / 180
        dLat0 = latitude * PI / 180


        ' Calculations For An Ellipsoidal Earth

        Dim nu As Double 'The radius of curvature of the Earth's surface in the prime vertical, nu, in meters
        Dim M As Double 'The meridional distance, M, in meters

        nu = a / (1 - Math.Pow((e * Sin(dLat0)), 2)) ^ 0.5
        M = (A0 * dLat0 - A2 * Sin(2 * dLat0) + A4 * Sin(4 * dLat0) - A6 * Sin(6 * dLat0) + A8 * Sin(8 * dLat0)) * kp

        Dim KNorthing2 As Double
        Dim KNorthing4 As Double
        Dim KPartNorthing As Double

        KNorthing2 = nu * Math.Sin(dLat0) * Math.Cos(dLat0) / 2 * kp
        KNorthing4 = nu * Math.Sin(dLat0) * Math.Pow(Math.Cos(dLat0), 3) / 24 * (5 - Math.Pow(Math.Tan(dLat0), 2) + 9 * ee * Math.Pow(Math.Cos(dLat0), 2) + 4 * ee ^ 2 * Math.Pow(Math.Cos(dLat0), 4)) * kp


        Dim KEasting1 As Double
        Dim KEasting3 As Double
        Dim KPartEasting As Double

        KEasting1 = nu * Math.Cos(dLat0) * kp
        KEasting3 = (Math.Pow(Math.Cos(dLat0), 3) * (nu / 6)) * (1 - Math.Pow(Math.Tan(dLat0), 2) + ee * Math.Pow(Math.Cos(dLat0), 2)) * kp

        ' The northing series stops at the fourth power of the longitude difference and the
        ' easting series at the third; no higher-order terms are added.
        KPartNorthing = M + KNorthing2 * dLongDiff * dLongDiff + KNorthing4 * Math.Pow(dLongDiff, 4)
        KPartEasting = KEasting1 * dLongDiff + KEasting3 * Math.Pow(dLongDiff, 3)


        Dim x As Double
        Dim y As Double
        Dim northing As Double
        Dim easting As Double

        northing = KPartNorthing
        ' 500000 m is the UTM false easting, which keeps points west of the central meridian
        ' positive.
        easting = 500000 + KPartEasting

        'To account for southern hemisphere
        If (northing < 0) Then
            y = 10000000 + northing
        Else
            y = northing
        End If
        x = easting

        numNorthing.Value = CDec(y)
        numEasting.Value = CDec(x)

    End Sub

    ''' <summary>
    ''' Each part is followed by a space, including the last, and an empty box still adds its space.
    ''' The joined text is what the geocoder receives.
    ''' </summary>
    Private Function GetAddress() As String
        ' create an address string
        Dim address As StringBuilder = New StringBuilder()
        address.Append(addressNumberText.Text & " ")
        address.Append(addressStateText.Text & " ")
        address.Append(addressCountryText.Text & " ")
        Return address.ToString()
    End Function

#End Region

#Region "Map"

    ''' <summary>
    ''' The slider value becomes the map zoom inside UpdateMap. Only network failures are swallowed
    ''' here.
    ''' </summary>
    Private Sub zoomSlider_ValueChanged(ByVal sender As Object _
        , ByVal e As System.EventArgs) Handles zoomSlider.ValueChanged
        Try
            If Not m_currentLocation Is Nothing Then UpdateMap(m_currentLocation)
        Catch ex As WebException
            ' The map service could not be reached, so the previous map stays.
        End Try
    End Sub

    Private Sub mapTypeCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mapTypeCombo.SelectedIndexChanged
        Try
            If Not m_currentLocation Is Nothing Then UpdateMap(m_currentLocation)
        Catch ex As WebException
            ' The map service could not be reached, so the previous map stays.
        End Try
    End Sub

    ''' <summary>
    ''' The zone is updated before UpdateGridInfo so that the -99 placeholder set there for 0,0
    ''' remains the final value.
    ''' </summary>
    Private Sub numLongitude_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLongitude.ValueChanged
        UpdateUtmZone()
        UpdateDataFiles()
        UpdateGridInfo()

        UpdateMapFromLatLong()
    End Sub

    ''' <summary>
    ''' Latitude does not affect the zone, so only the files, grid and map are refreshed.
    ''' </summary>
    Private Sub numLatitude_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLatitude.ValueChanged
        UpdateDataFiles()
        UpdateGridInfo()
        UpdateMapFromLatLong()
    End Sub

    ''' <summary>
    ''' Rebuilds the signed position from the spin boxes and hemisphere buttons before fetching. The
    ''' map therefore reflects the UI rather than the last geocoding result.
    ''' </summary>
    Private Sub UpdateMapFromLatLong()
        If Not m_currentLocation Is Nothing Then
            m_currentLocation.Latitude = numLatitude.Value
            m_currentLocation.Longitude = numLongitude.Value
            If rbtnSouth.Checked Then m_currentLocation.Latitude = -m_currentLocation.Latitude
            If rbtnWest.Checked Then m_currentLocation.Longitude = -m_currentLocation.Longitude
            Try
                UpdateMap(m_currentLocation)
            Catch ex As WebException
                ' The map service could not be reached, so the previous map stays.
            End Try
        End If
    End Sub

    ''' <summary>
    ''' East and West flip the longitude's sign, so the zone is recomputed along with everything
    ''' else.
    ''' </summary>
    Private Sub rbtnEast_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnEast.CheckedChanged
        UpdateUtmZone()
        UpdateDataFiles()
        UpdateGridInfo()
        UpdateMapFromLatLong()
    End Sub

    Private Sub rbtnWest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnWest.CheckedChanged
        UpdateUtmZone()
        UpdateDataFiles()
        UpdateGridInfo()
        UpdateMapFromLatLong()
    End Sub

    Private Sub rbtnNorth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNorth.CheckedChanged
        UpdateDataFiles()
        UpdateGridInfo()
        UpdateMapFromLatLong()
    End Sub

    Private Sub rbtnSouth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnSouth.CheckedChanged
        UpdateDataFiles()
        UpdateGridInfo()
        UpdateMapFromLatLong()
    End Sub

#End Region

#End Region

#Region " Update Topography "

    Private Sub browseDataFolderBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles browseDataFolderBtn.Click
        Dim fd As FolderBrowserDialog = New FolderBrowserDialog()
        ' The dialog opens at the current folder text.
        fd.SelectedPath = dataFolderText.Text
        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' update path text
            dataFolderText.Text = fd.SelectedPath
        End If
    End Sub

    Private Sub browseDataFileBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles browseDataFileBtn.Click
        Dim fd As OpenFileDialog = New OpenFileDialog()
        fd.InitialDirectory = dataFolderText.Text
        fd.Filter = "DEM files (*.DEM)|*.DEM"
        fd.FilterIndex = 0
        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only the file name is kept. Process looks for it under the data folder text.
            userDateFileText.Text = Path.GetFileName(fd.FileName)
        End If
    End Sub

    Private Sub browseProcessedFileBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles browseProcessedFileBtn.Click
        Dim fd As OpenFileDialog = New OpenFileDialog()
        fd.InitialDirectory = Path.GetDirectoryName(m_currentProjectFilename)
        fd.Filter = "REL files (*.REL)|*.REL"
        fd.FilterIndex = 0
        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' copy file to project directory if they chose one from a different directory
            If System.IO.File.Exists(fd.FileName) Then
                ' new file name is same as model replace xml with rel
                Dim newFolder As String = Path.GetDirectoryName(m_currentProjectFilename)
                ' The target is the project file's name with a .REL extension beside it; for
                ' example, site.xml gives site.REL. An existing file there is overwritten. The
                ' copy is skipped when the chosen file already is that target, comparing paths
                ' case-insensitively.
                Dim newFileName As String = Path.GetFileNameWithoutExtension(m_currentProjectFilename) & ".REL"
                Dim newFilePath As String = Path.Combine(newFolder, newFileName)
                If Not String.Equals(newFilePath, fd.FileName, StringComparison.OrdinalIgnoreCase) Then
                    System.IO.File.Copy(fd.FileName, newFilePath, True)
                End If
                'update UI
                processedFileText.Text = newFileName
            End If
            ' The warning follows any OK in the file dialog, whether or not a copy was made.
            MessageBox.Show("Ensure that terrain height is included for all sources", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnProcessTopography_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessTopography.Click
        Process(False)
    End Sub

    Private Sub btnProcessOnlyDRs_Click(sender As Object, e As EventArgs) Handles btnProcessOnlyDRs.Click
        Process(True)
    End Sub

    ''' <summary>
    ''' The model is updated first, so the checks and the processing dialog see the current fields.
    ''' Single and multiple modes need the folder and every listed file to exist. User-specified
    ''' mode needs its file under the folder. Processed-file mode has no file checks.
    ''' </summary>
    Private Sub Process(onlyDrs As Boolean)

        ' save fields to model
        UpdateModelFromFields()
        Dim terrainInfo As TerrainInfo = m_currentAusModProject.TerrainInfo

        ' ensure data available
        If rbtnSingle.Checked Or rbtnMultiple.Checked Then
            If Not Directory.Exists(terrainInfo.DataFolder) Then
                MessageBox.Show("Data folder does not exist: " & terrainInfo.DataFolder, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            For Each dataFile In terrainInfo.DataFiles
                If Not File.Exists(Path.Combine(terrainInfo.DataFolder, dataFile)) Then
                    MessageBox.Show("Data file does not exist: " & dataFile, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
            Next
        ElseIf rbtnUserSpecified.Checked Then
            Dim dataPath As String = Path.Combine(terrainInfo.DataFolder, terrainInfo.UserDataFile)
            If Not File.Exists(dataPath) Then
                MessageBox.Show("Data file does not exist: " & dataPath, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
        End If

        ' save and run REL file
        Dim terrainProcessingForm As frmRUNAermap = New frmRUNAermap(m_currentAusModProject, m_currentProjectFilename, onlyDrs)
        terrainProcessingForm.ShowDialog()
        m_isTerrainProcessingSuccess = terrainProcessingForm.IsTerrainProcessingSuccess
        updateGroupBox.Enabled = terrainProcessingForm.IsTerrainProcessingSuccess

    End Sub

#End Region

#Region " Event Handlers - Discrete Receptors "

    ''' <summary>
    ''' Point counts and spacings only resize the grid around the current UTM point; the location is
    ''' unchanged.
    ''' </summary>
    Private Sub numPointsX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPointsX.ValueChanged
        UpdateGridInfo()
    End Sub

    Private Sub numPointsY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPointsY.ValueChanged
        UpdateGridInfo()
    End Sub

    Private Sub numSpacingX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSpacingX.ValueChanged
        UpdateGridInfo()
    End Sub

    Private Sub numSpacingY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSpacingY.ValueChanged
        UpdateGridInfo()
    End Sub

#End Region

#Region " Update Heights "

    ' Open model in google earth
    Private Sub linkGoogleEarth_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkGoogleEarth.LinkClicked
        ' ensure model saved to disk before loading
        Dim outFile As String = Path.ChangeExtension(m_currentProjectFilename, "kml")
        ' The KML path sits beside the project file. The domain coordinates passed below are
        ' refreshed from the fields only in domain mode; in terrain mode UpdateModelFromFields
        ' leaves DomainInfo as it was.
        UpdateModelFromFields()
        ' Process the model
        GoogleEarthInterface.OpenInGoogleEarth(outFile, CurrentAusModProject.DomainInfo.Latitude, CurrentAusModProject.DomainInfo.Longitude)
    End Sub

    ''' <summary>
    ''' Each SOU line is split on spaces: token 1 is the source id and token 5 the terrain height,
    ''' so a line with fewer than six tokens throws. In anemometer mode every line overwrites
    ''' BaseAnemometerElevation, so the last line's height is the one kept.
    ''' </summary>
    Private Sub UpdatePointSourceHeights(updateBaseAnemometerElevation As Boolean)
        ' read SOU file
        Dim fileName = Path.ChangeExtension(m_currentProjectFilename, "SOU")
        If File.Exists(fileName) Then
            Dim sourceTerrain = DataModel.SouReader.ReadSouOutput(fileName)
            For Each s In sourceTerrain
                Dim splitString = s.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                Dim sourceID = splitString(1)

                Dim terrainHeight = splitString(5)
                ' update terrain height
                If updateBaseAnemometerElevation Then
                    m_currentAusModProject.Metfiles.BaseAnemometerElevation = CDbl(terrainHeight)
                Else
                    ' find a point source in the model and update the terrain height
                    Dim pointSource = m_currentAusModProject.Sources.SingleOrDefault(Function(source) source.ID.ToLower = sourceID.ToLower)
                    If pointSource IsNot Nothing Then
                        pointSource.ZCoord = CDbl(terrainHeight)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Every building's base takes the height from the first SOU line only. With no lines, the
    ''' buildings are left alone.
    ''' </summary>
    Private Sub UpdateBuildingBaseHeight()
        ' read SOU file
        Dim fileName = Path.ChangeExtension(m_currentProjectFilename, "SOU")
        If File.Exists(fileName) Then
            Dim souFile = DataModel.SouReader.ReadSouOutput(fileName)
            If souFile.Count > 0 Then ' There is at least one building
                Dim terrainHeight = souFile(0).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)(5)
                ' update base terrain height elevation
                For Each b In m_currentAusModProject.BuildingInfo.Buildings
                    b.Base = CDbl(terrainHeight)
                Next
            End If

        End If
    End Sub

    ''' <summary>
    ''' Receptors are matched by position, with both axes within 0.01 of a discrete grid. Unmatched
    ''' receptors are skipped, and SingleOrDefault throws when two grids fall within that tolerance
    ''' of one receptor.
    ''' </summary>
    Private Sub UpdateDiscreteReceptors()
        ' read rel file
        Dim fileName = Path.ChangeExtension(m_currentProjectFilename, "REL")
        If File.Exists(fileName) Then
            Dim receptors = DataModel.TerrainFileReader.ReadDiscreteReceptors(fileName)
            ' update terrain height
            For Each dr In receptors
                ' find a discrete receptors in the model - ugly AERMAP file does not preserve keys
                Dim grid = m_currentAusModProject.DiscreteReceptors.DiscreteGrids. _
                    SingleOrDefault(Function(s) Math.Abs(s.Axis1 - dr.Axis1) < 0.01 And Math.Abs(s.Axis2 - dr.Axis2) < 0.01)
                If grid IsNot Nothing Then
                    grid.Z = dr.Z
                End If
            Next
        End If
    End Sub

#End Region

#Region "Cancel Ok"

    Private Sub ButNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNo.Click
        ' should ask a confirmation
        Dim answer As DialogResult = MessageBox.Show("Any changes will be lost." & Environment.NewLine & "Are you sure want to close the form without saving changes?", "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Answering No keeps the form open with Result unchanged.
        If answer = Windows.Forms.DialogResult.No Then
            Return
        Else
            Result = FormResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click

        ' The model is updated before any check, so even when closing is refused below, the
        ' project already holds the field values.
        UpdateModelFromFields()

        ' Ensure Terrain processed, only if not just defining the domain, unless processed rely file selected
        If Not (m_isDomainForm Or rbtnProcessedFile.Checked) And Not m_isTerrainProcessingSuccess Then
            MessageBox.Show("Process your terrain data", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' range check analysis grid size
        If numDomainSizeX.Value > 5000 Or numDomainSizeY.Value > 5000 Then
            MessageBox.Show("Exceeded grid size for elevated terrain", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ' make sure that sources are still inside the new computational domain (when the terrain type is elevated terrain)
        If CurrentAusModProject.ModelControl.TerrainType = TerrainTypes.Elevated AndAlso Not m_isDomainForm Then
            For Each s As Source In CurrentAusModProject.Sources
                If Not IsSourceInGrid(s) Then
                    MessageBox.Show("One or more sources are outside the computational grid", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit For
                End If
            Next
        End If

        ' update all base elevations - may not be accurate if original AERMAP file processed, but if user selects
        ' the option to update the base elevations I will warn them
        ' update heights from terrain file if required - except DR and EF terrain file to not update
        'the height of discrete receptor which is already done while updating their heights
        If Not m_isDomainForm Then
            ' Processed-file mode updates no heights and only warns. Otherwise each ticked option
            ' runs in this order: source heights, anemometer, discrete receptors, building bases.
            If CurrentAusModProject.TerrainInfo.DataFileType = DataFileTypes.ProcessedFile Then
                MessageBox.Show("Ensure that base elevations are updated", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                If updateBaseElevationsCheckBox.Checked Then
                    UpdatePointSourceHeights(False)
                End If

                If updateAnemometerElevationCheckBox.Checked Then
                    UpdatePointSourceHeights(True)
                End If

                If updateDRsCheckBox.Checked Then
                    UpdateDiscreteReceptors()
                End If

                If updateBuildingBaseCheckbox.Checked Then
                    UpdateBuildingBaseHeight()
                End If
            End If
        End If

        Result = FormResult.Ok
        Me.Close()

    End Sub

    ''' <summary>
    ''' Uses the spin-box values, not the model. The comparisons are strict: with a corner of 297500
    ''' and a size of 5000, x = 297500 or 302500 counts as outside, while 297501 is inside.
    ''' </summary>
    Private Function IsSourceInGrid(s As Source) As Boolean
        Dim xend As Decimal, yend As Decimal
        ' grid extent from the SW corner in x and y
        xend = numSWCornerX.Value + numDomainSizeX.Value
        yend = numSWCornerY.Value + numDomainSizeY.Value

        ' determine if each source is inside the computational grid (except "boundary lines")
        Return (s.Xcoord > numSWCornerX.Value And s.Xcoord < xend _
                And s.YCoord > numSWCornerY.Value And s.YCoord < yend)
    End Function

#End Region

#Region "Help"

    Private Sub frmTerrain_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles MyBase.HelpRequested
        If m_isDomainForm Then
            ContextSensitiveHelp.ShowHelp(HelpId.MyDomain, Me)
        Else
            ContextSensitiveHelp.ShowHelp(HelpId.TerrainProcessing, Me)
        End If
    End Sub

#End Region

End Class
