Imports DataModel

''' <summary>
''' The form used to enter each source's particle size distribution (PARTDIAM, MASSFRAX and
''' PARTDENS), one row per particle class. The tables are kept as copies and written to the
''' sources only on OK.
''' </summary>
''' <remarks></remarks>
Public Class frmGSet
    Private m_sources As New List(Of Source)
    Private ReadOnly m_settings As New Dictionary(Of Source, List(Of GravitationalSetting))
    ''' <summary>
    ''' The combo index whose table is in the grid, -1 before the first is shown.
    ''' </summary>
    Private m_shownIndex As Integer = -1

    ''' <summary>
    ''' Lists the sources and copies their settings. The groups are not listed: settings belong to
    ''' sources.
    ''' </summary>
    Public Sub SetSources(ByVal sources As List(Of Source), ByVal groups As List(Of SourceGroup))
        m_sources = sources
        m_settings.Clear()
        sourceCombo.Items.Clear()
        For Each source In sources
            m_settings.Add(source, source.GravitationalSettings.Select(Function(g) New GravitationalSetting(g)).ToList())
            sourceCombo.Items.Add(source.ID)
        Next
    End Sub

    ''' <summary>
    ''' Shows the source with the same ID, or the first source when source is Nothing.
    ''' </summary>
    Public Sub SetSelectedSource(ByVal source As Source)
        Dim index As Integer = 0
        If source IsNot Nothing Then index = Math.Max(0, m_sources.FindIndex(Function(s) s.ID = source.ID))
        If index < sourceCombo.Items.Count Then sourceCombo.SelectedIndex = index
    End Sub

    Private Sub sourceCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sourceCombo.SelectedIndexChanged
        StoreTable()
        m_shownIndex = sourceCombo.SelectedIndex
        DGSettings.Rows.Clear()
        For Each g In m_settings(m_sources(m_shownIndex))
            DGSettings.Rows.Add(g.MassFraction, g.ParticleSize, g.ParticleDensity)
        Next
    End Sub

    ''' <summary>
    ''' Copies the grid into the shown source's table, numbering the classes from 1.
    ''' </summary>
    Private Sub StoreTable()
        If m_shownIndex < 0 Then Exit Sub
        Dim settings As New List(Of GravitationalSetting)
        For Each row As DataGridViewRow In DGSettings.Rows
            If Not row.IsNewRow Then
                settings.Add(New GravitationalSetting With {.FractionNumber = settings.Count + 1,
                                                            .MassFraction = CDbl(row.Cells(0).Value),
                                                            .ParticleSize = CDbl(row.Cells(1).Value),
                                                            .ParticleDensity = CDbl(row.Cells(2).Value)})
            End If
        Next
        m_settings(m_sources(m_shownIndex)) = settings
    End Sub

    Private Sub ButNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNo.Click
        Me.Close()
    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        StoreTable()
        For Each pair In m_settings
            pair.Key.GravitationalSettings = pair.Value
        Next
        Me.Close()
    End Sub
End Class
