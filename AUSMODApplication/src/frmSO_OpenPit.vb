''' <summary>
''' Edits open-pit emission sources by overriding hooks from its base form. It copies the five pit
''' values between numeric controls and an OpenPitSource in both directions, shows or hides the pit
''' characteristics group with the base controls, and adds pit checks after the base validation. Its
''' buttons and link label pass their events to the base handlers.
''' </summary>
Public Class frmSO_OpenPit

    Public Sub New(ByVal currentProject As DataModel.AusModProject, ByVal currentProjectFilename As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CurrentAusModProject = currentProject
        Me.m_currentProjectFilename = currentProjectFilename
        Initialise(GetType(DataModel.OpenPitSource))

        Me.sourceCoordsGroup.Text = "Source Coordinates - SW Corner"

    End Sub

    Private Sub frmSO_OpenPit_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Initialise(GetType(DataModel.OpenPitSource))

        Me.importSourcesButton.Enabled = False

    End Sub

    Protected Overrides Sub PopulateControlsFromSource(ByRef source As DataModel.Source)
        ' The flag stays set while the controls are filled and is cleared in Finally, even if the
        ' cast throws or a control rejects a value outside its range.
        m_ignoreControlChange = True
        Try
            MyBase.PopulateControlsFromSource(source)

            ' DirectCast throws if the source passed in is not an OpenPitSource.
            Dim pitSource = DirectCast(source, DataModel.OpenPitSource)
            Me.numOpenLength.Value = pitSource.OpenLength
            Me.numOpenWidth.Value = pitSource.OpenWidth
            Me.numVolume.Value = pitSource.Volume
            Me.numEmissionDepth.Value = pitSource.EmissionDepth
            Me.numPitAngle.Value = pitSource.PitAngle


        Finally
            m_ignoreControlChange = False
        End Try
    End Sub

    ''' <summary>
    ''' Writes back the same five values that PopulateControlsFromSource reads.
    ''' </summary>
    Protected Overrides Sub UpdateSourceFromControls(ByRef source As DataModel.Source)
        MyBase.UpdateSourceFromControls(source)

        Dim pitSource = DirectCast(source, DataModel.OpenPitSource)
        pitSource.OpenLength = Me.numOpenLength.Value
        pitSource.OpenWidth = Me.numOpenWidth.Value
        pitSource.Volume = Me.numVolume.Value
        pitSource.EmissionDepth = Me.numEmissionDepth.Value
        pitSource.PitAngle = Me.numPitAngle.Value

    End Sub


    Protected Overrides Sub ShowSourceControls()
        MyBase.ShowSourceControls()
        Me.srcCharsGroup.Show()
    End Sub

    Protected Overrides Sub HideSourceControls()
        MyBase.HideSourceControls()
        Me.srcCharsGroup.Hide()
    End Sub

    Protected Overrides Function CheckSourceValidity() As Boolean
        If MyBase.CheckSourceValidity Then

            ' Every project source of the current type is checked, not only the one on screen. The
            ' first failure shows its message and stops the loop.
            Dim allSources = Me.CurrentAusModProject.Sources.Where(Function(s) s.GetType() = CurrentSourceType).ToList
            For Each Src As DataModel.OpenPitSource In allSources
                ' Rejecting zeros here keeps the division below from hitting a zero divisor. Or
                ' evaluates every operand.
                If Src.OpenLength = 0 Or Src.OpenWidth = 0 Or Src.Volume = 0 Or Src.EmissionDepth = 0 Then
                    MessageBox.Show("Length, width, depth and volume must be non-zero. source ID: " & Src.ID, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If

                'pit depth must be less than effective depth
                Dim effectiveDepth As Decimal = Src.Volume / (Src.OpenWidth * Src.OpenLength)
                ' For example, volume 1000, width 10 and length 20 give an effective depth of 5,
                ' so an emission depth of 5 fails and 4.9 passes.
                If Src.EmissionDepth >= effectiveDepth Then
                    MessageBox.Show("Depth must be less than effective depth. source ID: " & Src.ID, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            Next
            Return True
        End If

        ' Reached only when the base validation fails, so the pit checks are skipped.
        Return False

    End Function

    ''' <summary>
    ''' These handlers only forward their events to the base form's handlers.
    ''' </summary>
    Private Sub ButNo_Click_1(sender As System.Object, e As System.EventArgs) Handles ButNo.Click
        ButCancel_Click(sender, e)
    End Sub
    Private Sub ButOK_Click_1(sender As System.Object, e As System.EventArgs) Handles ButOK.Click
        ButOK_Click(sender, e)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        linkGoogleEarth_LinkClicked(sender, e)
    End Sub

End Class
