Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWsDeduction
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucWsDeduction))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkCalcFICA = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.uneIncome_Total_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneIncome_Total_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.uneTotDed_D = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uneTotDed_P = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnlHeading = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCustodialSep = New System.Windows.Forms.Label()
        Me.lblNonCustodialSep = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblAllAmountsMustbeWeekly = New System.Windows.Forms.Label()
        Me.grpDeductions = New System.Windows.Forms.GroupBox()
        Me.uccInverstmentExp_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccInverstmentExp_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccPublicAssist_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccSSIncome_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccChildSupp_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccNYCTax_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccPublicAssist_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccSSIncome_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccChildSupp_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccFICA_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccNYCTax_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccAlimonyParty_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccBusinessExp_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccAlimonyNonParty_D = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccFICA_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccAlimonyParty_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccBusinessExp_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.uccAlimonyNonParty_P = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount()
        Me.Panel1.SuspendLayout()
        CType(Me.uneIncome_Total_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneIncome_Total_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotDed_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotDed_P, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeading.SuspendLayout()
        Me.grpDeductions.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(9, 81)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(349, 33)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "3. Alimony or maintenance actually paid to non-party spouse     pursuant to cour" & _
            "t order or agreement"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(9, 41)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(273, 15)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "2. Unreimbursed employee business expenses"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(9, 121)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(377, 51)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = resources.GetString("Label12.Text")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(9, 321)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(294, 15)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "9. Federal Insurance Contributions Act (FICA) taxes"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(9, 288)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(152, 15)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "8. N.Y.C. or Yonkers taxes"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(9, 255)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(229, 15)
        Me.Label22.TabIndex = 68
        Me.Label22.Text = "7. Supplemental social security Income"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(9, 222)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(121, 15)
        Me.Label24.TabIndex = 70
        Me.Label24.Text = "6. Public assistance"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(9, 181)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(334, 32)
        Me.Label18.TabIndex = 66
        Me.Label18.Text = "5. Child support actually paid pursuant to court order or          agreement for" & _
            " non-party child"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.chkCalcFICA)
        Me.Panel1.Controls.Add(Me.uccInverstmentExp_D)
        Me.Panel1.Controls.Add(Me.uccInverstmentExp_P)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblNotes)
        Me.Panel1.Controls.Add(Me.txtNotes)
        Me.Panel1.Controls.Add(Me.uneIncome_Total_M)
        Me.Panel1.Controls.Add(Me.uneIncome_Total_F)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.uneTotDed_D)
        Me.Panel1.Controls.Add(Me.uneTotDed_P)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.uccPublicAssist_D)
        Me.Panel1.Controls.Add(Me.uccSSIncome_D)
        Me.Panel1.Controls.Add(Me.uccChildSupp_D)
        Me.Panel1.Controls.Add(Me.uccNYCTax_D)
        Me.Panel1.Controls.Add(Me.uccPublicAssist_P)
        Me.Panel1.Controls.Add(Me.uccSSIncome_P)
        Me.Panel1.Controls.Add(Me.uccChildSupp_P)
        Me.Panel1.Controls.Add(Me.uccFICA_D)
        Me.Panel1.Controls.Add(Me.uccNYCTax_P)
        Me.Panel1.Controls.Add(Me.uccAlimonyParty_D)
        Me.Panel1.Controls.Add(Me.uccBusinessExp_D)
        Me.Panel1.Controls.Add(Me.uccAlimonyNonParty_D)
        Me.Panel1.Controls.Add(Me.uccFICA_P)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.uccAlimonyParty_P)
        Me.Panel1.Controls.Add(Me.uccBusinessExp_P)
        Me.Panel1.Controls.Add(Me.uccAlimonyNonParty_P)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Location = New System.Drawing.Point(0, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(749, 518)
        Me.Panel1.TabIndex = 0
        '
        'chkCalcFICA
        '
        Me.chkCalcFICA.AutoSize = True
        Me.chkCalcFICA.Location = New System.Drawing.Point(366, 320)
        Me.chkCalcFICA.Name = "chkCalcFICA"
        Me.chkCalcFICA.Size = New System.Drawing.Size(51, 19)
        Me.chkCalcFICA.TabIndex = 100
        Me.chkCalcFICA.Text = "Calc"
        Me.chkCalcFICA.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(9, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(285, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "1. Expenses of investment income listed on line 2"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(12, 414)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(372, 15)
        Me.lblNotes.TabIndex = 23
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Worksheet) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(11, 433)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(734, 78)
        Me.txtNotes.TabIndex = 24
        '
        'uneIncome_Total_M
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncome_Total_M.Appearance = Appearance1
        Me.uneIncome_Total_M.BackColor = System.Drawing.Color.Red
        Me.uneIncome_Total_M.Enabled = False
        Me.uneIncome_Total_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncome_Total_M.FormatString = "#,##0;-#,##0"
        Me.uneIncome_Total_M.Location = New System.Drawing.Point(615, 378)
        Me.uneIncome_Total_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncome_Total_M.Name = "uneIncome_Total_M"
        Me.uneIncome_Total_M.Nullable = True
        Me.uneIncome_Total_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncome_Total_M.Size = New System.Drawing.Size(80, 23)
        Me.uneIncome_Total_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneIncome_Total_M.TabIndex = 22
        Me.uneIncome_Total_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncome_Total_M.TabStop = False
        Me.uneIncome_Total_M.Value = Nothing
        '
        'uneIncome_Total_F
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneIncome_Total_F.Appearance = Appearance2
        Me.uneIncome_Total_F.BackColor = System.Drawing.Color.Red
        Me.uneIncome_Total_F.Enabled = False
        Me.uneIncome_Total_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneIncome_Total_F.FormatString = "#,##0;-#,##0"
        Me.uneIncome_Total_F.Location = New System.Drawing.Point(447, 377)
        Me.uneIncome_Total_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneIncome_Total_F.Name = "uneIncome_Total_F"
        Me.uneIncome_Total_F.Nullable = True
        Me.uneIncome_Total_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneIncome_Total_F.Size = New System.Drawing.Size(80, 23)
        Me.uneIncome_Total_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneIncome_Total_F.TabIndex = 11
        Me.uneIncome_Total_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneIncome_Total_F.TabStop = False
        Me.uneIncome_Total_F.Value = Nothing
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(9, 381)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(244, 15)
        Me.Label33.TabIndex = 90
        Me.Label33.Text = "NET INCOME (Gross Income – Deductions)"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label8.Location = New System.Drawing.Point(22, 57)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(326, 15)
        Me.Label8.TabIndex = 89
        Me.Label8.Text = "(except to extent expenses reduce personal expenditures)"
        '
        'uneTotDed_D
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotDed_D.Appearance = Appearance3
        Me.uneTotDed_D.BackColor = System.Drawing.Color.Red
        Me.uneTotDed_D.Enabled = False
        Me.uneTotDed_D.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotDed_D.FormatString = "#,##0;-#,##0"
        Me.uneTotDed_D.Location = New System.Drawing.Point(615, 348)
        Me.uneTotDed_D.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotDed_D.Name = "uneTotDed_D"
        Me.uneTotDed_D.Nullable = True
        Me.uneTotDed_D.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotDed_D.Size = New System.Drawing.Size(80, 23)
        Me.uneTotDed_D.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTotDed_D.TabIndex = 21
        Me.uneTotDed_D.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotDed_D.TabStop = False
        Me.uneTotDed_D.Value = Nothing
        '
        'uneTotDed_P
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotDed_P.Appearance = Appearance4
        Me.uneTotDed_P.BackColor = System.Drawing.Color.Red
        Me.uneTotDed_P.Enabled = False
        Me.uneTotDed_P.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotDed_P.FormatString = "#,##0;-#,##0"
        Me.uneTotDed_P.Location = New System.Drawing.Point(447, 348)
        Me.uneTotDed_P.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotDed_P.Name = "uneTotDed_P"
        Me.uneTotDed_P.Nullable = True
        Me.uneTotDed_P.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotDed_P.Size = New System.Drawing.Size(80, 23)
        Me.uneTotDed_P.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTotDed_P.TabIndex = 10
        Me.uneTotDed_P.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotDed_P.TabStop = False
        Me.uneTotDed_P.Value = Nothing
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(8, 352)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(192, 15)
        Me.Label7.TabIndex = 86
        Me.Label7.Text = "10. TOTAL ANNUAL DEDUCTIONS"
        '
        'pnlHeading
        '
        Me.pnlHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeading.Controls.Add(Me.Label5)
        Me.pnlHeading.Controls.Add(Me.Label4)
        Me.pnlHeading.Controls.Add(Me.lblCustodialSep)
        Me.pnlHeading.Controls.Add(Me.lblNonCustodialSep)
        Me.pnlHeading.Controls.Add(Me.Label19)
        Me.pnlHeading.Controls.Add(Me.lblAllAmountsMustbeWeekly)
        Me.pnlHeading.Location = New System.Drawing.Point(0, 3)
        Me.pnlHeading.Name = "pnlHeading"
        Me.pnlHeading.Size = New System.Drawing.Size(749, 40)
        Me.pnlHeading.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(622, 12)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 15)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "Defendant"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(463, 12)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 15)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Plaintiff"
        '
        'lblCustodialSep
        '
        Me.lblCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustodialSep.Location = New System.Drawing.Point(381, 0)
        Me.lblCustodialSep.Name = "lblCustodialSep"
        Me.lblCustodialSep.Size = New System.Drawing.Size(1, 46)
        Me.lblCustodialSep.TabIndex = 2
        Me.lblCustodialSep.Text = "Label9"
        '
        'lblNonCustodialSep
        '
        Me.lblNonCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNonCustodialSep.Location = New System.Drawing.Point(568, 0)
        Me.lblNonCustodialSep.Name = "lblNonCustodialSep"
        Me.lblNonCustodialSep.Size = New System.Drawing.Size(1, 47)
        Me.lblNonCustodialSep.TabIndex = 4
        Me.lblNonCustodialSep.Text = "Label7"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(3, 20)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(329, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "(Use ""Calc"" button to convert values to annual amounts)"
        '
        'lblAllAmountsMustbeWeekly
        '
        Me.lblAllAmountsMustbeWeekly.AutoSize = True
        Me.lblAllAmountsMustbeWeekly.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllAmountsMustbeWeekly.ForeColor = System.Drawing.Color.Red
        Me.lblAllAmountsMustbeWeekly.Location = New System.Drawing.Point(4, 4)
        Me.lblAllAmountsMustbeWeekly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAllAmountsMustbeWeekly.Name = "lblAllAmountsMustbeWeekly"
        Me.lblAllAmountsMustbeWeekly.Size = New System.Drawing.Size(222, 13)
        Me.lblAllAmountsMustbeWeekly.TabIndex = 0
        Me.lblAllAmountsMustbeWeekly.Text = "ALL AMOUNTS MUST BE ANNUALLY"
        '
        'grpDeductions
        '
        Me.grpDeductions.Controls.Add(Me.Panel1)
        Me.grpDeductions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDeductions.Location = New System.Drawing.Point(0, 47)
        Me.grpDeductions.Name = "grpDeductions"
        Me.grpDeductions.Size = New System.Drawing.Size(749, 542)
        Me.grpDeductions.TabIndex = 0
        Me.grpDeductions.TabStop = False
        Me.grpDeductions.Text = "Deductions (Annual)"
        '
        'uccInverstmentExp_D
        '
        Me.uccInverstmentExp_D.BackColor = System.Drawing.Color.Transparent
        Me.uccInverstmentExp_D.Location = New System.Drawing.Point(590, 5)
        Me.uccInverstmentExp_D.Name = "uccInverstmentExp_D"
        Me.uccInverstmentExp_D.ShowCalc = True
        Me.uccInverstmentExp_D.ShowHelp = True
        Me.uccInverstmentExp_D.Size = New System.Drawing.Size(128, 27)
        Me.uccInverstmentExp_D.TabIndex = 12
        '
        'uccInverstmentExp_P
        '
        Me.uccInverstmentExp_P.BackColor = System.Drawing.Color.Transparent
        Me.uccInverstmentExp_P.Location = New System.Drawing.Point(424, 5)
        Me.uccInverstmentExp_P.Name = "uccInverstmentExp_P"
        Me.uccInverstmentExp_P.ShowCalc = True
        Me.uccInverstmentExp_P.ShowHelp = True
        Me.uccInverstmentExp_P.Size = New System.Drawing.Size(128, 27)
        Me.uccInverstmentExp_P.TabIndex = 1
        '
        'uccPublicAssist_D
        '
        Me.uccPublicAssist_D.BackColor = System.Drawing.Color.Transparent
        Me.uccPublicAssist_D.Location = New System.Drawing.Point(589, 216)
        Me.uccPublicAssist_D.Name = "uccPublicAssist_D"
        Me.uccPublicAssist_D.ShowCalc = True
        Me.uccPublicAssist_D.ShowHelp = True
        Me.uccPublicAssist_D.Size = New System.Drawing.Size(128, 27)
        Me.uccPublicAssist_D.TabIndex = 17
        '
        'uccSSIncome_D
        '
        Me.uccSSIncome_D.BackColor = System.Drawing.Color.Transparent
        Me.uccSSIncome_D.Location = New System.Drawing.Point(589, 249)
        Me.uccSSIncome_D.Name = "uccSSIncome_D"
        Me.uccSSIncome_D.ShowCalc = True
        Me.uccSSIncome_D.ShowHelp = True
        Me.uccSSIncome_D.Size = New System.Drawing.Size(128, 27)
        Me.uccSSIncome_D.TabIndex = 18
        '
        'uccChildSupp_D
        '
        Me.uccChildSupp_D.BackColor = System.Drawing.Color.Transparent
        Me.uccChildSupp_D.Location = New System.Drawing.Point(589, 178)
        Me.uccChildSupp_D.Name = "uccChildSupp_D"
        Me.uccChildSupp_D.ShowCalc = True
        Me.uccChildSupp_D.ShowHelp = True
        Me.uccChildSupp_D.Size = New System.Drawing.Size(128, 27)
        Me.uccChildSupp_D.TabIndex = 16
        '
        'uccNYCTax_D
        '
        Me.uccNYCTax_D.BackColor = System.Drawing.Color.Transparent
        Me.uccNYCTax_D.Location = New System.Drawing.Point(590, 282)
        Me.uccNYCTax_D.Name = "uccNYCTax_D"
        Me.uccNYCTax_D.ShowCalc = True
        Me.uccNYCTax_D.ShowHelp = True
        Me.uccNYCTax_D.Size = New System.Drawing.Size(128, 27)
        Me.uccNYCTax_D.TabIndex = 19
        '
        'uccPublicAssist_P
        '
        Me.uccPublicAssist_P.BackColor = System.Drawing.Color.Transparent
        Me.uccPublicAssist_P.Location = New System.Drawing.Point(423, 216)
        Me.uccPublicAssist_P.Name = "uccPublicAssist_P"
        Me.uccPublicAssist_P.ShowCalc = True
        Me.uccPublicAssist_P.ShowHelp = True
        Me.uccPublicAssist_P.Size = New System.Drawing.Size(128, 27)
        Me.uccPublicAssist_P.TabIndex = 6
        '
        'uccSSIncome_P
        '
        Me.uccSSIncome_P.BackColor = System.Drawing.Color.Transparent
        Me.uccSSIncome_P.Location = New System.Drawing.Point(423, 249)
        Me.uccSSIncome_P.Name = "uccSSIncome_P"
        Me.uccSSIncome_P.ShowCalc = True
        Me.uccSSIncome_P.ShowHelp = True
        Me.uccSSIncome_P.Size = New System.Drawing.Size(128, 27)
        Me.uccSSIncome_P.TabIndex = 7
        '
        'uccChildSupp_P
        '
        Me.uccChildSupp_P.BackColor = System.Drawing.Color.Transparent
        Me.uccChildSupp_P.Location = New System.Drawing.Point(423, 178)
        Me.uccChildSupp_P.Name = "uccChildSupp_P"
        Me.uccChildSupp_P.ShowCalc = True
        Me.uccChildSupp_P.ShowHelp = True
        Me.uccChildSupp_P.Size = New System.Drawing.Size(128, 27)
        Me.uccChildSupp_P.TabIndex = 5
        '
        'uccFICA_D
        '
        Me.uccFICA_D.BackColor = System.Drawing.Color.Transparent
        Me.uccFICA_D.Location = New System.Drawing.Point(589, 315)
        Me.uccFICA_D.Name = "uccFICA_D"
        Me.uccFICA_D.ShowCalc = True
        Me.uccFICA_D.ShowHelp = True
        Me.uccFICA_D.Size = New System.Drawing.Size(128, 27)
        Me.uccFICA_D.TabIndex = 20
        '
        'uccNYCTax_P
        '
        Me.uccNYCTax_P.BackColor = System.Drawing.Color.Transparent
        Me.uccNYCTax_P.Location = New System.Drawing.Point(424, 282)
        Me.uccNYCTax_P.Name = "uccNYCTax_P"
        Me.uccNYCTax_P.ShowCalc = True
        Me.uccNYCTax_P.ShowHelp = True
        Me.uccNYCTax_P.Size = New System.Drawing.Size(128, 27)
        Me.uccNYCTax_P.TabIndex = 8
        '
        'uccAlimonyParty_D
        '
        Me.uccAlimonyParty_D.BackColor = System.Drawing.Color.Transparent
        Me.uccAlimonyParty_D.Location = New System.Drawing.Point(589, 121)
        Me.uccAlimonyParty_D.Name = "uccAlimonyParty_D"
        Me.uccAlimonyParty_D.ShowCalc = True
        Me.uccAlimonyParty_D.ShowHelp = True
        Me.uccAlimonyParty_D.Size = New System.Drawing.Size(128, 27)
        Me.uccAlimonyParty_D.TabIndex = 15
        '
        'uccBusinessExp_D
        '
        Me.uccBusinessExp_D.BackColor = System.Drawing.Color.Transparent
        Me.uccBusinessExp_D.Location = New System.Drawing.Point(590, 38)
        Me.uccBusinessExp_D.Name = "uccBusinessExp_D"
        Me.uccBusinessExp_D.ShowCalc = True
        Me.uccBusinessExp_D.ShowHelp = True
        Me.uccBusinessExp_D.Size = New System.Drawing.Size(128, 27)
        Me.uccBusinessExp_D.TabIndex = 13
        '
        'uccAlimonyNonParty_D
        '
        Me.uccAlimonyNonParty_D.BackColor = System.Drawing.Color.Transparent
        Me.uccAlimonyNonParty_D.Location = New System.Drawing.Point(590, 81)
        Me.uccAlimonyNonParty_D.Name = "uccAlimonyNonParty_D"
        Me.uccAlimonyNonParty_D.ShowCalc = True
        Me.uccAlimonyNonParty_D.ShowHelp = True
        Me.uccAlimonyNonParty_D.Size = New System.Drawing.Size(128, 27)
        Me.uccAlimonyNonParty_D.TabIndex = 14
        '
        'uccFICA_P
        '
        Me.uccFICA_P.BackColor = System.Drawing.Color.Transparent
        Me.uccFICA_P.Location = New System.Drawing.Point(423, 315)
        Me.uccFICA_P.Name = "uccFICA_P"
        Me.uccFICA_P.ShowCalc = True
        Me.uccFICA_P.ShowHelp = True
        Me.uccFICA_P.Size = New System.Drawing.Size(128, 27)
        Me.uccFICA_P.TabIndex = 9
        '
        'uccAlimonyParty_P
        '
        Me.uccAlimonyParty_P.BackColor = System.Drawing.Color.Transparent
        Me.uccAlimonyParty_P.Location = New System.Drawing.Point(423, 121)
        Me.uccAlimonyParty_P.Name = "uccAlimonyParty_P"
        Me.uccAlimonyParty_P.ShowCalc = True
        Me.uccAlimonyParty_P.ShowHelp = True
        Me.uccAlimonyParty_P.Size = New System.Drawing.Size(128, 27)
        Me.uccAlimonyParty_P.TabIndex = 4
        '
        'uccBusinessExp_P
        '
        Me.uccBusinessExp_P.BackColor = System.Drawing.Color.Transparent
        Me.uccBusinessExp_P.Location = New System.Drawing.Point(424, 38)
        Me.uccBusinessExp_P.Name = "uccBusinessExp_P"
        Me.uccBusinessExp_P.ShowCalc = True
        Me.uccBusinessExp_P.ShowHelp = True
        Me.uccBusinessExp_P.Size = New System.Drawing.Size(128, 27)
        Me.uccBusinessExp_P.TabIndex = 2
        '
        'uccAlimonyNonParty_P
        '
        Me.uccAlimonyNonParty_P.BackColor = System.Drawing.Color.Transparent
        Me.uccAlimonyNonParty_P.Location = New System.Drawing.Point(424, 81)
        Me.uccAlimonyNonParty_P.Name = "uccAlimonyNonParty_P"
        Me.uccAlimonyNonParty_P.ShowCalc = True
        Me.uccAlimonyNonParty_P.ShowHelp = True
        Me.uccAlimonyNonParty_P.Size = New System.Drawing.Size(128, 27)
        Me.uccAlimonyNonParty_P.TabIndex = 3
        '
        'ucWsDeduction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpDeductions)
        Me.Controls.Add(Me.pnlHeading)
        Me.Name = "ucWsDeduction"
        Me.Size = New System.Drawing.Size(752, 622)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.uneIncome_Total_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneIncome_Total_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotDed_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotDed_P, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeading.ResumeLayout(False)
        Me.pnlHeading.PerformLayout()
        Me.grpDeductions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents uccAlimonyNonParty_P As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccBusinessExp_P As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccAlimonyParty_P As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents uccFICA_P As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccAlimonyNonParty_D As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccBusinessExp_D As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccAlimonyParty_D As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNYCTax_P As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFICA_D As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccChildSupp_P As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccSSIncome_P As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccPublicAssist_P As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccNYCTax_D As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccChildSupp_D As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccSSIncome_D As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccPublicAssist_D As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents uneTotDed_D As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneTotDed_P As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents uneIncome_Total_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneIncome_Total_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents pnlHeading As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCustodialSep As System.Windows.Forms.Label
    Friend WithEvents lblNonCustodialSep As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblAllAmountsMustbeWeekly As System.Windows.Forms.Label
    Friend WithEvents grpDeductions As System.Windows.Forms.GroupBox
    Friend WithEvents uccInverstmentExp_D As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccInverstmentExp_P As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkCalcFICA As System.Windows.Forms.CheckBox
End Class
End Namespace
