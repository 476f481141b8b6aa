Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWsSpousalsList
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
        Me.grpWorksheet_ = New Infragistics.Win.Misc.UltraGroupBox()
        Me.pnlMain_ = New System.Windows.Forms.Panel()
        Me.tabMain_ = New System.Windows.Forms.TabControl()
        CType(Me.grpWorksheet_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWorksheet_.SuspendLayout()
        Me.pnlMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpWorksheet_
        '
        Me.grpWorksheet_.Controls.Add(Me.pnlMain_)
        Me.grpWorksheet_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpWorksheet_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpWorksheet_.Location = New System.Drawing.Point(0, 0)
        Me.grpWorksheet_.Name = "grpWorksheet_"
        Me.grpWorksheet_.Size = New System.Drawing.Size(586, 271)
        Me.grpWorksheet_.TabIndex = 5
        '
        'pnlMain_
        '
        Me.pnlMain_.Controls.Add(Me.tabMain_)
        Me.pnlMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain_.Location = New System.Drawing.Point(3, 0)
        Me.pnlMain_.Name = "pnlMain_"
        Me.pnlMain_.Size = New System.Drawing.Size(580, 268)
        Me.pnlMain_.TabIndex = 1
        '
        'tabMain_
        '
        Me.tabMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain_.Location = New System.Drawing.Point(0, 0)
        Me.tabMain_.Name = "tabMain_"
        Me.tabMain_.SelectedIndex = 0
        Me.tabMain_.Size = New System.Drawing.Size(580, 268)
        Me.tabMain_.TabIndex = 0
        Me.tabMain_.TabStop = False
        '
        'ucWsSpousalsList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpWorksheet_)
        Me.Name = "ucWsSpousalsList"
        Me.Size = New System.Drawing.Size(586, 271)
        CType(Me.grpWorksheet_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWorksheet_.ResumeLayout(False)
        Me.pnlMain_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpWorksheet_ As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents pnlMain_ As System.Windows.Forms.Panel
    Friend WithEvents tabMain_ As System.Windows.Forms.TabControl
End Class
End Namespace
