Imports TXTextControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucPreview
    Inherits System.Windows.Forms.UserControl

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Windows Form Designer generated code
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextPreview = New TXTextControl.TextControl
        Me.SuspendLayout()
        '
        'TextPreview
        '
        Me.TextPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextPreview.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextPreview.Location = New System.Drawing.Point(0, 0)
        Me.TextPreview.Name = "TextPreview"
        Me.TextPreview.Size = New System.Drawing.Size(411, 379)
        Me.TextPreview.TabIndex = 1
        Me.TextPreview.Text = "TextPreview"
        Me.TextPreview.ViewMode = TXTextControl.ViewMode.PrintLayout
        '
        'ucPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.TextPreview)
        Me.Name = "ucPreview"
        Me.Size = New System.Drawing.Size(411, 379)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents TextPreview As TXTextControl.TextControl

End Class
