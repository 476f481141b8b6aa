<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucLinkedDocs
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucLinkedDocs))
        Me.pnlMain_ = New System.Windows.Forms.Panel
        Me.pnlLinkedDocs_ = New System.Windows.Forms.Panel
        Me.Label159 = New System.Windows.Forms.Label
        Me.pnlMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain_
        '
        Me.pnlMain_.Controls.Add(Me.pnlLinkedDocs_)
        Me.pnlMain_.Controls.Add(Me.Label159)
        Me.pnlMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain_.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain_.Name = "pnlMain_"
        Me.pnlMain_.Size = New System.Drawing.Size(689, 588)
        Me.pnlMain_.TabIndex = 4
        '
        'pnlLinkedDocs_
        '
        Me.pnlLinkedDocs_.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLinkedDocs_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLinkedDocs_.Location = New System.Drawing.Point(3, 36)
        Me.pnlLinkedDocs_.Name = "pnlLinkedDocs_"
        Me.pnlLinkedDocs_.Size = New System.Drawing.Size(683, 549)
        Me.pnlLinkedDocs_.TabIndex = 8
        '
        'Label159
        '
        Me.Label159.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label159.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.ForeColor = System.Drawing.Color.Blue
        Me.Label159.Location = New System.Drawing.Point(3, 4)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(673, 35)
        Me.Label159.TabIndex = 7
        Me.Label159.Text = resources.GetString("Label159.Text")
        '
        'ucLinkedDocs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlMain_)
        Me.Name = "ucLinkedDocs"
        Me.Size = New System.Drawing.Size(689, 588)
        Me.pnlMain_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain_ As System.Windows.Forms.Panel
    Friend WithEvents pnlLinkedDocs_ As System.Windows.Forms.Panel
    Friend WithEvents Label159 As System.Windows.Forms.Label

End Class
