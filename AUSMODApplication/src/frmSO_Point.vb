' Edits a project's point sources on top of the shared source form by overriding its hooks. Each
' populate and update override calls the base version first and then copies height, diameter,
' temperature, velocity, temperature type, exit type and the building-wake flag between the
' controls and a PointSource. Validation, import from a DataTable and export to PS.DAT work over
' the whole project source list. The radio-button handlers keep the temperature and building-wake
' controls in step with the chosen options.
Imports DataModel
Imports System.IO
Public Class frmSO_Point
    Inherits AUSMODApplication.frmSO_BaseSource
    ''' <summary>
    ''' Set True by any numHeight value change, including changes made while populating controls,
    ''' and reset to False only after Initialise in the constructor and in Load.
    ''' </summary>
    Public Property SourceHeightChanged As Boolean

    Public Sub New(ByVal currentProject As AusModProject, ByVal currentProjectFilename As String)
        InitializeComponent()
        Me.CurrentAusModProject = currentProject
        Me.m_currentProjectFilename = currentProjectFilename
        ' Load the source characteristics
        Me.Initialise(GetType(PointSource))
        SourceHeightChanged = False
    End Sub

    Private Sub frmSO_Point_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Initialise runs again here as well as in the constructor, and the flag is cleared
        ' afterwards so height values set while loading don't count as user edits.
        Me.Initialise(GetType(PointSource))
        SourceHeightChanged = False
    End Sub

    Protected Overrides Sub PopulateControlsFromSource(ByRef source As Source)
        ' Raised while controls are filled, and cleared in Finally even if the cast or a
        ' NumericUpDown assignment throws, such as a value outside the control's Minimum and
        ' Maximum.
        m_ignoreControlChange = True
        Try
            Call MyBase.PopulateControlsFromSource(source)

            Dim pointSource As PointSource = CType(source, PointSource)
            Me.numHeight.Value = pointSource.Height
            Me.numDiameter.Value = pointSource.Diameter
            Me.numTemperature.Value = pointSource.Temperature
            Me.numVelocity.Value = pointSource.Velocity
            ' Any TemperatureType other than Fixed shows as ambient.
            If pointSource.TemperatureType = TemperatureType.Fixed Then
                Me.optTempFixed.Checked = True
            Else
                Me.optTempAmbient.Checked = True
            End If

            If pointSource.ExitType = ExitType.Vertical Then
                Me.rbtnVerticalExit.Checked = True
            ElseIf pointSource.ExitType = ExitType.Horizontal Then
                Me.rbtnHorizontalExit.Checked = True
            Else
                ' Any exit type other than Vertical or Horizontal selects the capped option.
                Me.rbtnCappedExit.Checked = True
            End If
            ' reset temperature enabled rule
            UpdateTemperatureNumeric()
            ' Assigned after the exit buttons, so this stored value overrides the clearing done by
            ' the horizontal-exit handler.
            Me.buildingWakeEffectCheckbox.Checked = pointSource.IncludeBuildingWakeEffect
        Finally
            m_ignoreControlChange = False
        End Try
    End Sub

    Protected Overrides Sub UpdateSourceFromControls(ByRef source As Source)
        MyBase.UpdateSourceFromControls(source)

        Dim pointSource As PointSource = CType(source, PointSource)
        pointSource.Height = numHeight.Value
        pointSource.Diameter = numDiameter.Value
        pointSource.Temperature = numTemperature.Value
        pointSource.Velocity = numVelocity.Value

        ' The temperature is saved even for ambient sources, and for those
        ' UpdateTemperatureNumeric has already forced it to 0.
        If Me.optTempFixed.Checked Then
            pointSource.TemperatureType = TemperatureType.Fixed
        Else
            pointSource.TemperatureType = TemperatureType.Ambient
        End If

        If rbtnVerticalExit.Checked Then
            pointSource.ExitType = ExitType.Vertical
        ElseIf rbtnHorizontalExit.Checked Then
            pointSource.ExitType = ExitType.Horizontal
        Else
            pointSource.ExitType = ExitType.Capped
        End If

        pointSource.IncludeBuildingWakeEffect = Me.buildingWakeEffectCheckbox.Checked

    End Sub

    Protected Overrides Sub ShowSourceControls()
        MyBase.ShowSourceControls()
        srcCharsGroup.Show()
    End Sub

    Protected Overrides Sub HideSourceControls()
        MyBase.HideSourceControls()
        srcCharsGroup.Hide()
    End Sub

    Protected Overrides Function CheckSourceValidity() As Boolean

        ' Every source of the form's type is checked, not only the one being edited. The first
        ' source whose diameter or height is 0 shows a warning with its ID and fails the check,
        ' for example a source with height 10 and diameter 0.
        If MyBase.CheckSourceValidity() Then
            Dim sources = Me.CurrentAusModProject.Sources.Where(
                Function(s) s.GetType() Is CurrentSourceType).ToList

            For Each source In sources
                Dim pointSource As PointSource = CType(source, PointSource)
                If pointSource.Diameter = 0 Or pointSource.Height = 0 Then
                    MessageBox.Show("Point source diameter and height must be non-zero. source ID: " _
                                     & pointSource.ID,
                                    "talriRel",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Warning)
                    Return False
                End If
            Next
            Return True
        End If

        Return False
    End Function

    Protected Overrides Sub SourceAdded(ByVal newSource As Source)
        ' set to be the domain defaults (similar to prev. version of app.)
        If Me.CurrentAusModProject.DomainInfo.CoordinateZone = GridCoordinateZone.UTM Then
            newSource.Xcoord = CurrentAusModProject.DomainInfo.Easting
            newSource.YCoord = Me.CurrentAusModProject.DomainInfo.Northing
        End If
    End Sub

    ''' <summary>
    ''' Columns 0 to 2 always give the ID, easting and northing. The point fields are read only when
    ''' the table has exactly 8 columns, in the same order that ExportSources writes. Double.Parse
    ''' uses the current culture and throws on text that isn't a number.
    ''' </summary>
    Protected Overrides Function ExtractSources(ByVal sourceData As System.Data.DataTable) As System.Collections.Generic.List(Of DataModel.Source)
        Dim sources As List(Of Source) = New List(Of Source)
        For Each row In sourceData.Rows
            Dim source As Source = CreateNewSource()
            source.ID = row(0)
            source.Xcoord = Double.Parse(row(1))
            source.YCoord = Double.Parse(row(2))
            If sourceData.Columns.Count = 8 Then
                Dim pointSource As PointSource = CType(source, PointSource)
                pointSource.Height = Double.Parse(row(3))
                pointSource.Diameter = Double.Parse(row(4))
                pointSource.Temperature = Double.Parse(row(5))
                pointSource.Velocity = Double.Parse(row(6))
                pointSource.ConstantEmissionFactor = Double.Parse(row(7))
            End If
            sources.Add(source)
        Next
        Return sources
    End Function

    Protected Overrides Sub ExportSources()
        ' The file is always PS.DAT in the project file's folder, and each export overwrites it.
        Dim sourceFilename = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), "PS.DAT")

        Dim outputStreamWriter As StreamWriter = New StreamWriter(sourceFilename)

        ' create header line
        outputStreamWriter.WriteLine("ID,Easting,Northing,Height,Diameter,Temperature,Velocity,Constant Emission Factor")

        ' Sources are selected by SourceType, whereas CheckSourceValidity selects them by runtime
        ' type.
        For Each source In Me.CurrentAusModProject.Sources.Where(
            Function(s) s.SourceType = SourceTypes.Point)
            Dim pointSource As PointSource = CType(source, PointSource)
            outputStreamWriter.WriteLine("{0},{1},{2},{3},{4},{5},{6},{7}", pointSource.ID, pointSource.Xcoord, pointSource.YCoord, pointSource.Height,
                                         pointSource.Diameter, pointSource.Temperature, pointSource.Velocity, pointSource.ConstantEmissionFactor)
        Next

        outputStreamWriter.Close()
    End Sub

    Private Sub ButNo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNo.Click
        ButCancel_Click(sender, e)
    End Sub

    Private Sub ButOK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        ButOK_Click(sender, e)
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when the option is unchecked, so choosing fixed re-enables the
    ''' field too, provided both options share a container.
    ''' </summary>
    Private Sub optTempAmbient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTempAmbient.CheckedChanged
        UpdateTemperatureNumeric()
    End Sub

    Private Sub UpdateTemperatureNumeric()
        If optTempAmbient.Checked Then
            numTemperature.Enabled = False
            ' Setting Value to 0 assumes that numTemperature's Minimum allows 0.
            numTemperature.Value = 0
        Else
            numTemperature.Enabled = True
        End If
    End Sub

    Private Sub numHeight_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numHeight.ValueChanged
        SourceHeightChanged = True
    End Sub

    Private Sub rbtnHorizontalExit_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnHorizontalExit.CheckedChanged
        ' Horizontal exit forces the wake effect off and locks it. Leaving horizontal only
        ' re-enables the checkbox and does not restore its earlier state.
        If rbtnHorizontalExit.Checked Then
            Me.buildingWakeEffectCheckbox.Checked = False
            Me.buildingWakeEffectCheckbox.Enabled = False
        Else
            Me.buildingWakeEffectCheckbox.Enabled = True
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        linkGoogleEarth_LinkClicked(sender, e)
    End Sub
End Class
