Namespace Controls
Partial Class Share
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(239, 9)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(233, 15)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "If PAR is the Obligor, Continue to Line 35"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.uccNetIncomeOfOthers)
        Me.Panel11.Controls.Add(Me.Label34)
        Me.Panel11.Controls.Add(Me.Label33)
        Me.Panel11.Controls.Add(Me.uneTotalInPPRHousehold)
        Me.Panel11.Location = New System.Drawing.Point(0, 1850)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(777, 63)
        Me.Panel11.TabIndex = 23
        '
        'uccNetIncomeOfOthers
        '
        Me.uccNetIncomeOfOthers.BackColor = System.Drawing.Color.Transparent
        Me.uccNetIncomeOfOthers.Location = New System.Drawing.Point(236, 31)
        Me.uccNetIncomeOfOthers.Name = "uccNetIncomeOfOthers"
        Me.uccNetIncomeOfOthers.ShowCalc = True
        Me.uccNetIncomeOfOthers.ShowHelp = True
        Me.uccNetIncomeOfOthers.Size = New System.Drawing.Size(137, 32)
        Me.uccNetIncomeOfOthers.TabIndex = 3
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(3, 38)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(226, 15)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Net Income Other Household Members"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(3, 9)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(189, 15)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Total Persons in PPR Household"
        '
        'uneTotalInPPRHousehold
        '
        Me.uneTotalInPPRHousehold.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalInPPRHousehold.FormatString = "#,##0;-#,##0"
        Me.uneTotalInPPRHousehold.Location = New System.Drawing.Point(241, 5)
        Me.uneTotalInPPRHousehold.MaskInput = "nnn"
        Me.uneTotalInPPRHousehold.Name = "uneTotalInPPRHousehold"
        Me.uneTotalInPPRHousehold.Nullable = True
        Me.uneTotalInPPRHousehold.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalInPPRHousehold.Size = New System.Drawing.Size(47, 23)
        Me.uneTotalInPPRHousehold.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTotalInPPRHousehold.TabIndex = 1
        Me.uneTotalInPPRHousehold.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotalInPPRHousehold.Value = Nothing
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label39)
        Me.Panel12.Controls.Add(Me.unePPRThreshold)
        Me.Panel12.Controls.Add(Me.unePPRAmt)
        Me.Panel12.Controls.Add(Me.Label35)
        Me.Panel12.Location = New System.Drawing.Point(0, 1912)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(777, 71)
        Me.Panel12.TabIndex = 24
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(5, 47)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(257, 15)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "SOLE-CUSTODY WORKSHEET must be used."
        '
        'unePPRThreshold
        '
        Appearance14.BackColor = System.Drawing.Color.Red
        Appearance14.BackColorDisabled = System.Drawing.Color.Red
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.FontData.Name = "Courier New"
        Appearance14.ForeColorDisabled = System.Drawing.Color.White
        Me.unePPRThreshold.Appearance = Appearance14
        Me.unePPRThreshold.BackColor = System.Drawing.Color.Red
        Me.unePPRThreshold.Enabled = False
        Me.unePPRThreshold.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePPRThreshold.FormatString = "#,##0;-#,##0"
        Me.unePPRThreshold.Location = New System.Drawing.Point(113, 21)
        Me.unePPRThreshold.MaskInput = "-nnn,nnn,nnn"
        Me.unePPRThreshold.Name = "unePPRThreshold"
        Me.unePPRThreshold.Nullable = True
        Me.unePPRThreshold.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePPRThreshold.Size = New System.Drawing.Size(59, 23)
        Me.unePPRThreshold.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePPRThreshold.TabIndex = 1
        Me.unePPRThreshold.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePPRThreshold.Value = Nothing
        '
        'unePPRAmt
        '
        Appearance12.BackColor = System.Drawing.Color.Red
        Appearance12.BackColorDisabled = System.Drawing.Color.Red
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Appearance12.ForeColorDisabled = System.Drawing.Color.White
        Me.unePPRAmt.Appearance = Appearance12
        Me.unePPRAmt.BackColor = System.Drawing.Color.Red
        Me.unePPRAmt.Enabled = False
        Me.unePPRAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePPRAmt.FormatString = "#,##0;-#,##0"
        Me.unePPRAmt.Location = New System.Drawing.Point(391, 4)
        Me.unePPRAmt.MaskInput = "-nnn,nnn,nnn"
        Me.unePPRAmt.Name = "unePPRAmt"
        Me.unePPRAmt.Nullable = True
        Me.unePPRAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePPRAmt.Size = New System.Drawing.Size(80, 23)
        Me.unePPRAmt.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePPRAmt.TabIndex = 2
        Me.unePPRAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePPRAmt.Value = Nothing
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(4, 5)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(386, 41)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "35. PPR Household Income Test. If less than the PPR household income threshold "
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.lblNotes)
        Me.Panel15.Controls.Add(Me.TextBox3)
        Me.Panel15.Controls.Add(Me.txtNotes)
        Me.Panel15.Location = New System.Drawing.Point(0, 2522)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(777, 107)
        Me.Panel15.TabIndex = 28
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(1, 2)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(255, 15)
        Me.lblNotes.TabIndex = 0
        Me.lblNotes.Text = "Notes (will not be printed with worksheets) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(9, -28)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox3.Size = New System.Drawing.Size(750, 21)
        Me.TextBox3.TabIndex = 0
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(0, 18)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(777, 78)
        Me.txtNotes.TabIndex = 1
        '
        'Share
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.pnlN15)
        Me.Controls.Add(Me.pnlPreparedBy)
        Me.Controls.Add(Me.pnlComments)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlN24)
        Me.Controls.Add(Me.pnlN21_N23)
        Me.Controls.Add(Me.pnlN19_N20)
        Me.Controls.Add(Me.pnlN14_N18)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlN13Notes)
        Me.Controls.Add(Me.pnlN8_N13)
        Me.Controls.Add(Me.pnlN6_N7)
        Me.Controls.Add(Me.pnlN3_N5)
        Me.Controls.Add(Me.pnlN2)
        Me.Controls.Add(Me.pnlN1)
        Me.Controls.Add(Me.pnlHeading)
        Me.Controls.Add(Me.pnlNames)
        Me.Controls.Add(Me.Label23)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Share"
        Me.Size = New System.Drawing.Size(780, 2635)
        Me.pnlN1.ResumeLayout(False)
        Me.pnlN1.PerformLayout()
        CType(Me.uneNumWitholdingAllowances_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumWitholdingAllowances_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTaxMethod.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.uneGrossTaxableIncome_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGrossTaxableIncome_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeading.ResumeLayout(False)
        Me.pnlHeading.PerformLayout()
        Me.pnlNames.ResumeLayout(False)
        Me.pnlNames.PerformLayout()
        CType(Me.uneNumOfChildrenOver12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfChildren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN2.ResumeLayout(False)
        Me.pnlN2.PerformLayout()
        CType(Me.uneOtherDepDeductions_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneOtherDepDeductions_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAdjGrossTaxableInc_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAdjGrossTaxableInc_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN3_N5.ResumeLayout(False)
        Me.pnlN3_N5.PerformLayout()
        CType(Me.uneNetIncome_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetIncome_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetIncome_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNonTaxableIncome_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNonTaxableIncome_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetTaxableIncome_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetTaxableIncome_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN6_N7.ResumeLayout(False)
        Me.pnlN6_N7.PerformLayout()
        CType(Me.unePerShareOfIncome_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePerShareOfIncome_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePerShareOfIncome_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN8_N13.ResumeLayout(False)
        Me.pnlN8_N13.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneWorkRelatedChildCare_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneChildShareInsPremium_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneUnReimbursedExp_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneCourtApprovedExp_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotalSupplementalExp_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN13Notes.ResumeLayout(False)
        Me.pnlN13Notes.PerformLayout()
        Me.pnlN14_N18.ResumeLayout(False)
        Me.pnlN14_N18.PerformLayout()
        CType(Me.unePARSharedParentingVarExp_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePARShareOfSPChildSupAmt_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneGovtBenefits_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSharedParentingChildSupAmt_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePARSharedParentingFixedExp_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN19_N20.ResumeLayout(False)
        Me.pnlN19_N20.PerformLayout()
        CType(Me.unePerOvernights_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePerOvernight_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOvernights_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOvernights_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOvernights_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePerOvernights_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN21_N23.ResumeLayout(False)
        Me.pnlN21_N23.PerformLayout()
        CType(Me.uneAdjChildSupportOrder_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneCSObligationsWithoutODD_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneCSObligationsWithODD_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN24.ResumeLayout(False)
        Me.pnlN24.PerformLayout()
        CType(Me.uneSelfSupportReserveTest_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneSelfSupportReserveTest_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.uneMaxChildSupportObligation_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMaxChildSupportObligation_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.uneChildSupportOrder_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneChildSupportOrder_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPreparedBy.ResumeLayout(False)
        Me.pnlPreparedBy.PerformLayout()
        Me.pnlComments.ResumeLayout(False)
        Me.pnlComments.PerformLayout()
        CType(Me.uneParentTime_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneParentTime_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNonCustTaxes.ResumeLayout(False)
        Me.grpNonCustTaxes.PerformLayout()
        Me.grpCustodialTaxes.ResumeLayout(False)
        Me.grpCustodialTaxes.PerformLayout()
        CType(Me.uneChildSupportGuidelinesAward, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNonCustNumAllowances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneCustNumAllowances, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.uneBasicChildSupport_Comb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlN15.ResumeLayout(False)
        Me.pnlN15.PerformLayout()
        CType(Me.unePARAdjustedSPChildSupAmt_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.unePARShareOfTotalSupplementalExp_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.uneChildCarePaid_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneHealthInsChildPaid_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneUnreimbursedHealthcarePaid_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneExtraordinaryExpPaid_NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePARTotalSupplementalExp_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.unePARNetSupplementalExp_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.unePARNetChildSupportObligation_NC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.uneCurrentPovertyGuideline_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.uneTotalInPPRHousehold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.unePPRThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unePPRAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
