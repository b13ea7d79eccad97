Imports DataModel
Imports InputGenerator.Script
Imports InputGenerator
Imports System.IO

''' <summary>
''' Base form for editing every source of one runtime type in the project. A derived form calls
''' Initialise with that type. ButOK_Click, ButCancel_Click and linkGoogleEarth_LinkClicked have no
''' Handles clause, so they only run if they are attached to a control.
''' </summary>
Public Class frmSO_BaseSource
#Region "Properties"

  Private m_currentAusModProject As AusModProject

  ''' <summary>
  ''' Property for the Current Ausmod Project
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property CurrentAusModProject As AusModProject
    Get
      Return m_currentAusModProject
    End Get
    Set(value As AusModProject)
      m_currentAusModProject = value
    End Set
  End Property

  ''' <summary>
  ''' Property for the current project file name
  ''' </summary>
  ''' <remarks></remarks>
  Protected m_currentProjectFilename As String

  Private _Result As FormResult
  ''' <summary>
  ''' Property for the Result
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property Result As FormResult
    Get
      Return _Result
    End Get
    Set(value As FormResult)
      _Result = value
    End Set
  End Property

  Private _CurrentSourceType As Type
  ''' <summary>
  ''' Property for the current source type
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property CurrentSourceType As System.Type
    Get
      Return _CurrentSourceType
    End Get
    Set(value As System.Type)
      _CurrentSourceType = value
    End Set
  End Property

  ''' <summary>
  ''' Property for the current source
  ''' </summary>
  ''' <remarks></remarks>
  Protected m_currentSource As Source

  ''' <summary>
  ''' This flag is used when the numeric up/down button are used to avoid the situation where the text is updated
  ''' and it triggers the textChanged event
  ''' </summary>
  ''' <remarks></remarks>
  Protected m_ignoreControlChange As Boolean

  ''' <summary>
  ''' Determine if source names have changed 
  ''' </summary>
  Private m_haveSourceNamesChanged As Boolean

  Private _NewSourceAdded As Boolean
  ''' <summary>
  ''' Property that take if a new source has been added
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property NewSourceAdded As Boolean
    Get
      Return _NewSourceAdded
    End Get
    Set(value As Boolean)
      _NewSourceAdded = value
    End Set
  End Property

  Private _SourceDeleted As Boolean

  ''' <summary>
  ''' Flag that determines if a source has been deleted
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property SourceDeleted As Boolean
    Get
      Return _SourceDeleted
    End Get
    Set(value As Boolean)
      _SourceDeleted = value
    End Set
  End Property

  Private _SourceCoordinatesChanged As Boolean
  ''' <summary>
  ''' Set to true when user has change the source coordinate
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property SourceCoordinatesChanged As Boolean
    Get
      Return _SourceCoordinatesChanged
    End Get
    Set(value As Boolean)
      _SourceCoordinatesChanged = value
    End Set
  End Property

#End Region

#Region "Events Handlers"

  Protected Overloads Sub Initialise(sourceType As Type)
    If Not CurrentAusModProject Is Nothing Then
      CurrentSourceType = sourceType

      PopulateSourcesListBox()

      ' The exact runtime type is compared, so subclasses of sourceType are not included.
      Dim sourcesOfType As List(Of Source) = CurrentAusModProject.Sources.Where(Function(s) s.[GetType]() = sourceType).ToList()
      If sourcesOfType.Count > 0 Then
        ListPSources.SelectedIndex = 0

        PopulateControlsFromSource(sourcesOfType(0))
      End If

      ' Setting numX and numY while populating raises ValueChanged, which sets this flag. It is
      ' reset so that only user edits count.
      SourceCoordinatesChanged = False
    End If
  End Sub

  ''' <summary>
  ''' When the form is loaded and initialised all the given information about the first source
  ''' and makes it the current one.
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub frmSO_BaseSource_Load(sender As System.Object, e As System.EventArgs) _
    Handles MyBase.Load

    NewSourceAdded = False
    SourceDeleted = False
    SourceCoordinatesChanged = False
    ' Cancel is the default, so a close that does not go through ButOK_Click reports Cancel.
    Result = FormResult.Cancel

    m_haveSourceNamesChanged = False

    If Not CurrentAusModProject Is Nothing Then
      ' CurrentSourceType must be set before the form loads, or nothing matches and no source is
      ' shown.
      Dim sourcesOfType As List(Of Source) =
        CurrentAusModProject.Sources.Where(Function(s) s.[GetType]() = CurrentSourceType).ToList()

      If sourcesOfType.Count > 0 Then
        ListPSources.SelectedIndex = 0

        PopulateControlsFromSource(sourcesOfType(0))
      End If
    End If

    Dim oToolTip = New ToolTip()
    oToolTip.SetToolTip(importSourcesButton, "File must be in the format: ID,X,Y,Z,Height,Diameter,Temperature,Velocity")

  End Sub

#End Region

