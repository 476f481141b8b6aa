Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucChildreInfo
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
        Me.grpThisChildren = New System.Windows.Forms.GroupBox
        Me.pnThisChildrenInfo = New System.Windows.Forms.Panel
        Me.grpOtherChildren = New System.Windows.Forms.GroupBox
        Me.pnlOtherChildrenInfo = New System.Windows.Forms.Panel
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtChildrenNotes = New System.Windows.Forms.TextBox
        Me.grpThisChildren.SuspendLayout()
        Me.grpOtherChildren.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpThisChildren
        '
        Me.grpThisChildren.Controls.Add(Me.pnThisChildrenInfo)
        Me.grpThisChildren.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpThisChildren.Location = New System.Drawing.Point(6, 1)
        Me.grpThisChildren.Name = "grpThisChildren"
        Me.grpThisChildren.Size = New System.Drawing.Size(764, 210)
        Me.grpThisChildren.TabIndex = 1
        Me.grpThisChildren.TabStop = False
        Me.grpThisChildren.Text = "Child(ren) From This Relationship"
        '
        'pnThisChildrenInfo
        '
        Me.pnThisChildrenInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnThisChildrenInfo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnThisChildrenInfo.Location = New System.Drawing.Point(3, 17)
        Me.pnThisChildrenInfo.Name = "pnThisChildrenInfo"
        Me.pnThisChildrenInfo.Size = New System.Drawing.Size(758, 190)
        Me.pnThisChildrenInfo.TabIndex = 0
        '
        'grpOtherChildren
        '
        Me.grpOtherChildren.Controls.Add(Me.pnlOtherChildrenInfo)
        Me.grpOtherChildren.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOtherChildren.Location = New System.Drawing.Point(6, 217)
        Me.grpOtherChildren.Name = "grpOtherChildren"
        Me.grpOtherChildren.Size = New System.Drawing.Size(764, 210)
        Me.grpOtherChildren.TabIndex = 2
        Me.grpOtherChildren.TabStop = False
        Me.grpOtherChildren.Text = "Child(ren) From Other Relationship"
        '
        'pnlOtherChildrenInfo
        '
        Me.pnlOtherChildrenInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOtherChildrenInfo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOtherChildrenInfo.Location = New System.Drawing.Point(3, 17)
        Me.pnlOtherChildrenInfo.Name = "pnlOtherChildrenInfo"
        Me.pnlOtherChildrenInfo.Size = New System.Drawing.Size(758, 190)
        Me.pnlOtherChildrenInfo.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(16, 433)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(279, 15)
        Me.Label25.TabIndex = 85
        Me.Label25.Text = "Notes (for internal use only - will not be printed) :"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtChildrenNotes
        '
        Me.txtChildrenNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildrenNotes.Location = New System.Drawing.Point(9, 451)
        Me.txtChildrenNotes.Multiline = True
        Me.txtChildrenNotes.Name = "txtChildrenNotes"
        Me.txtChildrenNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtChildrenNotes.Size = New System.Drawing.Size(761, 78)
        Me.txtChildrenNotes.TabIndex = 84
        '
        'ucChildreInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtChildrenNotes)
        Me.Controls.Add(Me.grpOtherChildren)
        Me.Controls.Add(Me.grpThisChildren)
        Me.Name = "ucChildreInfo"
        Me.Size = New System.Drawing.Size(780, 534)
        Me.grpThisChildren.ResumeLayout(False)
        Me.grpOtherChildren.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpThisChildren As System.Windows.Forms.GroupBox
    Friend WithEvents pnThisChildrenInfo As System.Windows.Forms.Panel
    Friend WithEvents grpOtherChildren As System.Windows.Forms.GroupBox
    Friend WithEvents pnlOtherChildrenInfo As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtChildrenNotes As System.Windows.Forms.TextBox

End Class
End Namespace
