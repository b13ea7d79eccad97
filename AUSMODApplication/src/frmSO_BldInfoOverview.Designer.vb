<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSO_BldInfoOverview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.overviewZedGraph = New ZedGraph.ZedGraphControl()
        Me.SuspendLayout()
        '
        'overviewZedGraph
        '
        Me.overviewZedGraph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.overviewZedGraph.Location = New System.Drawing.Point(0, 0)
        Me.overviewZedGraph.Name = "overviewZedGraph"
        Me.overviewZedGraph.ScrollGrace = 0R
        Me.overviewZedGraph.ScrollMaxX = 0R
        Me.overviewZedGraph.ScrollMaxY = 0R
        Me.overviewZedGraph.ScrollMaxY2 = 0R
        Me.overviewZedGraph.ScrollMinX = 0R
        Me.overviewZedGraph.ScrollMinY = 0R
        Me.overviewZedGraph.ScrollMinY2 = 0R
        Me.overviewZedGraph.Size = New System.Drawing.Size(584, 584)
        Me.overviewZedGraph.TabIndex = 0
        '
        'frmSO_BldInfoOverview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 584)
        Me.Controls.Add(Me.overviewZedGraph)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSO_BldInfoOverview"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "frmSO_BldInfoOverview"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents overviewZedGraph As ZedGraph.ZedGraphControl
End Class
