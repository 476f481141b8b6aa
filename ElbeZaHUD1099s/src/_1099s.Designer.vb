<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _1099s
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_1099s))
        Me.pnlSeller_ = New System.Windows.Forms.Panel
        Me.grpTransaction_ = New Infragistics.Win.Misc.UltraGroupBox
        Me.pnlTrans_ = New System.Windows.Forms.Panel
        Me.ToolStripFiler_ = New System.Windows.Forms.ToolStrip
        Me.tsReImport = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsEditFiler = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        CType(Me.grpTransaction_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTransaction_.SuspendLayout()
        Me.ToolStripFiler_.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSeller_
        '
        Me.pnlSeller_.AutoScroll = True
        Me.pnlSeller_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSeller_.Location = New System.Drawing.Point(0, 270)
        Me.pnlSeller_.Name = "pnlSeller_"
        Me.pnlSeller_.Size = New System.Drawing.Size(689, 452)
        Me.pnlSeller_.TabIndex = 3
        '
        'grpTransaction_
        '
        Me.grpTransaction_.Controls.Add(Me.pnlTrans_)
        Me.grpTransaction_.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpTransaction_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTransaction_.Location = New System.Drawing.Point(0, 25)
        Me.grpTransaction_.Name = "grpTransaction_"
        Me.grpTransaction_.Size = New System.Drawing.Size(689, 245)
        Me.grpTransaction_.TabIndex = 0
        Me.grpTransaction_.Text = "Transaction Information"
        Me.grpTransaction_.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'pnlTrans_
        '
        Me.pnlTrans_.AutoScroll = True
        Me.pnlTrans_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTrans_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTrans_.Location = New System.Drawing.Point(2, 18)
        Me.pnlTrans_.Name = "pnlTrans_"
        Me.pnlTrans_.Size = New System.Drawing.Size(685, 225)
        Me.pnlTrans_.TabIndex = 2
        '
        'ToolStripFiler_
        '
        Me.ToolStripFiler_.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsReImport, Me.ToolStripSeparator5, Me.tsEditFiler, Me.ToolStripSeparator3})
        Me.ToolStripFiler_.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripFiler_.Name = "ToolStripFiler_"
        Me.ToolStripFiler_.Size = New System.Drawing.Size(689, 25)
        Me.ToolStripFiler_.TabIndex = 4
        Me.ToolStripFiler_.Text = "ToolStrip1"
        '
        'tsReImport
        '
        Me.tsReImport.Image = CType(resources.GetObject("tsReImport.Image"), System.Drawing.Image)
        Me.tsReImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsReImport.Name = "tsReImport"
        Me.tsReImport.Size = New System.Drawing.Size(103, 22)
        Me.tsReImport.Text = "Re-Import 1099"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsEditFiler
        '
        Me.tsEditFiler.Image = CType(resources.GetObject("tsEditFiler.Image"), System.Drawing.Image)
        Me.tsEditFiler.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsEditFiler.Name = "tsEditFiler"
        Me.tsEditFiler.Size = New System.Drawing.Size(127, 22)
        Me.tsEditFiler.Text = "Edit Filer Information"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        '_1099s
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlSeller_)
        Me.Controls.Add(Me.grpTransaction_)
        Me.Controls.Add(Me.ToolStripFiler_)
        Me.Name = "_1099s"
        Me.Size = New System.Drawing.Size(689, 722)
        CType(Me.grpTransaction_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTransaction_.ResumeLayout(False)
        Me.ToolStripFiler_.ResumeLayout(False)
        Me.ToolStripFiler_.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpTransaction_ As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents pnlSeller_ As System.Windows.Forms.Panel
    Friend WithEvents pnlTrans_ As System.Windows.Forms.Panel
    Friend WithEvents ToolStripFiler_ As System.Windows.Forms.ToolStrip
    Friend WithEvents tsEditFiler As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsReImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator

End Class