#Region "Methods"

  ''' <summary>
  ''' Populate the sources list box
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub PopulateSourcesListBox()
    ' Clear the list of sources
    ListPSources.Items.Clear()

    ' Populate the list of sources
    For Each source As Source In CurrentAusModProject.Sources
      If source.[GetType]() = CurrentSourceType Then
        ListPSources.Items.Add(source.ID)
      End If
    Next

    UpdateNumberOfSources()
  End Sub

  ''' <summary>
  ''' The method must be overriden every method's source type must derive from source. 
  ''' </summary>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Protected Overridable Function CreateNewSource() As Source
    ' CurrentSourceType must derive from Source and have a parameterless constructor. Otherwise
    ' CreateInstance or DirectCast throws.
    Dim newSource As Source = DirectCast(Activator.CreateInstance(CurrentSourceType), Source)
    newSource.Init()

    Return newSource
  End Function

  ''' <summary>
  ''' Update the GUI with the total number of sources
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub UpdateNumberOfSources()
    Dim numSources = CurrentAusModProject.Sources.AsEnumerable().Count(Function(source) source.[GetType]() = CurrentSourceType)

    numSourcesText.Text =
      numSources
  End Sub

  ''' <summary>
  ''' Populates the controls in the window with the data from the given source
  ''' </summary>
  ''' <param name="source"></param>
  ''' <remarks></remarks>
  Protected Overridable Sub PopulateControlsFromSource(ByRef source As Source)
    ' Assign the current source used to update the control values
    m_currentSource = source

    ' Identification
    txtSID.Text = source.ID

    ' Coordinates
    numX.Value = Convert.ToDecimal(source.Xcoord)
    ' Value throws ArgumentOutOfRangeException outside the designer ranges. X and Y accept
    ' -9999999 to 9999999. Z has no Minimum set, so it accepts only 0 to 9999999. The constant
    ' factor accepts 0 to 999999999.
    numY.Value = Convert.ToDecimal(source.YCoord)
    numZ.Value = Convert.ToDecimal(source.ZCoord)

    ' The combo items are in EmissionType order, so the enum value is used as the index directly.
    ' Changing the index raises ProfileTypeCombo_SelectedIndexChanged, which unticks chkVrbE and
    ' switches the enabled tabs.
    ProfileTypeCombo.SelectedIndex = CInt(source.EmissionType)
    chkVrbE.Checked = source.VrbEmissionFile
    ' This comes after chkVrbE so that the stored constant factor replaces the 1 that
    ' chkVrbE_CheckedChanged writes when the box is ticked.
    numConstantFactor.Value = Convert.ToDecimal(source.ConstantEmissionFactor)

    commentTextBox.Text = source.Comment


    '' Hour of day emission factors

    DGViewHDay.Rows.Clear()
    For Each hourOfDayFactor As HourOfDayEmissionFactor In source.HourOfDayEmissionFactors
      DGViewHDay.Rows.Add(New String() {hourOfDayFactor.Hour, hourOfDayFactor.Factor})
    Next
    DGViewHDay.PerformLayout()


    '' Hour and season emission factors


    DGViewHSeason.Rows.Clear()
    For Each hourAndSeasonFactor As HourAndSeasonEmissionFactor In source.HourAndSeasonEmissionFactors
      DGViewHSeason.Rows.Add(New String() {hourAndSeasonFactor.Hour, hourAndSeasonFactor.SummerFactor,
                                           hourAndSeasonFactor.AutumnFactor, hourAndSeasonFactor.WinterFactor,
                                           hourAndSeasonFactor.SpringFactor})
    Next

    '' Month emission factors

    DGViewMth.Rows.Clear()
    For Each monthFactor As MonthEmissionFactor In source.MonthEmissionFactors
      DGViewMth.Rows.Add(New String() {
        monthFactor.Month,
        monthFactor.Factor
      })
    Next

    '' Wind cat emission factors


    DGridViewWcat.Rows.Clear()
    For Each windCatFactor As HourAndWindCatFactor In source.WindCatFactors
      DGridViewWcat.Rows.Add(New String() {
        windCatFactor.Hour,
        windCatFactor.WindCatFactor
      })
    Next

    '' HourDayOfWeek emission factors

    DGHourDayOfWeek.Rows.Clear()
    ' The grid is transposed against the model. Each HourDayOfWeekFactor is one day column holding
    ' 24 Factors indexed by hour, and each grid row is one hour. The Hour cell is shown 1-based,
    ' so the row for Factors(0) reads "1".
    For hour As Integer = 0 To 23
      Dim row As New List(Of String)()
      row.Add(hour + 1)
      For Each hourDayOfWeekFactors As HourDayOfWeekFactor In source.HourDayOfWeekFactors
        row.Add(hourDayOfWeekFactors.Factors(hour))
      Next
      DGHourDayOfWeek.Rows.Add(row.ToArray())
    Next

    ' The particle size distribution applies only to deposition output or wet or dry depletion.
    If CurrentAusModProject.ModelControl.OutputType = ModelOutputType.Deposition _
    Or CurrentAusModProject.ModelControl.IsDepletionWet Or CurrentAusModProject.ModelControl.IsDepletionDry Then
      btnPSD.Enabled = True
    Else
      btnPSD.Enabled = False
    End If

    ' Source Flux
    If (Me.CurrentSourceType = GetType(AreaSource)) Or (Me.CurrentSourceType = GetType(OpenPitSource)) _
      Or (Me.CurrentSourceType = GetType(LineSource)) Or (Me.CurrentSourceType = GetType(BLineSource)) Then
      emissionRateUnit.Text = GetEnumDescription(CurrentAusModProject.ModelControl.EmissionRateUnit) & "/m" & ChrW(178)
    Else
      emissionRateUnit.Text = GetEnumDescription(CurrentAusModProject.ModelControl.EmissionRateUnit)
    End If

  End Sub

  ''' <summary>
  ''' Update the source with the values in the controls
  ''' </summary>
  ''' <param name="source"></param>
  ''' <remarks></remarks>
  Protected Overridable Sub UpdateSourceFromControls(ByRef source As Source)

    '' Identification

    If m_currentAusModProject.Sources.Any(Function(s) s.ID.ToLower().Equals(txtSID.Text.ToLower())) = False And Not String.IsNullOrEmpty(txtSID.Text) Then
      source.ID = txtSID.Text
    End If

    '' Coordinates

    source.Xcoord = Convert.ToDouble(numX.Value)
    source.YCoord = Convert.ToDouble(numY.Value)
    source.ZCoord = Convert.ToDouble(numZ.Value)

    '' Emission rates
    source.EmissionType = CType(ProfileTypeCombo.SelectedIndex, EmissionType)
    source.VrbEmissionFile = chkVrbE.Checked
    source.ConstantEmissionFactor = Convert.ToDouble(numConstantFactor.Value)

    source.Comment = commentTextBox.Text

    '' Hour of day emission factors

    For k As Integer = 0 To source.HourOfDayEmissionFactors.Count - 1
      Dim v = source.HourOfDayEmissionFactors.ElementAt(k)
      v.Hour = CInt(DGViewHDay.Rows(k).Cells(0).Value)
      v.Factor = CDbl(DGViewHDay.Rows(k).Cells(1).Value)
    Next

    '' Hour and season emission factors

    For k As Integer = 0 To source.HourAndSeasonEmissionFactors.Count - 1
      Dim v = source.HourAndSeasonEmissionFactors.ElementAt(k)

      v.Hour = CInt(DGViewHSeason.Rows(k).Cells(0).Value)
      v.SummerFactor = CDbl(DGViewHSeason.Rows(k).Cells(1).Value)
      v.AutumnFactor = CDbl(DGViewHSeason.Rows(k).Cells(2).Value)
      v.WinterFactor = CDbl(DGViewHSeason.Rows(k).Cells(3).Value)
      v.SpringFactor = CDbl(DGViewHSeason.Rows(k).Cells(4).Value)
    Next

    '' Month emission factors

    For k As Integer = 0 To source.MonthEmissionFactors.Count - 1
      Dim v = source.MonthEmissionFactors.ElementAt(k)
      v.Month = CInt(DGViewMth.Rows(k).Cells(0).Value)
      v.Factor = CDbl(DGViewMth.Rows(k).Cells(1).Value)
    Next

    '' Wind cat emission factors

    For k As Integer = 0 To source.WindCatFactors.Count - 1
      Dim v = source.WindCatFactors.ElementAt(k)
      v.Hour = CInt(DGridViewWcat.Rows(k).Cells(0).Value)
      v.WindCatFactor = CDbl(DGridViewWcat.Rows(k).Cells(1).Value)
    Next

    '' HourDayOfWeek emission factors

    For k As Integer = 0 To source.HourDayOfWeekFactors.Count - 1
      Dim v = source.HourDayOfWeekFactors(k)
      For hour As Integer = 0 To 23
        ' Column 0 is Hour, so day k is read from column k + 1. This needs 24 grid rows and a
        ' column for every entry in HourDayOfWeekFactors.
        v.Factors(hour) = CDbl(DGHourDayOfWeek.Rows(hour).Cells(k + 1).Value)
      Next
    Next
  End Sub

  ''' <summary>
  ''' Show source controls
  ''' </summary>
  ''' <remarks></remarks>
  Protected Overridable Sub ShowSourceControls()
    srcIdGroupBox.Show()
    sourceCoordsGroup.Show()
    emissionRatesGroup.Show()
    depositionGroup.Show()
  End Sub

  ''' <summary>
  ''' The method must be override in the child classes in order to show the source information that are relevant to the
  ''' type of source
  ''' </summary>
  ''' <remarks></remarks>
  Protected Overridable Sub HideSourceControls()
    srcIdGroupBox.Hide()
    sourceCoordsGroup.Hide()
    emissionRatesGroup.Hide()
    depositionGroup.Hide()
  End Sub

  ''' <summary>
  ''' Checks if source information can be accepted. If they can not be accepted, the user
  ''' will be informed.
  ''' </summary>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Protected Overridable Function CheckSourceValidity() As Boolean
    '' Check if all sources has a valid ID
    Dim sourcesOfType As List(Of Source) =
      CurrentAusModProject.Sources.Where(Function(s) s.[GetType]() = CurrentSourceType).ToList()

    For Each source As Source In sourcesOfType
      If String.IsNullOrEmpty(source.ID) Then
        MessageBox.Show("One or more sources have have an empty ID", "talriRel", MessageBoxButtons.OK,
                        MessageBoxIcon.Exclamation)
        Return False
      End If

      ' This duplicate check is case-sensitive and covers all source types. IDs that differ only
      ' by case pass here but are refused by the ID checks in UpdateSourceFromControls and
      ' txtSID_TextChanged.
      If m_currentAusModProject.Sources.Where(Function(s) s.ID = source.ID).ToList().Count > 1 Then
        MessageBox.Show("Duplicate source ID: " & source.ID, "talriRel", MessageBoxButtons.OK,
                        MessageBoxIcon.Exclamation)
        Return False
      End If
    Next

    Return True
  End Function

  ''' <summary>
  ''' When a source is selected, its information are shown on the form so that 
  ''' they can be easily modified by the user 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub ListPSources_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) _
    Handles ListPSources.SelectedIndexChanged
    SourceChanged()
  End Sub

  ''' <summary>
  ''' When a source is selected, its information are shown on the form so that 
  ''' they can be easily modified by the user 
  ''' </summary>
  ''' <remarks></remarks>
  Protected Sub SourceChanged()
    ' The form is written back into the previously shown source before switching. Every path that
    ' changes the list selection therefore saves the current edits.
    If Not m_currentSource Is Nothing Then
      ' Save the information of the previous source
      UpdateSourceFromControls(m_currentSource)
    End If

    If ListPSources.SelectedItems.Count > 0 Then
      ' Show source information controls
      ShowSourceControls()

      ' Get the selected source ID
      Dim selectedSourceId As String = CStr(ListPSources.SelectedItem)

      ' Filter the sources on the cleaned up ID
      Dim selectedSource = m_currentAusModProject.Sources.SingleOrDefault(Function(s) s.ID = selectedSourceId)

      If Not selectedSource Is Nothing Then
        ' Populate the controls in the window with the data from the source
        PopulateControlsFromSource(selectedSource)
      End If
    Else
      ' Hide source information controls
      HideSourceControls()

      ' Clear the current source
      m_currentSource = Nothing
    End If
  End Sub

  ''' <summary>
  ''' Handle the change of the ID name. 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks> Checks also whether the user has entered invalid value for source ID. In case of 
  ''' invalid values, the user is informed
  ''' </remarks>
  Private Sub txtSID_TextChanged(sender As Object, e As EventArgs) Handles txtSID.TextChanged
    'If the ignoreControlChange is set, it means the TexChanged event was triggered programatically by changing the 
    ' value. therefore do not proceed with the interrogation of the validity of the id

    If m_ignoreControlChange = True Then Exit Sub

    'check if the id is already in use
    If m_currentAusModProject.Sources.Any(Function(s) s.ID.ToLower().Equals(txtSID.Text.ToLower())) = True Then
      MessageBox.Show("Source ID already exists", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    ElseIf String.IsNullOrEmpty(txtSID.Text) Then
      MessageBox.Show("Source ID cannot be empty", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    ElseIf txtSID.Text.Contains(" ") Then
      ' Assigning Text raises TextChanged again. The flag makes that nested call return at once,
      ' and this call goes on with the stripped text.
      m_ignoreControlChange = True
      txtSID.Text = txtSID.Text.Replace(" ", "")
      m_ignoreControlChange = False
    End If

    Dim currentIndex As Integer = ListPSources.SelectedIndex

    If currentIndex > -1 Then
      ' Rename the ID of the selected source in the list to be the same as the sourceIdControl
      ListPSources.Items(currentIndex) = txtSID.Text
      ' This makes ButOK_Click warn that source groups need redefining.
      m_haveSourceNamesChanged = True
    End If

  End Sub

  ''' <summary>
  ''' Updates the current source being defined
  ''' </summary>
  ''' <param name="newSource"></param>
  ''' <remarks></remarks>
  Protected Overridable Sub SourceAdded(newSource As Source)

  End Sub

  ''' <summary>
  ''' Updates the current source being defined
  ''' </summary>
  ''' <param name="removedSource"></param>
  ''' <remarks></remarks>
  Protected Overridable Sub SourceRemoved(removedSource As Source)

  End Sub

#End Region

#Region "Event Handlers"

  ''' <summary>
  ''' Adds a new source to the list and makes it the currently selected one
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub AddSourceButtonClick(sender As System.Object, e As System.EventArgs) _
    Handles butAddSrc.Click
    If CanAddSource() = True Then
      ' Make new source
      Dim newSource As Source = CreateNewSource()

      ' Ask if the user wants to use the current source as a template. The current source must exist
      If Not m_currentSource Is Nothing _
        AndAlso MessageBox.Show("Do you wish you use current the source information for the new source?",
                                "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
        DialogResult.Yes Then
        ' The form values, including a still-unique ID, are copied into the new source. The
        ' generated ID assigned below then replaces that ID.
        UpdateSourceFromControls(newSource)
      End If

      ' Assign a new unique ID to the new source
      newSource.ID = GenerateNewSourceID()

      ' Add the source to the project
      CurrentAusModProject.Sources.Add(newSource)

      'Informs the inheriting class that a new source has been added
      SourceAdded(newSource)

      ' Update the list with the sources of the current type
      PopulateSourcesListBox()

      ' Select the new source
      ListPSources.SelectedIndex = ListPSources.Items.Count - 1

      ' Set the NewSourceAdded flag to True
      NewSourceAdded = True
    End If
  End Sub

  ''' <summary>
  ''' Checks that it is possible to add a source based on the current number of sources.
  ''' If there is a source limit then we need to make sure we haven't reached it
  ''' </summary>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function CanAddSource() As Boolean
    Dim sourceCount As Integer = CurrentAusModProject.Sources.AsEnumerable().Count(Function(source) source.[GetType]() = CurrentSourceType)

    ' The limit counts only sources of the current type. In trial mode the cap is one source per
    ' type.
    If sourceCount = 100 Then
      MessageBox.Show("Cannot have more than 100 of receptors", "talriRel", MessageBoxButtons.OK,
                      MessageBoxIcon.Error)
      Return False
    ElseIf Registration.IsTrialMode() AndAlso sourceCount >= 1 Then
      MessageBox.Show("Cannot have more than 1 of each source type in Trial Mode", "talriRel", MessageBoxButtons.OK,
                      MessageBoxIcon.Error)
      Return False
    End If

    Return True
  End Function

  ''' <summary>
  ''' This function generates a new source ID
  ''' </summary>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function GenerateNewSourceID() As String
    '' Get the source index
    Dim sourceIndex As Integer =
      CurrentAusModProject.Sources.Where(Function(s) s.[GetType]() = CurrentSourceType).ToList().Count
    Dim sourcePrefix As String

    Select Case CurrentSourceType
      Case GetType(PointSource)
        sourcePrefix = "PS"
      Case GetType(AreaSource)
        sourcePrefix = "AS"
      Case GetType(VolumeSource)
        sourcePrefix = "VS"
      Case GetType(OpenPitSource)
        sourcePrefix = "PIT"
      Case GetType(LineSource)
        sourcePrefix = "LS"
      Case GetType(BLineSource)
        sourcePrefix = "BLS"
    End Select

    Dim sourceId As String = String.Empty


    ' sourceId starts empty, so the loop always runs at least once.
    While (String.IsNullOrEmpty(sourceId)) Or m_currentAusModProject.Sources.Any(Function(s) s.ID.ToLower().Equals(sourceId.ToLower()))
      sourceIndex = sourceIndex + 1
      sourceId = sourcePrefix + sourceIndex.ToString("D2")
    End While

    ' Return the source ID
    Return sourceId
  End Function

  ''' <summary>
  ''' Removes the selected sources from the list
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub butRemoveSrc_Click(sender As System.Object, e As System.EventArgs) Handles butRemoveSrc.Click
    ' Confirm that the user wants to remove the selected source
    Dim msg As String

    If ListPSources.SelectedItems.Count = 1 Then
      msg = "Are you sure you want to remove source with ID: " + ListPSources.SelectedItems(0)
    Else
      msg = "Are you sure you want to the selected sources?"
    End If

    If MessageBox.Show(msg, "Delete source(s)", MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
      DialogResult.Yes Then
      '' Get the selected sources from the list
      Dim sources As New List(Of Source)()

      ' Selected sources are collected first because PopulateSourcesListBox below clears the list
      ' and its selection. Single throws if an ID matches no source or more than one.
      For Each item As Object In ListPSources.SelectedItems
        Dim currentSource = item
        Dim s = m_currentAusModProject.Sources.[Single](Function(source) source.ID = currentSource)

        sources.Add(s)
      Next
      '' Remove the sources

      For Each source As Source In sources
        ' Remove the source from the list of sources
        Me.CurrentAusModProject.Sources.Remove(source)

        ' Remove the source from the source groups
        Me.CurrentAusModProject.RemoveSourceFromGroups(source.ID)

        ' Update the list with the sources of the current type
        PopulateSourcesListBox()

        ' Select the first source in the list
        If CurrentAusModProject.Sources.Where(Function(s) s.[GetType]() = CurrentSourceType) _
          .ToList().Count > 0 Then
          ListPSources.SelectedIndex = 0
        Else
          ' Clear the current source
          m_currentSource = Nothing
          ' Avoid empty source properties persisting after the source has been deleted
          ListPSources.ClearSelected()
          HideSourceControls()
        End If

        ' Informs the inheriting classes that a source has been removed
        SourceRemoved(source)

      Next

    End If

    SourceDeleted = True

  End Sub

  ''' <summary>
  ''' Control the profile based on the selection done in the combo
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub ProfileTypeCombo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) _
    Handles ProfileTypeCombo.SelectedIndexChanged
    SelectEmissionFactorEntry(CType(ProfileTypeCombo.SelectedIndex, EmissionType))
  End Sub

#End Region

  ''' <summary>
  ''' Enables the emission factor entry that matches the given emission type
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub SelectEmissionFactorEntry(ByVal selectedEmissionType As EmissionType)
    ' Everything is disabled and chkVrbE is unticked, then only the entry matching the type is
    ' enabled again. Constant enables nothing, and Variable enables only the checkbox. Tab indices
    ' follow the designer order.
    EmissionTab.Enabled = False
    EmissionTab.TabPages(0).Enabled = False
    EmissionTab.TabPages(1).Enabled = False
    EmissionTab.TabPages(2).Enabled = False
    EmissionTab.TabPages(3).Enabled = False
    EmissionTab.TabPages(4).Enabled = False
    chkVrbE.Checked = False
    chkVrbE.Enabled = False
    Select Case selectedEmissionType
      Case EmissionType.HourOfDay
        EmissionTab.Enabled = True
        EmissionTab.TabPages(0).Enabled = True
        EmissionTab.SelectedIndex = 0
      Case EmissionType.HourAndSeason
        EmissionTab.Enabled = True
        EmissionTab.TabPages(1).Enabled = True
        EmissionTab.SelectedIndex = 1
      Case EmissionType.Month
        EmissionTab.Enabled = True
        EmissionTab.TabPages(2).Enabled = True
        EmissionTab.SelectedIndex = 2
      Case EmissionType.HourAndWindCat
        EmissionTab.Enabled = True
        EmissionTab.TabPages(3).Enabled = True
        EmissionTab.SelectedIndex = 3
      Case EmissionType.HourDayOfWeek
        EmissionTab.Enabled = True
        EmissionTab.TabPages(4).Enabled = True
        EmissionTab.SelectedIndex = 4
      Case EmissionType.Variable
        chkVrbE.Enabled = True
    End Select
  End Sub

  ''' <summary>
  ''' Disabled the selection of a tab if it is disabled
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub EmissionTab_Selecting(sender As Object, e As System.Windows.Forms.TabControlCancelEventArgs) _
    Handles EmissionTab.Selecting
    ' A disabled TabPage can still be clicked, so the selection is cancelled here.
    If Not e.TabPage.Enabled Then
      e.Cancel = True
    End If
  End Sub

  ''' <summary>
  ''' Handle tab drawing when it is disabled
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub EmissionTab_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) _
    Handles EmissionTab.DrawItem
    ' DrawItem is raised only because DrawMode is OwnerDrawFixed. Disabled tabs are drawn in
    ' GrayText, 3 pixels in from the tab bounds.
    Dim myTab As TabPage = (TryCast(sender, TabControl)).TabPages(e.Index)
    If Not myTab.Enabled Then
      Using b As New SolidBrush(SystemColors.GrayText)
        e.Graphics.DrawString(myTab.Text, myTab.Font, b, e.Bounds.X + 3, e.Bounds.Y + 3)
      End Using
    Else
      Using b As New SolidBrush(myTab.ForeColor)
        e.Graphics.DrawString(myTab.Text, myTab.Font, b, e.Bounds.X + 3, e.Bounds.Y + 3)
      End Using
    End If
  End Sub

  ''' <summary>
  ''' Set the all rows emission rate factor to the value set in the first row
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub hourOfDayAllSameBtn_Click(sender As Object, e As EventArgs) Handles hourOfDayAllSameBtn.Click
    ' This throws on an empty grid or a blank text cell. An empty (Nothing) first cell is copied
    ' as 0.
    Dim factor1 As Double = CDbl(DGViewHDay.Rows(0).Cells(1).Value)
    For i As Integer = 1 To DGViewHDay.Rows.Count - 1
      DGViewHDay.Rows(i).Cells(1).Value = factor1

    Next
  End Sub

  ''' <summary>
  ''' Set the all rows emission rate factor to the value set in the first row
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub hourAndSeasonAllSameBtn_Click(sender As Object, e As EventArgs) Handles hourAndSeasonAllSameBtn.Click
    Dim summer1 As Double = CDbl(DGViewHSeason.Rows(0).Cells(1).Value)
    Dim autumn1 As Double = CDbl(DGViewHSeason.Rows(0).Cells(2).Value)
    Dim winter1 As Double = CDbl(DGViewHSeason.Rows(0).Cells(3).Value)
    Dim spring1 As Double = CDbl(DGViewHSeason.Rows(0).Cells(4).Value)
    For i As Integer = 1 To DGViewHSeason.Rows.Count - 1
      DGViewHSeason.Rows(i).Cells(1).Value = summer1
      DGViewHSeason.Rows(i).Cells(2).Value = autumn1
      DGViewHSeason.Rows(i).Cells(3).Value = winter1
      DGViewHSeason.Rows(i).Cells(4).Value = spring1

    Next

  End Sub

  ''' <summary>
  ''' Set the all rows emission rate factor to the value set in the first row
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub monthAllSameBtn_Click(sender As Object, e As EventArgs) Handles monthAllSameBtn.Click
    Dim factor1 As Double = CDbl(DGViewMth.Rows(0).Cells(1).Value)
    For i As Integer = 1 To DGViewMth.Rows.Count - 1
      DGViewMth.Rows(i).Cells(1).Value = factor1

    Next

  End Sub

  ''' <summary>
  ''' Set the all rows emission rate factor to the value set in the first row
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub hourAndWindCatAllSameBtn_Click(sender As Object, e As EventArgs) Handles hourAndWindCatAllSameBtn.Click
    Dim factor1 As Double = CDbl(DGridViewWcat.Rows(0).Cells(1).Value)

    For i As Integer = 1 To DGridViewWcat.Rows.Count - 1
      DGridViewWcat.Rows(i).Cells(1).Value = factor1

    Next

  End Sub

  Private Sub hourDayOfWeekAllSameBtn_Click(sender As Object, e As EventArgs) Handles hourDayOfWeekAllSameBtn.Click
    For i As Integer = 0 To DGHourDayOfWeek.Rows.Count - 1
      ' Unlike the other All Same buttons, this copies across days rather than hours. Monday
      ' (column 1) is copied into Tuesday to Sunday (columns 2 to 7) of the same row, as the raw
      ' cell value.
      For j As Integer = 2 To 7
        DGHourDayOfWeek.Rows(i).Cells(j).Value = DGHourDayOfWeek.Rows(i).Cells(1).Value
      Next
    Next

  End Sub

  ''' <summary>
  ''' Handle the particle size distribution button being clicked
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub btnPSD_Click(sender As Object, e As EventArgs) Handles btnPSD.Click
    ' The current edits are flushed so the particle size dialog works on up-to-date sources.
    SourceChanged()
    Dim frmGSET As New frmGSet
    frmGSET.SetSources(CurrentAusModProject.Sources, CurrentAusModProject.SourceGroups)
    'sets the source if there is one selected
    frmGSET.SetSelectedSource(m_currentSource)
    frmGSET.ShowDialog()

  End Sub

  ''' <summary>
  ''' Handle the X coordinate being changed
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub numX_ValueChanged(sender As Object, e As EventArgs) Handles numX.ValueChanged
    SourceCoordinatesChanged = True
    ' The hook may write the coordinate into other controls; their change events are ignored
    ' meanwhile, as they are while the controls are populated.
    If m_ignoreControlChange Then Exit Sub
    m_ignoreControlChange = True
    Call OnSourceXCoordinateChanged()
    m_ignoreControlChange = False
  End Sub

  ''' <summary>
  ''' Handle the Y coordinate being changed
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub numY_ValueChanged(sender As Object, e As EventArgs) Handles numY.ValueChanged
    SourceCoordinatesChanged = True
    If m_ignoreControlChange Then Exit Sub
    m_ignoreControlChange = True
    Call OnSourceYCoordinateChanged()
    m_ignoreControlChange = False
  End Sub

  Protected Overridable Sub OnSourceXCoordinateChanged()

  End Sub

  Protected Overridable Sub OnSourceYCoordinateChanged()

  End Sub

  Private Sub chkVrbE_CheckedChanged(sender As Object, e As EventArgs) _
    Handles chkVrbE.CheckedChanged

    ' A variable emission file forces the constant factor to 1.
    If chkVrbE.Checked = True Then
      numConstantFactor.Value = 1
    End If
  End Sub

  Private Sub chkVrbE_Click(sender As Object, e As EventArgs) Handles chkVrbE.Click
    ' The file dialog opens only when the click ticks the box. The chosen filename is kept only on
    ' Ok.
    If chkVrbE.Checked = True Then
      Dim frmVrbEmission = New frmVrbE(Me.m_currentSource.VariableEmissionFilename, m_currentProjectFilename)
      frmVrbEmission.ShowDialog()
      If frmVrbEmission.Result = FormResult.Ok Then
        Me.m_currentSource.VariableEmissionFilename = frmVrbEmission.VariableEmissionFile
      End If
    End If

  End Sub

  ''' <summary>
  ''' Import sources from an external csv file.
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub importSourcesButton_Click(sender As Object, e As EventArgs) Handles importSourcesButton.Click
    Dim importFileDialog As OpenFileDialog = New OpenFileDialog()
    importFileDialog.Title = "Import Sources"
    importFileDialog.Filter = "Source Files (*.csv)|*.csv"
    importFileDialog.FilterIndex = 0
    importFileDialog.InitialDirectory = System.IO.Path.GetDirectoryName(m_currentProjectFilename)

    ' Any result other than Cancel goes on to read the file.
    If importFileDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
      Try
        Dim sourceData As DataTable = CSVReader.ReadCSVFile(importFileDialog.FileName, True)
        ' The base ExtractSources returns Nothing. The loop then throws, and the error is shown by
        ' the Catch below. Only a derived form that overrides ExtractSources imports anything.
        Dim sources As List(Of Source) = Me.ExtractSources(sourceData)

        For Each source As Source In sources
          ' Sources added before the limit is reached stay in the project. The check runs before
          ' an existing source with the same ID is removed, so at the limit a replacement is
          ' refused too.
          If Me.CanAddSource = False Then
            Exit Sub
          End If
          ' A source with the same ID, of any type and matching case exactly, is replaced. It is
          ' not removed from source groups here.
          Dim sameSource = CurrentAusModProject.Sources.SingleOrDefault(Function(s) s.ID = source.ID)

          If Not sameSource Is Nothing Then
            CurrentAusModProject.Sources.Remove(sameSource)
          End If

          CurrentAusModProject.Sources.Add(source)

          'Update the list with the source of the current type
          PopulateSourcesListBox()

          ' Select the new source
          ListPSources.SelectedIndex = ListPSources.Items.Count - 1

          ' Set the NewSourceAdded flag to True
          NewSourceAdded = True
        Next


      Catch ex As Exception
        MessageBox.Show("Unable to import sources: " & ex.Message, "talriRel", MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
      End Try
    End If
  End Sub

  Protected Overridable Function ExtractSources(sourceData As DataTable) As List(Of Source)
    Return Nothing
  End Function

  ''' <summary>
  ''' Only certain source type can be exported individually or a group as csv from the gui. This method must be overriden on those source types.
  ''' </summary>
  ''' <remarks></remarks>
  Protected Overridable Sub ExportSources()

  End Sub

  Private Sub c_distributeProfileBtn_Click(sender As Object, e As EventArgs) Handles c_distributeProfileBtn.Click
    If Not m_currentSource Is Nothing Then
      ' Save the information of the previous source
      UpdateSourceFromControls(m_currentSource)
    End If

    Dim existingSources As List(Of Source) = CurrentAusModProject.Sources.Where(Function(s) s.[GetType]() = CurrentSourceType).ToList()

    ' The profile, the factors and the variable emission file are copied to every other source of
    ' this type. ID, coordinates and comment are not copied. m_currentSource must be set, which
    ' holds while the emission group is shown.
    For Each s As Source In existingSources
      If s IsNot m_currentSource Then
        s.ConstantEmissionFactor = m_currentSource.ConstantEmissionFactor
        s.EmissionType = m_currentSource.EmissionType
        s.VrbEmissionFile = m_currentSource.VrbEmissionFile
        s.VariableEmissionFilename = m_currentSource.VariableEmissionFilename
        ' Each list is cloned per item so sources do not share the same factor objects.
        s.HourAndSeasonEmissionFactors = Clone(m_currentSource.HourAndSeasonEmissionFactors)
        s.HourDayOfWeekFactors = Clone(m_currentSource.HourDayOfWeekFactors)
        s.HourOfDayEmissionFactors = Clone(m_currentSource.HourOfDayEmissionFactors)
        s.MonthEmissionFactors = Clone(m_currentSource.MonthEmissionFactors)
        s.WindCatFactors = Clone(m_currentSource.WindCatFactors)
      End If
    Next
  End Sub

  ''' <summary>
  ''' The items must implement ICloneable. How deep each copy goes depends on that type's Clone.
  ''' </summary>
  Function Clone(Of T As ICloneable)(ByVal listToClone As IList(Of T)) As IList(Of T)
    Return listToClone.Select(Function(item) DirectCast(item.Clone(), T)).ToList()
  End Function

  Protected Sub ButOK_Click(sender As System.Object, e As System.EventArgs)
    If Not m_currentSource Is Nothing Then
      ' Save the information of the current source
      UpdateSourceFromControls(m_currentSource)
    End If

    ' Check if the list of sources is valid
    If Me.CheckSourceValidity Then

      ' This message and the one for renamed sources only inform the user. The form still closes
      ' with Ok.
      If m_currentAusModProject.Sources.Count = 0 Then
        MessageBox.Show("There are no sources defined", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      End If

      If m_haveSourceNamesChanged Then
        MessageBox.Show("Source names changed. Redefine your source groups.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      End If

      Me.ExportSources()
      Me.Result = FormResult.Ok
      Me.Close()
    End If

  End Sub

  ''' <summary>
  ''' Cancel after confirmation
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Protected Sub ButCancel_Click(sender As System.Object, e As System.EventArgs)
    Dim msg =
      "Any changes will be lost." + Environment.NewLine + "Are you sure want to close the form without saving changes?"

    ' Any answer other than No discards the changes.
    If MessageBox.Show(msg, "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.No Then
      ' Set Result
      Result = FormResult.Cancel

      ' Close form
      Close()
    End If
  End Sub

  Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
    Process.Start("http://www.vendor.example")
  End Sub

  Private Sub frmSO_BaseSource_HelpRequested(sender As Object, hlpevent As HelpEventArgs) _
    Handles MyBase.HelpRequested
    ContextSensitiveHelp.ShowHelp(HelpId.SourceInformation, Me)
  End Sub

  Protected Sub linkGoogleEarth_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
    ' The KML path is the project path with ".xml" replaced. For example, site.xml becomes
    ' site_sources.kml.
    GoogleEarthInterface.OpenSourcesInGoogleEarth(m_currentProjectFilename.Replace(".xml", "_sources.kml"),
                                                  m_currentAusModProject)
  End Sub
End Class
