<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTemplateTextControl
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTemplateTextControl))
        Me.pnlMain_ = New System.Windows.Forms.Panel
        Me.TsPreview_ = New System.Windows.Forms.ToolStrip
        Me.tsPrint_ = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsSaveRTF = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsSavePDF_ = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsEmailPDF_ = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsSaveToCache = New System.Windows.Forms.ToolStripButton
        Me.tssRestore = New System.Windows.Forms.ToolStripSeparator
        Me.tsRestore = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.tsSpellCheck_ = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsClose = New System.Windows.Forms.ToolStripButton
        Me.pnlMain_.SuspendLayout()
        Me.TsPreview_.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain_
        '
        Me.pnlMain_.Controls.Add(Me.TsPreview_)
        Me.pnlMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain_.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain_.Name = "pnlMain_"
        Me.pnlMain_.Size = New System.Drawing.Size(763, 517)
        Me.pnlMain_.TabIndex = 0
        '
        'TsPreview_
        '
        Me.TsPreview_.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsPrint_, Me.ToolStripSeparator2, Me.tsSaveRTF, Me.ToolStripSeparator1, Me.tsSavePDF_, Me.ToolStripSeparator3, Me.tsEmailPDF_, Me.ToolStripSeparator5, Me.tsSaveToCache, Me.tssRestore, Me.tsRestore, Me.ToolStripSeparator8, Me.tsSpellCheck_, Me.ToolStripSeparator4, Me.tsClose})
        Me.TsPreview_.Location = New System.Drawing.Point(0, 0)
        Me.TsPreview_.Name = "TsPreview_"
        Me.TsPreview_.Size = New System.Drawing.Size(763, 25)
        Me.TsPreview_.TabIndex = 2
        Me.TsPreview_.Text = "ToolStrip1"
        '
        'tsPrint_
        '
        Me.tsPrint_.Image = My.Resources.Main.Print
        Me.tsPrint_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPrint_.Name = "tsPrint_"
        Me.tsPrint_.Size = New System.Drawing.Size(49, 22)
        Me.tsPrint_.Text = "&Print"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsSaveRTF
        '
        Me.tsSaveRTF.Image = My.Resources.Main.word
        Me.tsSaveRTF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSaveRTF.Name = "tsSaveRTF"
        Me.tsSaveRTF.Size = New System.Drawing.Size(94, 22)
        Me.tsSaveRTF.Text = "Save as Word"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsSavePDF_
        '
        Me.tsSavePDF_.Image = My.Resources.Main.pdf
        Me.tsSavePDF_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSavePDF_.Name = "tsSavePDF_"
        Me.tsSavePDF_.Size = New System.Drawing.Size(87, 22)
        Me.tsSavePDF_.Text = "Save as PDF"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsEmailPDF_
        '
        Me.tsEmailPDF_.Image = My.Resources.Main.Email
        Me.tsEmailPDF_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsEmailPDF_.Name = "tsEmailPDF_"
        Me.tsEmailPDF_.Size = New System.Drawing.Size(124, 22)
        Me.tsEmailPDF_.Text = "Save as PDF && Email"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsSaveToCache
        '
        Me.tsSaveToCache.Image = My.Resources.Main.imgSave
        Me.tsSaveToCache.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSaveToCache.Name = "tsSaveToCache"
        Me.tsSaveToCache.Size = New System.Drawing.Size(123, 22)
        Me.tsSaveToCache.Text = "Save Form Changes"
        '
        'tssRestore
        '
        Me.tssRestore.Name = "tssRestore"
        Me.tssRestore.Size = New System.Drawing.Size(6, 25)
        '
        'tsRestore
        '
        Me.tsRestore.Image = My.Resources.Main.Restart
        Me.tsRestore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsRestore.Name = "tsRestore"
        Me.tsRestore.Size = New System.Drawing.Size(92, 22)
        Me.tsRestore.Text = "Restore Form"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'tsSpellCheck_
        '
        Me.tsSpellCheck_.Image = My.Resources.Main.SpellCheck
        Me.tsSpellCheck_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSpellCheck_.Name = "tsSpellCheck_"
        Me.tsSpellCheck_.Size = New System.Drawing.Size(81, 22)
        Me.tsSpellCheck_.Text = "Spell Check"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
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
        'frmTemplateTextControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(763, 517)
        Me.Controls.Add(Me.pnlMain_)
        Me.KeyPreview = True
        Me.Name = "frmTemplateTextControl"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preview"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlMain_.ResumeLayout(False)
        Me.pnlMain_.PerformLayout()
        Me.TsPreview_.ResumeLayout(False)
        Me.TsPreview_.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain_ As System.Windows.Forms.Panel
    Friend WithEvents TsPreview_ As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsPrint_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSavePDF_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsEmailPDF_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSaveRTF As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tssRestore As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSaveToCache As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsRestore As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSpellCheck_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
End Class
