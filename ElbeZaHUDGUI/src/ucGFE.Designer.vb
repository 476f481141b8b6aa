<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucGFE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucGFE))
        Me.PnlGrid_ = New System.Windows.Forms.Panel
        Me.tsGFE_ = New System.Windows.Forms.ToolStrip
        Me.tsADD_ = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.tsPrintOpt_ = New System.Windows.Forms.ToolStripComboBox
        Me.tsGFE_.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlGrid_
        '
        Me.PnlGrid_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGrid_.Location = New System.Drawing.Point(0, 25)
        Me.PnlGrid_.Name = "PnlGrid_"
        Me.PnlGrid_.Size = New System.Drawing.Size(545, 602)
        Me.PnlGrid_.TabIndex = 1
        '
        'tsGFE_
        '
        Me.tsGFE_.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsADD_, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.tsPrintOpt_})
        Me.tsGFE_.Location = New System.Drawing.Point(0, 0)
        Me.tsGFE_.Name = "tsGFE_"
        Me.tsGFE_.Size = New System.Drawing.Size(545, 25)
        Me.tsGFE_.TabIndex = 3
        Me.tsGFE_.Text = "ToolStrip1"
        '
        'tsADD_
        '
        Me.tsADD_.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsADD_.Image = CType(resources.GetObject("tsADD_.Image"), System.Drawing.Image)
        Me.tsADD_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsADD_.Name = "tsADD_"
        Me.tsADD_.Size = New System.Drawing.Size(78, 22)
        Me.tsADD_.Text = "Add New Row"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripLabel1.Text = "Print option if GFE-HUD increase is negative:"
        '
        'tsPrintOpt_
        '
        Me.tsPrintOpt_.AutoSize = False
        Me.tsPrintOpt_.Name = "tsPrintOpt_"
        Me.tsPrintOpt_.Size = New System.Drawing.Size(80, 25)
        '
        'ucGFE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.PnlGrid_)
        Me.Controls.Add(Me.tsGFE_)
        Me.Name = "ucGFE"
        Me.Size = New System.Drawing.Size(545, 627)
        Me.tsGFE_.ResumeLayout(False)
        Me.tsGFE_.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlGrid_ As System.Windows.Forms.Panel
    Friend WithEvents tsGFE_ As System.Windows.Forms.ToolStrip
    Friend WithEvents tsADD_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsPrintOpt_ As System.Windows.Forms.ToolStripComboBox

End Class
