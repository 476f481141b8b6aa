Namespace Controls
    Partial Class Sole
        Inherits System.Windows.Forms.UserControl

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponentPart3()
            Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
            Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()

            '
            'optCustTaxesOther
            '
            Me.optCustTaxesOther.TabStop = True
            Me.optCustTaxesOther.Text = "Other"
            Me.optCustTaxesOther.UseVisualStyleBackColor = True
            '
            'optCustTaxesCirce
            '
            Me.optCustTaxesCirce.AutoSize = True
            Me.optCustTaxesCirce.Enabled = False
            Me.optCustTaxesCirce.Location = New System.Drawing.Point(96, 21)
            Me.optCustTaxesCirce.Margin = New System.Windows.Forms.Padding(4)
            Me.optCustTaxesCirce.Name = "optCustTaxesCirce"
            Me.optCustTaxesCirce.Size = New System.Drawing.Size(61, 19)
            Me.optCustTaxesCirce.TabIndex = 1
            Me.optCustTaxesCirce.TabStop = True
            Me.optCustTaxesCirce.Text = "Circ. E"
            Me.optCustTaxesCirce.UseVisualStyleBackColor = True
            '
            'optCustTaxesApp9H
            '
            Me.optCustTaxesApp9H.AutoSize = True
            Me.optCustTaxesApp9H.Enabled = False
            Me.optCustTaxesApp9H.Location = New System.Drawing.Point(7, 21)
            Me.optCustTaxesApp9H.Margin = New System.Windows.Forms.Padding(4)
            Me.optCustTaxesApp9H.Name = "optCustTaxesApp9H"
            Me.optCustTaxesApp9H.Size = New System.Drawing.Size(76, 19)
            Me.optCustTaxesApp9H.TabIndex = 0
            Me.optCustTaxesApp9H.TabStop = True
            Me.optCustTaxesApp9H.Text = "App. IX-H"
            Me.optCustTaxesApp9H.UseVisualStyleBackColor = True
            '
            'txtCourtApprovedExp
            '
            Me.txtCourtApprovedExp.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtCourtApprovedExp.Location = New System.Drawing.Point(8, 224)
            Me.txtCourtApprovedExp.Multiline = True
            Me.txtCourtApprovedExp.Name = "txtCourtApprovedExp"
            Me.txtCourtApprovedExp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            Me.txtCourtApprovedExp.Size = New System.Drawing.Size(750, 93)
            Me.txtCourtApprovedExp.TabIndex = 10
            '
            'txtChildSupOrderGuideAward_Reason
            '
            Me.txtChildSupOrderGuideAward_Reason.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtChildSupOrderGuideAward_Reason.Location = New System.Drawing.Point(8, 101)
            Me.txtChildSupOrderGuideAward_Reason.Multiline = True
            Me.txtChildSupOrderGuideAward_Reason.Name = "txtChildSupOrderGuideAward_Reason"
            Me.txtChildSupOrderGuideAward_Reason.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            Me.txtChildSupOrderGuideAward_Reason.Size = New System.Drawing.Size(750, 99)
            Me.txtChildSupOrderGuideAward_Reason.TabIndex = 8
            '
            'uneChildSupportGuidelinesAward
            '
            Me.uneChildSupportGuidelinesAward.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneChildSupportGuidelinesAward.FormatString = "#,##,###;-#,##,####"
            Me.uneChildSupportGuidelinesAward.Location = New System.Drawing.Point(502, 29)
            Me.uneChildSupportGuidelinesAward.MaskInput = "nnnnnnnn"
            Me.uneChildSupportGuidelinesAward.Name = "uneChildSupportGuidelinesAward"
            Me.uneChildSupportGuidelinesAward.Nullable = True
            Me.uneChildSupportGuidelinesAward.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneChildSupportGuidelinesAward.Size = New System.Drawing.Size(89, 23)
            Me.uneChildSupportGuidelinesAward.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneChildSupportGuidelinesAward.TabIndex = 5
            Me.uneChildSupportGuidelinesAward.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneChildSupportGuidelinesAward.Value = Nothing
            '
            'optChildSupportOrder_Was
            '
            Me.optChildSupportOrder_Was.AutoSize = True
            Me.optChildSupportOrder_Was.Location = New System.Drawing.Point(230, 3)
            Me.optChildSupportOrder_Was.Margin = New System.Windows.Forms.Padding(4)
            Me.optChildSupportOrder_Was.Name = "optChildSupportOrder_Was"
            Me.optChildSupportOrder_Was.Size = New System.Drawing.Size(49, 19)
            Me.optChildSupportOrder_Was.TabIndex = 1
            Me.optChildSupportOrder_Was.TabStop = True
            Me.optChildSupportOrder_Was.Text = "was"
            Me.optChildSupportOrder_Was.UseVisualStyleBackColor = True
            '
            'optChildSupportOrder_WasNot
            '
            Me.optChildSupportOrder_WasNot.AutoSize = True
            Me.optChildSupportOrder_WasNot.Location = New System.Drawing.Point(285, 3)
            Me.optChildSupportOrder_WasNot.Margin = New System.Windows.Forms.Padding(4)
            Me.optChildSupportOrder_WasNot.Name = "optChildSupportOrder_WasNot"
            Me.optChildSupportOrder_WasNot.Size = New System.Drawing.Size(70, 19)
            Me.optChildSupportOrder_WasNot.TabIndex = 2
            Me.optChildSupportOrder_WasNot.TabStop = True
            Me.optChildSupportOrder_WasNot.Text = "was not"
            Me.optChildSupportOrder_WasNot.UseVisualStyleBackColor = True
            '
            'lblComments4
            '
            Me.lblComments4.AutoSize = True
            Me.lblComments4.Location = New System.Drawing.Point(2, 203)
            Me.lblComments4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments4.Name = "lblComments4"
            Me.lblComments4.Size = New System.Drawing.Size(638, 15)
            Me.lblComments4.TabIndex = 9
            Me.lblComments4.Text = "4. The following court - approved extraordinary expenses were added to the basic " & _
                "support obligation on Line 11:"
            '
            'uneNonCustNumAllowances
            '
            Appearance1.BackColor = System.Drawing.Color.Red
            Appearance1.BackColorDisabled = System.Drawing.Color.Red
            Appearance1.FontData.BoldAsString = "False"
            Appearance1.FontData.Name = "Courier New"
            Appearance1.ForeColorDisabled = System.Drawing.Color.White
            Me.uneNonCustNumAllowances.Appearance = Appearance1
            Me.uneNonCustNumAllowances.BackColor = System.Drawing.Color.Red
            Me.uneNonCustNumAllowances.Enabled = False
            Me.uneNonCustNumAllowances.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNonCustNumAllowances.FormatString = "#,##0;-#,##0"
            Me.uneNonCustNumAllowances.Location = New System.Drawing.Point(452, 421)
            Me.uneNonCustNumAllowances.MaskInput = "-nnn,nnn,nnn"
            Me.uneNonCustNumAllowances.Name = "uneNonCustNumAllowances"
            Me.uneNonCustNumAllowances.Nullable = True
            Me.uneNonCustNumAllowances.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNonCustNumAllowances.Size = New System.Drawing.Size(40, 23)
            Me.uneNonCustNumAllowances.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNonCustNumAllowances.TabIndex = 24
            Me.uneNonCustNumAllowances.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneNonCustNumAllowances.Value = Nothing
            '
            'uneCustNumAllowances
            '
            Appearance2.BackColor = System.Drawing.Color.Red
            Appearance2.BackColorDisabled = System.Drawing.Color.Red
            Appearance2.FontData.BoldAsString = "False"
            Appearance2.FontData.Name = "Courier New"
            Appearance2.ForeColorDisabled = System.Drawing.Color.White
            Me.uneCustNumAllowances.Appearance = Appearance2
            Me.uneCustNumAllowances.BackColor = System.Drawing.Color.Red
            Me.uneCustNumAllowances.Enabled = False
            Me.uneCustNumAllowances.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneCustNumAllowances.FormatString = "#,##0;-#,##0"
            Me.uneCustNumAllowances.Location = New System.Drawing.Point(452, 369)
            Me.uneCustNumAllowances.MaskInput = "-nnn,nnn,nnn"
            Me.uneCustNumAllowances.Name = "uneCustNumAllowances"
            Me.uneCustNumAllowances.Nullable = True
            Me.uneCustNumAllowances.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneCustNumAllowances.Size = New System.Drawing.Size(40, 23)
            Me.uneCustNumAllowances.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneCustNumAllowances.TabIndex = 19
            Me.uneCustNumAllowances.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneCustNumAllowances.Value = Nothing
            '
            'lclComments1b
            '
            Me.lclComments1b.AutoSize = True
            Me.lclComments1b.Location = New System.Drawing.Point(355, 5)
            Me.lclComments1b.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lclComments1b.Name = "lclComments1b"
            Me.lclComments1b.Size = New System.Drawing.Size(260, 15)
            Me.lclComments1b.TabIndex = 3
            Me.lclComments1b.Text = "based on the child support guidelines award."
            '
            'lblComments3
            '
            Me.lblComments3.AutoSize = True
            Me.lblComments3.Location = New System.Drawing.Point(3, 58)
            Me.lblComments3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments3.Name = "lblComments3"
            Me.lblComments3.Size = New System.Drawing.Size(531, 15)
            Me.lblComments3.TabIndex = 6
            Me.lblComments3.Text = "3. The Child support guidelines were not used or the guidelines award was adjuste" & _
                "d because"
            '
            'lblComments2
            '
            Me.lblComments2.AutoSize = True
            Me.lblComments2.Location = New System.Drawing.Point(4, 32)
            Me.lblComments2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments2.Name = "lblComments2"
            Me.lblComments2.Size = New System.Drawing.Size(491, 15)
            Me.lblComments2.TabIndex = 4
            Me.lblComments2.Text = "2. If different from the child support guidelines award (Line 26), Enter amount o" & _
                "rdered:"
            '
            'lblComments1
            '
            Me.lblComments1.AutoSize = True
            Me.lblComments1.Location = New System.Drawing.Point(2, 5)
            Me.lblComments1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments1.Name = "lblComments1"
            Me.lblComments1.Size = New System.Drawing.Size(226, 15)
            Me.lblComments1.TabIndex = 0
            Me.lblComments1.Text = "1. The child support order for this case"
            '
            'lblComments6NonCustMarital
            '
            Me.lblComments6NonCustMarital.AutoSize = True
            Me.lblComments6NonCustMarital.Location = New System.Drawing.Point(517, 424)
            Me.lblComments6NonCustMarital.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments6NonCustMarital.Name = "lblComments6NonCustMarital"
            Me.lblComments6NonCustMarital.Size = New System.Drawing.Size(46, 15)
            Me.lblComments6NonCustMarital.TabIndex = 25
            Me.lblComments6NonCustMarital.Text = "Marital"
            '
            'lblComments6NonCustNumAllowances
            '
            Me.lblComments6NonCustNumAllowances.AutoSize = True
            Me.lblComments6NonCustNumAllowances.Location = New System.Drawing.Point(330, 425)
            Me.lblComments6NonCustNumAllowances.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments6NonCustNumAllowances.Name = "lblComments6NonCustNumAllowances"
            Me.lblComments6NonCustNumAllowances.Size = New System.Drawing.Size(116, 15)
            Me.lblComments6NonCustNumAllowances.TabIndex = 23
            Me.lblComments6NonCustNumAllowances.Text = "Num of Allowances"
            '
            'lblComments5NonCust_Per
            '
            Me.lblComments5NonCust_Per.AutoSize = True
            Me.lblComments5NonCust_Per.Location = New System.Drawing.Point(517, 327)
            Me.lblComments5NonCust_Per.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments5NonCust_Per.Name = "lblComments5NonCust_Per"
            Me.lblComments5NonCust_Per.Size = New System.Drawing.Size(16, 15)
            Me.lblComments5NonCust_Per.TabIndex = 16
            Me.lblComments5NonCust_Per.Text = "%"
            '
            'lblComments6Marital
            '
            Me.lblComments6Marital.AutoSize = True
            Me.lblComments6Marital.Location = New System.Drawing.Point(517, 372)
            Me.lblComments6Marital.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments6Marital.Name = "lblComments6Marital"
            Me.lblComments6Marital.Size = New System.Drawing.Size(46, 15)
            Me.lblComments6Marital.TabIndex = 20
            Me.lblComments6Marital.Text = "Marital"
            '
            'lblComments6NumAllowances
            '
            Me.lblComments6NumAllowances.AutoSize = True
            Me.lblComments6NumAllowances.Location = New System.Drawing.Point(332, 373)
            Me.lblComments6NumAllowances.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments6NumAllowances.Name = "lblComments6NumAllowances"
            Me.lblComments6NumAllowances.Size = New System.Drawing.Size(116, 15)
            Me.lblComments6NumAllowances.TabIndex = 18
            Me.lblComments6NumAllowances.Text = "Num of Allowances"
            '
            'lblComments5Cust_Per
            '
            Me.lblComments5Cust_Per.AutoSize = True
            Me.lblComments5Cust_Per.Location = New System.Drawing.Point(274, 327)
            Me.lblComments5Cust_Per.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments5Cust_Per.Name = "lblComments5Cust_Per"
            Me.lblComments5Cust_Per.Size = New System.Drawing.Size(16, 15)
            Me.lblComments5Cust_Per.TabIndex = 13
            Me.lblComments5Cust_Per.Text = "%"
            '
            'lblComments5NonCust
            '
            Me.lblComments5NonCust.AutoSize = True
            Me.lblComments5NonCust.Location = New System.Drawing.Point(321, 327)
            Me.lblComments5NonCust.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments5NonCust.Name = "lblComments5NonCust"
            Me.lblComments5NonCust.Size = New System.Drawing.Size(127, 15)
            Me.lblComments5NonCust.TabIndex = 14
            Me.lblComments5NonCust.Text = "Non-Custodial Parent"
            '
            'lblComments6
            '
            Me.lblComments6.AutoSize = True
            Me.lblComments6.Location = New System.Drawing.Point(1, 325)
            Me.lblComments6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments6.Name = "lblComments6"
            Me.lblComments6.Size = New System.Drawing.Size(17, 15)
            Me.lblComments6.TabIndex = 11
            Me.lblComments6.Text = "6."
            '
            'lblComments5
            '
            Me.lblComments5.AutoSize = True
            Me.lblComments5.Location = New System.Drawing.Point(1, 327)
            Me.lblComments5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblComments5.Name = "lblComments5"
            Me.lblComments5.Size = New System.Drawing.Size(209, 15)
            Me.lblComments5.TabIndex = 10
            Me.lblComments5.Text = "5. Parenting Time: Custodial Parent "
            '
            'cboNonCustTaxMarital
            '
            Me.cboNonCustTaxMarital.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboNonCustTaxMarital.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cboNonCustTaxMarital.FormattingEnabled = True
            Me.cboNonCustTaxMarital.Location = New System.Drawing.Point(570, 421)
            Me.cboNonCustTaxMarital.Name = "cboNonCustTaxMarital"
            Me.cboNonCustTaxMarital.Size = New System.Drawing.Size(120, 23)
            Me.cboNonCustTaxMarital.TabIndex = 26
            '
            'lblPreparedBy
            '
            Me.lblPreparedBy.AutoSize = True
            Me.lblPreparedBy.Location = New System.Drawing.Point(5, 14)
            Me.lblPreparedBy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblPreparedBy.Name = "lblPreparedBy"
            Me.lblPreparedBy.Size = New System.Drawing.Size(79, 15)
            Me.lblPreparedBy.TabIndex = 1
            Me.lblPreparedBy.Text = "Prepared by:"
            '
            'Panel4
            '
            Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.Panel4.Controls.Add(Me.lblCommentsHeading)
            Me.Panel4.Location = New System.Drawing.Point(0, 1621)
            Me.Panel4.Name = "Panel4"
            Me.Panel4.Size = New System.Drawing.Size(777, 26)
            Me.Panel4.TabIndex = 16
            '
            'lblCommentsHeading
            '
            Me.lblCommentsHeading.AutoSize = True
            Me.lblCommentsHeading.Location = New System.Drawing.Point(188, 4)
            Me.lblCommentsHeading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblCommentsHeading.Name = "lblCommentsHeading"
            Me.lblCommentsHeading.Size = New System.Drawing.Size(364, 15)
            Me.lblCommentsHeading.TabIndex = 0
            Me.lblCommentsHeading.Text = "COMMENTS, REBUTTALS, AND JUSTIFICATION FOR DEVIATIONS"
            '
            'lblTitle
            '
            Me.lblTitle.AutoSize = True
            Me.lblTitle.Location = New System.Drawing.Point(294, 14)
            Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblTitle.Name = "lblTitle"
            Me.lblTitle.Size = New System.Drawing.Size(31, 15)
            Me.lblTitle.TabIndex = 2
            Me.lblTitle.Text = "Title"
            '
            'lblDate
            '
            Me.lblDate.AutoSize = True
            Me.lblDate.Location = New System.Drawing.Point(570, 14)
            Me.lblDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblDate.Name = "lblDate"
            Me.lblDate.Size = New System.Drawing.Size(33, 15)
            Me.lblDate.TabIndex = 3
            Me.lblDate.Text = "Date"
            '
            'Panel1
            '
            Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.Panel1.Controls.Add(Me.uneMaxChildSupportObligation_NC)
            Me.Panel1.Controls.Add(Me.lbl25)
            Me.Panel1.Location = New System.Drawing.Point(0, 1530)
            Me.Panel1.Name = "Panel1"
            Me.Panel1.Size = New System.Drawing.Size(777, 58)
            Me.Panel1.TabIndex = 14
            '
            'uneMaxChildSupportObligation_NC
            '
            Appearance3.BackColor = System.Drawing.Color.Red
            Appearance3.BackColorDisabled = System.Drawing.Color.Red
            Appearance3.FontData.BoldAsString = "False"
            Appearance3.FontData.Name = "Courier New"
            Appearance3.ForeColorDisabled = System.Drawing.Color.White
            Me.uneMaxChildSupportObligation_NC.Appearance = Appearance3
            Me.uneMaxChildSupportObligation_NC.BackColor = System.Drawing.Color.Red
            Me.uneMaxChildSupportObligation_NC.Enabled = False
            Me.uneMaxChildSupportObligation_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneMaxChildSupportObligation_NC.FormatString = "#,##0;-#,##0"
            Me.uneMaxChildSupportObligation_NC.Location = New System.Drawing.Point(538, 5)
            Me.uneMaxChildSupportObligation_NC.MaskInput = "-nnn,nnn,nnn"
            Me.uneMaxChildSupportObligation_NC.Name = "uneMaxChildSupportObligation_NC"
            Me.uneMaxChildSupportObligation_NC.Nullable = True
            Me.uneMaxChildSupportObligation_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneMaxChildSupportObligation_NC.Size = New System.Drawing.Size(80, 23)
            Me.uneMaxChildSupportObligation_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneMaxChildSupportObligation_NC.TabIndex = 1
            Me.uneMaxChildSupportObligation_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneMaxChildSupportObligation_NC.Value = Nothing
            '
            'lbl25
            '
            Me.lbl25.Location = New System.Drawing.Point(5, 5)
            Me.lbl25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl25.Name = "lbl25"
            Me.lbl25.Size = New System.Drawing.Size(354, 57)
            Me.lbl25.TabIndex = 0
            Me.lbl25.Text = "25. Obligor Parent's Maximum Child Support Obligation (L5 NCP income -105% of pove" & _
                "rty guideline for one person). Enter result here and on Line 26."
            '
            'TextBox4
            '
            Me.TextBox4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.TextBox4.Location = New System.Drawing.Point(9, -28)
            Me.TextBox4.Name = "TextBox4"
            Me.TextBox4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            Me.TextBox4.Size = New System.Drawing.Size(750, 21)
            Me.TextBox4.TabIndex = 0
            '
            'txtPreparedBy
            '
            Me.txtPreparedBy.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtPreparedBy.Location = New System.Drawing.Point(5, 33)
            Me.txtPreparedBy.Margin = New System.Windows.Forms.Padding(4)
            Me.txtPreparedBy.MaxLength = 60
            Me.txtPreparedBy.Name = "txtPreparedBy"
            Me.txtPreparedBy.Size = New System.Drawing.Size(198, 21)
            Me.txtPreparedBy.TabIndex = 4
            '
            'txtTitle
            '
            Me.txtTitle.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtTitle.Location = New System.Drawing.Point(294, 33)
            Me.txtTitle.Margin = New System.Windows.Forms.Padding(4)
            Me.txtTitle.MaxLength = 32
            Me.txtTitle.Name = "txtTitle"
            Me.txtTitle.Size = New System.Drawing.Size(198, 21)
            Me.txtTitle.TabIndex = 5
            '
            'Panel2
            '
            Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.Panel2.Controls.Add(Me.uneChildSupportOrder_NC)
            Me.Panel2.Controls.Add(Me.lbl26)
            Me.Panel2.Location = New System.Drawing.Point(0, 1587)
            Me.Panel2.Name = "Panel2"
            Me.Panel2.Size = New System.Drawing.Size(777, 35)
            Me.Panel2.TabIndex = 15
            '
            'uneChildSupportOrder_NC
            '
            Appearance4.BackColor = System.Drawing.Color.Red
            Appearance4.BackColorDisabled = System.Drawing.Color.Red
            Appearance4.FontData.BoldAsString = "False"
            Appearance4.FontData.Name = "Courier New"
            Appearance4.ForeColorDisabled = System.Drawing.Color.White
            Me.uneChildSupportOrder_NC.Appearance = Appearance4
            Me.uneChildSupportOrder_NC.BackColor = System.Drawing.Color.Red
            Me.uneChildSupportOrder_NC.Enabled = False
            Me.uneChildSupportOrder_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneChildSupportOrder_NC.FormatString = "#,##0;-#,##0"
            Me.uneChildSupportOrder_NC.Location = New System.Drawing.Point(538, 5)
            Me.uneChildSupportOrder_NC.MaskInput = "-nnn,nnn,nnn"
            Me.uneChildSupportOrder_NC.Name = "uneChildSupportOrder_NC"
            Me.uneChildSupportOrder_NC.Nullable = True
            Me.uneChildSupportOrder_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneChildSupportOrder_NC.Size = New System.Drawing.Size(80, 23)
            Me.uneChildSupportOrder_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneChildSupportOrder_NC.TabIndex = 1
            Me.uneChildSupportOrder_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneChildSupportOrder_NC.Value = Nothing
            '
            'lbl26
            '
            Me.lbl26.AutoSize = True
            Me.lbl26.Location = New System.Drawing.Point(9, 5)
            Me.lbl26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl26.Name = "lbl26"
            Me.lbl26.Size = New System.Drawing.Size(139, 15)
            Me.lbl26.TabIndex = 0
            Me.lbl26.Text = "26. Child Support Order"
            '
            'dtpDate
            '
            Me.dtpDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
            Me.dtpDate.Location = New System.Drawing.Point(573, 33)
            Me.dtpDate.Name = "dtpDate"
            Me.dtpDate.ShowCheckBox = True
            Me.dtpDate.Size = New System.Drawing.Size(113, 21)
            Me.dtpDate.TabIndex = 6
            '
            'pnlPreparedBy
            '
            Me.pnlPreparedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlPreparedBy.Controls.Add(Me.dtpDate)
            Me.pnlPreparedBy.Controls.Add(Me.txtTitle)
            Me.pnlPreparedBy.Controls.Add(Me.txtPreparedBy)
            Me.pnlPreparedBy.Controls.Add(Me.TextBox4)
            Me.pnlPreparedBy.Controls.Add(Me.lblDate)
            Me.pnlPreparedBy.Controls.Add(Me.lblTitle)
            Me.pnlPreparedBy.Controls.Add(Me.lblPreparedBy)
            Me.pnlPreparedBy.Location = New System.Drawing.Point(0, 2101)
            Me.pnlPreparedBy.Name = "pnlPreparedBy"
            Me.pnlPreparedBy.Size = New System.Drawing.Size(777, 63)
            Me.pnlPreparedBy.TabIndex = 18
            '
            'unePerShareOfIncome_Comb
            '
            Appearance5.BackColor = System.Drawing.Color.Red
            Appearance5.BackColorDisabled = System.Drawing.Color.Red
            Appearance5.FontData.BoldAsString = "False"
            Appearance5.FontData.Name = "Courier New"
            Appearance5.ForeColorDisabled = System.Drawing.Color.White
            Me.unePerShareOfIncome_Comb.Appearance = Appearance5
            Me.unePerShareOfIncome_Comb.BackColor = System.Drawing.Color.Red
            Me.unePerShareOfIncome_Comb.Enabled = False
            Me.unePerShareOfIncome_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.unePerShareOfIncome_Comb.FormatString = "#,##0;-#,##0"
            Me.unePerShareOfIncome_Comb.Location = New System.Drawing.Point(670, 5)
            Me.unePerShareOfIncome_Comb.MaskInput = "-nnn,nnn,nnn"
            Me.unePerShareOfIncome_Comb.Name = "unePerShareOfIncome_Comb"
            Me.unePerShareOfIncome_Comb.Nullable = True
            Me.unePerShareOfIncome_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.unePerShareOfIncome_Comb.Size = New System.Drawing.Size(80, 23)
            Me.unePerShareOfIncome_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.unePerShareOfIncome_Comb.TabIndex = 3
            Me.unePerShareOfIncome_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.unePerShareOfIncome_Comb.Value = 100
            '
            'pnlN6_N7
            '
            Me.pnlN6_N7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.pnlN6_N7.Controls.Add(Me.unePerShareOfIncome_NC)
            Me.pnlN6_N7.Controls.Add(Me.unePerShareOfIncome_C)
            Me.pnlN6_N7.Controls.Add(Me.Label27)
            Me.pnlN6_N7.Controls.Add(Me.Label26)
            Me.pnlN6_N7.Controls.Add(Me.Label25)
            Me.pnlN6_N7.Controls.Add(Me.uneBasicChildSupport_Comb)
            Me.pnlN6_N7.Controls.Add(Me.unePerShareOfIncome_Comb)
            Me.pnlN6_N7.Controls.Add(Me.lbl6)
            Me.pnlN6_N7.Controls.Add(Me.lbl7)
            Me.pnlN6_N7.Location = New System.Drawing.Point(0, 720)
            Me.pnlN6_N7.Name = "pnlN6_N7"
            Me.pnlN6_N7.Size = New System.Drawing.Size(777, 64)
            Me.pnlN6_N7.TabIndex = 6
            '
            'unePerShareOfIncome_NC
            '
            Appearance6.BackColor = System.Drawing.Color.Red
            Appearance6.BackColorDisabled = System.Drawing.Color.Red
            Appearance6.FontData.BoldAsString = "False"
            Appearance6.FontData.Name = "Courier New"
            Appearance6.ForeColorDisabled = System.Drawing.Color.White
            Me.unePerShareOfIncome_NC.Appearance = Appearance6
            Me.unePerShareOfIncome_NC.BackColor = System.Drawing.Color.Red
            Me.unePerShareOfIncome_NC.Enabled = False
            Me.unePerShareOfIncome_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.unePerShareOfIncome_NC.FormatString = "#,##0.00;-#,##0.00"
            Me.unePerShareOfIncome_NC.Location = New System.Drawing.Point(538, 5)
            Me.unePerShareOfIncome_NC.MaskInput = "-nnn,nnn,nnn.nn"
            Me.unePerShareOfIncome_NC.Name = "unePerShareOfIncome_NC"
            Me.unePerShareOfIncome_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.unePerShareOfIncome_NC.Size = New System.Drawing.Size(80, 23)
            Me.unePerShareOfIncome_NC.TabIndex = 49
            Me.unePerShareOfIncome_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.unePerShareOfIncome_NC.TabStop = False
            '
            'unePerShareOfIncome_C
            '
            Appearance7.BackColor = System.Drawing.Color.Red
            Appearance7.BackColorDisabled = System.Drawing.Color.Red
            Appearance7.FontData.BoldAsString = "False"
            Appearance7.FontData.Name = "Courier New"
            Appearance7.ForeColorDisabled = System.Drawing.Color.White
            Me.unePerShareOfIncome_C.Appearance = Appearance7
            Me.unePerShareOfIncome_C.BackColor = System.Drawing.Color.Red
            Me.unePerShareOfIncome_C.Enabled = False
            Me.unePerShareOfIncome_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.unePerShareOfIncome_C.FormatString = "#,##0.00;-#,##0.00"
            Me.unePerShareOfIncome_C.Location = New System.Drawing.Point(389, 5)
            Me.unePerShareOfIncome_C.MaskInput = "-nnn,nnn,nnn.nn"
            Me.unePerShareOfIncome_C.Name = "unePerShareOfIncome_C"
            Me.unePerShareOfIncome_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.unePerShareOfIncome_C.Size = New System.Drawing.Size(80, 23)
            Me.unePerShareOfIncome_C.TabIndex = 48
            Me.unePerShareOfIncome_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.unePerShareOfIncome_C.TabStop = False
            '
            'Label27
            '
            Me.Label27.AutoSize = True
            Me.Label27.Location = New System.Drawing.Point(755, 9)
            Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label27.Name = "Label27"
            Me.Label27.Size = New System.Drawing.Size(16, 15)
            Me.Label27.TabIndex = 9
            Me.Label27.Text = "%"
            '
            'Label26
            '
            Me.Label26.AutoSize = True
            Me.Label26.Location = New System.Drawing.Point(625, 9)
            Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label26.Name = "Label26"
            Me.Label26.Size = New System.Drawing.Size(16, 15)
            Me.Label26.TabIndex = 8
            Me.Label26.Text = "%"
            '
            'Label25
            '
            Me.Label25.AutoSize = True
            Me.Label25.Location = New System.Drawing.Point(476, 9)
            Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label25.Name = "Label25"
            Me.Label25.Size = New System.Drawing.Size(16, 15)
            Me.Label25.TabIndex = 7
            Me.Label25.Text = "%"
            '
            'uneBasicChildSupport_Comb
            '
            Appearance8.BackColor = System.Drawing.Color.Red
            Appearance8.BackColorDisabled = System.Drawing.Color.Red
            Appearance8.FontData.BoldAsString = "False"
            Appearance8.FontData.Name = "Courier New"
            Appearance8.ForeColorDisabled = System.Drawing.Color.White
            Me.uneBasicChildSupport_Comb.Appearance = Appearance8
            Me.uneBasicChildSupport_Comb.BackColor = System.Drawing.Color.Red
            Me.uneBasicChildSupport_Comb.Enabled = False
            Me.uneBasicChildSupport_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneBasicChildSupport_Comb.FormatString = "#,##0;-#,##0"
            Me.uneBasicChildSupport_Comb.Location = New System.Drawing.Point(670, 34)
            Me.uneBasicChildSupport_Comb.MaskInput = "-nnn,nnn,nnn"
            Me.uneBasicChildSupport_Comb.Name = "uneBasicChildSupport_Comb"
            Me.uneBasicChildSupport_Comb.Nullable = True
            Me.uneBasicChildSupport_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneBasicChildSupport_Comb.Size = New System.Drawing.Size(80, 23)
            Me.uneBasicChildSupport_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneBasicChildSupport_Comb.TabIndex = 5
            Me.uneBasicChildSupport_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
            Me.uneBasicChildSupport_Comb.Value = Nothing
            '
            'cboMaritalFilingStatus_C
            '
            Me.cboMaritalFilingStatus_C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboMaritalFilingStatus_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cboMaritalFilingStatus_C.FormattingEnabled = True
            Me.cboMaritalFilingStatus_C.Location = New System.Drawing.Point(366, 33)
            Me.cboMaritalFilingStatus_C.Name = "cboMaritalFilingStatus_C"
            Me.cboMaritalFilingStatus_C.Size = New System.Drawing.Size(120, 23)
            Me.cboMaritalFilingStatus_C.TabIndex = 6
            '
            'lbl4
            '
            Me.lbl4.AutoSize = True
            Me.lbl4.Location = New System.Drawing.Point(28, 38)
            Me.lbl4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lbl4.Name = "lbl4"
            Me.lbl4.Size = New System.Drawing.Size(123, 15)
            Me.lbl4.TabIndex = 3
            Me.lbl4.Text = "Non-Taxable Income"
            '
            'lblNameSeparator
            '
            Me.lblNameSeparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.lblNameSeparator.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblNameSeparator.Location = New System.Drawing.Point(451, 0)
            Me.lblNameSeparator.Name = "lblNameSeparator"
            Me.lblNameSeparator.Size = New System.Drawing.Size(1, 165)
            Me.lblNameSeparator.TabIndex = 15
            Me.lblNameSeparator.Text = "Label3"
            '
            'optTaxMethod_App9H_C
            '
            Me.optTaxMethod_App9H_C.AutoSize = True
            Me.optTaxMethod_App9H_C.Location = New System.Drawing.Point(27, 4)
            Me.optTaxMethod_App9H_C.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_App9H_C.Name = "optTaxMethod_App9H_C"
            Me.optTaxMethod_App9H_C.Size = New System.Drawing.Size(73, 19)
            Me.optTaxMethod_App9H_C.TabIndex = 0
            Me.optTaxMethod_App9H_C.TabStop = True
            Me.optTaxMethod_App9H_C.Text = "App IX-H"
            Me.optTaxMethod_App9H_C.UseVisualStyleBackColor = True
            '
            'lblLast
            '
            Me.lblLast.AutoSize = True
            Me.lblLast.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblLast.Location = New System.Drawing.Point(358, 4)
            Me.lblLast.Name = "lblLast"
            Me.lblLast.Size = New System.Drawing.Size(32, 15)
            Me.lblLast.TabIndex = 2
            Me.lblLast.Text = "Last"
            '
            'optTaxMethod_App9H_NC
            '
            Me.optTaxMethod_App9H_NC.AutoSize = True
            Me.optTaxMethod_App9H_NC.Location = New System.Drawing.Point(12, 4)
            Me.optTaxMethod_App9H_NC.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_App9H_NC.Name = "optTaxMethod_App9H_NC"
            Me.optTaxMethod_App9H_NC.Size = New System.Drawing.Size(73, 19)
            Me.optTaxMethod_App9H_NC.TabIndex = 0
            Me.optTaxMethod_App9H_NC.TabStop = True
            Me.optTaxMethod_App9H_NC.Text = "App IX-H"
            Me.optTaxMethod_App9H_NC.UseVisualStyleBackColor = True
            '
            'lblMiddle
            '
            Me.lblMiddle.AutoSize = True
            Me.lblMiddle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblMiddle.Location = New System.Drawing.Point(240, 4)
            Me.lblMiddle.Name = "lblMiddle"
            Me.lblMiddle.Size = New System.Drawing.Size(44, 15)
            Me.lblMiddle.TabIndex = 1
            Me.lblMiddle.Text = "Middle"
            '
            'optTaxMethod_Circe_NC
            '
            Me.optTaxMethod_Circe_NC.AutoSize = True
            Me.optTaxMethod_Circe_NC.Location = New System.Drawing.Point(12, 26)
            Me.optTaxMethod_Circe_NC.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_Circe_NC.Name = "optTaxMethod_Circe_NC"
            Me.optTaxMethod_Circe_NC.Size = New System.Drawing.Size(59, 19)
            Me.optTaxMethod_Circe_NC.TabIndex = 1
            Me.optTaxMethod_Circe_NC.TabStop = True
            Me.optTaxMethod_Circe_NC.Text = "Circ-E"
            Me.optTaxMethod_Circe_NC.UseVisualStyleBackColor = True
            '
            'lblCountySeparator
            '
            Me.lblCountySeparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.lblCountySeparator.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblCountySeparator.Location = New System.Drawing.Point(452, 44)
            Me.lblCountySeparator.Name = "lblCountySeparator"
            Me.lblCountySeparator.Size = New System.Drawing.Size(322, 1)
            Me.lblCountySeparator.TabIndex = 18
            Me.lblCountySeparator.Text = "Label4"
            '
            'optTaxMethod_Circe_C
            '
            Me.optTaxMethod_Circe_C.AutoSize = True
            Me.optTaxMethod_Circe_C.Location = New System.Drawing.Point(27, 26)
            Me.optTaxMethod_Circe_C.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_Circe_C.Name = "optTaxMethod_Circe_C"
            Me.optTaxMethod_Circe_C.Size = New System.Drawing.Size(59, 19)
            Me.optTaxMethod_Circe_C.TabIndex = 1
            Me.optTaxMethod_Circe_C.TabStop = True
            Me.optTaxMethod_Circe_C.Text = "Circ-E"
            Me.optTaxMethod_Circe_C.UseVisualStyleBackColor = True
            '
            'optTaxMethod_Other_C
            '
            Me.optTaxMethod_Other_C.AutoSize = True
            Me.optTaxMethod_Other_C.Location = New System.Drawing.Point(27, 48)
            Me.optTaxMethod_Other_C.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_Other_C.Name = "optTaxMethod_Other_C"
            Me.optTaxMethod_Other_C.Size = New System.Drawing.Size(57, 19)
            Me.optTaxMethod_Other_C.TabIndex = 2
            Me.optTaxMethod_Other_C.TabStop = True
            Me.optTaxMethod_Other_C.Text = "Other"
            Me.optTaxMethod_Other_C.UseVisualStyleBackColor = True
            '
            'lblDocketNoSeparator
            '
            Me.lblDocketNoSeparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.lblDocketNoSeparator.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblDocketNoSeparator.Location = New System.Drawing.Point(452, 90)
            Me.lblDocketNoSeparator.Name = "lblDocketNoSeparator"
            Me.lblDocketNoSeparator.Size = New System.Drawing.Size(322, 1)
            Me.lblDocketNoSeparator.TabIndex = 21
            Me.lblDocketNoSeparator.Text = "Label5"
            '
            'optTaxMethod_Other_NC
            '
            Me.optTaxMethod_Other_NC.AutoSize = True
            Me.optTaxMethod_Other_NC.Location = New System.Drawing.Point(12, 48)
            Me.optTaxMethod_Other_NC.Margin = New System.Windows.Forms.Padding(4)
            Me.optTaxMethod_Other_NC.Name = "optTaxMethod_Other_NC"
            Me.optTaxMethod_Other_NC.Size = New System.Drawing.Size(57, 19)
            Me.optTaxMethod_Other_NC.TabIndex = 2
            Me.optTaxMethod_Other_NC.TabStop = True
            Me.optTaxMethod_Other_NC.Text = "Other"
            Me.optTaxMethod_Other_NC.UseVisualStyleBackColor = True
            '
            'lblFirst
            '
            Me.lblFirst.AutoSize = True
            Me.lblFirst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblFirst.Location = New System.Drawing.Point(135, 4)
            Me.lblFirst.Name = "lblFirst"
            Me.lblFirst.Size = New System.Drawing.Size(32, 15)
            Me.lblFirst.TabIndex = 0
            Me.lblFirst.Text = "First"
            '
            'lblNumWitholding
            '
            Me.lblNumWitholding.AutoSize = True
            Me.lblNumWitholding.Location = New System.Drawing.Point(3, 5)
            Me.lblNumWitholding.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblNumWitholding.Name = "lblNumWitholding"
            Me.lblNumWitholding.Size = New System.Drawing.Size(188, 15)
            Me.lblNumWitholding.TabIndex = 0
            Me.lblNumWitholding.Text = "Number withholding allowances"
            '
            'txtHusband_FirstName
            '
            Me.txtHusband_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtHusband_FirstName.Location = New System.Drawing.Point(77, 61)
            Me.txtHusband_FirstName.Margin = New System.Windows.Forms.Padding(4)
            Me.txtHusband_FirstName.MaxLength = 33
            Me.txtHusband_FirstName.Name = "txtHusband_FirstName"
            Me.txtHusband_FirstName.ReadOnly = True
            Me.txtHusband_FirstName.Size = New System.Drawing.Size(140, 21)
            Me.txtHusband_FirstName.TabIndex = 9
            '
            'lblMaritalFilingStatus
            '
            Me.lblMaritalFilingStatus.AutoSize = True
            Me.lblMaritalFilingStatus.Location = New System.Drawing.Point(3, 39)
            Me.lblMaritalFilingStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblMaritalFilingStatus.Name = "lblMaritalFilingStatus"
            Me.lblMaritalFilingStatus.Size = New System.Drawing.Size(115, 15)
            Me.lblMaritalFilingStatus.TabIndex = 5
            Me.lblMaritalFilingStatus.Text = "Marital filing status"
            '
            'lblCounty
            '
            Me.lblCounty.AutoSize = True
            Me.lblCounty.Location = New System.Drawing.Point(481, 12)
            Me.lblCounty.Name = "lblCounty"
            Me.lblCounty.Size = New System.Drawing.Size(46, 15)
            Me.lblCounty.TabIndex = 16
            Me.lblCounty.Text = "County"
            '
            'lblGrossTaxableIncome
            '
            Me.lblGrossTaxableIncome.AutoSize = True
            Me.lblGrossTaxableIncome.Location = New System.Drawing.Point(28, 137)
            Me.lblGrossTaxableIncome.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.lblGrossTaxableIncome.Name = "lblGrossTaxableIncome"
            Me.lblGrossTaxableIncome.Size = New System.Drawing.Size(134, 15)
            Me.lblGrossTaxableIncome.TabIndex = 10
            Me.lblGrossTaxableIncome.Text = "Gross Taxable Income"
            '
            'uneNumWitholdingAllowances_NC
            '
            Appearance9.BackColor = System.Drawing.Color.White
            Me.uneNumWitholdingAllowances_NC.Appearance = Appearance9
            Me.uneNumWitholdingAllowances_NC.BackColor = System.Drawing.Color.White
            Me.uneNumWitholdingAllowances_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.uneNumWitholdingAllowances_NC.FormatString = "#,##0;-#,##0"
            Me.uneNumWitholdingAllowances_NC.Location = New System.Drawing.Point(533, 4)
            Me.uneNumWitholdingAllowances_NC.MaskInput = "nnn"
            Me.uneNumWitholdingAllowances_NC.Name = "uneNumWitholdingAllowances_NC"
            Me.uneNumWitholdingAllowances_NC.Nullable = True
            Me.uneNumWitholdingAllowances_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
            Me.uneNumWitholdingAllowances_NC.Size = New System.Drawing.Size(42, 23)
            Me.uneNumWitholdingAllowances_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
            Me.uneNumWitholdingAllowances_NC.TabIndex = 3
        End Sub

    End Class

End Namespace
