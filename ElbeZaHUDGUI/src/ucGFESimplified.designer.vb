<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucGFESimplified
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucGFESimplified))
        Me.pnlGrid_ = New System.Windows.Forms.Panel
        Me.pnlButton_ = New System.Windows.Forms.Panel
        Me.btnClose_ = New System.Windows.Forms.Button
        Me.Label152 = New System.Windows.Forms.Label
        Me.btnPrint_ = New System.Windows.Forms.Button
        Me.pnlButton_.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlGrid_
        '
        Me.pnlGrid_.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlGrid_.Location = New System.Drawing.Point(0, 50)
        Me.pnlGrid_.Name = "pnlGrid_"
        Me.pnlGrid_.Size = New System.Drawing.Size(545, 311)
        Me.pnlGrid_.TabIndex = 0
        '
        'pnlButton_
        '
        Me.pnlButton_.Controls.Add(Me.btnPrint_)
        Me.pnlButton_.Controls.Add(Me.btnClose_)
        Me.pnlButton_.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButton_.Location = New System.Drawing.Point(0, 361)
        Me.pnlButton_.Name = "pnlButton_"
        Me.pnlButton_.Size = New System.Drawing.Size(545, 30)
        Me.pnlButton_.TabIndex = 1
        '
        'btnClose_
        '
        Me.btnClose_.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose_.Location = New System.Drawing.Point(474, 4)
        Me.btnClose_.Name = "btnClose_"
        Me.btnClose_.Size = New System.Drawing.Size(68, 23)
        Me.btnClose_.TabIndex = 0
        Me.btnClose_.Text = "Close"
        Me.btnClose_.UseVisualStyleBackColor = True
        '
        'Label152
        '
        Me.Label152.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label152.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.ForeColor = System.Drawing.Color.Blue
        Me.Label152.Location = New System.Drawing.Point(4, 0)
        Me.Label152.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(537, 47)
        Me.Label152.TabIndex = 98
        Me.Label152.Text = resources.GetString("Label152.Text")
        '
        'btnPrint_
        '
        Me.btnPrint_.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint_.Location = New System.Drawing.Point(400, 4)
        Me.btnPrint_.Name = "btnPrint_"
        Me.btnPrint_.Size = New System.Drawing.Size(68, 23)
        Me.btnPrint_.TabIndex = 1
        Me.btnPrint_.Text = "Print"
        Me.btnPrint_.UseVisualStyleBackColor = True
        '
        'ucGFESimplified
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.Label152)
        Me.Controls.Add(Me.pnlGrid_)
        Me.Controls.Add(Me.pnlButton_)
        Me.Name = "ucGFESimplified"
        Me.Size = New System.Drawing.Size(545, 391)
        Me.pnlButton_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlGrid_ As System.Windows.Forms.Panel
    Friend WithEvents pnlButton_ As System.Windows.Forms.Panel
    Friend WithEvents btnClose_ As System.Windows.Forms.Button
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents btnPrint_ As System.Windows.Forms.Button

End Class
