Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommissionSheet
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
        Me.tabCommissionSummary_ = New System.Windows.Forms.TabPage
        Me.tabctrlCommission_ = New System.Windows.Forms.TabControl
        Me.tabctrlCommission_.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabCommissionSummary_
        '
        Me.tabCommissionSummary_.Location = New System.Drawing.Point(4, 22)
        Me.tabCommissionSummary_.Name = "tabCommissionSummary_"
        Me.tabCommissionSummary_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCommissionSummary_.Size = New System.Drawing.Size(806, 540)
        Me.tabCommissionSummary_.TabIndex = 0
        Me.tabCommissionSummary_.Text = "Commision/Bonus Not Included"
        Me.tabCommissionSummary_.UseVisualStyleBackColor = True
        '
        'tabctrlCommission_
        '
        Me.tabctrlCommission_.Controls.Add(Me.tabCommissionSummary_)
        Me.tabctrlCommission_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabctrlCommission_.Location = New System.Drawing.Point(0, 0)
        Me.tabctrlCommission_.Name = "tabctrlCommission_"
        Me.tabctrlCommission_.SelectedIndex = 0
        Me.tabctrlCommission_.Size = New System.Drawing.Size(814, 566)
        Me.tabctrlCommission_.TabIndex = 5
        '
        'CommissionSheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.tabctrlCommission_)
        Me.Name = "CommissionSheet"
        Me.Size = New System.Drawing.Size(814, 566)
        Me.tabctrlCommission_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabCommissionSummary_ As System.Windows.Forms.TabPage
    Friend WithEvents tabctrlCommission_ As System.Windows.Forms.TabControl

End Class
End Namespace
