<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditTemplate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditTemplate))
        Me.TsPreview_ = New System.Windows.Forms.ToolStrip()
        Me.tsPrint_ = New System.Windows.Forms.ToolStripButton()
        Me.tsSepPrint = New System.Windows.Forms.ToolStripSeparator()
        Me.tsEdit_ = New System.Windows.Forms.ToolStripButton()
        Me.tsSepEdit = New System.Windows.Forms.ToolStripSeparator()
        Me.tsSave_ = New System.Windows.Forms.ToolStripButton()
        Me.tsSepSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsClose = New System.Windows.Forms.ToolStripButton()
        Me.tsSepClose = New System.Windows.Forms.ToolStripSeparator()
        Me.pnlMain_ = New System.Windows.Forms.Panel()
        Me.bbTop_ = New TXTextControl.ButtonBar()
        Me.tsTxTable_ = New Elbeza.Tx14TableToolStrip()
        Me.TsPreview_.SuspendLayout()
        Me.SuspendLayout()
        '
        'TsPreview_
        '
        Me.TsPreview_.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsPrint_, Me.tsSepPrint, Me.tsEdit_, Me.tsSepEdit, Me.tsSave_, Me.tsSepSave, Me.tsClose, Me.tsSepClose})
        Me.TsPreview_.Location = New System.Drawing.Point(0, 0)
        Me.TsPreview_.Name = "TsPreview_"
        Me.TsPreview_.Size = New System.Drawing.Size(477, 25)
        Me.TsPreview_.TabIndex = 3
        Me.TsPreview_.Text = "ToolStrip1"
        '
        'tsPrint_
        '
        Me.tsPrint_.Image = My.Resources.Main.imgPrint
        Me.tsPrint_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPrint_.Name = "tsPrint_"
        Me.tsPrint_.Size = New System.Drawing.Size(49, 22)
        Me.tsPrint_.Text = "&Print"
        '
        'tsSepPrint
        '
        Me.tsSepPrint.Name = "tsSepPrint"
        Me.tsSepPrint.Size = New System.Drawing.Size(6, 25)
        '
        'tsEdit_
        '
        Me.tsEdit_.Image = My.Resources.Main.edit
        Me.tsEdit_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsEdit_.Name = "tsEdit_"
        Me.tsEdit_.Size = New System.Drawing.Size(45, 22)
        Me.tsEdit_.Text = "&Edit"
        '
        'tsSepEdit
        '
        Me.tsSepEdit.Name = "tsSepEdit"
        Me.tsSepEdit.Size = New System.Drawing.Size(6, 25)
        '
        'tsSave_
        '
        Me.tsSave_.Image = My.Resources.Main.imgSave
        Me.tsSave_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSave_.Name = "tsSave_"
        Me.tsSave_.Size = New System.Drawing.Size(51, 22)
        Me.tsSave_.Text = "&Save"
        '
        'tsSepSave
        '
        Me.tsSepSave.Name = "tsSepSave"
        Me.tsSepSave.Size = New System.Drawing.Size(6, 25)
        '
        'tsClose
        '
        Me.tsClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsClose.Image = CType(resources.GetObject("tsClose.Image"), System.Drawing.Image)
        Me.tsClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsClose.Name = "tsClose"
        Me.tsClose.Size = New System.Drawing.Size(37, 22)
        Me.tsClose.Text = "&Close"
        '
        'tsSepClose
        '
        Me.tsSepClose.Name = "tsSepClose"
        Me.tsSepClose.Size = New System.Drawing.Size(6, 25)
        '
        'pnlMain_
        '
        Me.pnlMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain_.Location = New System.Drawing.Point(0, 78)
        Me.pnlMain_.Name = "pnlMain_"
        Me.pnlMain_.Size = New System.Drawing.Size(477, 306)
        Me.pnlMain_.TabIndex = 4
        '
        'bbTop_
        '
        Me.bbTop_.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbTop_.Location = New System.Drawing.Point(0, 25)
        Me.bbTop_.Name = "bbTop_"
        Me.bbTop_.Size = New System.Drawing.Size(477, 28)
        Me.bbTop_.TabIndex = 5
        Me.bbTop_.TabStop = False
        Me.bbTop_.Text = "ButtonBar1"
        Me.bbTop_.Visible = False
        '
        'tsTxTable_
        '
        Me.tsTxTable_.Dock = System.Windows.Forms.DockStyle.Top
        Me.tsTxTable_.Location = New System.Drawing.Point(0, 53)
        Me.tsTxTable_.Name = "tsTxTable_"
        Me.tsTxTable_.Size = New System.Drawing.Size(477, 25)
        Me.tsTxTable_.TabIndex = 8
        Me.tsTxTable_.TextControl = Nothing
        Me.tsTxTable_.Visible = False
        '
        'frmEditTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(477, 384)
        Me.Controls.Add(Me.pnlMain_)
        Me.Controls.Add(Me.tsTxTable_)
        Me.Controls.Add(Me.bbTop_)
        Me.Controls.Add(Me.TsPreview_)
        Me.Name = "frmEditTemplate"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preview/Edit Template"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TsPreview_.ResumeLayout(False)
        Me.TsPreview_.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TsPreview_ As System.Windows.Forms.ToolStrip
    Friend WithEvents tsEdit_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSepEdit As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSave_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSepSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMain_ As System.Windows.Forms.Panel
    Friend WithEvents bbTop_ As TXTextControl.ButtonBar
    Friend WithEvents tsPrint_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSepPrint As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSepClose As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsTxTable_ As Elbeza.Tx14TableToolStrip
End Class
