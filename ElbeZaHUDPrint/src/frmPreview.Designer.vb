<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreview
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreview))
        Me.pnlMain_ = New System.Windows.Forms.Panel
        Me.TsPreview_ = New System.Windows.Forms.ToolStrip
        Me.tsEdit_ = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tsClose = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsPrint_ = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsSavePDF_ = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsEmailPDF_ = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsSaveRTF = New System.Windows.Forms.ToolStripButton
        Me.pnlOption_ = New System.Windows.Forms.Panel
        Me.optLetter_ = New System.Windows.Forms.RadioButton
        Me.optLegal_ = New System.Windows.Forms.RadioButton
        Me.bbTop_ = New TXTextControl.ButtonBar
        Me.TsPreview_.SuspendLayout()
        Me.pnlOption_.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain_
        '
        Me.pnlMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain_.Location = New System.Drawing.Point(0, 53)
        Me.pnlMain_.Name = "pnlMain_"
        Me.pnlMain_.Size = New System.Drawing.Size(532, 464)
        Me.pnlMain_.TabIndex = 0
        '
        'TsPreview_
        '
        Me.TsPreview_.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsEdit_, Me.ToolStripSeparator6, Me.tsClose, Me.ToolStripSeparator3, Me.ToolStripSeparator1, Me.tsPrint_, Me.ToolStripSeparator2, Me.tsSavePDF_, Me.ToolStripSeparator4, Me.tsEmailPDF_, Me.ToolStripSeparator5, Me.tsSaveRTF})
        Me.TsPreview_.Location = New System.Drawing.Point(0, 0)
        Me.TsPreview_.Name = "TsPreview_"
        Me.TsPreview_.Size = New System.Drawing.Size(532, 25)
        Me.TsPreview_.TabIndex = 1
        Me.TsPreview_.Text = "ToolStrip1"
        '
        'tsEdit_
        '
        Me.tsEdit_.Image = My.Resources.Main.edit
        Me.tsEdit_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsEdit_.Name = "tsEdit_"
        Me.tsEdit_.Size = New System.Drawing.Size(45, 22)
        Me.tsEdit_.Text = "&Edit"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsPrint_
        '
        Me.tsPrint_.Image = My.Resources.Main.imgPrint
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
        'tsSavePDF_
        '
        Me.tsSavePDF_.Image = My.Resources.Main.pdf
        Me.tsSavePDF_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSavePDF_.Name = "tsSavePDF_"
        Me.tsSavePDF_.Size = New System.Drawing.Size(87, 22)
        Me.tsSavePDF_.Text = "Save as PDF"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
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
        'tsSaveRTF
        '
        Me.tsSaveRTF.Image = My.Resources.Main.word
        Me.tsSaveRTF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsSaveRTF.Name = "tsSaveRTF"
        Me.tsSaveRTF.Size = New System.Drawing.Size(87, 22)
        Me.tsSaveRTF.Text = "Save as RTF"
        '
        'pnlOption_
        '
        Me.pnlOption_.BackColor = System.Drawing.Color.Transparent
        Me.pnlOption_.Controls.Add(Me.optLetter_)
        Me.pnlOption_.Controls.Add(Me.optLegal_)
        Me.pnlOption_.Location = New System.Drawing.Point(0, 56)
        Me.pnlOption_.Name = "pnlOption_"
        Me.pnlOption_.Size = New System.Drawing.Size(133, 26)
        Me.pnlOption_.TabIndex = 2
        '
        'optLetter_
        '
        Me.optLetter_.AutoSize = True
        Me.optLetter_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLetter_.Location = New System.Drawing.Point(68, 4)
        Me.optLetter_.Margin = New System.Windows.Forms.Padding(4)
        Me.optLetter_.Name = "optLetter_"
        Me.optLetter_.Size = New System.Drawing.Size(58, 17)
        Me.optLetter_.TabIndex = 2
        Me.optLetter_.TabStop = True
        Me.optLetter_.Text = "Letter"
        Me.optLetter_.UseVisualStyleBackColor = True
        '
        'optLegal_
        '
        Me.optLegal_.AutoSize = True
        Me.optLegal_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLegal_.Location = New System.Drawing.Point(4, 4)
        Me.optLegal_.Margin = New System.Windows.Forms.Padding(4)
        Me.optLegal_.Name = "optLegal_"
        Me.optLegal_.Size = New System.Drawing.Size(56, 17)
        Me.optLegal_.TabIndex = 1
        Me.optLegal_.TabStop = True
        Me.optLegal_.Text = "Legal"
        Me.optLegal_.UseVisualStyleBackColor = True
        '
        'bbTop_
        '
        Me.bbTop_.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbTop_.Location = New System.Drawing.Point(0, 25)
        Me.bbTop_.Name = "bbTop_"
        Me.bbTop_.Size = New System.Drawing.Size(532, 28)
        Me.bbTop_.TabIndex = 7
        Me.bbTop_.TabStop = False
        Me.bbTop_.Text = "ButtonBar1"
        Me.bbTop_.Visible = False
        '
        'frmPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(532, 517)
        Me.Controls.Add(Me.pnlOption_)
        Me.Controls.Add(Me.pnlMain_)
        Me.Controls.Add(Me.bbTop_)
        Me.Controls.Add(Me.TsPreview_)
        Me.KeyPreview = True
        Me.Name = "frmPreview"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preview"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TsPreview_.ResumeLayout(False)
        Me.TsPreview_.PerformLayout()
        Me.pnlOption_.ResumeLayout(False)
        Me.pnlOption_.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMain_ As System.Windows.Forms.Panel
    Friend WithEvents TsPreview_ As System.Windows.Forms.ToolStrip
    Friend WithEvents pnlOption_ As System.Windows.Forms.Panel
    Friend WithEvents optLetter_ As System.Windows.Forms.RadioButton
    Friend WithEvents optLegal_ As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsPrint_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSavePDF_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsEmailPDF_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSaveRTF As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsEdit_ As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bbTop_ As TXTextControl.ButtonBar
End Class
