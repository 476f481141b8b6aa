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
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.grpCIS = New System.Windows.Forms.GroupBox()
    Me.chkHE = New System.Windows.Forms.CheckBox()
    Me.chkAttachments = New System.Windows.Forms.CheckBox()
    Me.chkCISMainPages = New System.Windows.Forms.CheckBox()
    Me.grpBackgroundData = New System.Windows.Forms.GroupBox()
    Me.chkWSAlerts = New System.Windows.Forms.CheckBox()
    Me.chkCheckAllBackGround = New System.Windows.Forms.CheckBox()
    Me.chkTimeLog = New System.Windows.Forms.CheckBox()
    Me.chkIncomeTaxAllocation = New System.Windows.Forms.CheckBox()
    Me.chkIncome_TaxReport = New System.Windows.Forms.CheckBox()
    Me.chkCaseNotes = New System.Windows.Forms.CheckBox()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.chkCheckAllAttachments = New System.Windows.Forms.CheckBox()
    Me.chkCommisionBonuses = New System.Windows.Forms.CheckBox()
    Me.chkEmpBenefitSummary = New System.Windows.Forms.CheckBox()
    Me.chkPriorFamilyActions = New System.Windows.Forms.CheckBox()
    Me.chkInsCertification = New System.Windows.Forms.CheckBox()
    Me.chkConfLitigantSheet = New System.Windows.Forms.CheckBox()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.chkCheckAllPagesAndWS = New System.Windows.Forms.CheckBox()
    Me.chkSole = New System.Windows.Forms.CheckBox()
    Me.chkShared = New System.Windows.Forms.CheckBox()
    Me.chkODD_NCP = New System.Windows.Forms.CheckBox()
    Me.chkNonCustodialChildCare = New System.Windows.Forms.CheckBox()
    Me.chkCustodialChildCare = New System.Windows.Forms.CheckBox()
    Me.chkODD_CP = New System.Windows.Forms.CheckBox()
    Me.pnlButtons = New System.Windows.Forms.Panel()
    Me.btnCancel = New System.Windows.Forms.Button()
    Me.btnPreview = New System.Windows.Forms.Button()
    Me.chkPreview = New System.Windows.Forms.CheckBox()
    Me.chkALD = New System.Windows.Forms.CheckBox()
    Me.Panel1.SuspendLayout()
    Me.grpCIS.SuspendLayout()
    Me.grpBackgroundData.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.pnlButtons.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.grpCIS)
    Me.Panel1.Controls.Add(Me.grpBackgroundData)
    Me.Panel1.Controls.Add(Me.GroupBox3)
    Me.Panel1.Controls.Add(Me.GroupBox2)
    Me.Panel1.Location = New System.Drawing.Point(1, 5)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(736, 358)
    Me.Panel1.TabIndex = 0
    '
    'grpCIS
    '
    Me.grpCIS.Controls.Add(Me.chkALD)
    Me.grpCIS.Controls.Add(Me.chkHE)
    Me.grpCIS.Controls.Add(Me.chkAttachments)
    Me.grpCIS.Controls.Add(Me.chkCISMainPages)
    Me.grpCIS.Location = New System.Drawing.Point(5, 0)
    Me.grpCIS.Name = "grpCIS"
    Me.grpCIS.Size = New System.Drawing.Size(359, 164)
    Me.grpCIS.TabIndex = 5
    Me.grpCIS.TabStop = False
    Me.grpCIS.Text = "Case Information Statement"
    '
    'chkHE
    '
    Me.chkHE.AutoSize = True
    Me.chkHE.Location = New System.Drawing.Point(21, 61)
    Me.chkHE.Name = "chkHE"
    Me.chkHE.Size = New System.Drawing.Size(209, 19)
    Me.chkHE.TabIndex = 0
    Me.chkHE.Text = "Lifestyle - Historical Expenditure"
    Me.chkHE.UseVisualStyleBackColor = True
    '
    'chkAttachments
    '
    Me.chkAttachments.AutoSize = True
    Me.chkAttachments.Location = New System.Drawing.Point(21, 38)
    Me.chkAttachments.Name = "chkAttachments"
    Me.chkAttachments.Size = New System.Drawing.Size(121, 19)
    Me.chkAttachments.TabIndex = 0
    Me.chkAttachments.Text = "CIS Attachments"
    Me.chkAttachments.UseVisualStyleBackColor = True
    '
    'chkCISMainPages
    '
    Me.chkCISMainPages.AutoSize = True
    Me.chkCISMainPages.Location = New System.Drawing.Point(21, 16)
    Me.chkCISMainPages.Name = "chkCISMainPages"
    Me.chkCISMainPages.Size = New System.Drawing.Size(185, 19)
    Me.chkCISMainPages.TabIndex = 0
    Me.chkCISMainPages.Text = "Case Information Statement"
    Me.chkCISMainPages.UseVisualStyleBackColor = True
    '
    'grpBackgroundData
    '
    Me.grpBackgroundData.Controls.Add(Me.chkWSAlerts)
    Me.grpBackgroundData.Controls.Add(Me.chkCheckAllBackGround)
    Me.grpBackgroundData.Controls.Add(Me.chkTimeLog)
    Me.grpBackgroundData.Controls.Add(Me.chkIncomeTaxAllocation)
    Me.grpBackgroundData.Controls.Add(Me.chkIncome_TaxReport)
    Me.grpBackgroundData.Controls.Add(Me.chkCaseNotes)
    Me.grpBackgroundData.Location = New System.Drawing.Point(370, 170)
    Me.grpBackgroundData.Name = "grpBackgroundData"
    Me.grpBackgroundData.Size = New System.Drawing.Size(358, 177)
    Me.grpBackgroundData.TabIndex = 4
    Me.grpBackgroundData.TabStop = False
    Me.grpBackgroundData.Text = "Background Data"
    '
    'chkWSAlerts
    '
    Me.chkWSAlerts.AutoSize = True
    Me.chkWSAlerts.Location = New System.Drawing.Point(21, 116)
    Me.chkWSAlerts.Name = "chkWSAlerts"
    Me.chkWSAlerts.Size = New System.Drawing.Size(126, 19)
    Me.chkWSAlerts.TabIndex = 5
    Me.chkWSAlerts.Text = "Worksheet Alerts"
    Me.chkWSAlerts.UseVisualStyleBackColor = True
    '
    'chkCheckAllBackGround
    '
    Me.chkCheckAllBackGround.AutoSize = True
    Me.chkCheckAllBackGround.Location = New System.Drawing.Point(21, 140)
    Me.chkCheckAllBackGround.Name = "chkCheckAllBackGround"
    Me.chkCheckAllBackGround.Size = New System.Drawing.Size(78, 19)
    Me.chkCheckAllBackGround.TabIndex = 4
    Me.chkCheckAllBackGround.Text = "Check all"
    Me.chkCheckAllBackGround.UseVisualStyleBackColor = True
    '
    'chkTimeLog
    '
    Me.chkTimeLog.AutoSize = True
    Me.chkTimeLog.Location = New System.Drawing.Point(21, 92)
    Me.chkTimeLog.Name = "chkTimeLog"
    Me.chkTimeLog.Size = New System.Drawing.Size(78, 19)
    Me.chkTimeLog.TabIndex = 4
    Me.chkTimeLog.Text = "Time Log"
    Me.chkTimeLog.UseVisualStyleBackColor = True
    '
    'chkIncomeTaxAllocation
    '
    Me.chkIncomeTaxAllocation.AutoSize = True
    Me.chkIncomeTaxAllocation.Location = New System.Drawing.Point(21, 68)
    Me.chkIncomeTaxAllocation.Name = "chkIncomeTaxAllocation"
    Me.chkIncomeTaxAllocation.Size = New System.Drawing.Size(192, 19)
    Me.chkIncomeTaxAllocation.TabIndex = 4
    Me.chkIncomeTaxAllocation.Text = "Income Tax Allocation Report"
    Me.chkIncomeTaxAllocation.UseVisualStyleBackColor = True
    '
    'chkIncome_TaxReport
    '
    Me.chkIncome_TaxReport.AutoSize = True
    Me.chkIncome_TaxReport.Location = New System.Drawing.Point(21, 44)
    Me.chkIncome_TaxReport.Name = "chkIncome_TaxReport"
    Me.chkIncome_TaxReport.Size = New System.Drawing.Size(145, 19)
    Me.chkIncome_TaxReport.TabIndex = 4
    Me.chkIncome_TaxReport.Text = "Income && Tax Report"
    Me.chkIncome_TaxReport.UseVisualStyleBackColor = True
    '
    'chkCaseNotes
    '
    Me.chkCaseNotes.AutoSize = True
    Me.chkCaseNotes.Location = New System.Drawing.Point(21, 20)
    Me.chkCaseNotes.Name = "chkCaseNotes"
    Me.chkCaseNotes.Size = New System.Drawing.Size(137, 19)
    Me.chkCaseNotes.TabIndex = 4
    Me.chkCaseNotes.Text = "Internal Case Notes"
    Me.chkCaseNotes.UseVisualStyleBackColor = True
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.chkCheckAllAttachments)
    Me.GroupBox3.Controls.Add(Me.chkCommisionBonuses)
    Me.GroupBox3.Controls.Add(Me.chkEmpBenefitSummary)
    Me.GroupBox3.Controls.Add(Me.chkPriorFamilyActions)
    Me.GroupBox3.Controls.Add(Me.chkInsCertification)
    Me.GroupBox3.Controls.Add(Me.chkConfLitigantSheet)
    Me.GroupBox3.Location = New System.Drawing.Point(370, 7)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(359, 157)
    Me.GroupBox3.TabIndex = 1
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "Attachments"
    '
    'chkCheckAllAttachments
    '
    Me.chkCheckAllAttachments.AutoSize = True
    Me.chkCheckAllAttachments.Location = New System.Drawing.Point(23, 130)
    Me.chkCheckAllAttachments.Name = "chkCheckAllAttachments"
    Me.chkCheckAllAttachments.Size = New System.Drawing.Size(78, 19)
    Me.chkCheckAllAttachments.TabIndex = 4
    Me.chkCheckAllAttachments.Text = "Check all"
    Me.chkCheckAllAttachments.UseVisualStyleBackColor = True
    '
    'chkCommisionBonuses
    '
    Me.chkCommisionBonuses.AutoSize = True
    Me.chkCommisionBonuses.Location = New System.Drawing.Point(23, 108)
    Me.chkCommisionBonuses.Name = "chkCommisionBonuses"
    Me.chkCommisionBonuses.Size = New System.Drawing.Size(230, 19)
    Me.chkCommisionBonuses.TabIndex = 4
    Me.chkCommisionBonuses.Text = "Commissions/Bonuses Not Included"
    Me.chkCommisionBonuses.UseVisualStyleBackColor = True
    '
    'chkEmpBenefitSummary
    '
    Me.chkEmpBenefitSummary.AutoSize = True
    Me.chkEmpBenefitSummary.Location = New System.Drawing.Point(23, 86)
    Me.chkEmpBenefitSummary.Name = "chkEmpBenefitSummary"
    Me.chkEmpBenefitSummary.Size = New System.Drawing.Size(197, 19)
    Me.chkEmpBenefitSummary.TabIndex = 3
    Me.chkEmpBenefitSummary.Text = "Employment Benefit Summary"
    Me.chkEmpBenefitSummary.UseVisualStyleBackColor = True
    '
    'chkPriorFamilyActions
    '
    Me.chkPriorFamilyActions.AutoSize = True
    Me.chkPriorFamilyActions.Location = New System.Drawing.Point(23, 64)
    Me.chkPriorFamilyActions.Name = "chkPriorFamilyActions"
    Me.chkPriorFamilyActions.Size = New System.Drawing.Size(188, 19)
    Me.chkPriorFamilyActions.TabIndex = 2
    Me.chkPriorFamilyActions.Text = "Prior/Pending Family Actions"
    Me.chkPriorFamilyActions.UseVisualStyleBackColor = True
    '
    'chkInsCertification
    '
    Me.chkInsCertification.AutoSize = True
    Me.chkInsCertification.Location = New System.Drawing.Point(23, 20)
    Me.chkInsCertification.Name = "chkInsCertification"
    Me.chkInsCertification.Size = New System.Drawing.Size(155, 19)
    Me.chkInsCertification.TabIndex = 1
    Me.chkInsCertification.Text = "Insurance Certification"
    Me.chkInsCertification.UseVisualStyleBackColor = True
    '
    'chkConfLitigantSheet
    '
    Me.chkConfLitigantSheet.AutoSize = True
    Me.chkConfLitigantSheet.Location = New System.Drawing.Point(23, 42)
    Me.chkConfLitigantSheet.Name = "chkConfLitigantSheet"
    Me.chkConfLitigantSheet.Size = New System.Drawing.Size(174, 19)
    Me.chkConfLitigantSheet.TabIndex = 0
    Me.chkConfLitigantSheet.Text = "Confidential Litigant Sheet"
    Me.chkConfLitigantSheet.UseVisualStyleBackColor = True
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.chkCheckAllPagesAndWS)
    Me.GroupBox2.Controls.Add(Me.chkSole)
    Me.GroupBox2.Controls.Add(Me.chkShared)
    Me.GroupBox2.Controls.Add(Me.chkODD_NCP)
    Me.GroupBox2.Controls.Add(Me.chkNonCustodialChildCare)
    Me.GroupBox2.Controls.Add(Me.chkCustodialChildCare)
    Me.GroupBox2.Controls.Add(Me.chkODD_CP)
    Me.GroupBox2.Location = New System.Drawing.Point(3, 175)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(360, 172)
    Me.GroupBox2.TabIndex = 2
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "WorkSheets"
    '
    'chkCheckAllPagesAndWS
    '
    Me.chkCheckAllPagesAndWS.AutoSize = True
    Me.chkCheckAllPagesAndWS.Location = New System.Drawing.Point(23, 150)
    Me.chkCheckAllPagesAndWS.Name = "chkCheckAllPagesAndWS"
    Me.chkCheckAllPagesAndWS.Size = New System.Drawing.Size(78, 19)
    Me.chkCheckAllPagesAndWS.TabIndex = 4
    Me.chkCheckAllPagesAndWS.Text = "Check all"
    Me.chkCheckAllPagesAndWS.UseVisualStyleBackColor = True
    '
    'chkSole
    '
    Me.chkSole.AutoSize = True
    Me.chkSole.Location = New System.Drawing.Point(23, 18)
    Me.chkSole.Name = "chkSole"
    Me.chkSole.Size = New System.Drawing.Size(117, 19)
    Me.chkSole.TabIndex = 2
    Me.chkSole.Text = "Sole Worksheet"
    Me.chkSole.UseVisualStyleBackColor = True
    '
    'chkShared
    '
    Me.chkShared.AutoSize = True
    Me.chkShared.Location = New System.Drawing.Point(23, 40)
    Me.chkShared.Name = "chkShared"
    Me.chkShared.Size = New System.Drawing.Size(133, 19)
    Me.chkShared.TabIndex = 3
    Me.chkShared.Text = "Shared Worksheet"
    Me.chkShared.UseVisualStyleBackColor = True
    '
    'chkODD_NCP
    '
    Me.chkODD_NCP.AutoSize = True
    Me.chkODD_NCP.Location = New System.Drawing.Point(23, 128)
    Me.chkODD_NCP.Name = "chkODD_NCP"
    Me.chkODD_NCP.Size = New System.Drawing.Size(337, 19)
    Me.chkODD_NCP.TabIndex = 5
    Me.chkODD_NCP.Text = "Non-Custodial Other Dependent Deductions Worksheet"
    Me.chkODD_NCP.UseVisualStyleBackColor = True
    '
    'chkNonCustodialChildCare
    '
    Me.chkNonCustodialChildCare.AutoSize = True
    Me.chkNonCustodialChildCare.Location = New System.Drawing.Point(23, 84)
    Me.chkNonCustodialChildCare.Name = "chkNonCustodialChildCare"
    Me.chkNonCustodialChildCare.Size = New System.Drawing.Size(257, 19)
    Me.chkNonCustodialChildCare.TabIndex = 7
    Me.chkNonCustodialChildCare.Text = "Non-Custodial Child Care Worksheet IX-E"
    Me.chkNonCustodialChildCare.UseVisualStyleBackColor = True
    '
    'chkCustodialChildCare
    '
    Me.chkCustodialChildCare.AutoSize = True
    Me.chkCustodialChildCare.Location = New System.Drawing.Point(23, 62)
    Me.chkCustodialChildCare.Name = "chkCustodialChildCare"
    Me.chkCustodialChildCare.Size = New System.Drawing.Size(231, 19)
    Me.chkCustodialChildCare.TabIndex = 7
    Me.chkCustodialChildCare.Text = "Custodial Child Care Worksheet IX-E"
    Me.chkCustodialChildCare.UseVisualStyleBackColor = True
    '
    'chkODD_CP
    '
    Me.chkODD_CP.AutoSize = True
    Me.chkODD_CP.Location = New System.Drawing.Point(23, 106)
    Me.chkODD_CP.Name = "chkODD_CP"
    Me.chkODD_CP.Size = New System.Drawing.Size(311, 19)
    Me.chkODD_CP.TabIndex = 4
    Me.chkODD_CP.Text = "Custodial Other Dependent Deductions Worksheet"
    Me.chkODD_CP.UseVisualStyleBackColor = True
    '
    'pnlButtons
    '
    Me.pnlButtons.Controls.Add(Me.btnCancel)
    Me.pnlButtons.Controls.Add(Me.btnPreview)
    Me.pnlButtons.Controls.Add(Me.chkPreview)
    Me.pnlButtons.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.pnlButtons.Location = New System.Drawing.Point(12, 369)
    Me.pnlButtons.Name = "pnlButtons"
    Me.pnlButtons.Size = New System.Drawing.Size(485, 28)
    Me.pnlButtons.TabIndex = 1
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnCancel.Location = New System.Drawing.Point(405, 3)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 2
    Me.btnCancel.Text = "&Cancel"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'btnPreview
    '
    Me.btnPreview.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnPreview.Location = New System.Drawing.Point(324, 3)
    Me.btnPreview.Name = "btnPreview"
    Me.btnPreview.Size = New System.Drawing.Size(75, 23)
    Me.btnPreview.TabIndex = 1
    Me.btnPreview.Text = "&Preview"
    Me.btnPreview.UseVisualStyleBackColor = True
    '
    'chkPreview
    '
    Me.chkPreview.AutoSize = True
    Me.chkPreview.Location = New System.Drawing.Point(26, 3)
    Me.chkPreview.Name = "chkPreview"
    Me.chkPreview.Size = New System.Drawing.Size(72, 19)
    Me.chkPreview.TabIndex = 0
    Me.chkPreview.Text = "Preview"
    Me.chkPreview.UseVisualStyleBackColor = True
    Me.chkPreview.Visible = False
    '
    'chkALD
    '
    Me.chkALD.AutoSize = True
    Me.chkALD.Location = New System.Drawing.Point(21, 84)
    Me.chkALD.Name = "chkALD"
    Me.chkALD.Size = New System.Drawing.Size(203, 19)
    Me.chkALD.TabIndex = 0
    Me.chkALD.Text = "Assets && Liabilities Distribution"
    Me.chkALD.UseVisualStyleBackColor = True
    '
    'frmPrintOptions
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.AutoScroll = True
    Me.ClientSize = New System.Drawing.Size(744, 402)
    Me.Controls.Add(Me.pnlButtons)
    Me.Controls.Add(Me.Panel1)
    Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmPrintOptions"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Print Options"
    Me.Panel1.ResumeLayout(False)
    Me.grpCIS.ResumeLayout(False)
    Me.grpCIS.PerformLayout()
    Me.grpBackgroundData.ResumeLayout(False)
    Me.grpBackgroundData.PerformLayout()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.pnlButtons.ResumeLayout(False)
    Me.pnlButtons.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents chkSole As System.Windows.Forms.CheckBox
  Friend WithEvents chkShared As System.Windows.Forms.CheckBox
  Friend WithEvents chkCustodialChildCare As System.Windows.Forms.CheckBox
  Friend WithEvents chkODD_NCP As System.Windows.Forms.CheckBox
  Friend WithEvents chkODD_CP As System.Windows.Forms.CheckBox
  Friend WithEvents chkConfLitigantSheet As System.Windows.Forms.CheckBox
  Friend WithEvents chkCISMainPages As System.Windows.Forms.CheckBox
  Friend WithEvents chkEmpBenefitSummary As System.Windows.Forms.CheckBox
  Friend WithEvents chkPriorFamilyActions As System.Windows.Forms.CheckBox
  Friend WithEvents chkInsCertification As System.Windows.Forms.CheckBox
  Friend WithEvents chkCommisionBonuses As System.Windows.Forms.CheckBox
  Private WithEvents pnlButtons As System.Windows.Forms.Panel
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents btnPreview As System.Windows.Forms.Button
  Friend WithEvents chkPreview As System.Windows.Forms.CheckBox
  Friend WithEvents chkCheckAllAttachments As System.Windows.Forms.CheckBox
  Friend WithEvents chkCaseNotes As System.Windows.Forms.CheckBox
  Friend WithEvents grpBackgroundData As System.Windows.Forms.GroupBox
  Friend WithEvents chkIncome_TaxReport As System.Windows.Forms.CheckBox
  Friend WithEvents chkCheckAllBackGround As System.Windows.Forms.CheckBox
  Friend WithEvents chkCheckAllPagesAndWS As System.Windows.Forms.CheckBox
  Friend WithEvents chkNonCustodialChildCare As System.Windows.Forms.CheckBox
  Friend WithEvents grpCIS As System.Windows.Forms.GroupBox
  Friend WithEvents chkTimeLog As System.Windows.Forms.CheckBox
  Friend WithEvents chkWSAlerts As System.Windows.Forms.CheckBox
  Friend WithEvents chkAttachments As System.Windows.Forms.CheckBox
  Friend WithEvents chkIncomeTaxAllocation As System.Windows.Forms.CheckBox
  Friend WithEvents chkHE As System.Windows.Forms.CheckBox
  Friend WithEvents chkALD As System.Windows.Forms.CheckBox
End Class
