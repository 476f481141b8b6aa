Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InsuranceCertificate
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
        Me.tabInsCoverage_ = New System.Windows.Forms.TabPage
        Me.tabInsCertificate_ = New System.Windows.Forms.TabControl
        Me.tabInsCertificate_.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabInsCoverage_
        '
        Me.tabInsCoverage_.Location = New System.Drawing.Point(4, 22)
        Me.tabInsCoverage_.Name = "tabInsCoverage_"
        Me.tabInsCoverage_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInsCoverage_.Size = New System.Drawing.Size(806, 540)
        Me.tabInsCoverage_.TabIndex = 0
        Me.tabInsCoverage_.Text = "Insurance Coverage"
        Me.tabInsCoverage_.UseVisualStyleBackColor = True
        '
        'tabInsCertificate_
        '
        Me.tabInsCertificate_.Controls.Add(Me.tabInsCoverage_)
        Me.tabInsCertificate_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabInsCertificate_.Location = New System.Drawing.Point(0, 0)
        Me.tabInsCertificate_.Name = "tabInsCertificate_"
        Me.tabInsCertificate_.SelectedIndex = 0
        Me.tabInsCertificate_.Size = New System.Drawing.Size(814, 566)
        Me.tabInsCertificate_.TabIndex = 2
        '
        'InsuranceCertificate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.tabInsCertificate_)
        Me.Name = "InsuranceCertificate"
        Me.Size = New System.Drawing.Size(814, 566)
        Me.tabInsCertificate_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabInsCoverage_ As System.Windows.Forms.TabPage
    Friend WithEvents tabInsCertificate_ As System.Windows.Forms.TabControl

End Class
End Namespace
