<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTextControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.bbTop_ = New TXTextControl.ButtonBar
        Me.SuspendLayout()
        '
        'bbTop_
        '
        Me.bbTop_.Dock = System.Windows.Forms.DockStyle.Top
        Me.bbTop_.Location = New System.Drawing.Point(0, 0)
        Me.bbTop_.Name = "bbTop_"
        Me.bbTop_.Size = New System.Drawing.Size(411, 28)
        Me.bbTop_.TabIndex = 4
        Me.bbTop_.TabStop = False
        Me.bbTop_.Text = "ButtonBar1"
        Me.bbTop_.Visible = False
        '
        'ucTextControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.bbTop_)
        Me.Name = "ucTextControl"
        Me.Size = New System.Drawing.Size(411, 379)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bbTop_ As TXTextControl.ButtonBar

End Class
