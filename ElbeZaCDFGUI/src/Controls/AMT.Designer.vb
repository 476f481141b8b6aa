Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AMT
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pnlTopSummary = New System.Windows.Forms.Panel
        Me.grpItemDed = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpAdjustment = New Infragistics.Win.Misc.UltraGroupBox
        Me.pnlSelfCalc = New System.Windows.Forms.Panel
        CType(Me.grpItemDed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpAdjustment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTopSummary
        '
        Me.pnlTopSummary.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopSummary.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopSummary.Name = "pnlTopSummary"
        Me.pnlTopSummary.Size = New System.Drawing.Size(428, 53)
        Me.pnlTopSummary.TabIndex = 1
        '
        'grpItemDed
        '
        Me.grpItemDed.Dock = System.Windows.Forms.DockStyle.Top
        Appearance1.FontData.BoldAsString = "True"
        Me.grpItemDed.HeaderAppearance = Appearance1
        Me.grpItemDed.Location = New System.Drawing.Point(0, 53)
        Me.grpItemDed.Name = "grpItemDed"
        Me.grpItemDed.Size = New System.Drawing.Size(428, 166)
        Me.grpItemDed.TabIndex = 0
        Me.grpItemDed.Text = "Itemized Deductions Allowed for AMT"
        '
        'grpAdjustment
        '
        Me.grpAdjustment.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.FontData.BoldAsString = "True"
        Me.grpAdjustment.HeaderAppearance = Appearance2
        Me.grpAdjustment.Location = New System.Drawing.Point(0, 219)
        Me.grpAdjustment.Name = "grpAdjustment"
        Me.grpAdjustment.Size = New System.Drawing.Size(428, 224)
        Me.grpAdjustment.TabIndex = 1
        Me.grpAdjustment.Text = "AMT Adjustments (Income Additions)"
        '
        'pnlSelfCalc
        '
        Me.pnlSelfCalc.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSelfCalc.Location = New System.Drawing.Point(0, 443)
        Me.pnlSelfCalc.Name = "pnlSelfCalc"
        Me.pnlSelfCalc.Size = New System.Drawing.Size(428, 57)
        Me.pnlSelfCalc.TabIndex = 2
        '
        'AMT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlSelfCalc)
        Me.Controls.Add(Me.grpAdjustment)
        Me.Controls.Add(Me.grpItemDed)
        Me.Controls.Add(Me.pnlTopSummary)
        Me.Name = "AMT"
        Me.Size = New System.Drawing.Size(428, 504)
        CType(Me.grpItemDed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpAdjustment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlSelfCalc As System.Windows.Forms.Panel
    Friend WithEvents grpItemDed As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpAdjustment As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents pnlTopSummary As System.Windows.Forms.Panel

End Class
End Namespace
