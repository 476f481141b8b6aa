Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmploymentBenefitsSheet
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
        Me.tabEmploymentBenefitsSummary_ = New System.Windows.Forms.TabPage
        Me.tabctrlEmploymentBenefits_ = New System.Windows.Forms.TabControl
        Me.tabctrlEmploymentBenefits_.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabEmploymentBenefitsSummary_
        '
        Me.tabEmploymentBenefitsSummary_.Location = New System.Drawing.Point(4, 22)
        Me.tabEmploymentBenefitsSummary_.Name = "tabEmploymentBenefitsSummary_"
        Me.tabEmploymentBenefitsSummary_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEmploymentBenefitsSummary_.Size = New System.Drawing.Size(806, 540)
        Me.tabEmploymentBenefitsSummary_.TabIndex = 0
        Me.tabEmploymentBenefitsSummary_.Text = "Employment Benefits Summary"
        Me.tabEmploymentBenefitsSummary_.UseVisualStyleBackColor = True
        '
        'tabctrlEmploymentBenefits_
        '
        Me.tabctrlEmploymentBenefits_.Controls.Add(Me.tabEmploymentBenefitsSummary_)
        Me.tabctrlEmploymentBenefits_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabctrlEmploymentBenefits_.Location = New System.Drawing.Point(0, 0)
        Me.tabctrlEmploymentBenefits_.Name = "tabctrlEmploymentBenefits_"
        Me.tabctrlEmploymentBenefits_.SelectedIndex = 0
        Me.tabctrlEmploymentBenefits_.Size = New System.Drawing.Size(814, 566)
        Me.tabctrlEmploymentBenefits_.TabIndex = 4
        '
        'EmploymentBenefitsSheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tabctrlEmploymentBenefits_)
        Me.Name = "EmploymentBenefitsSheet"
        Me.Size = New System.Drawing.Size(814, 566)
        Me.tabctrlEmploymentBenefits_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabEmploymentBenefitsSummary_ As System.Windows.Forms.TabPage
    Friend WithEvents tabctrlEmploymentBenefits_ As System.Windows.Forms.TabControl

End Class
End Namespace
