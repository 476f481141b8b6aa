<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.grpSuppWS = New System.Windows.Forms.GroupBox
        Me.chkChildSupWS = New System.Windows.Forms.CheckBox
        Me.grpBackgroundData = New System.Windows.Forms.GroupBox
        Me.chkSupportWSAlerts = New System.Windows.Forms.CheckBox
        Me.chkTimeLog = New System.Windows.Forms.CheckBox
        Me.chkInternalCaseNotes = New System.Windows.Forms.CheckBox
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.btnUnselectAll = New System.Windows.Forms.Button
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.pnlMain_.SuspendLayout()
        Me.grpSuppWS.SuspendLayout()
        Me.grpBackgroundData.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain_
        '
        Me.pnlMain_.AutoScroll = True
        Me.pnlMain_.Controls.Add(Me.grpBackgroundData)
        Me.pnlMain_.Controls.Add(Me.grpSuppWS)
        Me.pnlMain_.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain_.Location = New System.Drawing.Point(0, 1)
        Me.pnlMain_.Name = "pnlMain_"
        Me.pnlMain_.Size = New System.Drawing.Size(490, 155)
        Me.pnlMain_.TabIndex = 2
        '
        'grpSuppWS
        '
        Me.grpSuppWS.Controls.Add(Me.chkChildSupWS)
        Me.grpSuppWS.Location = New System.Drawing.Point(4, 8)
        Me.grpSuppWS.Name = "grpSuppWS"
        Me.grpSuppWS.Size = New System.Drawing.Size(484, 41)
        Me.grpSuppWS.TabIndex = 6
        Me.grpSuppWS.TabStop = False
        Me.grpSuppWS.Text = "Support Worksheets"
        '
        'chkChildSupWS
        '
        Me.chkChildSupWS.AutoSize = True
        Me.chkChildSupWS.Location = New System.Drawing.Point(21, 16)
        Me.chkChildSupWS.Name = "chkChildSupWS"
        Me.chkChildSupWS.Size = New System.Drawing.Size(168, 19)
        Me.chkChildSupWS.TabIndex = 0
        Me.chkChildSupWS.Text = "Child Support Worksheet"
        Me.chkChildSupWS.UseVisualStyleBackColor = True
        '
        'grpBackgroundData
        '
        Me.grpBackgroundData.Controls.Add(Me.chkSupportWSAlerts)
        Me.grpBackgroundData.Controls.Add(Me.chkTimeLog)
        Me.grpBackgroundData.Controls.Add(Me.chkInternalCaseNotes)
        Me.grpBackgroundData.Location = New System.Drawing.Point(4, 58)
        Me.grpBackgroundData.Name = "grpBackgroundData"
        Me.grpBackgroundData.Size = New System.Drawing.Size(484, 92)
        Me.grpBackgroundData.TabIndex = 10
        Me.grpBackgroundData.TabStop = False
        Me.grpBackgroundData.Text = "Background Data"
        '
        'chkSupportWSAlerts
        '
        Me.chkSupportWSAlerts.AutoSize = True
        Me.chkSupportWSAlerts.Location = New System.Drawing.Point(21, 66)
        Me.chkSupportWSAlerts.Name = "chkSupportWSAlerts"
        Me.chkSupportWSAlerts.Size = New System.Drawing.Size(174, 19)
        Me.chkSupportWSAlerts.TabIndex = 3
        Me.chkSupportWSAlerts.Text = "Support Worksheet Alerts"
        Me.chkSupportWSAlerts.UseVisualStyleBackColor = True
        '
        'chkTimeLog
        '
        Me.chkTimeLog.AutoSize = True
        Me.chkTimeLog.Location = New System.Drawing.Point(21, 41)
        Me.chkTimeLog.Name = "chkTimeLog"
        Me.chkTimeLog.Size = New System.Drawing.Size(78, 19)
        Me.chkTimeLog.TabIndex = 2
        Me.chkTimeLog.Text = "Time Log"
        Me.chkTimeLog.UseVisualStyleBackColor = True
        '
        'chkInternalCaseNotes
        '
        Me.chkInternalCaseNotes.AutoSize = True
        Me.chkInternalCaseNotes.Location = New System.Drawing.Point(21, 16)
        Me.chkInternalCaseNotes.Name = "chkInternalCaseNotes"
        Me.chkInternalCaseNotes.Size = New System.Drawing.Size(137, 19)
        Me.chkInternalCaseNotes.TabIndex = 0
        Me.chkInternalCaseNotes.Text = "Internal Case Notes"
        Me.chkInternalCaseNotes.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.Location = New System.Drawing.Point(333, 4)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 1
        Me.btnPreview.Text = "&Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(414, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectAll.Location = New System.Drawing.Point(12, 3)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectAll.TabIndex = 5
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnUnselectAll
        '
        Me.btnUnselectAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnselectAll.Location = New System.Drawing.Point(93, 3)
        Me.btnUnselectAll.Name = "btnUnselectAll"
        Me.btnUnselectAll.Size = New System.Drawing.Size(95, 23)
        Me.btnUnselectAll.TabIndex = 6
        Me.btnUnselectAll.Text = "Unselect All"
        Me.btnUnselectAll.UseVisualStyleBackColor = True
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnUnselectAll)
        Me.pnlButtons.Controls.Add(Me.btnSelectAll)
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnPreview)
        Me.pnlButtons.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlButtons.Location = New System.Drawing.Point(0, 162)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(490, 31)
        Me.pnlButtons.TabIndex = 2
        '
        'frmPrintOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(490, 204)
        Me.Controls.Add(Me.pnlMain_)
        Me.Controls.Add(Me.pnlButtons)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Options"
        Me.pnlMain_.ResumeLayout(False)
        Me.grpSuppWS.ResumeLayout(False)
        Me.grpSuppWS.PerformLayout()
        Me.grpBackgroundData.ResumeLayout(False)
        Me.grpBackgroundData.PerformLayout()
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents pnlMain_ As System.Windows.Forms.Panel
    Friend WithEvents grpSuppWS As System.Windows.Forms.GroupBox
    Friend WithEvents chkChildSupWS As System.Windows.Forms.CheckBox
    Friend WithEvents grpBackgroundData As System.Windows.Forms.GroupBox
    Friend WithEvents chkSupportWSAlerts As System.Windows.Forms.CheckBox
    Friend WithEvents chkTimeLog As System.Windows.Forms.CheckBox
    Friend WithEvents chkInternalCaseNotes As System.Windows.Forms.CheckBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnUnselectAll As System.Windows.Forms.Button
    Private WithEvents pnlButtons As System.Windows.Forms.Panel
End Class
