<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewOrderStatus
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.pnlGrid_ = New System.Windows.Forms.Panel
        Me.btnPrint_ = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'pnlGrid_
        '
        Me.pnlGrid_.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlGrid_.Location = New System.Drawing.Point(0, 0)
        Me.pnlGrid_.Name = "pnlGrid_"
        Me.pnlGrid_.Size = New System.Drawing.Size(681, 244)
        Me.pnlGrid_.TabIndex = 1
        '
        'btnPrint_
        '
        Me.btnPrint_.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint_.Location = New System.Drawing.Point(545, 250)
        Me.btnPrint_.Name = "btnPrint_"
        Me.btnPrint_.Size = New System.Drawing.Size(65, 23)
        Me.btnPrint_.TabIndex = 6
        Me.btnPrint_.Text = "&Print"
        Me.btnPrint_.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(616, 250)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmViewOrderStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(682, 280)
        Me.Controls.Add(Me.btnPrint_)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.pnlGrid_)
        Me.Name = "frmViewOrderStatus"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Order Status"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlGrid_ As System.Windows.Forms.Panel
	Friend WithEvents btnPrint_ As System.Windows.Forms.Button
	Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
