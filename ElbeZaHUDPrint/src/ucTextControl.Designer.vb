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
        Me.txTextControl_ = New TXTextControl.TextControl
        Me.SuspendLayout()
        '
        'txTextControl_
        '
        Me.txTextControl_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txTextControl_.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txTextControl_.Location = New System.Drawing.Point(0, 0)
        Me.txTextControl_.Name = "txTextControl_"
        Me.txTextControl_.Size = New System.Drawing.Size(411, 379)
        Me.txTextControl_.TabIndex = 0
        Me.txTextControl_.ViewMode = TXTextControl.ViewMode.PageView
        '
        'ucTextControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.txTextControl_)
        Me.Name = "ucTextControl"
        Me.Size = New System.Drawing.Size(411, 379)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txTextControl_ As TXTextControl.TextControl

End Class
