<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSellersList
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
        Me.grpSeller_ = New Infragistics.Win.Misc.UltraGroupBox
        Me.pnlMain_ = New System.Windows.Forms.Panel
        Me.tabMain_ = New System.Windows.Forms.TabControl
        CType(Me.grpSeller_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSeller_.SuspendLayout()
        Me.pnlMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSeller_
        '
        Me.grpSeller_.Controls.Add(Me.pnlMain_)
        Me.grpSeller_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpSeller_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSeller_.Location = New System.Drawing.Point(0, 0)
        Me.grpSeller_.Name = "grpSeller_"
        Me.grpSeller_.Size = New System.Drawing.Size(550, 199)
        Me.grpSeller_.TabIndex = 3
        Me.grpSeller_.Text = "Seller(s) Information"
        Me.grpSeller_.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'pnlMain_
        '
        Me.pnlMain_.Controls.Add(Me.tabMain_)
        Me.pnlMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain_.Location = New System.Drawing.Point(2, 18)
        Me.pnlMain_.Name = "pnlMain_"
        Me.pnlMain_.Size = New System.Drawing.Size(546, 179)
        Me.pnlMain_.TabIndex = 1
        '
        'tabMain_
        '
        Me.tabMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain_.Location = New System.Drawing.Point(0, 0)
        Me.tabMain_.Name = "tabMain_"
        Me.tabMain_.SelectedIndex = 0
        Me.tabMain_.Size = New System.Drawing.Size(546, 179)
        Me.tabMain_.TabIndex = 0
        '
        'ucSellersList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.grpSeller_)
        Me.Name = "ucSellersList"
        Me.Size = New System.Drawing.Size(550, 199)
        CType(Me.grpSeller_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSeller_.ResumeLayout(False)
        Me.pnlMain_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpSeller_ As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents pnlMain_ As System.Windows.Forms.Panel
    Friend WithEvents tabMain_ As System.Windows.Forms.TabControl

End Class
