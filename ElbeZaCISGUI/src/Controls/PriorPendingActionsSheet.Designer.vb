Namespace Controls
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class PriorPendingActionsSheet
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
            Me.tabPriorActionsSummary_ = New System.Windows.Forms.TabPage
            Me.tabctrlPriorPendingActions_ = New System.Windows.Forms.TabControl
            Me.tabctrlPriorPendingActions_.SuspendLayout()
            Me.SuspendLayout()
            '
            'tabPriorActionsSummary_
            '
            Me.tabPriorActionsSummary_.Location = New System.Drawing.Point(4, 22)
            Me.tabPriorActionsSummary_.Name = "tabPriorActionsSummary_"
            Me.tabPriorActionsSummary_.Padding = New System.Windows.Forms.Padding(3)
            Me.tabPriorActionsSummary_.Size = New System.Drawing.Size(806, 540)
            Me.tabPriorActionsSummary_.TabIndex = 0
            Me.tabPriorActionsSummary_.Text = "Prior/Pending Actions Summary"
            Me.tabPriorActionsSummary_.UseVisualStyleBackColor = True
            '
            'tabctrlPriorPendingActions_
            '
            Me.tabctrlPriorPendingActions_.Controls.Add(Me.tabPriorActionsSummary_)
            Me.tabctrlPriorPendingActions_.Dock = System.Windows.Forms.DockStyle.Fill
            Me.tabctrlPriorPendingActions_.Location = New System.Drawing.Point(0, 0)
            Me.tabctrlPriorPendingActions_.Name = "tabctrlPriorPendingActions_"
            Me.tabctrlPriorPendingActions_.SelectedIndex = 0
            Me.tabctrlPriorPendingActions_.Size = New System.Drawing.Size(814, 566)
            Me.tabctrlPriorPendingActions_.TabIndex = 3
            '
            'PriorPendingActionsSheet
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.Controls.Add(Me.tabctrlPriorPendingActions_)
            Me.Name = "PriorPendingActionsSheet"
            Me.Size = New System.Drawing.Size(814, 566)
            Me.tabctrlPriorPendingActions_.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents tabPriorActionsSummary_ As System.Windows.Forms.TabPage
        Friend WithEvents tabctrlPriorPendingActions_ As System.Windows.Forms.TabControl

    End Class
End Namespace
