Imports Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms
Imports ElbeZa.HUD.BO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaskListGrid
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
        Me.pnlTasks_ = New System.Windows.Forms.Panel
        Me.Label159 = New System.Windows.Forms.Label
        Me.pnlMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain_
        '
        Me.pnlMain_.Controls.Add(Me.pnlTasks_)
        Me.pnlMain_.Controls.Add(Me.Label159)
        Me.pnlMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain_.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain_.Name = "pnlMain_"
        Me.pnlMain_.Size = New System.Drawing.Size(689, 577)
        Me.pnlMain_.TabIndex = 3
        '
        'pnlTasks_
        '
        Me.pnlTasks_.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTasks_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTasks_.Location = New System.Drawing.Point(3, 26)
        Me.pnlTasks_.Name = "pnlTasks_"
        Me.pnlTasks_.Size = New System.Drawing.Size(683, 548)
        Me.pnlTasks_.TabIndex = 6
        '
        'Label159
        '
        Me.Label159.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label159.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.ForeColor = System.Drawing.Color.Blue
        Me.Label159.Location = New System.Drawing.Point(3, 5)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(673, 35)
        Me.Label159.TabIndex = 5
        Me.Label159.Text = "Manage file status by tracking task progress. You can add new tasks, remove tasks" & _
            ", update status of the each task and print a Task report."
        '
        'TaskListGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.Controls.Add(Me.pnlMain_)
        Me.Name = "TaskListGrid"
        Me.Size = New System.Drawing.Size(689, 577)
        Me.pnlMain_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain_ As System.Windows.Forms.Panel
    Friend WithEvents pnlTasks_ As System.Windows.Forms.Panel
    Friend WithEvents Label159 As System.Windows.Forms.Label

End Class
