Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PriorPendingActionsSummary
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
        Me.grpPriorPendingActions = New System.Windows.Forms.GroupBox
        Me.pnlPriorPendingActions = New System.Windows.Forms.Panel
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.grpPriorPendingActions.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPriorPendingActions
        '
        Me.grpPriorPendingActions.Controls.Add(Me.pnlPriorPendingActions)
        Me.grpPriorPendingActions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPriorPendingActions.Location = New System.Drawing.Point(3, 0)
        Me.grpPriorPendingActions.Name = "grpPriorPendingActions"
        Me.grpPriorPendingActions.Size = New System.Drawing.Size(764, 336)
        Me.grpPriorPendingActions.TabIndex = 0
        Me.grpPriorPendingActions.TabStop = False
        Me.grpPriorPendingActions.Text = "Prior/Pending Actions"
        '
        'pnlPriorPendingActions
        '
        Me.pnlPriorPendingActions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPriorPendingActions.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPriorPendingActions.Location = New System.Drawing.Point(3, 17)
        Me.pnlPriorPendingActions.Name = "pnlPriorPendingActions"
        Me.pnlPriorPendingActions.Size = New System.Drawing.Size(758, 316)
        Me.pnlPriorPendingActions.TabIndex = 0
        '
        'txtComments
        '
        Me.txtComments.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.Location = New System.Drawing.Point(5, 356)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(760, 45)
        Me.txtComments.TabIndex = 2
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(3, 425)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(762, 78)
        Me.txtNotes.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 339)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Comments"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(4, 406)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(328, 15)
        Me.lblNotes.TabIndex = 3
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with CIS) :"
        '
        'PriorPendingActionsSummary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpPriorPendingActions)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblNotes)
        Me.Name = "PriorPendingActionsSummary"
        Me.Size = New System.Drawing.Size(780, 815)
        Me.grpPriorPendingActions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpPriorPendingActions As System.Windows.Forms.GroupBox
    Friend WithEvents pnlPriorPendingActions As System.Windows.Forms.Panel
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label

End Class
End Namespace
