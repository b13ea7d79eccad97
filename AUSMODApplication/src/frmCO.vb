' A modal dialog that edits the model-control settings of an AusModProject. The constructor and
' the Load handler both copy the project's ModelControl into the controls through
' PopulateFieldsFromModelControl. Change handlers keep the output type, unit combos, pollutant,
' background and low-wind controls consistent with each other while the user edits. OK validates
' the fields, clears the period/annual plot-file settings if any averaging period changed, copies
' the fields back through UpdateModelControlFromFields and sets Result. The caller reads Result
' and AveragingTimesChanged after the dialog closes.
Imports System.ComponentModel
Imports DataModel

Public Class frmCO

    ''' <summary>
    ''' Project file path, set once in the constructor and handed on to the NOx-conversion and
    ''' variable-background dialogs.
    ''' </summary>
    Private ReadOnly m_currentProjectFilename As String
    ''' <summary>
    ''' The project being edited. Most edits reach its ModelControl only at OK, but
    ''' UpdatePollutantUnit and the variable-background dialog write to it directly.
    ''' </summary>
    Private m_currentAusModProject As AusModProject

#Region "Public Properties"
    ''' <summary>
    ''' The same object passed to the constructor. Setting it does not repopulate the controls; that
    ''' happens only in Initialise.
    ''' </summary>
    Public Property CurrentAusModProject() As AusModProject
        Get
            Return m_currentAusModProject
        End Get
        Set(ByVal value As AusModProject)
            m_currentAusModProject = value
        End Set
    End Property

    ''' <summary>
    ''' Set to Cancel by ButNo and to Ok by a successful ButOK. It keeps its default if the form is
    ''' closed any other way.
    ''' </summary>
    Public Property Result() As FormResult

    ''' <summary>
    ''' True after OK when any averaging-period checkbox differs from the value stored before
    ''' saving. Initialise resets it to False.
    ''' </summary>
    Public Property AveragingTimesChanged() As Boolean

#End Region


