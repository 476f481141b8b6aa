<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucHudDocsViewer
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Me.splMain_ = New System.Windows.Forms.SplitContainer
        Me.tvDocs_ = New System.Windows.Forms.TreeView
        Me.tsTree_ = New System.Windows.Forms.ToolStrip
        Me.tsRefreshTree_ = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsNew_ = New System.Windows.Forms.ToolStripButton
        Me.tsEdit_ = New System.Windows.Forms.ToolStripButton
        Me.imgLTree_ = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuRS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMIOpenFolder_ = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMIRemoveDoc_ = New System.Windows.Forms.ToolStripMenuItem
        Me.splMain_.Panel1.SuspendLayout()
        Me.splMain_.SuspendLayout()
        Me.tsTree_.SuspendLayout()
        Me.ContextMenuRS.SuspendLayout()
        Me.SuspendLayout()
        '
        'splMain_
        '
        Me.splMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splMain_.Location = New System.Drawing.Point(0, 0)
        Me.splMain_.Name = "splMain_"
        '
        'splMain_.Panel1
        '
        Me.splMain_.Panel1.Controls.Add(Me.tvDocs_)
        Me.splMain_.Panel1.Controls.Add(Me.tsTree_)
        Me.splMain_.Size = New System.Drawing.Size(585, 471)
        Me.splMain_.SplitterDistance = 177
        Me.splMain_.TabIndex = 0
        '
        'tvDocs_
        '
        Me.tvDocs_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvDocs_.HideSelection = False
        Me.tvDocs_.Location = New System.Drawing.Point(0, 36)
        Me.tvDocs_.Name = "tvDocs_"
        Me.tvDocs_.ShowLines = False
        Me.tvDocs_.ShowNodeToolTips = True
        Me.tvDocs_.Size = New System.Drawing.Size(161, 435)
        Me.tvDocs_.TabIndex = 0
        '
        'tsTree_
        '
        Me.tsTree_.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsRefreshTree_, Me.ToolStripSeparator1, Me.tsNew_, Me.tsEdit_})
        Me.tsTree_.Location = New System.Drawing.Point(0, 0)
        Me.tsTree_.Name = "tsTree_"
        Me.tsTree_.Size = New System.Drawing.Size(177, 36)
        Me.tsTree_.TabIndex = 1
        Me.tsTree_.Text = "ToolStrip1"
        '
        'tsRefreshTree_
        '
        Me.tsRefreshTree_.Image = My.Resources.HUD.refresh
        Me.tsRefreshTree_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsRefreshTree_.Name = "tsRefreshTree_"
        Me.tsRefreshTree_.Size = New System.Drawing.Size(49, 33)
        Me.tsRefreshTree_.Text = "Refresh"
        Me.tsRefreshTree_.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsRefreshTree_.ToolTipText = "Refresh Template List"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        '
        'tsNew_
        '
        Me.tsNew_.Image = My.Resources.LedgerResource.add
        Me.tsNew_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsNew_.Name = "tsNew_"
        Me.tsNew_.Size = New System.Drawing.Size(30, 33)
        Me.tsNew_.Text = "Add"
        Me.tsNew_.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsNew_.ToolTipText = "Add Template"
        '
        'tsEdit_
        '
        Me.tsEdit_.Image = My.Resources.LedgerResource.edit
        Me.tsEdit_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsEdit_.Name = "tsEdit_"
        Me.tsEdit_.Size = New System.Drawing.Size(29, 33)
        Me.tsEdit_.Text = "Edit"
        Me.tsEdit_.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'imgLTree_
        '
        Me.imgLTree_.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgLTree_.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgLTree_.TransparentColor = System.Drawing.Color.Transparent
        '
        'ContextMenuRS
        '
        Me.ContextMenuRS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIOpenFolder_, Me.TSMIRemoveDoc_})
        Me.ContextMenuRS.Name = "ContextMenuRS"
        Me.ContextMenuRS.Size = New System.Drawing.Size(176, 48)
        '
        'TSMIOpenFolder_
        '
        Me.TSMIOpenFolder_.Name = "TSMIOpenFolder_"
        Me.TSMIOpenFolder_.Size = New System.Drawing.Size(175, 22)
        Me.TSMIOpenFolder_.Text = "Open Folder"
        '
        'TSMIRemoveDoc_
        '
        Me.TSMIRemoveDoc_.Name = "TSMIRemoveDoc_"
        Me.TSMIRemoveDoc_.Size = New System.Drawing.Size(175, 22)
        Me.TSMIRemoveDoc_.Text = "Remove Document"
        '
        'ucHudDocsViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.splMain_)
        Me.Name = "ucHudDocsViewer"
        Me.Size = New System.Drawing.Size(585, 471)
        Me.splMain_.Panel1.ResumeLayout(False)
        Me.splMain_.Panel1.PerformLayout()
        Me.splMain_.ResumeLayout(False)
        Me.tsTree_.ResumeLayout(False)
        Me.tsTree_.PerformLayout()
        Me.ContextMenuRS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents splMain_ As System.Windows.Forms.SplitContainer
    Friend WithEvents tvDocs_ As System.Windows.Forms.TreeView
    Friend WithEvents imgLTree_ As System.Windows.Forms.ImageList
    Friend WithEvents tsTree_ As System.Windows.Forms.ToolStrip
    Friend WithEvents tsRefreshTree_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsNew_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsEdit_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuRS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMIOpenFolder_ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIRemoveDoc_ As System.Windows.Forms.ToolStripMenuItem

End Class
