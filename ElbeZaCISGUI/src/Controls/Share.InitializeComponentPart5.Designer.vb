Imports System.ComponentModel

Namespace Controls
Partial Class Share
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'optCustTaxesCirce
        '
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
        Me.txtCourtApprovedExp.Location = New System.Drawing.Point(8, 218)
        Me.txtCourtApprovedExp.Multiline = True
        Me.txtCourtApprovedExp.Name = "txtCourtApprovedExp"
        Me.txtCourtApprovedExp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCourtApprovedExp.Size = New System.Drawing.Size(750, 93)
        Me.txtCourtApprovedExp.TabIndex = 10
        '
        'txtChildSupOrderGuideAward_Reason
        '
        Me.txtChildSupOrderGuideAward_Reason.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChildSupOrderGuideAward_Reason.Location = New System.Drawing.Point(9, 101)
        Me.txtChildSupOrderGuideAward_Reason.Multiline = True
        Me.txtChildSupOrderGuideAward_Reason.Name = "txtChildSupOrderGuideAward_Reason"
        Me.txtChildSupOrderGuideAward_Reason.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtChildSupOrderGuideAward_Reason.Size = New System.Drawing.Size(750, 93)
        Me.txtChildSupOrderGuideAward_Reason.TabIndex = 8
        '
        'uneChildSupportGuidelinesAward
        '
        Me.uneChildSupportGuidelinesAward.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildSupportGuidelinesAward.FormatString = "#,##,###;-#,##,###"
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
        Me.lblComments4.Location = New System.Drawing.Point(2, 197)
        Me.lblComments4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComments4.Name = "lblComments4"
        Me.lblComments4.Size = New System.Drawing.Size(638, 15)
        Me.lblComments4.TabIndex = 9
        Me.lblComments4.Text = "4. The following court - approved extraordinary expenses were added to the basic " & _
            "support obligation on Line 19:"
        '
        'uneNonCustNumAllowances
        '
        Appearance60.BackColor = System.Drawing.Color.Red
        Appearance60.BackColorDisabled = System.Drawing.Color.Red
        Appearance60.FontData.BoldAsString = "False"
        Appearance60.FontData.Name = "Courier New"
        Appearance60.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNonCustNumAllowances.Appearance = Appearance60
        Me.uneNonCustNumAllowances.BackColor = System.Drawing.Color.Red
        Me.uneNonCustNumAllowances.Enabled = False
        Me.uneNonCustNumAllowances.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNonCustNumAllowances.FormatString = "#,##0;-#,##0"
        Me.uneNonCustNumAllowances.Location = New System.Drawing.Point(452, 415)
        Me.uneNonCustNumAllowances.MaskInput = "-nnn,nnn,nnn"
        Me.uneNonCustNumAllowances.Name = "uneNonCustNumAllowances"
        Me.uneNonCustNumAllowances.Nullable = True
        Me.uneNonCustNumAllowances.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNonCustNumAllowances.Size = New System.Drawing.Size(48, 23)
        Me.uneNonCustNumAllowances.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNonCustNumAllowances.TabIndex = 39
        Me.uneNonCustNumAllowances.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNonCustNumAllowances.Value = Nothing
        '
        'uneCustNumAllowances
        '
        Appearance61.BackColor = System.Drawing.Color.Red
        Appearance61.BackColorDisabled = System.Drawing.Color.Red
        Appearance61.FontData.BoldAsString = "False"
        Appearance61.FontData.Name = "Courier New"
        Appearance61.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCustNumAllowances.Appearance = Appearance61
        Me.uneCustNumAllowances.BackColor = System.Drawing.Color.Red
        Me.uneCustNumAllowances.Enabled = False
        Me.uneCustNumAllowances.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCustNumAllowances.FormatString = "#,##0;-#,##0"
        Me.uneCustNumAllowances.Location = New System.Drawing.Point(452, 363)
        Me.uneCustNumAllowances.MaskInput = "-nnn,nnn,nnn"
        Me.uneCustNumAllowances.Name = "uneCustNumAllowances"
        Me.uneCustNumAllowances.Nullable = True
        Me.uneCustNumAllowances.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCustNumAllowances.Size = New System.Drawing.Size(48, 23)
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
        Me.lblComments2.Text = "2. If different from the child support guidelines award (Line 34), Enter amount " & _
            "ordered:"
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
        Me.lblComments6NonCustMarital.Location = New System.Drawing.Point(517, 418)
        Me.lblComments6NonCustMarital.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComments6NonCustMarital.Name = "lblComments6NonCustMarital"
        Me.lblComments6NonCustMarital.Size = New System.Drawing.Size(46, 15)
        Me.lblComments6NonCustMarital.TabIndex = 23
        Me.lblComments6NonCustMarital.Text = "Marital"
        '
        'lblComments6NonCustNumAllowances
        '
        Me.lblComments6NonCustNumAllowances.AutoSize = True
        Me.lblComments6NonCustNumAllowances.Location = New System.Drawing.Point(330, 419)
        Me.lblComments6NonCustNumAllowances.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComments6NonCustNumAllowances.Name = "lblComments6NonCustNumAllowances"
        Me.lblComments6NonCustNumAllowances.Size = New System.Drawing.Size(116, 15)
        Me.lblComments6NonCustNumAllowances.TabIndex = 14
        Me.lblComments6NonCustNumAllowances.Text = "Num of Allowances"
        '
        'lblComments5NonCust_Per
        '
        Me.lblComments5NonCust_Per.AutoSize = True
        Me.lblComments5NonCust_Per.Location = New System.Drawing.Point(517, 321)
        Me.lblComments5NonCust_Per.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComments5NonCust_Per.Name = "lblComments5NonCust_Per"
        Me.lblComments5NonCust_Per.Size = New System.Drawing.Size(16, 15)
        Me.lblComments5NonCust_Per.TabIndex = 16
        Me.lblComments5NonCust_Per.Text = "%"
        '
        'lblComments6Marital
        '
        Me.lblComments6Marital.AutoSize = True
        Me.lblComments6Marital.Location = New System.Drawing.Point(517, 366)
        Me.lblComments6Marital.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComments6Marital.Name = "lblComments6Marital"
        Me.lblComments6Marital.Size = New System.Drawing.Size(46, 15)
        Me.lblComments6Marital.TabIndex = 20
        Me.lblComments6Marital.Text = "Marital"
        '
        'lblComments6NumAllowances
        '
        Me.lblComments6NumAllowances.AutoSize = True
        Me.lblComments6NumAllowances.Location = New System.Drawing.Point(332, 367)
        Me.lblComments6NumAllowances.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComments6NumAllowances.Name = "lblComments6NumAllowances"
        Me.lblComments6NumAllowances.Size = New System.Drawing.Size(116, 15)
        Me.lblComments6NumAllowances.TabIndex = 18
        Me.lblComments6NumAllowances.Text = "Num of Allowances"
        '
        'lblComments5Cust_Per
        '
        Me.lblComments5Cust_Per.AutoSize = True
        Me.lblComments5Cust_Per.Location = New System.Drawing.Point(273, 321)
        Me.lblComments5Cust_Per.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComments5Cust_Per.Name = "lblComments5Cust_Per"
        Me.lblComments5Cust_Per.Size = New System.Drawing.Size(16, 15)
        Me.lblComments5Cust_Per.TabIndex = 13
        Me.lblComments5Cust_Per.Text = "%"
        '
        'lblComments5NonCust
        '
        Me.lblComments5NonCust.AutoSize = True
        Me.lblComments5NonCust.Location = New System.Drawing.Point(321, 321)
        Me.lblComments5NonCust.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComments5NonCust.Name = "lblComments5NonCust"
        Me.lblComments5NonCust.Size = New System.Drawing.Size(127, 15)
        Me.lblComments5NonCust.TabIndex = 14
        Me.lblComments5NonCust.Text = "Non-Custodial Parent"
        '
        'lblComments6
        '
        Me.lblComments6.AutoSize = True
        Me.lblComments6.Location = New System.Drawing.Point(1, 347)
        Me.lblComments6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComments6.Name = "lblComments6"
        Me.lblComments6.Size = New System.Drawing.Size(17, 15)
        Me.lblComments6.TabIndex = 16
        Me.lblComments6.Text = "6."
        '
        'lblComments5
        '
        Me.lblComments5.AutoSize = True
        Me.lblComments5.Location = New System.Drawing.Point(1, 321)
        Me.lblComments5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComments5.Name = "lblComments5"
        Me.lblComments5.Size = New System.Drawing.Size(209, 15)
        Me.lblComments5.TabIndex = 11
        Me.lblComments5.Text = "5. Parenting Time: Custodial Parent "
        '
        'cboNonCustTaxMarital
        '
        Me.cboNonCustTaxMarital.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNonCustTaxMarital.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNonCustTaxMarital.FormattingEnabled = True
        Me.cboNonCustTaxMarital.Location = New System.Drawing.Point(570, 415)
        Me.cboNonCustTaxMarital.Name = "cboNonCustTaxMarital"
        Me.cboNonCustTaxMarital.Size = New System.Drawing.Size(120, 23)
        Me.cboNonCustTaxMarital.TabIndex = 34
        '
        'cboCustTaxMarital
        '
        Me.cboCustTaxMarital.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCustTaxMarital.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCustTaxMarital.FormattingEnabled = True
        Me.cboCustTaxMarital.Location = New System.Drawing.Point(570, 363)
        Me.cboCustTaxMarital.Name = "cboCustTaxMarital"
        Me.cboCustTaxMarital.Size = New System.Drawing.Size(120, 23)
        Me.cboCustTaxMarital.TabIndex = 21
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lblCommentsHeading)
        Me.Panel4.Location = New System.Drawing.Point(0, 1981)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(777, 26)
        Me.Panel4.TabIndex = 25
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
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.uneBasicChildSupport_Comb)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Location = New System.Drawing.Point(0, 862)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(777, 34)
        Me.Panel3.TabIndex = 9
        '
        'uneBasicChildSupport_Comb
        '
        Appearance62.BackColor = System.Drawing.Color.Red
        Appearance62.BackColorDisabled = System.Drawing.Color.Red
        Appearance62.FontData.BoldAsString = "False"
        Appearance62.FontData.Name = "Courier New"
        Appearance62.ForeColorDisabled = System.Drawing.Color.White
        Me.uneBasicChildSupport_Comb.Appearance = Appearance62
        Me.uneBasicChildSupport_Comb.BackColor = System.Drawing.Color.Red
        Me.uneBasicChildSupport_Comb.Enabled = False
        Me.uneBasicChildSupport_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneBasicChildSupport_Comb.FormatString = "#,##0;-#,##0"
        Me.uneBasicChildSupport_Comb.Location = New System.Drawing.Point(670, 3)
        Me.uneBasicChildSupport_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneBasicChildSupport_Comb.Name = "uneBasicChildSupport_Comb"
        Me.uneBasicChildSupport_Comb.Nullable = True
        Me.uneBasicChildSupport_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneBasicChildSupport_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneBasicChildSupport_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneBasicChildSupport_Comb.TabIndex = 1
        Me.uneBasicChildSupport_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneBasicChildSupport_Comb.Value = Nothing
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(1, 5)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(178, 15)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "9. Basic Child Support Amount"
        '
        'pnlN15
        '
        Me.pnlN15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN15.Controls.Add(Me.unePARAdjustedSPChildSupAmt_NC)
        Me.pnlN15.Controls.Add(Me.Label18)
        Me.pnlN15.Location = New System.Drawing.Point(0, 1046)
        Me.pnlN15.Name = "pnlN15"
        Me.pnlN15.Size = New System.Drawing.Size(777, 34)
        Me.pnlN15.TabIndex = 11
        '
        'unePARAdjustedSPChildSupAmt_NC
        '
        Appearance63.BackColor = System.Drawing.Color.Red
        Appearance63.BackColorDisabled = System.Drawing.Color.Red
        Appearance63.FontData.BoldAsString = "False"
        Appearance63.FontData.Name = "Courier New"
        Appearance63.ForeColorDisabled = System.Drawing.Color.White
        Me.unePARAdjustedSPChildSupAmt_NC.Appearance = Appearance63
        Me.unePARAdjustedSPChildSupAmt_NC.BackColor = System.Drawing.Color.Red
        Me.unePARAdjustedSPChildSupAmt_NC.Enabled = False
        Me.unePARAdjustedSPChildSupAmt_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePARAdjustedSPChildSupAmt_NC.FormatString = "#,##0;-#,##0"
        Me.unePARAdjustedSPChildSupAmt_NC.Location = New System.Drawing.Point(538, 4)
        Me.unePARAdjustedSPChildSupAmt_NC.MaskInput = "-nnn,nnn,nnn"
        Me.unePARAdjustedSPChildSupAmt_NC.Name = "unePARAdjustedSPChildSupAmt_NC"
        Me.unePARAdjustedSPChildSupAmt_NC.Nullable = True
        Me.unePARAdjustedSPChildSupAmt_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePARAdjustedSPChildSupAmt_NC.Size = New System.Drawing.Size(80, 23)
        Me.unePARAdjustedSPChildSupAmt_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePARAdjustedSPChildSupAmt_NC.TabIndex = 1
        Me.unePARAdjustedSPChildSupAmt_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePARAdjustedSPChildSupAmt_NC.Value = Nothing
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 5)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(284, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "15. PAR Adjusted SP Basic Child Support Amount"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.unePARShareOfTotalSupplementalExp_NC)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Location = New System.Drawing.Point(0, 1224)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(777, 34)
        Me.Panel5.TabIndex = 13
        '
        'unePARShareOfTotalSupplementalExp_NC
        '
        Appearance64.BackColor = System.Drawing.Color.Red
        Appearance64.BackColorDisabled = System.Drawing.Color.Red
        Appearance64.FontData.BoldAsString = "False"
        Appearance64.FontData.Name = "Courier New"
        Appearance64.ForeColorDisabled = System.Drawing.Color.White
        Me.unePARShareOfTotalSupplementalExp_NC.Appearance = Appearance64
        Me.unePARShareOfTotalSupplementalExp_NC.BackColor = System.Drawing.Color.Red
        Me.unePARShareOfTotalSupplementalExp_NC.Enabled = False
        Me.unePARShareOfTotalSupplementalExp_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePARShareOfTotalSupplementalExp_NC.FormatString = "#,##0;-#,##0"
        Me.unePARShareOfTotalSupplementalExp_NC.Location = New System.Drawing.Point(538, 4)
        Me.unePARShareOfTotalSupplementalExp_NC.MaskInput = "-nnn,nnn,nnn"
        Me.unePARShareOfTotalSupplementalExp_NC.Name = "unePARShareOfTotalSupplementalExp_NC"
        Me.unePARShareOfTotalSupplementalExp_NC.Nullable = True
        Me.unePARShareOfTotalSupplementalExp_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePARShareOfTotalSupplementalExp_NC.Size = New System.Drawing.Size(80, 23)
        Me.unePARShareOfTotalSupplementalExp_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePARShareOfTotalSupplementalExp_NC.TabIndex = 1
        Me.unePARShareOfTotalSupplementalExp_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePARShareOfTotalSupplementalExp_NC.Value = Nothing
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 5)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(283, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "21. PAR's Share of Total Supplemental Expenses"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.uneChildCarePaid_NC)
        Me.Panel6.Controls.Add(Me.uneHealthInsChildPaid_NC)
        Me.Panel6.Controls.Add(Me.uneUnreimbursedHealthcarePaid_NC)
        Me.Panel6.Controls.Add(Me.uneExtraordinaryExpPaid_NC)
        Me.Panel6.Controls.Add(Me.unePARTotalSupplementalExp_NC)
        Me.Panel6.Controls.Add(Me.Label25)
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.Label20)
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.Label26)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Location = New System.Drawing.Point(0, 1256)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(777, 146)
        Me.Panel6.TabIndex = 14
        '
        'uneChildCarePaid_NC
        '
        Appearance65.BackColor = System.Drawing.Color.Red
        Appearance65.BackColorDisabled = System.Drawing.Color.Red
        Appearance65.FontData.BoldAsString = "False"
        Appearance65.FontData.Name = "Courier New"
        Appearance65.ForeColorDisabled = System.Drawing.Color.White
        Me.uneChildCarePaid_NC.Appearance = Appearance65
        Me.uneChildCarePaid_NC.BackColor = System.Drawing.Color.Red
        Me.uneChildCarePaid_NC.Enabled = False
        Me.uneChildCarePaid_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildCarePaid_NC.FormatString = "#,##0;-#,##0"
        Me.uneChildCarePaid_NC.Location = New System.Drawing.Point(538, 3)
        Me.uneChildCarePaid_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneChildCarePaid_NC.Name = "uneChildCarePaid_NC"
        Me.uneChildCarePaid_NC.Nullable = True
        Me.uneChildCarePaid_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneChildCarePaid_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneChildCarePaid_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneChildCarePaid_NC.TabIndex = 1
        Me.uneChildCarePaid_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneChildCarePaid_NC.Value = Nothing
        '
        'uneHealthInsChildPaid_NC
        '
        Appearance66.BackColor = System.Drawing.Color.Red
        Appearance66.BackColorDisabled = System.Drawing.Color.Red
        Appearance66.FontData.BoldAsString = "False"
        Appearance66.FontData.Name = "Courier New"
        Appearance66.ForeColorDisabled = System.Drawing.Color.White
        Me.uneHealthInsChildPaid_NC.Appearance = Appearance66
        Me.uneHealthInsChildPaid_NC.BackColor = System.Drawing.Color.Red
        Me.uneHealthInsChildPaid_NC.Enabled = False
        Me.uneHealthInsChildPaid_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneHealthInsChildPaid_NC.FormatString = "#,##0;-#,##0"
        Me.uneHealthInsChildPaid_NC.Location = New System.Drawing.Point(538, 31)
        Me.uneHealthInsChildPaid_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneHealthInsChildPaid_NC.Name = "uneHealthInsChildPaid_NC"
        Me.uneHealthInsChildPaid_NC.Nullable = True
        Me.uneHealthInsChildPaid_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneHealthInsChildPaid_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneHealthInsChildPaid_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneHealthInsChildPaid_NC.TabIndex = 4
        Me.uneHealthInsChildPaid_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneHealthInsChildPaid_NC.Value = Nothing
        '
        'uneUnreimbursedHealthcarePaid_NC
        '
        Appearance67.BackColor = System.Drawing.Color.Red
        Appearance67.BackColorDisabled = System.Drawing.Color.Red
        Appearance67.FontData.BoldAsString = "False"
        Appearance67.FontData.Name = "Courier New"
        Appearance67.ForeColorDisabled = System.Drawing.Color.White
        Me.uneUnreimbursedHealthcarePaid_NC.Appearance = Appearance67
        Me.uneUnreimbursedHealthcarePaid_NC.BackColor = System.Drawing.Color.Red
        Me.uneUnreimbursedHealthcarePaid_NC.Enabled = False
        Me.uneUnreimbursedHealthcarePaid_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneUnreimbursedHealthcarePaid_NC.FormatString = "#,##0;-#,##0"
        Me.uneUnreimbursedHealthcarePaid_NC.Location = New System.Drawing.Point(538, 58)
        Me.uneUnreimbursedHealthcarePaid_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneUnreimbursedHealthcarePaid_NC.Name = "uneUnreimbursedHealthcarePaid_NC"
        Me.uneUnreimbursedHealthcarePaid_NC.Nullable = True
        Me.uneUnreimbursedHealthcarePaid_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneUnreimbursedHealthcarePaid_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneUnreimbursedHealthcarePaid_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneUnreimbursedHealthcarePaid_NC.TabIndex = 7
        Me.uneUnreimbursedHealthcarePaid_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneUnreimbursedHealthcarePaid_NC.Value = Nothing
        '
        'uneExtraordinaryExpPaid_NC
        '
        Appearance68.BackColor = System.Drawing.Color.Red
        Appearance68.BackColorDisabled = System.Drawing.Color.Red
        Appearance68.FontData.BoldAsString = "False"
        Appearance68.FontData.Name = "Courier New"
        Appearance68.ForeColorDisabled = System.Drawing.Color.White
        Me.uneExtraordinaryExpPaid_NC.Appearance = Appearance68
        Me.uneExtraordinaryExpPaid_NC.BackColor = System.Drawing.Color.Red
        Me.uneExtraordinaryExpPaid_NC.Enabled = False
        Me.uneExtraordinaryExpPaid_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneExtraordinaryExpPaid_NC.FormatString = "#,##0;-#,##0"
        Me.uneExtraordinaryExpPaid_NC.Location = New System.Drawing.Point(538, 87)
        Me.uneExtraordinaryExpPaid_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneExtraordinaryExpPaid_NC.Name = "uneExtraordinaryExpPaid_NC"
        Me.uneExtraordinaryExpPaid_NC.Nullable = True
        Me.uneExtraordinaryExpPaid_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneExtraordinaryExpPaid_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneExtraordinaryExpPaid_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneExtraordinaryExpPaid_NC.TabIndex = 10
        Me.uneExtraordinaryExpPaid_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneExtraordinaryExpPaid_NC.Value = Nothing
        '
        'unePARTotalSupplementalExp_NC
        '
        Appearance69.BackColor = System.Drawing.Color.Red
        Appearance69.BackColorDisabled = System.Drawing.Color.Red
        Appearance69.FontData.BoldAsString = "False"
        Appearance69.FontData.Name = "Courier New"
        Appearance69.ForeColorDisabled = System.Drawing.Color.White
        Me.unePARTotalSupplementalExp_NC.Appearance = Appearance69
        Me.unePARTotalSupplementalExp_NC.BackColor = System.Drawing.Color.Red
        Me.unePARTotalSupplementalExp_NC.Enabled = False
        Me.unePARTotalSupplementalExp_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePARTotalSupplementalExp_NC.FormatString = "#,##0;-#,##0"
        Me.unePARTotalSupplementalExp_NC.Location = New System.Drawing.Point(538, 117)
        Me.unePARTotalSupplementalExp_NC.MaskInput = "-nnn,nnn,nnn"
        Me.unePARTotalSupplementalExp_NC.Name = "unePARTotalSupplementalExp_NC"
        Me.unePARTotalSupplementalExp_NC.Nullable = True
        Me.unePARTotalSupplementalExp_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePARTotalSupplementalExp_NC.Size = New System.Drawing.Size(80, 23)
        Me.unePARTotalSupplementalExp_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePARTotalSupplementalExp_NC.TabIndex = 12
        Me.unePARTotalSupplementalExp_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePARTotalSupplementalExp_NC.Value = Nothing
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 118)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(282, 15)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "26. PAR Total Payments/Supplemental Expenses"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(346, 87)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(19, 15)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "(-)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(346, 59)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 15)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "(-)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(346, 31)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(19, 15)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "(-)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 91)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(318, 15)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "25. PAR Court - Approved Extraordinary Expenses PAID"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 63)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(293, 15)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "24. PAR Unreimbursed Health Care Expenses PAID"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(3, 35)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(306, 15)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "23. PAR Health Insurance Premium for the Child PAID"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(3, 6)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(245, 15)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "22. PAR Net Work-Related Child Care PAID"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.unePARNetSupplementalExp_NC)
        Me.Panel7.Controls.Add(Me.Label30)
        Me.Panel7.Location = New System.Drawing.Point(0, 1401)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(777, 34)
        Me.Panel7.TabIndex = 15
        '
        'unePARNetSupplementalExp_NC
        '
        Appearance70.BackColor = System.Drawing.Color.Red
        Appearance70.BackColorDisabled = System.Drawing.Color.Red
        Appearance70.FontData.BoldAsString = "False"
        Appearance70.FontData.Name = "Courier New"
        Appearance70.ForeColorDisabled = System.Drawing.Color.White
        Me.unePARNetSupplementalExp_NC.Appearance = Appearance70
        Me.unePARNetSupplementalExp_NC.BackColor = System.Drawing.Color.Red
        Me.unePARNetSupplementalExp_NC.Enabled = False
        Me.unePARNetSupplementalExp_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePARNetSupplementalExp_NC.FormatString = "#,##0;-#,##0"
        Me.unePARNetSupplementalExp_NC.Location = New System.Drawing.Point(538, 4)
        Me.unePARNetSupplementalExp_NC.MaskInput = "-nnn,nnn,nnn"
        Me.unePARNetSupplementalExp_NC.Name = "unePARNetSupplementalExp_NC"
        Me.unePARNetSupplementalExp_NC.Nullable = True
        Me.unePARNetSupplementalExp_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePARNetSupplementalExp_NC.Size = New System.Drawing.Size(80, 23)
        Me.unePARNetSupplementalExp_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePARNetSupplementalExp_NC.TabIndex = 1
        Me.unePARNetSupplementalExp_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePARNetSupplementalExp_NC.Value = Nothing
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(3, 5)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(213, 15)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "27. PAR Net Supplemental Expenses"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.unePARNetChildSupportObligation_NC)
        Me.Panel8.Controls.Add(Me.Label31)
        Me.Panel8.Location = New System.Drawing.Point(0, 1434)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(777, 34)
        Me.Panel8.TabIndex = 16
        '
        'unePARNetChildSupportObligation_NC
        '
        Appearance71.BackColor = System.Drawing.Color.Red
        Appearance71.BackColorDisabled = System.Drawing.Color.Red
        Appearance71.FontData.BoldAsString = "False"
        Appearance71.FontData.Name = "Courier New"
        Appearance71.ForeColorDisabled = System.Drawing.Color.White
        Me.unePARNetChildSupportObligation_NC.Appearance = Appearance71
        Me.unePARNetChildSupportObligation_NC.BackColor = System.Drawing.Color.Red
        Me.unePARNetChildSupportObligation_NC.Enabled = False
        Me.unePARNetChildSupportObligation_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePARNetChildSupportObligation_NC.FormatString = "#,##0;-#,##0"
        Me.unePARNetChildSupportObligation_NC.Location = New System.Drawing.Point(538, 4)
        Me.unePARNetChildSupportObligation_NC.MaskInput = "-nnn,nnn,nnn"
        Me.unePARNetChildSupportObligation_NC.Name = "unePARNetChildSupportObligation_NC"
        Me.unePARNetChildSupportObligation_NC.Nullable = True
        Me.unePARNetChildSupportObligation_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePARNetChildSupportObligation_NC.Size = New System.Drawing.Size(80, 23)
        Me.unePARNetChildSupportObligation_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePARNetChildSupportObligation_NC.TabIndex = 1
        Me.unePARNetChildSupportObligation_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePARNetChildSupportObligation_NC.Value = Nothing
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 5)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(219, 15)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "28. PAR Net Child Support Obligations"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.uneCurrentPovertyGuideline_C)
        Me.Panel9.Controls.Add(Me.Label4)
        Me.Panel9.Location = New System.Drawing.Point(0, 1563)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(777, 33)
        Me.Panel9.TabIndex = 18
        '
        'uneCurrentPovertyGuideline_C
        '
        Appearance72.BackColor = System.Drawing.Color.Red
        Appearance72.BackColorDisabled = System.Drawing.Color.Red
        Appearance72.FontData.BoldAsString = "False"
        Appearance72.FontData.Name = "Courier New"
        Appearance72.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCurrentPovertyGuideline_C.Appearance = Appearance72
        Me.uneCurrentPovertyGuideline_C.BackColor = System.Drawing.Color.Red
        Me.uneCurrentPovertyGuideline_C.Enabled = False
        Me.uneCurrentPovertyGuideline_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCurrentPovertyGuideline_C.FormatString = "#,##0;-#,##0"
        Me.uneCurrentPovertyGuideline_C.Location = New System.Drawing.Point(391, 4)
        Me.uneCurrentPovertyGuideline_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneCurrentPovertyGuideline_C.Name = "uneCurrentPovertyGuideline_C"
        Me.uneCurrentPovertyGuideline_C.Nullable = True
        Me.uneCurrentPovertyGuideline_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCurrentPovertyGuideline_C.Size = New System.Drawing.Size(80, 23)
        Me.uneCurrentPovertyGuideline_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneCurrentPovertyGuideline_C.TabIndex = 1
        Me.uneCurrentPovertyGuideline_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCurrentPovertyGuideline_C.Value = Nothing
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label32)
        Me.Panel10.Location = New System.Drawing.Point(0, 1818)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(777, 33)
        Me.Panel10.TabIndex = 22
        '
        'Label32
        '
        Me.Label32.AutoSize = True
    End Sub

End Class
End Namespace
