<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReleaseTrack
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReleaseTrack))
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.pnTrack_ = New System.Windows.Forms.Panel
        Me.pnlOrder_ = New System.Windows.Forms.Panel
        Me.grpOrder_ = New Infragistics.Win.Misc.UltraGroupBox
        Me.ToolStripFiler_ = New System.Windows.Forms.ToolStrip
        Me.tsReImport = New System.Windows.Forms.ToolStripButton
        Me.tsHelpItem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsReleaseSettings_ = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsRTSrvAct_ = New System.Windows.Forms.ToolStripMenuItem
        Me.tsEditFiler_ = New System.Windows.Forms.ToolStripMenuItem
        Me.tsPayoffLetter_ = New System.Windows.Forms.ToolStripMenuItem
        Me.tsPayoffEdit_ = New System.Windows.Forms.ToolStripMenuItem
        Me.tsPayoffRestore_ = New System.Windows.Forms.ToolStripMenuItem
        Me.tsESInvoice_ = New System.Windows.Forms.ToolStripMenuItem
        Me.tsESInvEdit_ = New System.Windows.Forms.ToolStripMenuItem
        Me.tsESInvRestore_ = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.grpOrder_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOrder_.SuspendLayout()
        Me.ToolStripFiler_.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'pnTrack_
        '
        Me.pnTrack_.AutoScroll = True
        Me.pnTrack_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnTrack_.Location = New System.Drawing.Point(0, 338)
        Me.pnTrack_.Name = "pnTrack_"
        Me.pnTrack_.Size = New System.Drawing.Size(689, 384)
        Me.pnTrack_.TabIndex = 6
        '
        'pnlOrder_
        '
        Me.pnlOrder_.AutoScroll = True
        Me.pnlOrder_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOrder_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOrder_.Location = New System.Drawing.Point(2, 18)
        Me.pnlOrder_.Name = "pnlOrder_"
        Me.pnlOrder_.Size = New System.Drawing.Size(685, 293)
        Me.pnlOrder_.TabIndex = 2
        '
        'grpOrder_
        '
        Me.grpOrder_.Controls.Add(Me.pnlOrder_)
        Me.grpOrder_.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpOrder_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOrder_.Location = New System.Drawing.Point(0, 25)
        Me.grpOrder_.Name = "grpOrder_"
        Me.grpOrder_.Size = New System.Drawing.Size(689, 313)
        Me.grpOrder_.TabIndex = 5
        Me.grpOrder_.Text = "Order Information"
        Me.grpOrder_.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ToolStripFiler_
        '
        Me.ToolStripFiler_.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsReImport, Me.ToolStripSeparator5, Me.tsHelpItem, Me.ToolStripSeparator1, Me.tsReleaseSettings_})
        Me.ToolStripFiler_.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripFiler_.Name = "ToolStripFiler_"
        Me.ToolStripFiler_.Size = New System.Drawing.Size(689, 25)
        Me.ToolStripFiler_.TabIndex = 7
        Me.ToolStripFiler_.Text = "ToolStrip1"
        '
        'tsReImport
        '
        Me.tsReImport.Image = My.Resources.Main.imgRefresh
        Me.tsReImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsReImport.Name = "tsReImport"
        Me.tsReImport.Size = New System.Drawing.Size(76, 22)
        Me.tsReImport.Text = "Re-Import"
        '
        'tsHelpItem
        '
        Me.tsHelpItem.Image = My.Resources.Main.Help
        Me.tsHelpItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsHelpItem.Name = "tsHelpItem"
        Me.tsHelpItem.Size = New System.Drawing.Size(118, 22)
        Me.tsHelpItem.Text = "Release Track Help"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsReleaseSettings_
        '
        Me.tsReleaseSettings_.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsReleaseSettings_.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsRTSrvAct_, Me.tsEditFiler_, Me.tsPayoffLetter_, Me.tsESInvoice_})
        Me.tsReleaseSettings_.Image = CType(resources.GetObject("tsReleaseSettings_.Image"), System.Drawing.Image)
        Me.tsReleaseSettings_.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsReleaseSettings_.Name = "tsReleaseSettings_"
        Me.tsReleaseSettings_.Size = New System.Drawing.Size(100, 22)
        Me.tsReleaseSettings_.Text = "Release Settings"
        '
        'tsRTSrvAct_
        '
        Me.tsRTSrvAct_.Image = My.Resources.Main.add
        Me.tsRTSrvAct_.Name = "tsRTSrvAct_"
        Me.tsRTSrvAct_.Size = New System.Drawing.Size(264, 22)
        Me.tsRTSrvAct_.Text = "Create Release Tracking Service Acct"
        '
        'tsEditFiler_
        '
        Me.tsEditFiler_.Image = My.Resources.Main.edit
        Me.tsEditFiler_.Name = "tsEditFiler_"
        Me.tsEditFiler_.Size = New System.Drawing.Size(264, 22)
        Me.tsEditFiler_.Text = "Edit Filer Information"
        '
        'tsPayoffLetter_
        '
        Me.tsPayoffLetter_.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsPayoffEdit_, Me.tsPayoffRestore_})
        Me.tsPayoffLetter_.Name = "tsPayoffLetter_"
        Me.tsPayoffLetter_.Size = New System.Drawing.Size(264, 22)
        Me.tsPayoffLetter_.Text = "Payoff Letter Template"
        '
        'tsPayoffEdit_
        '
        Me.tsPayoffEdit_.Name = "tsPayoffEdit_"
        Me.tsPayoffEdit_.Size = New System.Drawing.Size(152, 22)
        Me.tsPayoffEdit_.Text = "Edit"
        '
        'tsPayoffRestore_
        '
        Me.tsPayoffRestore_.Name = "tsPayoffRestore_"
        Me.tsPayoffRestore_.Size = New System.Drawing.Size(152, 22)
        Me.tsPayoffRestore_.Text = "Restore"
        '
        'tsESInvoice_
        '
        Me.tsESInvoice_.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsESInvEdit_, Me.tsESInvRestore_})
        Me.tsESInvoice_.Image = My.Resources.Main.Invoice
        Me.tsESInvoice_.Name = "tsESInvoice_"
        Me.tsESInvoice_.Size = New System.Drawing.Size(264, 22)
        Me.tsESInvoice_.Text = "ValdaLor Invoice Template"
        '
        'tsESInvEdit_
        '
        Me.tsESInvEdit_.Name = "tsESInvEdit_"
        Me.tsESInvEdit_.Size = New System.Drawing.Size(152, 22)
        Me.tsESInvEdit_.Text = "Edit"
        '
        'tsESInvRestore_
        '
        Me.tsESInvRestore_.Name = "tsESInvRestore_"
        Me.tsESInvRestore_.Size = New System.Drawing.Size(152, 22)
        Me.tsESInvRestore_.Text = "Restore"
        '
        'ReleaseTrack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnTrack_)
        Me.Controls.Add(Me.grpOrder_)
        Me.Controls.Add(Me.ToolStripFiler_)
        Me.Name = "ReleaseTrack"
        Me.Size = New System.Drawing.Size(689, 722)
        CType(Me.grpOrder_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOrder_.ResumeLayout(False)
        Me.ToolStripFiler_.ResumeLayout(False)
        Me.ToolStripFiler_.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsReImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnTrack_ As System.Windows.Forms.Panel
    Friend WithEvents pnlOrder_ As System.Windows.Forms.Panel
    Friend WithEvents grpOrder_ As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ToolStripFiler_ As System.Windows.Forms.ToolStrip
    Friend WithEvents tsReleaseSettings_ As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsRTSrvAct_ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsPayoffLetter_ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsPayoffEdit_ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsPayoffRestore_ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsESInvoice_ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsESInvEdit_ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsESInvRestore_ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsEditFiler_ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsHelpItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