#Region "Factory Methods"
    ''' <summary>
    ''' Stores the project and its filename, then fills the controls at once, so the form shows the
    ''' model values even before it is loaded.
    ''' </summary>
    Public Sub New(ByVal currentProject As AusModProject, _
                   ByVal currentProjectFilename As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_currentProjectFilename = currentProjectFilename
        Me.CurrentAusModProject = currentProject

        ' Initialise runs again from frmCO_Load, so the controls are filled twice and any direct
        ' edits made between the two calls are overwritten from the model.
        Initialise()
    End Sub
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Re-reads every field from the model when the form is first shown and clears
    ''' AveragingTimesChanged.
    ''' </summary>
    Private Sub frmCO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Me.Load
        Initialise()
    End Sub

    ''' <summary>
    ''' Opens the model-control help topic for F1 on this form.
    ''' </summary>
    Private Sub frmCO_HelpRequested(ByVal sender As Object, _
                                    ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ContextSensitiveHelp.ShowHelp(HelpId.ModelControl, Me)
    End Sub

    ''' <summary>
    ''' Deposition output enables the deposition group and rejects concentration-only units. It also
    ''' moves the emission unit off indexes 4 and 5, which are greyed out in deposition mode. This
    ''' handler also fires when deposition becomes unchecked, because concentration was picked.
    ''' </summary>
    Private Sub depositionRbtn_CheckedChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles depositionRbtn.CheckedChanged
        EnableDisableDepositionGroupBox()
        UpdateSelectedConcentrationUnit()
        UpdateSelectedEmissionRateUnit()
        concDepUnitsLabel.Text = "Deposition Units: "
    End Sub


    ''' <summary>
    ''' Concentration output disables the deposition group and snaps the unit combo away from
    ''' indexes 2 and 3, which are greyed out for concentration.
    ''' </summary>
    Private Sub concentrationRbtn_CheckedChanged(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) _
                                                 Handles concentrationRbtn.CheckedChanged
        EnableDisableDepositionGroupBox()
        UpdateSelectedConcentrationUnit()
        concDepUnitsLabel.Text = "Concentration Units: "
    End Sub


    ''' <summary>
    ''' The constant value box is enabled only for a constant background. Picking constant also
    ''' resets the model's pollutant units for the current pollutant.
    ''' </summary>
    Private Sub constantRbtn_CheckedChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles constantRbtn.CheckedChanged
        EnableDisableBackgroundConstant()
        UpdatePollutantUnit()
    End Sub


    ''' <summary>
    ''' A total-deposition tick forces both wet and dry deposition on and locks them.
    ''' </summary>
    Private Sub depositionTotalCheckBox_CheckedChanged(ByVal sender As System.Object, _
                                                       ByVal e As System.EventArgs) _
                                                       Handles depositionTotalCheckBox.CheckedChanged
        UpdateDepositionWetDry()
    End Sub


    ''' <summary>
    ''' Recomputes the conversion factor first, then keeps the emission and concentration units and
    ''' the pollutant consistent. Each assignment below fires that control's own handler in turn.
    ''' </summary>
    Private Sub emissionRateUnitsCombo_SelectedIndexChanged(ByVal sender As System.Object, _
                                                            ByVal e As System.EventArgs) _
                                                            Handles emissionRateUnitsCombo.SelectedIndexChanged
        UpdateConversionFactorText()
        If depositionRbtn.Checked Then
            UpdateSelectedEmissionRateUnit()
        End If
        ' Emission indexes 4 and 5 pair only with concentration index 4 and the Odour pollutant.
        ' For example, picking emission 5 while concentration is 1 sets concentration to 4 and the
        ' pollutant to Odour. Leaving 4 or 5 moves concentration 4 back to 0 and Odour back to
        ' SO2.
        If emissionRateUnitsCombo.SelectedIndex = 5 Or emissionRateUnitsCombo.SelectedIndex = 4 Then
            concentrationUnitsCombo.SelectedIndex = 4
            pollutantCombo.SelectedItem = "Odour"
        Else
            If concentrationUnitsCombo.SelectedIndex = 4 Then
                concentrationUnitsCombo.SelectedIndex = 0
            End If
            If pollutantCombo.SelectedItem = "Odour" Then
                pollutantCombo.SelectedItem = "SO2"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-checks the concentration unit against the output type and emission unit, then refreshes
    ''' the conversion factor.
    ''' </summary>
    Private Sub concentrationUnitsCombo_SelectedIndexChanged(ByVal sender As System.Object, _
                                                            ByVal e As System.EventArgs) _
                                                            Handles concentrationUnitsCombo.SelectedIndexChanged
        UpdateSelectedConcentrationUnit()
    End Sub


    ''' <summary>
    ''' Owner-drawn list that greys out units that do not fit the current emission unit or output
    ''' type. Greyed items get no background or focus rectangle, but they can still be picked;
    ''' UpdateSelectedConcentrationUnit moves any such pick to an allowed index.
    ''' </summary>
    Private Sub concentrationUnitsCombo_DrawItem(ByVal sender As Object, _
                                                 ByVal e As System.Windows.Forms.DrawItemEventArgs) _
                                                 Handles concentrationUnitsCombo.DrawItem
        Dim itemFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point)
        ' With emission index 4 or 5, only concentration index 4 is drawn as available.
        If emissionRateUnitsCombo.SelectedIndex = 5 Or emissionRateUnitsCombo.SelectedIndex = 4 Then
            If (e.Index = 0 Or e.Index = 1 Or e.Index = 2 Or e.Index = 3) Then
                e.Graphics.DrawString(concentrationUnitsCombo.Items(e.Index).ToString, itemFont, Brushes.LightGray, e.Bounds)
            Else
                e.DrawBackground()
                e.Graphics.DrawString(concentrationUnitsCombo.Items(e.Index).ToString, itemFont, Brushes.Black, e.Bounds)
                e.DrawFocusRectangle()
            End If
        Else
            ' Otherwise index 4 is always grey. Concentration output greys indexes 2 and 3, and
            ' deposition output greys 0 and 1, matching the snapping in
            ' UpdateSelectedConcentrationUnit.
            If e.Index = 4 Then
                e.Graphics.DrawString(concentrationUnitsCombo.Items(e.Index).ToString, itemFont, Brushes.LightGray, e.Bounds)
            Else
                If (concentrationRbtn.Checked And (e.Index = 2 Or e.Index = 3)) Then
                    e.Graphics.DrawString(concentrationUnitsCombo.Items(e.Index).ToString, itemFont, Brushes.LightGray, e.Bounds)
                ElseIf depositionRbtn.Checked And (e.Index = 0 Or e.Index = 1) Then
                    e.Graphics.DrawString(concentrationUnitsCombo.Items(e.Index).ToString, itemFont, Brushes.LightGray, e.Bounds)
                Else
                    e.DrawBackground()
                    e.Graphics.DrawString(concentrationUnitsCombo.Items(e.Index).ToString, itemFont, Brushes.Black, e.Bounds)
                    e.DrawFocusRectangle()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' In deposition mode emission indexes 4 and 5 are drawn grey; UpdateSelectedEmissionRateUnit
    ''' moves a selection off them.
    ''' </summary>
    Private Sub emissionRateUnitsCombo_DrawItem(ByVal sender As Object, _
                                                ByVal e As System.Windows.Forms.DrawItemEventArgs) _
                                                Handles emissionRateUnitsCombo.DrawItem
        Dim itemFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point)
        If depositionRbtn.Checked AndAlso (e.Index = 5 Or e.Index = 4) Then
            e.Graphics.DrawString(emissionRateUnitsCombo.Items(e.Index).ToString, itemFont, Brushes.LightGray, e.Bounds)
        Else
            e.DrawBackground()
            e.Graphics.DrawString(emissionRateUnitsCombo.Items(e.Index).ToString, itemFont, Brushes.Black, e.Bounds)
            e.DrawFocusRectangle()
        End If
    End Sub


    ''' <summary>
    ''' Turning low wind on or off enables or disables the whole low-wind panel.
    ''' </summary>
    Private Sub enableLowWindCheckBox_CheckedChanged(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) _
                                                     Handles enableLowWindCheckBox.CheckedChanged
        UpdateLowWindControls()
    End Sub


    ''' <summary>
    ''' LOWWIND1 has no handler of its own. Choosing it unchecks 2 or 3, which fires their
    ''' CheckedChanged, so UpdateLowWindControls still runs.
    ''' </summary>
    Private Sub lowWind2Rbtn_CheckedChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles lowWind2Rbtn.CheckedChanged
        UpdateLowWindControls()
    End Sub

    Private Sub lowWind3Rbtn_CheckedChanged(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles lowWind3Rbtn.CheckedChanged
        UpdateLowWindControls()
    End Sub

    ''' <summary>
    ''' Click rather than CheckedChanged, so the dialog opens only on a user tick, not when the
    ''' checkbox is loaded from the model. The NOx dialog edits the ModelControl's NoxConversionInfo
    ''' object directly.
    ''' </summary>
    Private Sub noxConversionCheckbox_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles noxConversionCheckbox.Click
        If noxConversionCheckbox.Checked Then
            Dim noxConversionForm As New frmNoxConversion(m_currentAusModProject.ModelControl.NoxConversionInfo, _
                                                          m_currentProjectFilename)
            ' Once the dialog closes, the pollutant is set to NO2 without checking the dialog's
            ' result. This also fires pollutantCombo_SelectedIndexChanged.
            noxConversionForm.ShowDialog()
            ' Set the pollutant to NO2
            pollutantCombo.SelectedItem = "NO2"
        End If
    End Sub


    ''' <summary>
    ''' Opens the variable-background dialog only on a user click that leaves the radio checked. Its
    ''' filename and units are written into the model straight away on Ok, not at this form's OK.
    ''' </summary>
    Private Sub variableRbtn_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles variableRbtn.Click
        If variableRbtn.Checked Then
            'show the variable background input form
            Dim selectedPollutant = CType(pollutantCombo.SelectedIndex, PollutantType)
            Dim variableBackgroundInputForm As New frmVrbBackground(m_currentAusModProject.ModelControl.VariableBackgroundFilename, _
                                                                    m_currentProjectFilename, _
                                                                    selectedPollutant, _
                                                                    m_currentAusModProject.ModelControl.PollutantUnits)

            variableBackgroundInputForm.ShowDialog()

            ' On any other result the stored filename and units stay as they were.
            If variableBackgroundInputForm.Result = FormResult.Ok Then
                m_currentAusModProject.ModelControl.VariableBackgroundFilename = variableBackgroundInputForm.VariableBackgroundFile
                m_currentAusModProject.ModelControl.PollutantUnits = _
                    variableBackgroundInputForm.PollutantUnits
            End If
        End If
    End Sub

    ''' <summary>
    ''' Period and annual are mutually exclusive. Ticking one clears the other. The other handler
    ''' then sees an unchecked box and does nothing, so there is no loop.
    ''' </summary>
    Private Sub periodCheckBox_CheckedChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles periodCheckBox.CheckedChanged
        If periodCheckBox.Checked Then
            annualCheckbox.Checked = False
        End If
    End Sub


    Private Sub annualCheckbox_CheckedChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles annualCheckbox.CheckedChanged
        If annualCheckbox.Checked Then
            periodCheckBox.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Warns only when the user's click leaves annual ticked. Loading the box from the model does
    ''' not raise Click.
    ''' </summary>
    Private Sub annualCheckbox_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) _
                                     Handles annualCheckbox.Click
        If annualCheckbox.Checked Then
            MessageBox.Show("You must have complete MET files for multiple years. Otherwise, consider using period.", _
                            "talriRel", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
        End If
    End Sub

#Region "Low Wind"
    ''' <summary>
    ''' Informational note shown only when the user clicks LOWWIND3 on.
    ''' </summary>
    Private Sub lowWind3Rbtn_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) _
                                     Handles lowWind3Rbtn.Click
        If lowWind3Rbtn.Checked Then
            MessageBox.Show("You should use AERMOD v15181 or later version when using LOWWIND3.", _
                            "talriRel", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Asks for confirmation before closing. Choosing No keeps the form open with its edits intact.
    ''' </summary>
    Private Sub ButNo_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) _
                            Handles ButNo.Click
        Dim res As DialogResult = MessageBox.Show("Any changes will be lost." + Environment.NewLine + _
                                                  "Are you sure want to close the form without saving changes?", _
                                                  "talriRel", _
                                                  MessageBoxButtons.YesNo, _
                                                  MessageBoxIcon.Question)
        ' On Yes the field-to-model copy is skipped, but values already written directly into the
        ' model stay as written.
        If res = DialogResult.No Then Return
        'Discards any chages
        Me.Result = FormResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Validation runs in order: conversion factor, then title 1, then averaging times. Only the
    ''' first failure is reported, and the form stays open.
    ''' </summary>
    Private Sub ButOK_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) _
                            Handles ButOK.Click

        ' The text is compared with 0 through implicit conversion. It holds 0 when
        ' UpdateConversionFactorText found a combo with no selection, or when the helper returned
        ' zero for the unit pair.
        If (conversionFactorText.Text = 0) Then
            MessageBox.Show("Incompatible combination of emission rate and concentration units.", _
                            "talriRel", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
        ElseIf String.IsNullOrEmpty(title1Text.Text) Then
            MessageBox.Show("Title 1 cannot be empty.", _
                            "talriRel", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
        ElseIf Not IsAverageTimeValid() Then
            MessageBox.Show("Atleast one average time must be selected.", _
                            "talriRel", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
        Else
            ' A reminder only; saving continues after it is dismissed.
            If terrainElevatedRbtn.Checked Then
                MessageBox.Show("Make sure to have base elevations of sources and buildings", "talriRel")
            End If

            ' Must run before UpdateModelControlFromFields, because it compares the checkboxes
            ' with the model values that the copy would overwrite.
            AveragingTimesChanged = HaveAveragingPeriodsChanged()
            ' A changed set of averaging periods disables the period/annual plot file and clears
            ' its source group and filename.
            If AveragingTimesChanged Then
                m_currentAusModProject.OutputSpecification.PlotFileWithPeriodAnnual.IsEnabled = False
                m_currentAusModProject.OutputSpecification.PlotFileWithPeriodAnnual.SourceGroupNumber = Nothing
                m_currentAusModProject.OutputSpecification.PlotFileWithPeriodAnnual.ActualFilename = Nothing
            End If

            ' Copies every field into the model, recomputes the conversion factor and zeroes
            ' source heights for flat terrain.
            UpdateModelControlFromFields()

            Me.Result = FormResult.Ok
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Opens a fixed web address with the system's default handler.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles PictureBox2.Click
        Process.Start("http://www.modelling-vendor.example")
    End Sub


    ''' <summary>
    ''' Each pollutant change, including those made in code, recomputes the pollutant units, but
    ''' only for a constant background.
    ''' </summary>
    Private Sub pollutantCombo_SelectedIndexChanged(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) _
                                                    Handles pollutantCombo.SelectedIndexChanged
        UpdatePollutantUnit()
    End Sub

    Private Sub ToolTipCO1_Popup(ByVal sender As System.Object, _
                                 ByVal e As System.Windows.Forms.PopupEventArgs) _
                                 Handles ToolTipCO1.Popup

    End Sub

#End Region


#Region "Private methods"

    ''' <summary>
    ''' Does nothing without a project. Otherwise it fills the controls and then clears
    ''' AveragingTimesChanged.
    ''' </summary>
    Private Sub Initialise()
        If Me.CurrentAusModProject Is Nothing Then Exit Sub
        PopulateFieldsFromModelControl()
        AveragingTimesChanged = False
    End Sub

    ''' <summary>
    ''' Each assignment below can fire a change handler, so the order matters. For example, setting
    ''' the emission unit after the pollutant can switch the pollutant to Odour, or from Odour to
    ''' SO2, through emissionRateUnitsCombo_SelectedIndexChanged.
    ''' </summary>
    Private Sub PopulateFieldsFromModelControl()
        Dim currentModelControl = Me.CurrentAusModProject.ModelControl
        title1Text.Text = currentModelControl.SimulationTitle1
        title2Text.Text = currentModelControl.SimulationTitle2
        ' Setting these radios fires their handlers, which may move the unit combos before the
        ' stored units are assigned further down.
        concentrationRbtn.Checked = currentModelControl.OutputType = ModelOutputType.Concentration
        depositionRbtn.Checked = currentModelControl.OutputType = ModelOutputType.Deposition
        constantRbtn.Checked = currentModelControl.BackgroundType = ModelBackgroudType.Constant
        variableRbtn.Checked = currentModelControl.BackgroundType = ModelBackgroudType.Variable
        noneRbtn.Checked = currentModelControl.BackgroundType = ModelBackgroudType.None
        numConstant.Value = currentModelControl.BackgroundConstant
        depletionDryCheckBox.Checked = currentModelControl.IsDepletionDry
        depletionWetCheckBox.Checked = currentModelControl.IsDepletionWet
        depositionTotalCheckBox.Checked = currentModelControl.IsDepositionTotal
        depositionDryCheckBox.Checked = currentModelControl.IsDepositionDry
        depositionWetCheckBox.Checked = currentModelControl.IsDepositionWet
        ' The combo's item order must match the PollutantType enum, because the index is cast to
        ' and from it here, at save and in variableRbtn_Click. A stored value above 7 makes this
        ' assignment throw.
        pollutantCombo.SelectedIndex = currentModelControl.Pollutant
        'Average times
        hour1CheckBox.Checked = currentModelControl.IsPolutantPeriod1Hour
        hour2CheckBox.Checked = currentModelControl.IsPolutantPeriod2Hour
        hour3CheckBox.Checked = currentModelControl.IsPolutantPeriod3Hour
        hour4CheckBox.Checked = currentModelControl.IsPolutantPeriod4Hour
        hour6CheckBox.Checked = currentModelControl.IsPolutantPeriod6Hour
        hour8CheckBox.Checked = currentModelControl.IsPolutantPeriod8Hour
        hour12CheckBox.Checked = currentModelControl.IsPolutantPeriod12Hour
        hour24CheckBox.Checked = currentModelControl.IsPolutantPeriod24Hour
        monthCheckBox.Checked = currentModelControl.IsPolutantPeriodMonth
        periodCheckBox.Checked = currentModelControl.IsPolutantPeriod
        annualCheckbox.Checked = currentModelControl.IsPolutantYear

        ' The emission unit is set before the concentration unit, so the stored concentration unit
        ' is applied after the emission handler has forced or cleared index 4.
        emissionRateUnitsCombo.SelectedIndex = currentModelControl.EmissionRateUnit
        concentrationUnitsCombo.SelectedIndex = currentModelControl.ConcentrationUnit
        ' The stored factor overwrites the one recomputed by the combo handlers, so the text shows
        ' the saved value until a unit changes.
        conversionFactorText.Text = currentModelControl.ConversionFactor
        terrainFlatRbtn.Checked = currentModelControl.TerrainType = TerrainTypes.Flat
        terrainElevatedRbtn.Checked = currentModelControl.TerrainType = TerrainTypes.Elevated
        enableLowWindCheckBox.Checked = currentModelControl.UseLowWind
        lowWind1Rbtn.Checked = currentModelControl.LowWindType = LowWindTypes.LowWind1
        lowWind2Rbtn.Checked = currentModelControl.LowWindType = LowWindTypes.LowWind2
        lowWind3Rbtn.Checked = currentModelControl.LowWindType = LowWindTypes.LowWind3
        numMinWs.Value = currentModelControl.MinWindSpeed
        numSigmaV.Value = currentModelControl.SigmaV
        numMaxMeandar.Value = currentModelControl.MaxMeandar
        noxConversionCheckbox.Checked = currentModelControl.IsNoxConversionUsed
        frictionVelocityChkBox.Checked = currentModelControl.IsAdjustFrictionVelocity


        ' These refreshes run at the end because they read the radios and checkboxes set above.
        EnableDisableDepositionGroupBox()
        EnableDisableBackgroundConstant()
        UpdateDepositionWetDry()
        UpdateLowWindControls()
    End Sub

    ''' <summary>
    ''' The deposition options are editable only when deposition output is selected.
    ''' </summary>
    Private Sub EnableDisableDepositionGroupBox()
        DepositionGroupBox.Enabled = depositionRbtn.Checked
    End Sub

    ''' <summary>
    ''' The constant value stays in the model even when the box is disabled; it is saved whatever
    ''' background is chosen.
    ''' </summary>
    Private Sub EnableDisableBackgroundConstant()
        numConstant.Enabled = constantRbtn.Checked
    End Sub

    ''' <summary>
    ''' When total is unticked, wet and dry keep their forced ticks until the user clears them.
    ''' </summary>
    Private Sub UpdateDepositionWetDry()
        If depositionTotalCheckBox.Checked Then
            DepositionWetDryGroup.Enabled = False
            depositionWetCheckBox.Checked = True
            depositionDryCheckBox.Checked = True
        Else
            DepositionWetDryGroup.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each combo index is cast to its unit enum, so the item order must match EmissionRateUnits
    ''' and ConcentrationUnits. If either combo has no selection (index -1), the factor shown is 0,
    ''' which OK rejects.
    ''' </summary>
    Private Sub UpdateConversionFactorText()
        If emissionRateUnitsCombo.SelectedIndex > -1 And concentrationUnitsCombo.SelectedIndex > -1 Then
            conversionFactorText.Text = ModelControlHelper.CalculateConversionFactor( _
            CType(emissionRateUnitsCombo.SelectedIndex, EmissionRateUnits), _
            CType(concentrationUnitsCombo.SelectedIndex, ConcentrationUnits))
        Else
            conversionFactorText.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Snaps the concentration unit to the nearest allowed index and always refreshes the
    ''' conversion factor afterwards.
    ''' </summary>
    Private Sub UpdateSelectedConcentrationUnit()
        ' Emission indexes 4 and 5 allow only concentration 4, so any of indexes 0 to 3 becomes 4.
        If emissionRateUnitsCombo.SelectedIndex = 5 Or emissionRateUnitsCombo.SelectedIndex = 4 Then
            If (concentrationUnitsCombo.SelectedIndex = 0 _
            Or concentrationUnitsCombo.SelectedIndex = 1 _
            Or concentrationUnitsCombo.SelectedIndex = 2 _
            Or concentrationUnitsCombo.SelectedIndex = 3) Then
                concentrationUnitsCombo.SelectedIndex = 4
            End If
        Else
            ' Away from emission 4 or 5, index 4 falls back to 0 for concentration or 2 for
            ' deposition. Concentration output moves 2 or 3 to 0, and deposition moves 0 or 1 to
            ' 2. For example, deposition with index 1 becomes 2. Setting the index here fires
            ' concentrationUnitsCombo_SelectedIndexChanged, which calls this method again; the
            ' second pass finds an allowed index and only recomputes the factor.
            If concentrationUnitsCombo.SelectedIndex = 4 Then
                If concentrationRbtn.Checked Then
                    concentrationUnitsCombo.SelectedIndex = 0
                ElseIf depositionRbtn.Checked Then
                    concentrationUnitsCombo.SelectedIndex = 2
                End If
            ElseIf concentrationRbtn.Checked And _
            (concentrationUnitsCombo.SelectedIndex = 2 _
            Or concentrationUnitsCombo.SelectedIndex = 3) Then
                concentrationUnitsCombo.SelectedIndex = 0
            ElseIf depositionRbtn.Checked And _
            (concentrationUnitsCombo.SelectedIndex = 0 _
            Or concentrationUnitsCombo.SelectedIndex = 1) Then
                concentrationUnitsCombo.SelectedIndex = 2
            End If
        End If
        ' Runs even when nothing was snapped, so the factor text always matches the current pair.
        UpdateConversionFactorText()
    End Sub

    ''' <summary>
    ''' Only deposition output restricts the emission unit; indexes 4 and 5 fall back to 0.
    ''' </summary>
    Private Sub UpdateSelectedEmissionRateUnit()
        If depositionRbtn.Checked Then
            If emissionRateUnitsCombo.SelectedIndex = 5 Or emissionRateUnitsCombo.SelectedIndex = 4 Then
                emissionRateUnitsCombo.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when all eleven averaging-period checkboxes are clear.
    ''' </summary>
    Private Function IsAverageTimeValid() As Boolean
        If Not hour1CheckBox.Checked And Not hour2CheckBox.Checked _
        And Not hour3CheckBox.Checked And Not hour4CheckBox.Checked _
        And Not hour6CheckBox.Checked And Not hour8CheckBox.Checked _
        And Not hour12CheckBox.Checked And Not hour24CheckBox.Checked _
        And Not monthCheckBox.Checked And Not periodCheckBox.Checked _
        And Not annualCheckbox.Checked Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The LOWWIND2/3 panel follows its radios even when the outer low-wind panel is disabled.
    ''' </summary>
    Private Sub UpdateLowWindControls()
        lowWindPanel.Enabled = enableLowWindCheckBox.Checked
        lowWind2Or3Panel.Enabled = (lowWind2Rbtn.Checked Or lowWind3Rbtn.Checked)

        ' The meander box is re-enabled first, so leaving LOWWIND3 unlocks it but keeps the forced
        ' value of 1.
        numMaxMeandar.Enabled = True

        If lowWind3Rbtn.Checked Then
            numMaxMeandar.Value = 1
            numMaxMeandar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes straight into the model when the background is constant: indexes 0 and 1 give PPB,
    ''' index 3 gives PPM, and any other index gives micrograms per cubic metre. With any other
    ''' background, the units stay as the variable-background dialog left them.
    ''' </summary>
    Private Sub UpdatePollutantUnit()
        If constantRbtn.Checked Then
            If pollutantCombo.SelectedIndex = 1 Or pollutantCombo.SelectedIndex = 0 Then
                m_currentAusModProject.ModelControl.PollutantUnits = DataModel.PollutantUnits.PPB
            ElseIf pollutantCombo.SelectedIndex = 3 Then
                m_currentAusModProject.ModelControl.PollutantUnits = DataModel.PollutantUnits.PPM
            Else
                m_currentAusModProject.ModelControl.PollutantUnits = DataModel.PollutantUnits.MicrogramsPerCubicMetre
            End If

        End If
    End Sub


    ''' <summary>
    ''' Copies every control into ModelControl. Called only from ButOK, after validation and the
    ''' averaging-period comparison.
    ''' </summary>
    Private Sub UpdateModelControlFromFields()
        CurrentAusModProject.ModelControl.SimulationTitle1 = title1Text.Text
        CurrentAusModProject.ModelControl.SimulationTitle2 = title2Text.Text
        ' Any state other than concentration is saved as deposition.
        CurrentAusModProject.ModelControl.OutputType = If(concentrationRbtn.Checked, ModelOutputType.Concentration, ModelOutputType.Deposition)

        ' A background with neither constant nor variable checked is saved as None.
        If constantRbtn.Checked Then
            CurrentAusModProject.ModelControl.BackgroundType = ModelBackgroudType.Constant
        ElseIf variableRbtn.Checked Then
            CurrentAusModProject.ModelControl.BackgroundType = ModelBackgroudType.Variable
        Else
            CurrentAusModProject.ModelControl.BackgroundType = ModelBackgroudType.None
        End If

        CurrentAusModProject.ModelControl.BackgroundConstant = numConstant.Value

        CurrentAusModProject.ModelControl.IsDepletionDry = depletionDryCheckBox.Checked
        CurrentAusModProject.ModelControl.IsDepletionWet = depletionWetCheckBox.Checked
        CurrentAusModProject.ModelControl.IsDepositionTotal = depositionTotalCheckBox.Checked
        CurrentAusModProject.ModelControl.IsDepositionDry = depositionDryCheckBox.Checked
        CurrentAusModProject.ModelControl.IsDepositionWet = depositionWetCheckBox.Checked
        CurrentAusModProject.ModelControl.Pollutant = CType(pollutantCombo.SelectedIndex, PollutantType)
        CurrentAusModProject.ModelControl.IsPolutantPeriod1Hour = hour1CheckBox.Checked
        CurrentAusModProject.ModelControl.IsPolutantPeriod2Hour = hour2CheckBox.Checked
        CurrentAusModProject.ModelControl.IsPolutantPeriod3Hour = hour3CheckBox.Checked
        CurrentAusModProject.ModelControl.IsPolutantPeriod4Hour = hour4CheckBox.Checked
        CurrentAusModProject.ModelControl.IsPolutantPeriod6Hour = hour6CheckBox.Checked
        CurrentAusModProject.ModelControl.IsPolutantPeriod8Hour = hour8CheckBox.Checked
        CurrentAusModProject.ModelControl.IsPolutantPeriod12Hour = hour12CheckBox.Checked
        CurrentAusModProject.ModelControl.IsPolutantPeriod24Hour = hour24CheckBox.Checked
        CurrentAusModProject.ModelControl.IsPolutantPeriodMonth = monthCheckBox.Checked
        CurrentAusModProject.ModelControl.IsPolutantPeriod = periodCheckBox.Checked
        CurrentAusModProject.ModelControl.IsPolutantYear = annualCheckbox.Checked

        CurrentAusModProject.ModelControl.EmissionRateUnit = CType(emissionRateUnitsCombo.SelectedIndex, EmissionRateUnits)
        CurrentAusModProject.ModelControl.ConcentrationUnit = CType(concentrationUnitsCombo.SelectedIndex, ConcentrationUnits)
        ' The factor is recomputed from the saved units, not read from the text box, so the stored
        ' value always matches the stored unit pair.
        CurrentAusModProject.ModelControl.ConversionFactor = _
                ModelControlHelper.CalculateConversionFactor(CurrentAusModProject.ModelControl.EmissionRateUnit, _
                                                             CurrentAusModProject.ModelControl.ConcentrationUnit)
        CurrentAusModProject.ModelControl.TerrainType = If(terrainFlatRbtn.Checked, TerrainTypes.Flat, TerrainTypes.Elevated)

        CurrentAusModProject.ModelControl.UseLowWind = enableLowWindCheckBox.Checked

        ' If none of the three low-wind radios is checked, the stored LowWindType is left
        ' unchanged.
        If lowWind1Rbtn.Checked Then
            CurrentAusModProject.ModelControl.LowWindType = LowWindTypes.LowWind1
        ElseIf lowWind2Rbtn.Checked Then
            CurrentAusModProject.ModelControl.LowWindType = LowWindTypes.LowWind2
        ElseIf lowWind3Rbtn.Checked Then
            CurrentAusModProject.ModelControl.LowWindType = LowWindTypes.LowWind3
        End If

        CurrentAusModProject.ModelControl.MinWindSpeed = numMinWs.Value
        CurrentAusModProject.ModelControl.SigmaV = numSigmaV.Value
        CurrentAusModProject.ModelControl.MaxMeandar = numMaxMeandar.Value

        CurrentAusModProject.ModelControl.IsNoxConversionUsed = noxConversionCheckbox.Checked
        CurrentAusModProject.ModelControl.IsAdjustFrictionVelocity = frictionVelocityChkBox.Checked

        ' if 'Flat' terrain, set zcoord of all sources to 0
        If CurrentAusModProject.ModelControl.TerrainType = TerrainTypes.Flat Then
            ' Flat terrain zeroes ZCoord on every source in the project, so OK with flat selected
            ' discards any source elevations.
            For Each sourceItem As Source In CurrentAusModProject.Sources
                sourceItem.ZCoord = 0
            Next
        End If

    End Sub


    ''' <summary>
    ''' Compares each of the eleven averaging-period checkboxes with the value still stored in the
    ''' model. Any single difference returns True.
    ''' </summary>
    Private Function HaveAveragingPeriodsChanged() As Boolean

        Dim currentModelControl = Me.CurrentAusModProject.ModelControl
        Return (hour1CheckBox.Checked <> currentModelControl.IsPolutantPeriod1Hour) Or _
            (hour2CheckBox.Checked <> currentModelControl.IsPolutantPeriod2Hour) Or _
            (hour3CheckBox.Checked <> currentModelControl.IsPolutantPeriod3Hour) Or _
            (hour4CheckBox.Checked <> currentModelControl.IsPolutantPeriod4Hour) Or _
            (hour6CheckBox.Checked <> currentModelControl.IsPolutantPeriod6Hour) Or _
            (hour8CheckBox.Checked <> currentModelControl.IsPolutantPeriod8Hour) Or _
            (hour12CheckBox.Checked <> currentModelControl.IsPolutantPeriod12Hour) Or _
            (hour24CheckBox.Checked <> currentModelControl.IsPolutantPeriod24Hour) Or _
            (monthCheckBox.Checked <> currentModelControl.IsPolutantPeriodMonth) Or _
            (periodCheckBox.Checked <> currentModelControl.IsPolutantPeriod) Or _
            (annualCheckbox.Checked <> currentModelControl.IsPolutantYear)

    End Function
#End Region

End Class
