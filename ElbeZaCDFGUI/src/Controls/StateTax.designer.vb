Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StateTax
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
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpSummary = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpNotes = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.grpAdjustmentDed = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpTaxCredit = New Infragistics.Win.Misc.UltraGroupBox
        CType(Me.grpSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNotes.SuspendLayout()
        CType(Me.grpAdjustmentDed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpTaxCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpSummary
        '
        Me.grpSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.FontData.BoldAsString = "True"
        Me.grpSummary.HeaderAppearance = Appearance3
        Me.grpSummary.Location = New System.Drawing.Point(0, 224)
        Me.grpSummary.Name = "grpSummary"
        Me.grpSummary.Size = New System.Drawing.Size(518, 251)
        Me.grpSummary.TabIndex = 5
        Me.grpSummary.Text = "Summary"
        Me.grpSummary.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'grpNotes
        '
        Me.grpNotes.Controls.Add(Me.txtNotes)
        Me.grpNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Appearance4.FontData.BoldAsString = "True"
        Me.grpNotes.HeaderAppearance = Appearance4
        Me.grpNotes.Location = New System.Drawing.Point(0, 477)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Size = New System.Drawing.Size(518, 90)
        Me.grpNotes.TabIndex = 7
        Me.grpNotes.Text = "Notes"
        Me.grpNotes.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'txtNotes
        '
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(2, 18)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(514, 70)
        Me.txtNotes.TabIndex = 0
        '
        'grpAdjustmentDed
        '
        Me.grpAdjustmentDed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Appearance1.FontData.BoldAsString = "True"
        Me.grpAdjustmentDed.HeaderAppearance = Appearance1
        Me.grpAdjustmentDed.Location = New System.Drawing.Point(0, 0)
        Me.grpAdjustmentDed.Name = "grpAdjustmentDed"
        Me.grpAdjustmentDed.Size = New System.Drawing.Size(518, 122)
        Me.grpAdjustmentDed.TabIndex = 8
        Me.grpAdjustmentDed.Text = "State Adjustment/Deductions"
        Me.grpAdjustmentDed.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'grpTaxCredit
        '
        Me.grpTaxCredit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.FontData.BoldAsString = "True"
        Me.grpTaxCredit.HeaderAppearance = Appearance2
        Me.grpTaxCredit.Location = New System.Drawing.Point(0, 124)
        Me.grpTaxCredit.Name = "grpTaxCredit"
        Me.grpTaxCredit.Size = New System.Drawing.Size(518, 98)
        Me.grpTaxCredit.TabIndex = 9
        Me.grpTaxCredit.Text = "State Tax Credits"
        Me.grpTaxCredit.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'StateTax
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpTaxCredit)
        Me.Controls.Add(Me.grpAdjustmentDed)
        Me.Controls.Add(Me.grpNotes)
        Me.Controls.Add(Me.grpSummary)
        Me.Name = "StateTax"
        Me.Size = New System.Drawing.Size(518, 567)
        CType(Me.grpSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNotes.ResumeLayout(False)
        Me.grpNotes.PerformLayout()
        CType(Me.grpAdjustmentDed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpTaxCredit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpSummary As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpNotes As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents grpAdjustmentDed As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpTaxCredit As Infragistics.Win.Misc.UltraGroupBox
End Class
End Namespace
