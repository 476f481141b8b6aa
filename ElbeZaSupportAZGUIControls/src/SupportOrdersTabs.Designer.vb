<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SupportOrdersTabs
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
        Me.tabSupportOrders_ = New System.Windows.Forms.TabControl
        Me.tabSupportOrder_ = New System.Windows.Forms.TabPage
        Me.tabSupportModification_ = New System.Windows.Forms.TabPage
        Me.tabSupportOrders_.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabSupportOrders_
        '
        Me.tabSupportOrders_.Controls.Add(Me.tabSupportOrder_)
        Me.tabSupportOrders_.Controls.Add(Me.tabSupportModification_)
        Me.tabSupportOrders_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSupportOrders_.ItemSize = New System.Drawing.Size(49, 18)
        Me.tabSupportOrders_.Location = New System.Drawing.Point(0, 0)
        Me.tabSupportOrders_.Name = "tabSupportOrders_"
        Me.tabSupportOrders_.SelectedIndex = 0
        Me.tabSupportOrders_.Size = New System.Drawing.Size(717, 451)
        Me.tabSupportOrders_.TabIndex = 1
        '
        'tabSupportOrder_
        '
        Me.tabSupportOrder_.Location = New System.Drawing.Point(4, 22)
        Me.tabSupportOrder_.Name = "tabSupportOrder_"
        Me.tabSupportOrder_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSupportOrder_.Size = New System.Drawing.Size(709, 425)
        Me.tabSupportOrder_.TabIndex = 0
        Me.tabSupportOrder_.Text = "Support Order"
        Me.tabSupportOrder_.UseVisualStyleBackColor = True
        '
        'tabSupportModification_
        '
        Me.tabSupportModification_.Location = New System.Drawing.Point(4, 22)
        Me.tabSupportModification_.Name = "tabSupportModification_"
        Me.tabSupportModification_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSupportModification_.Size = New System.Drawing.Size(709, 425)
        Me.tabSupportModification_.TabIndex = 1
        Me.tabSupportModification_.Text = "Support Modification"
        Me.tabSupportModification_.UseVisualStyleBackColor = True
        '
        'SupportOrdersTabs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.tabSupportOrders_)
        Me.Name = "SupportOrdersTabs"
        Me.Size = New System.Drawing.Size(717, 451)
        Me.tabSupportOrders_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabSupportOrders_ As System.Windows.Forms.TabControl
    Friend WithEvents tabSupportOrder_ As System.Windows.Forms.TabPage
    Friend WithEvents tabSupportModification_ As System.Windows.Forms.TabPage

End Class
