<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDocsTasks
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
        Me.tbLinkedDocuments_ = New System.Windows.Forms.TabPage
        Me.tbTasks_ = New System.Windows.Forms.TabPage
        Me.tbMain_ = New System.Windows.Forms.TabControl
        Me.tbCaseNotes_ = New System.Windows.Forms.TabPage
        Me.tbMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbLinkedDocuments_
        '
        Me.tbLinkedDocuments_.Location = New System.Drawing.Point(4, 22)
        Me.tbLinkedDocuments_.Name = "tbLinkedDocuments_"
        Me.tbLinkedDocuments_.Padding = New System.Windows.Forms.Padding(3)
        Me.tbLinkedDocuments_.Size = New System.Drawing.Size(692, 328)
        Me.tbLinkedDocuments_.TabIndex = 1
        Me.tbLinkedDocuments_.Text = "LinkedDocs"
        Me.tbLinkedDocuments_.UseVisualStyleBackColor = True
        '
        'tbTasks_
        '
        Me.tbTasks_.AutoScroll = True
        Me.tbTasks_.Location = New System.Drawing.Point(4, 22)
        Me.tbTasks_.Name = "tbTasks_"
        Me.tbTasks_.Padding = New System.Windows.Forms.Padding(3)
        Me.tbTasks_.Size = New System.Drawing.Size(692, 328)
        Me.tbTasks_.TabIndex = 0
        Me.tbTasks_.Text = "Tasks"
        Me.tbTasks_.UseVisualStyleBackColor = True
        '
        'tbMain_
        '
        Me.tbMain_.Controls.Add(Me.tbTasks_)
        Me.tbMain_.Controls.Add(Me.tbCaseNotes_)
        Me.tbMain_.Controls.Add(Me.tbLinkedDocuments_)
        Me.tbMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbMain_.Location = New System.Drawing.Point(0, 0)
        Me.tbMain_.Name = "tbMain_"
        Me.tbMain_.SelectedIndex = 0
        Me.tbMain_.Size = New System.Drawing.Size(700, 354)
        Me.tbMain_.TabIndex = 1
        '
        'tbCaseNotes_
        '
        Me.tbCaseNotes_.AutoScroll = True
        Me.tbCaseNotes_.Location = New System.Drawing.Point(4, 22)
        Me.tbCaseNotes_.Name = "tbCaseNotes_"
        Me.tbCaseNotes_.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCaseNotes_.Size = New System.Drawing.Size(692, 328)
        Me.tbCaseNotes_.TabIndex = 2
        Me.tbCaseNotes_.Text = "Case Notes"
        Me.tbCaseNotes_.UseVisualStyleBackColor = True
        '
        'ucDocsTasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tbMain_)
        Me.Name = "ucDocsTasks"
        Me.Size = New System.Drawing.Size(700, 354)
        Me.tbMain_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbLinkedDocuments_ As System.Windows.Forms.TabPage
    Friend WithEvents tbTasks_ As System.Windows.Forms.TabPage
    Friend WithEvents tbMain_ As System.Windows.Forms.TabControl
    Friend WithEvents tbCaseNotes_ As System.Windows.Forms.TabPage

End Class
