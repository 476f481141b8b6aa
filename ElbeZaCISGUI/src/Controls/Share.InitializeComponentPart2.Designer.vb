Namespace Controls
Partial Class Share
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'lnlNonCustodial
        '
        Me.lnlNonCustodial.Size = New System.Drawing.Size(126, 36)
        Me.lnlNonCustodial.TabIndex = 5
        Me.lnlNonCustodial.Text = "Parent of Alternate Residence (PAR)"
        '
        'lblCustodial
        '
        Me.lblCustodial.Location = New System.Drawing.Point(366, 6)
        Me.lblCustodial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCustodial.Name = "lblCustodial"
        Me.lblCustodial.Size = New System.Drawing.Size(126, 36)
        Me.lblCustodial.TabIndex = 3
        Me.lblCustodial.Text = "Parent of Primary Residence (PPR)"
        '
        'lblCustodialSep
        '
        Me.lblCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustodialSep.Location = New System.Drawing.Point(354, 0)
        Me.lblCustodialSep.Name = "lblCustodialSep"
        Me.lblCustodialSep.Size = New System.Drawing.Size(1, 46)
        Me.lblCustodialSep.TabIndex = 2
        Me.lblCustodialSep.Text = "Label9"
        '
        'lblNonCustodialSep
        '
        Me.lblNonCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNonCustodialSep.Location = New System.Drawing.Point(498, 0)
        Me.lblNonCustodialSep.Name = "lblNonCustodialSep"
        Me.lblNonCustodialSep.Size = New System.Drawing.Size(1, 47)
        Me.lblNonCustodialSep.TabIndex = 1
        Me.lblNonCustodialSep.Text = "Label7"
        '
        'lblCombinedSep
        '
        Me.lblCombinedSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCombinedSep.Location = New System.Drawing.Point(635, 0)
        Me.lblCombinedSep.Name = "lblCombinedSep"
        Me.lblCombinedSep.Size = New System.Drawing.Size(1, 47)
        Me.lblCombinedSep.TabIndex = 6
        Me.lblCombinedSep.Text = "Label6"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(3, 28)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(279, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "(use CALC button to convert amounts to weekly)"
        '
        'lblAllAmountsMustbeWeekly
        '
        Me.lblAllAmountsMustbeWeekly.AutoSize = True
        Me.lblAllAmountsMustbeWeekly.ForeColor = System.Drawing.Color.Red
        Me.lblAllAmountsMustbeWeekly.Location = New System.Drawing.Point(4, 7)
        Me.lblAllAmountsMustbeWeekly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAllAmountsMustbeWeekly.Name = "lblAllAmountsMustbeWeekly"
        Me.lblAllAmountsMustbeWeekly.Size = New System.Drawing.Size(195, 15)
        Me.lblAllAmountsMustbeWeekly.TabIndex = 0
        Me.lblAllAmountsMustbeWeekly.Text = "ALL AMOUNTS MUST BE WEEKLY"
        '
        'pnlNames
        '
        Me.pnlNames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNames.Controls.Add(Me.cboPlaintiffIs)
        Me.pnlNames.Controls.Add(Me.Label46)
        Me.pnlNames.Controls.Add(Me.Label38)
        Me.pnlNames.Controls.Add(Me.lblNumOfChildren)
        Me.pnlNames.Controls.Add(Me.uneNumOfChildrenOver12)
        Me.pnlNames.Controls.Add(Me.cboCounty)
        Me.pnlNames.Controls.Add(Me.txtDocketNo)
        Me.pnlNames.Controls.Add(Me.lblDocketNo)
        Me.pnlNames.Controls.Add(Me.uneNumOfChildren)
        Me.pnlNames.Controls.Add(Me.lblCounty)
        Me.pnlNames.Controls.Add(Me.lblDocketNoSeparator)
        Me.pnlNames.Controls.Add(Me.lblCountySeparator)
        Me.pnlNames.Controls.Add(Me.lblNameSeparator)
        Me.pnlNames.Controls.Add(Me.lblLast)
        Me.pnlNames.Controls.Add(Me.lblMiddle)
        Me.pnlNames.Controls.Add(Me.lblFirst)
        Me.pnlNames.Controls.Add(Me.txtHusband_FirstName)
        Me.pnlNames.Controls.Add(Me.lblFather)
        Me.pnlNames.Controls.Add(Me.txtHusband_LastName)
        Me.pnlNames.Controls.Add(Me.txtWife_LastName)
        Me.pnlNames.Controls.Add(Me.txtHusband_MiddleName)
        Me.pnlNames.Controls.Add(Me.txtWife_MiddleName)
        Me.pnlNames.Controls.Add(Me.txtWife_FirstName)
        Me.pnlNames.Controls.Add(Me.lblMother)
        Me.pnlNames.Controls.Add(Me.optDefendant)
        Me.pnlNames.Controls.Add(Me.optPlaintiff)
        Me.pnlNames.Controls.Add(Me.lblCustodialParentIs)
        Me.pnlNames.Controls.Add(Me.lblVs)
        Me.pnlNames.Location = New System.Drawing.Point(0, 24)
        Me.pnlNames.Name = "pnlNames"
        Me.pnlNames.Size = New System.Drawing.Size(777, 166)
        Me.pnlNames.TabIndex = 1
        '
        'cboPlaintiffIs
        '
        Me.cboPlaintiffIs.BackColor = System.Drawing.SystemColors.Control
        ' Mono draws the item of a disabled drop-down list in the inactive caption colour, which does not
        ' show on the control colour; a disabled drop-down shows its text in gray.
        Me.cboPlaintiffIs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboPlaintiffIs.Enabled = False
        Me.cboPlaintiffIs.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlaintiffIs.FormattingEnabled = True
        Me.cboPlaintiffIs.Location = New System.Drawing.Point(77, 90)
        Me.cboPlaintiffIs.Name = "cboPlaintiffIs"
        Me.cboPlaintiffIs.Size = New System.Drawing.Size(219, 23)
        Me.cboPlaintiffIs.TabIndex = 26
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(8, 93)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(63, 15)
        Me.Label46.TabIndex = 27
        Me.Label46.Text = "Plaintiff is"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(502, 135)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(196, 15)
        Me.Label38.TabIndex = 24
        Me.Label38.Text = "No. of Children Over the Age of 12"
        '
        'lblNumOfChildren
        '
        Me.lblNumOfChildren.AutoSize = True
        Me.lblNumOfChildren.Location = New System.Drawing.Point(460, 103)
        Me.lblNumOfChildren.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNumOfChildren.Name = "lblNumOfChildren"
        Me.lblNumOfChildren.Size = New System.Drawing.Size(238, 15)
        Me.lblNumOfChildren.TabIndex = 22
        Me.lblNumOfChildren.Text = "No. of Children Covered Under Guidelines"
        '
        'uneNumOfChildrenOver12
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildrenOver12.Appearance = Appearance30
        Me.uneNumOfChildrenOver12.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildrenOver12.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildrenOver12.FormatString = "#,##0;-#,##0"
        Me.uneNumOfChildrenOver12.Location = New System.Drawing.Point(702, 131)
        Me.uneNumOfChildrenOver12.MaskInput = "nnn"
        Me.uneNumOfChildrenOver12.Name = "uneNumOfChildrenOver12"
        Me.uneNumOfChildrenOver12.Nullable = True
        Me.uneNumOfChildrenOver12.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildrenOver12.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfChildrenOver12.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNumOfChildrenOver12.TabIndex = 25
        Me.uneNumOfChildrenOver12.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfChildrenOver12.Value = Nothing
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.Enabled = False
        Me.cboCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.FormattingEnabled = True
        Me.cboCounty.Location = New System.Drawing.Point(533, 9)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(156, 23)
        Me.cboCounty.TabIndex = 17
        '
        'txtDocketNo
        '
        Me.txtDocketNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocketNo.Location = New System.Drawing.Point(533, 56)
        Me.txtDocketNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDocketNo.MaxLength = 10
        Me.txtDocketNo.Name = "txtDocketNo"
        Me.txtDocketNo.ReadOnly = True
        Me.txtDocketNo.Size = New System.Drawing.Size(156, 21)
        Me.txtDocketNo.TabIndex = 20
        '
        'lblDocketNo
        '
        Me.lblDocketNo.AutoSize = True
        Me.lblDocketNo.Location = New System.Drawing.Point(460, 59)
        Me.lblDocketNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDocketNo.Name = "lblDocketNo"
        Me.lblDocketNo.Size = New System.Drawing.Size(68, 15)
        Me.lblDocketNo.TabIndex = 19
        Me.lblDocketNo.Text = "Docket No:"
        '
        'uneNumOfChildren
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildren.Appearance = Appearance31
        Me.uneNumOfChildren.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildren.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildren.FormatString = "#,##0;-#,##0"
        Me.uneNumOfChildren.Location = New System.Drawing.Point(702, 99)
        Me.uneNumOfChildren.MaskInput = "nnn"
        Me.uneNumOfChildren.Name = "uneNumOfChildren"
        Me.uneNumOfChildren.Nullable = True
        Me.uneNumOfChildren.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildren.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfChildren.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNumOfChildren.TabIndex = 23
        Me.uneNumOfChildren.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfChildren.Value = Nothing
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
        'lblFather
        '
        Me.lblFather.AutoSize = True
        Me.lblFather.Location = New System.Drawing.Point(9, 64)
        Me.lblFather.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFather.Name = "lblFather"
        Me.lblFather.Size = New System.Drawing.Size(65, 15)
        Me.lblFather.TabIndex = 8
        Me.lblFather.Text = "Defendant"
        '
        'txtHusband_LastName
        '
        Me.txtHusband_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusband_LastName.Location = New System.Drawing.Point(303, 61)
        Me.txtHusband_LastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusband_LastName.MaxLength = 33
        Me.txtHusband_LastName.Name = "txtHusband_LastName"
        Me.txtHusband_LastName.ReadOnly = True
        Me.txtHusband_LastName.Size = New System.Drawing.Size(140, 21)
        Me.txtHusband_LastName.TabIndex = 11
        '
        'txtWife_LastName
        '
        Me.txtWife_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWife_LastName.Location = New System.Drawing.Point(303, 22)
        Me.txtWife_LastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWife_LastName.MaxLength = 33
        Me.txtWife_LastName.Name = "txtWife_LastName"
        Me.txtWife_LastName.ReadOnly = True
        Me.txtWife_LastName.Size = New System.Drawing.Size(140, 21)
        Me.txtWife_LastName.TabIndex = 6
        '
        'txtHusband_MiddleName
        '
        Me.txtHusband_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusband_MiddleName.Location = New System.Drawing.Point(222, 61)
        Me.txtHusband_MiddleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusband_MiddleName.MaxLength = 33
        Me.txtHusband_MiddleName.Name = "txtHusband_MiddleName"
        Me.txtHusband_MiddleName.ReadOnly = True
        Me.txtHusband_MiddleName.Size = New System.Drawing.Size(76, 21)
        Me.txtHusband_MiddleName.TabIndex = 10
        '
        'txtWife_MiddleName
        '
        Me.txtWife_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWife_MiddleName.Location = New System.Drawing.Point(222, 22)
        Me.txtWife_MiddleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWife_MiddleName.MaxLength = 33
        Me.txtWife_MiddleName.Name = "txtWife_MiddleName"
        Me.txtWife_MiddleName.ReadOnly = True
        Me.txtWife_MiddleName.Size = New System.Drawing.Size(76, 21)
        Me.txtWife_MiddleName.TabIndex = 5
        '
        'txtWife_FirstName
        '
        Me.txtWife_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWife_FirstName.Location = New System.Drawing.Point(77, 22)
        Me.txtWife_FirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWife_FirstName.MaxLength = 33
        Me.txtWife_FirstName.Name = "txtWife_FirstName"
        Me.txtWife_FirstName.ReadOnly = True
        Me.txtWife_FirstName.Size = New System.Drawing.Size(140, 21)
        Me.txtWife_FirstName.TabIndex = 4
        '
        'lblMother
        '
        Me.lblMother.AutoSize = True
        Me.lblMother.Location = New System.Drawing.Point(24, 25)
        Me.lblMother.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMother.Name = "lblMother"
        Me.lblMother.Size = New System.Drawing.Size(50, 15)
        Me.lblMother.TabIndex = 3
        Me.lblMother.Text = "Plaintiff"
        '
        'optDefendant
        '
        Me.optDefendant.AutoSize = True
        Me.optDefendant.Location = New System.Drawing.Point(225, 124)
        Me.optDefendant.Margin = New System.Windows.Forms.Padding(4)
        Me.optDefendant.Name = "optDefendant"
        Me.optDefendant.Size = New System.Drawing.Size(83, 19)
        Me.optDefendant.TabIndex = 14
        Me.optDefendant.TabStop = True
        Me.optDefendant.Text = "Defendant"
        Me.optDefendant.UseVisualStyleBackColor = True
        '
        'optPlaintiff
        '
        Me.optPlaintiff.AutoSize = True
        Me.optPlaintiff.Location = New System.Drawing.Point(149, 125)
        Me.optPlaintiff.Margin = New System.Windows.Forms.Padding(4)
        Me.optPlaintiff.Name = "optPlaintiff"
        Me.optPlaintiff.Size = New System.Drawing.Size(68, 19)
        Me.optPlaintiff.TabIndex = 13
        Me.optPlaintiff.TabStop = True
        Me.optPlaintiff.Text = "Plaintiff"
        Me.optPlaintiff.UseVisualStyleBackColor = True
        '
        'lblCustodialParentIs
        '
        Me.lblCustodialParentIs.AutoSize = True
        Me.lblCustodialParentIs.Location = New System.Drawing.Point(1, 127)
        Me.lblCustodialParentIs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCustodialParentIs.Name = "lblCustodialParentIs"
        Me.lblCustodialParentIs.Size = New System.Drawing.Size(138, 15)
        Me.lblCustodialParentIs.TabIndex = 12
        Me.lblCustodialParentIs.Text = "The Custodial Parent is"
        '
        'lblVs
        '
        Me.lblVs.AutoSize = True
        Me.lblVs.Location = New System.Drawing.Point(228, 44)
        Me.lblVs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVs.Name = "lblVs"
        Me.lblVs.Size = New System.Drawing.Size(20, 15)
        Me.lblVs.TabIndex = 7
        Me.lblVs.Text = "vs"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(1, 0)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(476, 15)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Please complete Case Info and Income sections before starting shared worksheet."
        '
        'pnlN2
        '
        Me.pnlN2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN2.Controls.Add(Me.Label43)
        Me.pnlN2.Controls.Add(Me.uneOtherDepDeductions_NC)
        Me.pnlN2.Controls.Add(Me.uneOtherDepDeductions_C)
        Me.pnlN2.Controls.Add(Me.Label11)
        Me.pnlN2.Controls.Add(Me.Label10)
        Me.pnlN2.Controls.Add(Me.Label9)
        Me.pnlN2.Controls.Add(Me.Label8)
        Me.pnlN2.Controls.Add(Me.uneAdjGrossTaxableInc_NC)
        Me.pnlN2.Controls.Add(Me.uneAdjGrossTaxableInc_C)
        Me.pnlN2.Controls.Add(Me.btnN2_NCP_ODD)
        Me.pnlN2.Controls.Add(Me.btnN2_CP_ODD)
        Me.pnlN2.Controls.Add(Me.uccMandatoryUnionDues_NC)
        Me.pnlN2.Controls.Add(Me.uccMandatoryUnionDues_C)
        Me.pnlN2.Controls.Add(Me.uccPriorChildSupportOrders_NC)
        Me.pnlN2.Controls.Add(Me.uccPriorChildSupportOrders_C)
        Me.pnlN2.Controls.Add(Me.uccIncometaxWithheld_NC)
        Me.pnlN2.Controls.Add(Me.uccIncometaxWithheld_C)
        Me.pnlN2.Controls.Add(Me.lbl2d)
        Me.pnlN2.Controls.Add(Me.lbl2)
        Me.pnlN2.Controls.Add(Me.lbl2c)
        Me.pnlN2.Controls.Add(Me.lbl2b)
        Me.pnlN2.Controls.Add(Me.lbl2a)
        Me.pnlN2.Location = New System.Drawing.Point(0, 490)
        Me.pnlN2.Name = "pnlN2"
        Me.pnlN2.Size = New System.Drawing.Size(777, 151)
        Me.pnlN2.TabIndex = 4
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(640, 21)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(134, 45)
        Me.Label43.TabIndex = 27
        Me.Label43.Text = "To override tax calculation of 2a, select Tax Method as ""Other"" above."
        '
        'uneOtherDepDeductions_NC
        '
        Appearance32.BackColor = System.Drawing.Color.Red
        Appearance32.BackColorDisabled = System.Drawing.Color.Red
        Appearance32.FontData.BoldAsString = "False"
        Appearance32.FontData.Name = "Courier New"
        Appearance32.ForeColorDisabled = System.Drawing.Color.White
        Me.uneOtherDepDeductions_NC.Appearance = Appearance32
        Me.uneOtherDepDeductions_NC.BackColor = System.Drawing.Color.Red
        Me.uneOtherDepDeductions_NC.Enabled = False
        Me.uneOtherDepDeductions_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneOtherDepDeductions_NC.FormatString = "#,##0;-#,##0"
        Me.uneOtherDepDeductions_NC.Location = New System.Drawing.Point(538, 118)
        Me.uneOtherDepDeductions_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneOtherDepDeductions_NC.Name = "uneOtherDepDeductions_NC"
        Me.uneOtherDepDeductions_NC.Nullable = True
        Me.uneOtherDepDeductions_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneOtherDepDeductions_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneOtherDepDeductions_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneOtherDepDeductions_NC.TabIndex = 24
        Me.uneOtherDepDeductions_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneOtherDepDeductions_NC.Value = Nothing
        '
        'uneOtherDepDeductions_C
        '
        Appearance33.BackColor = System.Drawing.Color.Red
        Appearance33.BackColorDisabled = System.Drawing.Color.Red
        Appearance33.FontData.BoldAsString = "False"
        Appearance33.FontData.Name = "Courier New"
        Appearance33.ForeColorDisabled = System.Drawing.Color.White
        Me.uneOtherDepDeductions_C.Appearance = Appearance33
        Me.uneOtherDepDeductions_C.BackColor = System.Drawing.Color.Red
        Me.uneOtherDepDeductions_C.Enabled = False
        Me.uneOtherDepDeductions_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneOtherDepDeductions_C.FormatString = "#,##0;-#,##0"
        Me.uneOtherDepDeductions_C.Location = New System.Drawing.Point(389, 118)
        Me.uneOtherDepDeductions_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneOtherDepDeductions_C.Name = "uneOtherDepDeductions_C"
        Me.uneOtherDepDeductions_C.Nullable = True
        Me.uneOtherDepDeductions_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneOtherDepDeductions_C.Size = New System.Drawing.Size(80, 23)
        Me.uneOtherDepDeductions_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneOtherDepDeductions_C.TabIndex = 23
        Me.uneOtherDepDeductions_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneOtherDepDeductions_C.Value = Nothing
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(346, 123)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 15)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "(-)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(346, 95)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 15)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "(-)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(345, 64)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 15)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "(-)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(345, 37)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 15)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "(-)"
        '
        'uneAdjGrossTaxableInc_NC
        '
        Appearance34.BackColor = System.Drawing.Color.Red
        Appearance34.BackColorDisabled = System.Drawing.Color.Red
        Appearance34.FontData.BoldAsString = "False"
        Appearance34.FontData.Name = "Courier New"
        Appearance34.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjGrossTaxableInc_NC.Appearance = Appearance34
        Me.uneAdjGrossTaxableInc_NC.BackColor = System.Drawing.Color.Red
        Me.uneAdjGrossTaxableInc_NC.Enabled = False
        Me.uneAdjGrossTaxableInc_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjGrossTaxableInc_NC.FormatString = "#,##0;-#,##0"
        Me.uneAdjGrossTaxableInc_NC.Location = New System.Drawing.Point(538, 5)
        Me.uneAdjGrossTaxableInc_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjGrossTaxableInc_NC.Name = "uneAdjGrossTaxableInc_NC"
        Me.uneAdjGrossTaxableInc_NC.Nullable = True
        Me.uneAdjGrossTaxableInc_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjGrossTaxableInc_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjGrossTaxableInc_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjGrossTaxableInc_NC.TabIndex = 15
        Me.uneAdjGrossTaxableInc_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjGrossTaxableInc_NC.Value = Nothing
        '
        'uneAdjGrossTaxableInc_C
        '
        Appearance35.BackColor = System.Drawing.Color.Red
        Appearance35.BackColorDisabled = System.Drawing.Color.Red
        Appearance35.FontData.BoldAsString = "False"
        Appearance35.FontData.Name = "Courier New"
        Appearance35.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjGrossTaxableInc_C.Appearance = Appearance35
        Me.uneAdjGrossTaxableInc_C.BackColor = System.Drawing.Color.Red
        Me.uneAdjGrossTaxableInc_C.Enabled = False
        Me.uneAdjGrossTaxableInc_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjGrossTaxableInc_C.FormatString = "#,##0;-#,##0"
        Me.uneAdjGrossTaxableInc_C.Location = New System.Drawing.Point(389, 5)
        Me.uneAdjGrossTaxableInc_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjGrossTaxableInc_C.Name = "uneAdjGrossTaxableInc_C"
        Me.uneAdjGrossTaxableInc_C.Nullable = True
        Me.uneAdjGrossTaxableInc_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjGrossTaxableInc_C.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjGrossTaxableInc_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjGrossTaxableInc_C.TabIndex = 1
        Me.uneAdjGrossTaxableInc_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjGrossTaxableInc_C.Value = Nothing
        '
        'btnN2_NCP_ODD
        '
        Me.btnN2_NCP_ODD.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnN2_NCP_ODD.Location = New System.Drawing.Point(672, 118)
        Me.btnN2_NCP_ODD.Name = "btnN2_NCP_ODD"
        Me.btnN2_NCP_ODD.Size = New System.Drawing.Size(68, 23)
        Me.btnN2_NCP_ODD.TabIndex = 20
        Me.btnN2_NCP_ODD.Text = "NCP-ODD"
        Me.btnN2_NCP_ODD.UseVisualStyleBackColor = False
        '
        'btnN2_CP_ODD
        '
        Me.btnN2_CP_ODD.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnN2_CP_ODD.Location = New System.Drawing.Point(258, 118)
        Me.btnN2_CP_ODD.Name = "btnN2_CP_ODD"
        Me.btnN2_CP_ODD.Size = New System.Drawing.Size(61, 23)
        Me.btnN2_CP_ODD.TabIndex = 12
        Me.btnN2_CP_ODD.Text = "CP-ODD"
        Me.btnN2_CP_ODD.UseVisualStyleBackColor = False
        '
        'uccMandatoryUnionDues_NC
        '
        Me.uccMandatoryUnionDues_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccMandatoryUnionDues_NC.Location = New System.Drawing.Point(513, 88)
        Me.uccMandatoryUnionDues_NC.Name = "uccMandatoryUnionDues_NC"
        Me.uccMandatoryUnionDues_NC.ShowCalc = True
        Me.uccMandatoryUnionDues_NC.ShowHelp = True
        Me.uccMandatoryUnionDues_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccMandatoryUnionDues_NC.TabIndex = 18
        '
        'uccMandatoryUnionDues_C
        '
        Me.uccMandatoryUnionDues_C.BackColor = System.Drawing.Color.Transparent
        Me.uccMandatoryUnionDues_C.Location = New System.Drawing.Point(364, 88)
        Me.uccMandatoryUnionDues_C.Name = "uccMandatoryUnionDues_C"
        Me.uccMandatoryUnionDues_C.ShowCalc = True
        Me.uccMandatoryUnionDues_C.ShowHelp = True
        Me.uccMandatoryUnionDues_C.Size = New System.Drawing.Size(128, 32)
        Me.uccMandatoryUnionDues_C.TabIndex = 10
        '
        'uccPriorChildSupportOrders_NC
        '
        Me.uccPriorChildSupportOrders_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccPriorChildSupportOrders_NC.Location = New System.Drawing.Point(513, 60)
        Me.uccPriorChildSupportOrders_NC.Name = "uccPriorChildSupportOrders_NC"
        Me.uccPriorChildSupportOrders_NC.ShowCalc = True
        Me.uccPriorChildSupportOrders_NC.ShowHelp = True
        Me.uccPriorChildSupportOrders_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccPriorChildSupportOrders_NC.TabIndex = 17
        '
        'uccPriorChildSupportOrders_C
        '
        Me.uccPriorChildSupportOrders_C.BackColor = System.Drawing.Color.Transparent
        Me.uccPriorChildSupportOrders_C.Location = New System.Drawing.Point(364, 60)
        Me.uccPriorChildSupportOrders_C.Name = "uccPriorChildSupportOrders_C"
        Me.uccPriorChildSupportOrders_C.ShowCalc = True
        Me.uccPriorChildSupportOrders_C.ShowHelp = True
        Me.uccPriorChildSupportOrders_C.Size = New System.Drawing.Size(128, 32)
        Me.uccPriorChildSupportOrders_C.TabIndex = 7
        '
        'uccIncometaxWithheld_NC
        '
        Me.uccIncometaxWithheld_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccIncometaxWithheld_NC.Location = New System.Drawing.Point(513, 30)
        Me.uccIncometaxWithheld_NC.Name = "uccIncometaxWithheld_NC"
        Me.uccIncometaxWithheld_NC.ShowCalc = True
        Me.uccIncometaxWithheld_NC.ShowHelp = True
        Me.uccIncometaxWithheld_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccIncometaxWithheld_NC.TabIndex = 16
        '
        'uccIncometaxWithheld_C
        '
        Me.uccIncometaxWithheld_C.BackColor = System.Drawing.Color.Transparent
        Me.uccIncometaxWithheld_C.Location = New System.Drawing.Point(364, 30)
        Me.uccIncometaxWithheld_C.Name = "uccIncometaxWithheld_C"
        Me.uccIncometaxWithheld_C.ShowCalc = True
        Me.uccIncometaxWithheld_C.ShowHelp = True
        Me.uccIncometaxWithheld_C.Size = New System.Drawing.Size(128, 32)
        Me.uccIncometaxWithheld_C.TabIndex = 4
        '
        'lbl2d
        '
        Me.lbl2d.AutoSize = True
        Me.lbl2d.Location = New System.Drawing.Point(18, 121)
        Me.lbl2d.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl2d.Name = "lbl2d"
        Me.lbl2d.Size = New System.Drawing.Size(193, 15)
        Me.lbl2d.TabIndex = 11
        Me.lbl2d.Text = "2d. Other Dependent Deductions "
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Location = New System.Drawing.Point(3, 9)
        Me.lbl2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(206, 15)
        Me.lbl2.TabIndex = 0
        Me.lbl2.Text = "2.  Adjusted Gross Taxable Income "
        '
        'lbl2c
        '
        Me.lbl2c.AutoSize = True
        Me.lbl2c.Location = New System.Drawing.Point(18, 92)
        Me.lbl2c.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl2c.Name = "lbl2c"
        Me.lbl2c.Size = New System.Drawing.Size(154, 15)
        Me.lbl2c.TabIndex = 8
        Me.lbl2c.Text = "2c. Mandatory Union Dues"
        '
        'lbl2b
        '
        Me.lbl2b.AutoSize = True
        Me.lbl2b.Location = New System.Drawing.Point(17, 64)
        Me.lbl2b.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl2b.Name = "lbl2b"
        Me.lbl2b.Size = New System.Drawing.Size(294, 15)
        Me.lbl2b.TabIndex = 5
        Me.lbl2b.Text = "2b. Prior Child Support Orders (Past Relationships)"
        '
        'lbl2a
        '
        Me.lbl2a.AutoSize = True
        Me.lbl2a.Location = New System.Drawing.Point(18, 37)
        Me.lbl2a.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl2a.Name = "lbl2a"
        Me.lbl2a.Size = New System.Drawing.Size(273, 15)
        Me.lbl2a.TabIndex = 2
        Me.lbl2a.Text = "2a. Federal, State && Local Income Tax Withheld"
        '
        'pnlN3_N5
        '
        Me.pnlN3_N5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN3_N5.Controls.Add(Me.Label12)
        Me.pnlN3_N5.Controls.Add(Me.uneNetIncome_Comb)
        Me.pnlN3_N5.Controls.Add(Me.uneNetIncome_NC)
        Me.pnlN3_N5.Controls.Add(Me.uneNetIncome_C)
        Me.pnlN3_N5.Controls.Add(Me.uneNonTaxableIncome_NC)
        Me.pnlN3_N5.Controls.Add(Me.uneNonTaxableIncome_C)
        Me.pnlN3_N5.Controls.Add(Me.uneNetTaxableIncome_NC)
        Me.pnlN3_N5.Controls.Add(Me.uneNetTaxableIncome_C)
        Me.pnlN3_N5.Controls.Add(Me.txtNonTaxableIncome_Desc)
        Me.pnlN3_N5.Controls.Add(Me.btnN4)
        Me.pnlN3_N5.Controls.Add(Me.lbl5)
        Me.pnlN3_N5.Controls.Add(Me.lbl3)
        Me.pnlN3_N5.Controls.Add(Me.lbl4)
        Me.pnlN3_N5.Location = New System.Drawing.Point(0, 639)
        Me.pnlN3_N5.Name = "pnlN3_N5"
        Me.pnlN3_N5.Size = New System.Drawing.Size(777, 92)
        Me.pnlN3_N5.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(343, 35)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 15)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "(+)"
        '
        'uneNetIncome_Comb
        '
        Appearance37.BackColor = System.Drawing.Color.Red
        Appearance37.BackColorDisabled = System.Drawing.Color.Red
        Appearance37.FontData.BoldAsString = "False"
        Appearance37.FontData.Name = "Courier New"
        Appearance37.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetIncome_Comb.Appearance = Appearance37
        Me.uneNetIncome_Comb.BackColor = System.Drawing.Color.Red
        Me.uneNetIncome_Comb.Enabled = False
        Me.uneNetIncome_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetIncome_Comb.FormatString = "#,##0;-#,##0"
        Me.uneNetIncome_Comb.Location = New System.Drawing.Point(668, 61)
        Me.uneNetIncome_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetIncome_Comb.Name = "uneNetIncome_Comb"
        Me.uneNetIncome_Comb.Nullable = True
        Me.uneNetIncome_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetIncome_Comb.Size = New System.Drawing.Size(80, 23)
        Me.uneNetIncome_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNetIncome_Comb.TabIndex = 12
        Me.uneNetIncome_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetIncome_Comb.Value = Nothing
        '
        'uneNetIncome_NC
        '
        Appearance40.BackColor = System.Drawing.Color.Red
        Appearance40.BackColorDisabled = System.Drawing.Color.Red
        Appearance40.FontData.BoldAsString = "False"
        Appearance40.FontData.Name = "Courier New"
        Appearance40.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetIncome_NC.Appearance = Appearance40
        Me.uneNetIncome_NC.BackColor = System.Drawing.Color.Red
        Me.uneNetIncome_NC.Enabled = False
        Me.uneNetIncome_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetIncome_NC.FormatString = "#,##0;-#,##0"
        Me.uneNetIncome_NC.Location = New System.Drawing.Point(539, 61)
        Me.uneNetIncome_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetIncome_NC.Name = "uneNetIncome_NC"
        Me.uneNetIncome_NC.Nullable = True
        Me.uneNetIncome_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetIncome_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneNetIncome_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNetIncome_NC.TabIndex = 11
        Me.uneNetIncome_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetIncome_NC.Value = Nothing
        '
        'uneNetIncome_C
        '
        Appearance41.BackColor = System.Drawing.Color.Red
        Appearance41.BackColorDisabled = System.Drawing.Color.Red
        Appearance41.FontData.BoldAsString = "False"
        Appearance41.FontData.Name = "Courier New"
        Appearance41.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetIncome_C.Appearance = Appearance41
        Me.uneNetIncome_C.BackColor = System.Drawing.Color.Red
        Me.uneNetIncome_C.Enabled = False
        Me.uneNetIncome_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetIncome_C.FormatString = "#,##0;-#,##0"
        Me.uneNetIncome_C.Location = New System.Drawing.Point(389, 61)
        Me.uneNetIncome_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetIncome_C.Name = "uneNetIncome_C"
        Me.uneNetIncome_C.Nullable = True
        Me.uneNetIncome_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetIncome_C.Size = New System.Drawing.Size(80, 23)
        Me.uneNetIncome_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNetIncome_C.TabIndex = 8
        Me.uneNetIncome_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetIncome_C.Value = Nothing
        '
        'uneNonTaxableIncome_NC
        '
        Appearance42.BackColor = System.Drawing.Color.Red
        Appearance42.BackColorDisabled = System.Drawing.Color.Red
        Appearance42.FontData.BoldAsString = "False"
        Appearance42.FontData.Name = "Courier New"
        Appearance42.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNonTaxableIncome_NC.Appearance = Appearance42
        Me.uneNonTaxableIncome_NC.BackColor = System.Drawing.Color.Red
        Me.uneNonTaxableIncome_NC.Enabled = False
        Me.uneNonTaxableIncome_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNonTaxableIncome_NC.FormatString = "#,##0;-#,##0"
        Me.uneNonTaxableIncome_NC.Location = New System.Drawing.Point(539, 33)
        Me.uneNonTaxableIncome_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneNonTaxableIncome_NC.Name = "uneNonTaxableIncome_NC"
        Me.uneNonTaxableIncome_NC.Nullable = True
        Me.uneNonTaxableIncome_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
    End Sub

End Class
End Namespace
