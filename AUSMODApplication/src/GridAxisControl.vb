' Lets the user edit one grid axis as a list of line positions, either generated from a start
' value, spacing and count or, in irregular mode, edited one line at a time. PopulateControl loads
' a GridAxis into the inputs and list, and UpdateGridAxisData writes them back, with the list box
' order becoming ActualGridLines. Regularity and AxisType are read only on Load, so they must be
' set before the control loads. Only changes to the three generator inputs raise GridAxisChanged;
' edits to individual lines do not.
Imports DataModel

Public Class GridAxisControl
    Public Event GridAxisChanged()
    Public Property Regularity As GridRegularity

    Public Property AxisType As GridAxisType

    ''' <summary>
    ''' Setting the three numeric values can raise GridAxisChanged up to three times, and each value
    ''' must lie within that input's Minimum and Maximum.
    ''' </summary>
    Public Sub PopulateControl(ByVal gridAxis As GridAxis)
        minValueNumeric.Value = gridAxis.MinValue
        spacingNumeric.Value = gridAxis.Spacing
        numLinesNumeric.Value = gridAxis.NumberOfLines

        linesListBox.Items.Clear()

        For Each line As Double In gridAxis.ActualGridLines
            linesListBox.Items.Add(line)
        Next

    End Sub

    ''' <summary>
    ''' Every list item replaces the axis's previous lines in display order, so the list box is the
    ''' source of truth for line positions.
    ''' </summary>
    Public Sub UpdateGridAxisData(ByRef gridAxis As GridAxis)
        gridAxis.MinValue = minValueNumeric.Value
        gridAxis.Spacing = spacingNumeric.Value
        gridAxis.NumberOfLines = numLinesNumeric.Value
        gridAxis.ActualGridLines.Clear()

        For i = 0 To linesListBox.Items.Count - 1 Step 1
            gridAxis.ActualGridLines.Add(linesListBox.Items(i))

        Next
    End Sub

    ''' <summary>
    ''' Line editing controls appear only for irregular axes, and OnSelectionChanged then disables
    ''' them because nothing is selected yet.
    ''' </summary>
    Private Sub GridAxisControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnAddLine.Visible = (Regularity = GridRegularity.Irregular)
        btnModifyLine.Visible = (Regularity = GridRegularity.Irregular)
        btnDeleteLine.Visible = (Regularity = GridRegularity.Irregular)
        ValueLabel.Visible = (Regularity = GridRegularity.Irregular)
        lineValueNumeric.Visible = (Regularity = GridRegularity.Irregular)

        Select Case AxisType
            Case GridAxisType.X
                AxisTitleLabel.Text = "X (metres)"
            Case GridAxisType.Y
                AxisTitleLabel.Text = "Y (metres)"
            Case GridAxisType.R
                AxisTitleLabel.Text = "Radius (metres)"
                numLinesLabel.Text = "No. or rings"
            Case GridAxisType.Theta
                AxisTitleLabel.Text = "Bearing (degrees)"
                numLinesLabel.Text = "No. of sectors"

        End Select

        OnSelectionChanged()

    End Sub

    Public Sub ClearGridValues()
        minValueNumeric.Value = 0
        spacingNumeric.Value = 0
        numLinesNumeric.Value = 0
        linesListBox.Items.Clear()

    End Sub

    ''' <summary>
    ''' An empty list returns Double.MaxValue, which callers must not treat as a real line.
    ''' </summary>
    Public Function GetMinValue() As Double
        Dim minValue As Double = Double.MaxValue

        For i As Integer = 0 To linesListBox.Items.Count - 1 Step 1
            If linesListBox.Items(i) < minValue Then
                minValue = linesListBox.Items(i)
            End If
        Next

        Return minValue
    End Function

    ''' <summary>
    ''' An empty list returns Double.MinValue, mirroring GetMinValue.
    ''' </summary>
    Public Function GetMaxValue() As Double
        Dim maxValue As Double = Double.MinValue

        For i As Integer = 0 To linesListBox.Items.Count - 1 Step 1
            If linesListBox.Items(i) > maxValue Then
                maxValue = linesListBox.Items(i)
            End If
        Next

        Return maxValue
    End Function

    Private Sub btnEnterLines_Click(sender As Object, e As EventArgs) Handles btnEnterLines.Click
        UpdateGridLines()
    End Sub

    ''' <summary>
    ''' Replaces any hand-edited lines with an even series: start 10, spacing 5, count 3 gives 10,
    ''' 15, 20; a count of 0 leaves the list empty.
    ''' </summary>
    Public Sub UpdateGridLines()
        linesListBox.Items.Clear()

        For i As Integer = 0 To (numLinesNumeric.Value - 1) Step 1

            Dim line As Double = minValueNumeric.Value + (i * spacingNumeric.Value)
            linesListBox.Items.Add(line)
        Next
    End Sub

    Private Sub linesListBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles linesListBox.SelectedIndexChanged
        OnSelectionChanged()
    End Sub

    ''' <summary>
    ''' The edit buttons and value box are usable only with a selection, which keeps SelectedIndex
    ''' non-negative in the click handlers below.
    ''' </summary>
    Private Sub OnSelectionChanged()
        If linesListBox.SelectedItem IsNot Nothing Then
            btnModifyLine.Enabled = True
            btnAddLine.Enabled = True
            btnDeleteLine.Enabled = True
            lineValueNumeric.Enabled = True
            lineValueNumeric.Value = linesListBox.SelectedItem
        Else
            btnModifyLine.Enabled = False
            btnAddLine.Enabled = False
            btnDeleteLine.Enabled = False
            lineValueNumeric.Value = 0
            lineValueNumeric.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the selected line in place, without re-sorting the list.
    ''' </summary>
    Private Sub btnModifyLine_Click(sender As Object, e As EventArgs) Handles btnModifyLine.Click
        Dim currentIndex As Integer = linesListBox.SelectedIndex
        linesListBox.Items(currentIndex) = lineValueNumeric.Value
    End Sub

    Private Sub btnAddLine_Click(sender As Object, e As EventArgs) Handles btnAddLine.Click
        If linesListBox.SelectedIndex = 0 Then
            'insert top of list
            linesListBox.Items.Insert(0, minValueNumeric.Value)

        Else
            Dim axisValue As Double = linesListBox.SelectedItem
            Dim abovevalue As Double = linesListBox.Items(linesListBox.SelectedIndex - 1)
            Dim avg As Double = (axisValue + abovevalue) / 2

            'insert somewhere in middle of list
            linesListBox.Items.Insert(linesListBox.SelectedIndex, avg)

        End If

    End Sub

    ''' <summary>
    ''' Removes only the selected line; the generator inputs are unchanged and no change event is
    ''' raised.
    ''' </summary>
    Private Sub btnDeleteLine_Click(sender As Object, e As EventArgs) Handles btnDeleteLine.Click
        linesListBox.Items.RemoveAt(linesListBox.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Each generator input reports its change to the owner so it can react to the new axis
    ''' settings.
    ''' </summary>
    Private Sub minValueNumeric_ValueChanged(sender As Object, e As EventArgs) Handles minValueNumeric.ValueChanged
        RaiseEvent GridAxisChanged()

    End Sub

    Private Sub spacingNumeric_ValueChanged(sender As Object, e As EventArgs) Handles spacingNumeric.ValueChanged
        RaiseEvent GridAxisChanged()

    End Sub

    Private Sub numLinesNumeric_ValueChanged(sender As Object, e As EventArgs) Handles numLinesNumeric.ValueChanged
        RaiseEvent GridAxisChanged()

    End Sub

End Class
