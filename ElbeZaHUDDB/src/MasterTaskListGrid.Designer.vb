<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MasterTaskListGrid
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
        Me.pnlMain_ = New System.Windows.Forms.Panel
        Me.pnlMasterTasks = New System.Windows.Forms.Panel
        Me.lblMessage = New System.Windows.Forms.Label
        Me.pnlMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain_
        '
        Me.pnlMain_.Controls.Add(Me.lblMessage)
        Me.pnlMain_.Controls.Add(Me.pnlMasterTasks)
        Me.pnlMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain_.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain_.Name = "pnlMain_"
        Me.pnlMain_.Size = New System.Drawing.Size(511, 377)
        Me.pnlMain_.TabIndex = 2
        '
        'pnlMasterTasks
        '
        Me.pnlMasterTasks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMasterTasks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMasterTasks.Location = New System.Drawing.Point(3, 40)
        Me.pnlMasterTasks.Name = "pnlMasterTasks"
        Me.pnlMasterTasks.Size = New System.Drawing.Size(506, 330)
        Me.pnlMasterTasks.TabIndex = 1
        '
        'lblMessage
        '
        Me.lblMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMessage.BackColor = System.Drawing.SystemColors.Window
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Blue
        Me.lblMessage.Location = New System.Drawing.Point(3, 2)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(504, 35)
        Me.lblMessage.TabIndex = 6
        '
        'MasterTaskListGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.pnlMain_)
        Me.Name = "MasterTaskListGrid"
        Me.Size = New System.Drawing.Size(511, 377)
        Me.pnlMain_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain_ As System.Windows.Forms.Panel
    Friend WithEvents pnlMasterTasks As System.Windows.Forms.Panel
    Friend WithEvents lblMessage As System.Windows.Forms.Label

End Class
