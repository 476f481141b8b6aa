Imports ElbeZa.Utility.BasicTypes
Imports ElbeZa.HUD.BO.BasicTypes


Partial Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Dim Appearance179 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'txtMiscText5
        '
        Me.txtMiscText5.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText5.TabIndex = 9
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.Location = New System.Drawing.Point(27, 112)
        Me.Label267.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(39, 15)
        Me.Label267.TabIndex = 6
        Me.Label267.Text = "Text4"
        '
        'txtMiscText4
        '
        Me.txtMiscText4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText4.Location = New System.Drawing.Point(74, 109)
        Me.txtMiscText4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText4.Name = "txtMiscText4"
        Me.txtMiscText4.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText4.TabIndex = 7
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Location = New System.Drawing.Point(27, 83)
        Me.Label268.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(39, 15)
        Me.Label268.TabIndex = 4
        Me.Label268.Text = "Text3"
        '
        'txtMiscText3
        '
        Me.txtMiscText3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText3.Location = New System.Drawing.Point(74, 80)
        Me.txtMiscText3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText3.Name = "txtMiscText3"
        Me.txtMiscText3.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText3.TabIndex = 5
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.Location = New System.Drawing.Point(27, 54)
        Me.Label266.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(39, 15)
        Me.Label266.TabIndex = 2
        Me.Label266.Text = "Text2"
        '
        'txtMiscText2
        '
        Me.txtMiscText2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText2.Location = New System.Drawing.Point(74, 51)
        Me.txtMiscText2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText2.Name = "txtMiscText2"
        Me.txtMiscText2.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText2.TabIndex = 3
        '
        'uceMiscNum1
        '
        Appearance179.FontData.BoldAsString = "False"
        Appearance179.FontData.Name = "Courier New"
        Me.uceMiscNum1.Appearance = Appearance179
        Me.uceMiscNum1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMiscNum1.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMiscNum1.Location = New System.Drawing.Point(74, 311)
        Me.uceMiscNum1.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMiscNum1.Name = "uceMiscNum1"
        Me.uceMiscNum1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMiscNum1.Size = New System.Drawing.Size(112, 23)
        Me.uceMiscNum1.TabIndex = 21
        Me.uceMiscNum1.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Location = New System.Drawing.Point(8, 314)
        Me.Label272.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(59, 15)
        Me.Label272.TabIndex = 20
        Me.Label272.Text = "Number1"
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.Location = New System.Drawing.Point(27, 25)
        Me.Label274.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(39, 15)
        Me.Label274.TabIndex = 0
        Me.Label274.Text = "Text1"
        '
        'txtMiscText1
        '
        Me.txtMiscText1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiscText1.Location = New System.Drawing.Point(74, 22)
        Me.txtMiscText1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiscText1.Name = "txtMiscText1"
        Me.txtMiscText1.Size = New System.Drawing.Size(341, 21)
        Me.txtMiscText1.TabIndex = 1
        '
        'ucCaseInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tbMainCI_)
        Me.Name = "ucCaseInfo"
        Me.Size = New System.Drawing.Size(700, 826)
        Me.tbMainCI_.ResumeLayout(False)
        Me.tbInfo_.ResumeLayout(False)
        Me.tbInfo_.PerformLayout()
        CType(Me.uceL1MortAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceSellerConcession, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTotalDeposit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceSecDeposit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceBalDueAtClosing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceInitialDeposit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTransAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbBuyer_.ResumeLayout(False)
        Me.tbBuyer_.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tbSeller_.ResumeLayout(False)
        Me.tbSeller_.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tbProperty_.ResumeLayout(False)
        Me.tbProperty_.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.grpSurvey.ResumeLayout(False)
        Me.grpSurvey.PerformLayout()
        CType(Me.uceSurveyInvAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.uceAssessedValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPayment_.ResumeLayout(False)
        Me.tbPayment_.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.uceMort2Act1Amt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.uceMort1Act1Amt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbLender_.ResumeLayout(False)
        Me.tbLender_.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.uceL2MonthPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceL2MortAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numL2MortYears, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numL2MortIntRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.grpMortgageBroker.ResumeLayout(False)
        Me.grpMortgageBroker.PerformLayout()
        CType(Me.uceL1MonthPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceL1MortAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numL1MortYears, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numL1MortIntRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbOtherAttorney_.ResumeLayout(False)
        Me.tbOtherAttorney_.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.tbRealtor_.ResumeLayout(False)
        Me.tbRealtor_.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.uce701Pct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uce702Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uce701Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uce700Price, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uce700TotalPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBrokerageRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.tbTitle_.ResumeLayout(False)
        Me.tbTitle_.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        CType(Me.uceTotalPrem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceBillGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTotOtherCharges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        CType(Me.uceSimuPolPrem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.uceMortPPrem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMortPAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        CType(Me.uceTitleOPPrem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTitleOPAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTitleInvAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbGovtOffice_.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        CType(Me.uceTotalTaxAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTaxOffice_Amt4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTaxOffice_Amt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTaxOffice_Amt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTaxOffice_Amt1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.uceTotalRecAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceRecOffice_Amt4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceRecOffice_Amt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceRecOffice_Amt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceRecOffice_Amt1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbFirm_.ResumeLayout(False)
        Me.tbFirm_.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.tbMiscParties_.ResumeLayout(False)
        Me.tbMiscParties_.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        CType(Me.uceMisc3InvoiceAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        CType(Me.uceMisc2InvoiceAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        CType(Me.uceMisc1InvoiceAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbMiscValues_.ResumeLayout(False)
        Me.tbMiscValues_.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        CType(Me.uceMiscNum10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMiscNum1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
