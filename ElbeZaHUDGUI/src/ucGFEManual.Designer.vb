<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucGFEManual
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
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
        Me.pnlNoTol_ = New System.Windows.Forms.Panel()
        Me.pnlTenTol_ = New System.Windows.Forms.Panel()
        Me.pnlZeroTol_ = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'pnlNoTol_
        '
        Me.pnlNoTol_.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlNoTol_.Location = New System.Drawing.Point(0, 524)
        Me.pnlNoTol_.Name = "pnlNoTol_"
        Me.pnlNoTol_.Size = New System.Drawing.Size(545, 204)
        Me.pnlNoTol_.TabIndex = 6
        '
        'pnlTenTol_
        '
        Me.pnlTenTol_.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTenTol_.Location = New System.Drawing.Point(0, 213)
        Me.pnlTenTol_.Name = "pnlTenTol_"
        Me.pnlTenTol_.Size = New System.Drawing.Size(545, 311)
        Me.pnlTenTol_.TabIndex = 5
        '
        'pnlZeroTol_
        '
        Me.pnlZeroTol_.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlZeroTol_.Location = New System.Drawing.Point(0, 0)
        Me.pnlZeroTol_.Name = "pnlZeroTol_"
        Me.pnlZeroTol_.Size = New System.Drawing.Size(545, 213)
        Me.pnlZeroTol_.TabIndex = 4
        '
        'ucGFEManual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.pnlNoTol_)
        Me.Controls.Add(Me.pnlTenTol_)
        Me.Controls.Add(Me.pnlZeroTol_)
        Me.Name = "ucGFEManual"
        Me.Size = New System.Drawing.Size(545, 730)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlNoTol_ As System.Windows.Forms.Panel
    Friend WithEvents pnlTenTol_ As System.Windows.Forms.Panel
    Friend WithEvents pnlZeroTol_ As System.Windows.Forms.Panel

End Class
