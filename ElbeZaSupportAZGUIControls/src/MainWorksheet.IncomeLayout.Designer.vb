Partial Class MainWorksheet
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2() 'Required by the Windows Form Designer
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWorksheet))
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'Label12
        '
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Mother"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(113, 89)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Mother"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(24, 129)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Father"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(26, 89)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Father"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(5, 110)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(351, 14)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "1d. Support of Other Children"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.uneNumOfChildInOver12)
        Me.Panel11.Controls.Add(Me.uneNumOfChildInThisGuidlines)
        Me.Panel11.Controls.Add(Me.cboPetitionerIs)
        Me.Panel11.Controls.Add(Me.txtATLASNo)
        Me.Panel11.Controls.Add(Me.Label51)
        Me.Panel11.Controls.Add(Me.Label2)
        Me.Panel11.Controls.Add(Me.Label24)
        Me.Panel11.Controls.Add(Me.txtCostodialparentis)
        Me.Panel11.Controls.Add(Me.txtCaseNo)
        Me.Panel11.Controls.Add(Me.Label15)
        Me.Panel11.Controls.Add(Me.Label4)
        Me.Panel11.Controls.Add(Me.lblDocketNo)
        Me.Panel11.Controls.Add(Me.lblPacsesNoSep)
        Me.Panel11.Controls.Add(Me.lblDocketNoSeparator)
        Me.Panel11.Controls.Add(Me.lblNameSeparator)
        Me.Panel11.Controls.Add(Me.lblLast)
        Me.Panel11.Controls.Add(Me.lblMiddle)
        Me.Panel11.Controls.Add(Me.lblFirst)
        Me.Panel11.Controls.Add(Me.txtRespondent_FirstName)
        Me.Panel11.Controls.Add(Me.lblDef)
        Me.Panel11.Controls.Add(Me.txtRespondent_LastName)
        Me.Panel11.Controls.Add(Me.txtPetitioner_LastName)
        Me.Panel11.Controls.Add(Me.txtRespondent_MiddleName)
        Me.Panel11.Controls.Add(Me.txtPetitioner_MiddleName)
        Me.Panel11.Controls.Add(Me.txtPetitioner_FirstName)
        Me.Panel11.Controls.Add(Me.lblPlaintiff)
        Me.Panel11.Controls.Add(Me.lblVs)
        Me.Panel11.Location = New System.Drawing.Point(2, 28)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(777, 146)
        Me.Panel11.TabIndex = 0
        '
        'uneNumOfChildInOver12
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildInOver12.Appearance = Appearance1
        Me.uneNumOfChildInOver12.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildInOver12.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildInOver12.FormatString = "##"
        Me.uneNumOfChildInOver12.Location = New System.Drawing.Point(710, 117)
        Me.uneNumOfChildInOver12.MaskInput = "nn"
        Me.uneNumOfChildInOver12.Name = "uneNumOfChildInOver12"
        Me.uneNumOfChildInOver12.Nullable = True
        Me.uneNumOfChildInOver12.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildInOver12.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfChildInOver12.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNumOfChildInOver12.TabIndex = 0
        Me.uneNumOfChildInOver12.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfChildInOver12.Value = Nothing
        '
        'uneNumOfChildInThisGuidlines
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildInThisGuidlines.Appearance = Appearance3
        Me.uneNumOfChildInThisGuidlines.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildInThisGuidlines.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildInThisGuidlines.FormatString = "##"
        Me.uneNumOfChildInThisGuidlines.Location = New System.Drawing.Point(710, 92)
        Me.uneNumOfChildInThisGuidlines.MaskInput = "nn"
        Me.uneNumOfChildInThisGuidlines.Name = "uneNumOfChildInThisGuidlines"
        Me.uneNumOfChildInThisGuidlines.Nullable = True
        Me.uneNumOfChildInThisGuidlines.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildInThisGuidlines.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfChildInThisGuidlines.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNumOfChildInThisGuidlines.TabIndex = 0
        Me.uneNumOfChildInThisGuidlines.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfChildInThisGuidlines.Value = Nothing
        '
        'cboPetitionerIs
        '
        Me.cboPetitionerIs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPetitionerIs.Enabled = False
        Me.cboPetitionerIs.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPetitionerIs.FormattingEnabled = True
        Me.cboPetitionerIs.Items.AddRange(New Object() {"Plaintiff", "Defendant", "Mediator"})
        Me.cboPetitionerIs.Location = New System.Drawing.Point(123, 93)
        Me.cboPetitionerIs.Name = "cboPetitionerIs"
        Me.cboPetitionerIs.Size = New System.Drawing.Size(140, 23)
        Me.cboPetitionerIs.TabIndex = 0
        Me.cboPetitionerIs.TabStop = False
        '
        'txtATLASNo
        '
        Me.txtATLASNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtATLASNo.Location = New System.Drawing.Point(579, 53)
        Me.txtATLASNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtATLASNo.MaxLength = 10
        Me.txtATLASNo.Name = "txtATLASNo"
        Me.txtATLASNo.ReadOnly = True
        Me.txtATLASNo.Size = New System.Drawing.Size(156, 21)
        Me.txtATLASNo.TabIndex = 19
        Me.txtATLASNo.TabStop = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(523, 121)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(180, 15)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "No. of Children Age 12 or Older"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(509, 97)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(194, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Children covered in this guideline"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(506, 56)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(66, 15)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "ATLAS No:"
        '
        'txtCostodialparentis
        '
        Me.txtCostodialparentis.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostodialparentis.Location = New System.Drawing.Point(387, 95)
        Me.txtCostodialparentis.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCostodialparentis.MaxLength = 10
        Me.txtCostodialparentis.Name = "txtCostodialparentis"
        Me.txtCostodialparentis.ReadOnly = True
        Me.txtCostodialparentis.Size = New System.Drawing.Size(99, 21)
        Me.txtCostodialparentis.TabIndex = 16
        Me.txtCostodialparentis.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(269, 98)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(113, 15)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Custodial parent is"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(44, 98)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 15)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Petitioner is"
        '
        'lblPacsesNoSep
        '
        Me.lblPacsesNoSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPacsesNoSep.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPacsesNoSep.Location = New System.Drawing.Point(498, 87)
        Me.lblPacsesNoSep.Name = "lblPacsesNoSep"
        Me.lblPacsesNoSep.Size = New System.Drawing.Size(279, 1)
        Me.lblPacsesNoSep.TabIndex = 17
        Me.lblPacsesNoSep.Text = "Label5"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(3, 4)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(338, 15)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Please complete prior sections before starting worksheet."
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.uneGrossInc_F)
        Me.Panel13.Controls.Add(Me.uneGrossInc_M)
        Me.Panel13.Controls.Add(Me.lbl2)
        Me.Panel13.Location = New System.Drawing.Point(3, 223)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(777, 36)
        Me.Panel13.TabIndex = 2
        '
        'uneGrossInc_F
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneGrossInc_F.Appearance = Appearance2
        Me.uneGrossInc_F.BackColor = System.Drawing.Color.Red
        Me.uneGrossInc_F.Enabled = False
        Me.uneGrossInc_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneGrossInc_F.FormatString = "#,##0;-#,##0"
        Me.uneGrossInc_F.Location = New System.Drawing.Point(389, 6)
        Me.uneGrossInc_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneGrossInc_F.Name = "uneGrossInc_F"
        Me.uneGrossInc_F.Nullable = True
        Me.uneGrossInc_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneGrossInc_F.Size = New System.Drawing.Size(80, 23)
        Me.uneGrossInc_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneGrossInc_F.TabIndex = 2
        Me.uneGrossInc_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneGrossInc_F.Value = Nothing
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.lblCombinedHeading)
        Me.Panel12.Controls.Add(Me.lblMother)
        Me.Panel12.Controls.Add(Me.lblFather)
        Me.Panel12.Controls.Add(Me.lblCustodialSep)
        Me.Panel12.Controls.Add(Me.lblNonCustodialSep)
        Me.Panel12.Controls.Add(Me.lblCombinedSep)
        Me.Panel12.Controls.Add(Me.Label1)
        Me.Panel12.Controls.Add(Me.lblAllAmountsMustbeWeekly)
        Me.Panel12.Location = New System.Drawing.Point(3, 179)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(777, 40)
        Me.Panel12.TabIndex = 1
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.uneShareOfIncome_M)
        Me.Panel15.Controls.Add(Me.uneShareOfIncome_F)
        Me.Panel15.Controls.Add(Me.Label17)
        Me.Panel15.Controls.Add(Me.Label20)
        Me.Panel15.Controls.Add(Me.Label29)
        Me.Panel15.Controls.Add(Me.unePerShareOfIncome_C)
        Me.Panel15.Controls.Add(Me.uneAdjGrossInc_Com)
        Me.Panel15.Controls.Add(Me.uneAdjGrossInc_M)
        Me.Panel15.Controls.Add(Me.uneAdjGrossInc_F)
        Me.Panel15.Controls.Add(Me.Label8)
        Me.Panel15.Controls.Add(Me.Label10)
        Me.Panel15.Location = New System.Drawing.Point(3, 421)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(777, 68)
        Me.Panel15.TabIndex = 4
        '
        'uneShareOfIncome_M
        '
        Appearance17.BackColor = System.Drawing.Color.Red
        Appearance17.BackColorDisabled = System.Drawing.Color.Red
        Appearance17.FontData.BoldAsString = "False"
        Appearance17.FontData.Name = "Courier New"
        Appearance17.ForeColorDisabled = System.Drawing.Color.White
        Me.uneShareOfIncome_M.Appearance = Appearance17
        Me.uneShareOfIncome_M.BackColor = System.Drawing.Color.Red
        Me.uneShareOfIncome_M.Enabled = False
        Me.uneShareOfIncome_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneShareOfIncome_M.FormatString = "#,##0.00;-#,##0.00"
        Me.uneShareOfIncome_M.Location = New System.Drawing.Point(538, 35)
        Me.uneShareOfIncome_M.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uneShareOfIncome_M.Name = "uneShareOfIncome_M"
        Me.uneShareOfIncome_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneShareOfIncome_M.Size = New System.Drawing.Size(80, 23)
        Me.uneShareOfIncome_M.TabIndex = 55
        Me.uneShareOfIncome_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneShareOfIncome_M.TabStop = False
        '
        'uneShareOfIncome_F
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneShareOfIncome_F.Appearance = Appearance4
        Me.uneShareOfIncome_F.BackColor = System.Drawing.Color.Red
        Me.uneShareOfIncome_F.Enabled = False
        Me.uneShareOfIncome_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneShareOfIncome_F.FormatString = "#,##0.00;-#,##0.00"
        Me.uneShareOfIncome_F.Location = New System.Drawing.Point(389, 35)
        Me.uneShareOfIncome_F.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uneShareOfIncome_F.Name = "uneShareOfIncome_F"
        Me.uneShareOfIncome_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneShareOfIncome_F.Size = New System.Drawing.Size(80, 23)
        Me.uneShareOfIncome_F.TabIndex = 54
        Me.uneShareOfIncome_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneShareOfIncome_F.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(755, 39)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 15)
        Me.Label17.TabIndex = 53
        Me.Label17.Text = "%"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(625, 39)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 15)
        Me.Label20.TabIndex = 52
        Me.Label20.Text = "%"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(476, 39)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(16, 15)
        Me.Label29.TabIndex = 51
        Me.Label29.Text = "%"
        '
        'unePerShareOfIncome_C
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.unePerShareOfIncome_C.Appearance = Appearance5
        Me.unePerShareOfIncome_C.BackColor = System.Drawing.Color.Red
        Me.unePerShareOfIncome_C.Enabled = False
        Me.unePerShareOfIncome_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePerShareOfIncome_C.FormatString = "#,##0;-#,##0"
        Me.unePerShareOfIncome_C.Location = New System.Drawing.Point(668, 35)
        Me.unePerShareOfIncome_C.MaskInput = "-nnn,nnn,nnn"
        Me.unePerShareOfIncome_C.Name = "unePerShareOfIncome_C"
        Me.unePerShareOfIncome_C.Nullable = True
        Me.unePerShareOfIncome_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePerShareOfIncome_C.Size = New System.Drawing.Size(80, 23)
        Me.unePerShareOfIncome_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.unePerShareOfIncome_C.TabIndex = 50
        Me.unePerShareOfIncome_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePerShareOfIncome_C.Value = 100
        '
        'uneAdjGrossInc_Com
        '
        Appearance6.BackColor = System.Drawing.Color.Red
        Appearance6.BackColorDisabled = System.Drawing.Color.Red
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjGrossInc_Com.Appearance = Appearance6
        Me.uneAdjGrossInc_Com.BackColor = System.Drawing.Color.Red
        Me.uneAdjGrossInc_Com.Enabled = False
        Me.uneAdjGrossInc_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjGrossInc_Com.FormatString = "#,##0;-#,##0"
        Me.uneAdjGrossInc_Com.Location = New System.Drawing.Point(668, 6)
        Me.uneAdjGrossInc_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjGrossInc_Com.Name = "uneAdjGrossInc_Com"
        Me.uneAdjGrossInc_Com.Nullable = True
        Me.uneAdjGrossInc_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjGrossInc_Com.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjGrossInc_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjGrossInc_Com.TabIndex = 3
        Me.uneAdjGrossInc_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjGrossInc_Com.Value = Nothing
        '
        'uneAdjGrossInc_M
        '
        Appearance8.BackColor = System.Drawing.Color.Red
        Appearance8.BackColorDisabled = System.Drawing.Color.Red
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjGrossInc_M.Appearance = Appearance8
        Me.uneAdjGrossInc_M.BackColor = System.Drawing.Color.Red
        Me.uneAdjGrossInc_M.Enabled = False
        Me.uneAdjGrossInc_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjGrossInc_M.FormatString = "#,##0;-#,##0"
        Me.uneAdjGrossInc_M.Location = New System.Drawing.Point(539, 6)
        Me.uneAdjGrossInc_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjGrossInc_M.Name = "uneAdjGrossInc_M"
        Me.uneAdjGrossInc_M.Nullable = True
        Me.uneAdjGrossInc_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjGrossInc_M.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjGrossInc_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjGrossInc_M.TabIndex = 2
        Me.uneAdjGrossInc_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjGrossInc_M.Value = Nothing
        '
        'uneAdjGrossInc_F
        '
        Appearance10.BackColor = System.Drawing.Color.Red
        Appearance10.BackColorDisabled = System.Drawing.Color.Red
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Appearance10.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjGrossInc_F.Appearance = Appearance10
        Me.uneAdjGrossInc_F.BackColor = System.Drawing.Color.Red
        Me.uneAdjGrossInc_F.Enabled = False
        Me.uneAdjGrossInc_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjGrossInc_F.FormatString = "#,##0;-#,##0"
        Me.uneAdjGrossInc_F.Location = New System.Drawing.Point(389, 6)
        Me.uneAdjGrossInc_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjGrossInc_F.Name = "uneAdjGrossInc_F"
        Me.uneAdjGrossInc_F.Nullable = True
        Me.uneAdjGrossInc_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjGrossInc_F.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjGrossInc_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAdjGrossInc_F.TabIndex = 1
        Me.uneAdjGrossInc_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjGrossInc_F.Value = Nothing
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 40)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(132, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "2a. % Share of Income"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 9)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(277, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "2. Adjusted Gross Income [1-1(a)+1(b)-1(c)-1(d)]"
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.pnlNCP)
        Me.Panel17.Controls.Add(Me.btnHelp)
        Me.Panel17.Controls.Add(Me.lblNCP3)
        Me.Panel17.Controls.Add(Me.unePTCAPercent)
        Me.Panel17.Controls.Add(Me.chkTableB)
        Me.Panel17.Controls.Add(Me.chkTableA)
        Me.Panel17.Controls.Add(Me.Label57)
        Me.Panel17.Controls.Add(Me.uneParentingTimeCostAdj_F)
        Me.Panel17.Controls.Add(Me.lblPTCA)
        Me.Panel17.Controls.Add(Me.uneParentingTimeCostAdj_M)
        Me.Panel17.Location = New System.Drawing.Point(3, 813)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(777, 89)
        Me.Panel17.TabIndex = 8
        '
        'pnlNCP
        '
        Me.pnlNCP.Controls.Add(Me.lblNCP1)
        Me.pnlNCP.Controls.Add(Me.lblNCP2)
        Me.pnlNCP.Controls.Add(Me.lblNCPOvernight)
        Me.pnlNCP.Location = New System.Drawing.Point(211, 6)
        Me.pnlNCP.Name = "pnlNCP"
        Me.pnlNCP.Size = New System.Drawing.Size(147, 26)
        Me.pnlNCP.TabIndex = 55
        Me.pnlNCP.Visible = False
        '
        'lblNCP1
        '
        Me.lblNCP1.AutoSize = True
        Me.lblNCP1.ForeColor = System.Drawing.Color.Red
        Me.lblNCP1.Location = New System.Drawing.Point(4, 5)
        Me.lblNCP1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNCP1.Name = "lblNCP1"
        Me.lblNCP1.Size = New System.Drawing.Size(100, 15)
        Me.lblNCP1.TabIndex = 18
        Me.lblNCP1.Text = "(NCP Overnights"
        '
        'lblNCP2
        '
        Me.lblNCP2.AutoSize = True
        Me.lblNCP2.ForeColor = System.Drawing.Color.Red
        Me.lblNCP2.Location = New System.Drawing.Point(128, 6)
        Me.lblNCP2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNCP2.Name = "lblNCP2"
        Me.lblNCP2.Size = New System.Drawing.Size(11, 15)
        Me.lblNCP2.TabIndex = 27
        Me.lblNCP2.Text = ")"
        '
        'lblNCPOvernight
        '
        Me.lblNCPOvernight.AutoSize = True
        Me.lblNCPOvernight.ForeColor = System.Drawing.Color.Red
        Me.lblNCPOvernight.Location = New System.Drawing.Point(103, 5)
        Me.lblNCPOvernight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNCPOvernight.Name = "lblNCPOvernight"
        Me.lblNCPOvernight.Size = New System.Drawing.Size(28, 15)
        Me.lblNCPOvernight.TabIndex = 0
        Me.lblNCPOvernight.Text = "ncp"
        '
        'btnHelp
        '
        Me.btnHelp.Image = Global.ElbeZa.SupportAZ.GUI.Controls.My.Resources.Main.help_16
        Me.btnHelp.Location = New System.Drawing.Point(320, 33)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(26, 23)
        Me.btnHelp.TabIndex = 26
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'lblNCP3
        '
        Me.lblNCP3.AutoSize = True
        Me.lblNCP3.ForeColor = System.Drawing.Color.Red
        Me.lblNCP3.Location = New System.Drawing.Point(215, 35)
        Me.lblNCP3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNCP3.Name = "lblNCP3"
        Me.lblNCP3.Size = New System.Drawing.Size(104, 15)
        Me.lblNCP3.TabIndex = 18
        Me.lblNCP3.Text = "(Equal Parenting)"
        Me.lblNCP3.Visible = False
        '
        'unePTCAPercent
        '
        Appearance23.BackColor = System.Drawing.Color.Red
        Appearance23.BackColorDisabled = System.Drawing.Color.Red
        Appearance23.FontData.BoldAsString = "False"
        Appearance23.FontData.Name = "Courier New"
        Appearance23.ForeColorDisabled = System.Drawing.Color.White
        Me.unePTCAPercent.Appearance = Appearance23
        Me.unePTCAPercent.BackColor = System.Drawing.Color.Red
        Me.unePTCAPercent.Enabled = False
        Me.unePTCAPercent.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePTCAPercent.FormatString = "#,##0.00;-#,##0.00"
        Me.unePTCAPercent.Location = New System.Drawing.Point(243, 61)
        Me.unePTCAPercent.MaskInput = "-nnn,nnn,nnn.nn"
        Me.unePTCAPercent.Name = "unePTCAPercent"
        Me.unePTCAPercent.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePTCAPercent.Size = New System.Drawing.Size(60, 23)
        Me.unePTCAPercent.TabIndex = 54
        Me.unePTCAPercent.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePTCAPercent.TabStop = False
        '
        'chkTableB
        '
        Me.chkTableB.AutoSize = True
        Me.chkTableB.Location = New System.Drawing.Point(21, 63)
        Me.chkTableB.Name = "chkTableB"
        Me.chkTableB.Size = New System.Drawing.Size(180, 19)
        Me.chkTableB.TabIndex = 17
        Me.chkTableB.Text = "Use Table B (143-182 days)"
        Me.chkTableB.UseVisualStyleBackColor = True
        '
        'chkTableA
        '
        Me.chkTableA.AutoSize = True
        Me.chkTableA.Location = New System.Drawing.Point(21, 38)
        Me.chkTableA.Name = "chkTableA"
        Me.chkTableA.Size = New System.Drawing.Size(166, 19)
        Me.chkTableA.TabIndex = 17
        Me.chkTableA.Text = "Use Table A (0-182 days)"
        Me.chkTableA.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(310, 65)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(16, 15)
        Me.Label57.TabIndex = 51
        Me.Label57.Text = "%"
        '
        'uneParentingTimeCostAdj_F
        '
        Appearance24.BackColor = System.Drawing.Color.Red
        Appearance24.BackColorDisabled = System.Drawing.Color.Red
        Appearance24.FontData.BoldAsString = "False"
        Appearance24.FontData.Name = "Courier New"
        Appearance24.ForeColorDisabled = System.Drawing.Color.White
        Me.uneParentingTimeCostAdj_F.Appearance = Appearance24
        Me.uneParentingTimeCostAdj_F.BackColor = System.Drawing.Color.Red
        Me.uneParentingTimeCostAdj_F.Enabled = False
        Me.uneParentingTimeCostAdj_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneParentingTimeCostAdj_F.FormatString = "#,##0;-#,##0"
        Me.uneParentingTimeCostAdj_F.Location = New System.Drawing.Point(389, 7)
        Me.uneParentingTimeCostAdj_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneParentingTimeCostAdj_F.Name = "uneParentingTimeCostAdj_F"
        Me.uneParentingTimeCostAdj_F.Nullable = True
        Me.uneParentingTimeCostAdj_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneParentingTimeCostAdj_F.Size = New System.Drawing.Size(80, 23)
        Me.uneParentingTimeCostAdj_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneParentingTimeCostAdj_F.TabIndex = 1
        Me.uneParentingTimeCostAdj_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneParentingTimeCostAdj_F.Value = Nothing
        '
        'lblPTCA
        '
        Me.lblPTCA.AutoSize = True
        Me.lblPTCA.Location = New System.Drawing.Point(5, 11)
        Me.lblPTCA.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPTCA.Name = "lblPTCA"
        Me.lblPTCA.Size = New System.Drawing.Size(203, 15)
        Me.lblPTCA.TabIndex = 0
        Me.lblPTCA.Text = "6. Parenting Time Cost Adjustment"
        '
        'uneParentingTimeCostAdj_M
        '
        Appearance25.BackColor = System.Drawing.Color.Red
        Appearance25.BackColorDisabled = System.Drawing.Color.Red
        Appearance25.FontData.BoldAsString = "False"
        Appearance25.FontData.Name = "Courier New"
        Appearance25.ForeColorDisabled = System.Drawing.Color.White
        Me.uneParentingTimeCostAdj_M.Appearance = Appearance25
        Me.uneParentingTimeCostAdj_M.BackColor = System.Drawing.Color.Red
        Me.uneParentingTimeCostAdj_M.Enabled = False
        Me.uneParentingTimeCostAdj_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneParentingTimeCostAdj_M.FormatString = "#,##0;-#,##0"
        Me.uneParentingTimeCostAdj_M.Location = New System.Drawing.Point(539, 7)
        Me.uneParentingTimeCostAdj_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneParentingTimeCostAdj_M.Name = "uneParentingTimeCostAdj_M"
        Me.uneParentingTimeCostAdj_M.Nullable = True
        Me.uneParentingTimeCostAdj_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneParentingTimeCostAdj_M.Size = New System.Drawing.Size(80, 23)
        Me.uneParentingTimeCostAdj_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneParentingTimeCostAdj_M.TabIndex = 2
        Me.uneParentingTimeCostAdj_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneParentingTimeCostAdj_M.Value = Nothing
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.Label59)
        Me.Panel19.Controls.Add(Me.uneNumOfChildrenOver12)
        Me.Panel19.Controls.Add(Me.PictureBox1)
        Me.Panel19.Controls.Add(Me.Label36)
        Me.Panel19.Controls.Add(Me.btnChildCareExpAdj)
        Me.Panel19.Controls.Add(Me.uneTeenChildExpAdj_Com)
        Me.Panel19.Controls.Add(Me.uneExtraordinaryChildExp_Com)
        Me.Panel19.Controls.Add(Me.uneEdu_Exp_Com)
        Me.Panel19.Controls.Add(Me.uneNetChildCareCost_Com)
        Me.Panel19.Controls.Add(Me.uneMedicalSupport_Com)
        Me.Panel19.Controls.Add(Me.uneTotalExpenses_Com)
        Me.Panel19.Controls.Add(Me.Label3)
        Me.Panel19.Controls.Add(Me.Label14)
        Me.Panel19.Controls.Add(Me.Label25)
        Me.Panel19.Controls.Add(Me.Label11)
        Me.Panel19.Controls.Add(Me.Label19)
        Me.Panel19.Controls.Add(Me.Label18)
        Me.Panel19.Controls.Add(Me.Label13)
        Me.Panel19.Controls.Add(Me.Label16)
        Me.Panel19.Location = New System.Drawing.Point(3, 535)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(777, 200)
        Me.Panel19.TabIndex = 6
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(410, 139)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(65, 15)
        Me.Label59.TabIndex = 27
        Me.Label59.Text = "child(ren))"
        '
        'uneNumOfChildrenOver12
        '
        Appearance11.BackColor = System.Drawing.Color.Red
        Appearance11.BackColorDisabled = System.Drawing.Color.Red
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Appearance11.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNumOfChildrenOver12.Appearance = Appearance11
        Me.uneNumOfChildrenOver12.BackColor = System.Drawing.Color.Red
        Me.uneNumOfChildrenOver12.Enabled = False
        Me.uneNumOfChildrenOver12.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildrenOver12.FormatString = "#,##0;-#,##0"
        Me.uneNumOfChildrenOver12.Location = New System.Drawing.Point(359, 134)
        Me.uneNumOfChildrenOver12.MaskInput = "-nnn,nnn,nnn"
        Me.uneNumOfChildrenOver12.Name = "uneNumOfChildrenOver12"
        Me.uneNumOfChildrenOver12.Nullable = True
        Me.uneNumOfChildrenOver12.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildrenOver12.Size = New System.Drawing.Size(47, 23)
        Me.uneNumOfChildrenOver12.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNumOfChildrenOver12.TabIndex = 26
        Me.uneNumOfChildrenOver12.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfChildrenOver12.TabStop = False
        Me.uneNumOfChildrenOver12.Value = Nothing
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(368, 26)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 18)
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(386, 25)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(208, 35)
        Me.Label36.TabIndex = 24
        Me.Label36.Text = "Use  ""WKS"" to enter amounts for Line 4a to 4d."
        '
        'btnChildCareExpAdj
        '
        Me.btnChildCareExpAdj.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnChildCareExpAdj.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChildCareExpAdj.Location = New System.Drawing.Point(243, 28)
        Me.btnChildCareExpAdj.Name = "btnChildCareExpAdj"
        Me.btnChildCareExpAdj.Size = New System.Drawing.Size(50, 23)
        Me.btnChildCareExpAdj.TabIndex = 11
        Me.btnChildCareExpAdj.Text = "WKS"
        Me.btnChildCareExpAdj.UseVisualStyleBackColor = False
        '
        'uneTeenChildExpAdj_Com
        '
        Appearance9.BackColor = System.Drawing.Color.Red
        Appearance9.BackColorDisabled = System.Drawing.Color.Red
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Appearance9.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTeenChildExpAdj_Com.Appearance = Appearance9
        Me.uneTeenChildExpAdj_Com.BackColor = System.Drawing.Color.Red
        Me.uneTeenChildExpAdj_Com.Enabled = False
        Me.uneTeenChildExpAdj_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTeenChildExpAdj_Com.FormatString = "#,##0;-#,##0"
        Me.uneTeenChildExpAdj_Com.Location = New System.Drawing.Point(668, 134)
        Me.uneTeenChildExpAdj_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneTeenChildExpAdj_Com.Name = "uneTeenChildExpAdj_Com"
        Me.uneTeenChildExpAdj_Com.Nullable = True
        Me.uneTeenChildExpAdj_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTeenChildExpAdj_Com.Size = New System.Drawing.Size(80, 23)
        Me.uneTeenChildExpAdj_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneTeenChildExpAdj_Com.TabIndex = 10
        Me.uneTeenChildExpAdj_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTeenChildExpAdj_Com.Value = Nothing
        '
        'uneExtraordinaryChildExp_Com
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneExtraordinaryChildExp_Com.Appearance = Appearance7
        Me.uneExtraordinaryChildExp_Com.BackColor = System.Drawing.Color.Red
        Me.uneExtraordinaryChildExp_Com.Enabled = False
        Me.uneExtraordinaryChildExp_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneExtraordinaryChildExp_Com.FormatString = "#,##0;-#,##0"
        Me.uneExtraordinaryChildExp_Com.Location = New System.Drawing.Point(668, 106)
        Me.uneExtraordinaryChildExp_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneExtraordinaryChildExp_Com.Name = "uneExtraordinaryChildExp_Com"
        Me.uneExtraordinaryChildExp_Com.Nullable = True
        Me.uneExtraordinaryChildExp_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneExtraordinaryChildExp_Com.Size = New System.Drawing.Size(80, 23)
    End Sub

End Class
