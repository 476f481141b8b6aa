<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportViewer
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
        Me.pnlRV_ = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'pnlRV_
        '
        Me.pnlRV_.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRV_.Location = New System.Drawing.Point(3, 1)
        Me.pnlRV_.Name = "pnlRV_"
        Me.pnlRV_.Size = New System.Drawing.Size(652, 413)
        Me.pnlRV_.TabIndex = 3
        '
        'ReportViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(658, 415)
        Me.Controls.Add(Me.pnlRV_)
        Me.Name = "ReportViewer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ledger Statement"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlRV_ As System.Windows.Forms.Panel
    Friend WithEvents ReportViewer_ As Microsoft.Reporting.WinForms.ReportViewer
End Class
