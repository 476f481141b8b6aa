<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPensionValue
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpoDBPVE = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpResult = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.uceLifeExpectancy = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.ucePenValueOnRetDate = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceTotalPenValue = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceMaritalPensionValue = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.grpAssumption = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.uceConvertFactor = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.cboTables = New System.Windows.Forms.ComboBox
        Me.ubtnCalc = New Infragistics.Win.Misc.UltraButton
        Me.lblPostRPTIRA = New Infragistics.Win.Misc.UltraLabel
        Me.lblPreRPTIRA = New Infragistics.Win.Misc.UltraLabel
        Me.lblConvertFactor = New Infragistics.Win.Misc.UltraLabel
        Me.lblLifeExpectancyTable = New Infragistics.Win.Misc.UltraLabel
        Me.ucePostRPTIRA = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label4 = New System.Windows.Forms.Label
        Me.ucePreRPTIRA = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label5 = New System.Windows.Forms.Label
        Me.grpEmpInfo = New Infragistics.Win.Misc.UltraGroupBox
        Me.dtPlanEntry = New System.Windows.Forms.DateTimePicker
        Me.uceCostOfLivingAdjust = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceMonPenAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.label3 = New System.Windows.Forms.Label
        Me.uceRetirAge = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.lblCostOfLivingAdjust = New System.Windows.Forms.Label
        Me.lblMonPenAmt = New System.Windows.Forms.Label
        Me.lblRetirAge = New System.Windows.Forms.Label
        Me.lblPlanEntryDt = New System.Windows.Forms.Label
        Me.grpPaymentInfo = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtLabel1 = New System.Windows.Forms.TextBox
        Me.dtValuation = New System.Windows.Forms.DateTimePicker
        Me.dtEqtDisCutOff = New System.Windows.Forms.DateTimePicker
        Me.cboPensionerGender = New System.Windows.Forms.ComboBox
        Me.btnHelp = New Infragistics.Win.Misc.UltraButton
        Me.txtPensionerDOM = New System.Windows.Forms.TextBox
        Me.txtPensionerDOB = New System.Windows.Forms.TextBox
        Me.txtPensionerName = New System.Windows.Forms.TextBox
        Me.lblDtOfValuation = New System.Windows.Forms.Label
        Me.txtEqtDisCutDt = New System.Windows.Forms.Label
        Me.lblDtOfMarriage = New System.Windows.Forms.Label
        Me.cboPenEstFor = New System.Windows.Forms.ComboBox
        Me.lblDOB = New System.Windows.Forms.Label
        Me.lblGender = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblPVEstFor = New System.Windows.Forms.Label
        CType(Me.grpoDBPVE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpoDBPVE.SuspendLayout()
        CType(Me.grpResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpResult.SuspendLayout()
        CType(Me.uceLifeExpectancy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucePenValueOnRetDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTotalPenValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMaritalPensionValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpAssumption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAssumption.SuspendLayout()
        CType(Me.uceConvertFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucePostRPTIRA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucePreRPTIRA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpEmpInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEmpInfo.SuspendLayout()
        CType(Me.uceCostOfLivingAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceMonPenAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceRetirAge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPaymentInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPaymentInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpoDBPVE
        '
        Me.grpoDBPVE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpoDBPVE.Controls.Add(Me.grpResult)
        Me.grpoDBPVE.Controls.Add(Me.grpAssumption)
        Me.grpoDBPVE.Controls.Add(Me.grpEmpInfo)
        Me.grpoDBPVE.Controls.Add(Me.grpPaymentInfo)
        Appearance1.FontData.BoldAsString = "True"
        Me.grpoDBPVE.HeaderAppearance = Appearance1
        Me.grpoDBPVE.Location = New System.Drawing.Point(0, 0)
        Me.grpoDBPVE.Name = "grpoDBPVE"
        Me.grpoDBPVE.Size = New System.Drawing.Size(791, 613)
        Me.grpoDBPVE.TabIndex = 1
        Me.grpoDBPVE.Text = "Define Benefit Plan Value Estimation"
        Me.grpoDBPVE.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'grpResult
        '
        Me.grpResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpResult.Controls.Add(Me.Label2)
        Me.grpResult.Controls.Add(Me.uceLifeExpectancy)
        Me.grpResult.Controls.Add(Me.ucePenValueOnRetDate)
        Me.grpResult.Controls.Add(Me.uceTotalPenValue)
        Me.grpResult.Controls.Add(Me.uceMaritalPensionValue)
        Me.grpResult.Controls.Add(Me.UltraLabel1)
        Me.grpResult.Controls.Add(Me.UltraLabel2)
        Me.grpResult.Controls.Add(Me.UltraLabel3)
        Me.grpResult.Controls.Add(Me.UltraLabel4)
        Appearance3.FontData.BoldAsString = "True"
        Me.grpResult.HeaderAppearance = Appearance3
        Me.grpResult.Location = New System.Drawing.Point(4, 470)
        Me.grpResult.Name = "grpResult"
        Me.grpResult.Size = New System.Drawing.Size(782, 127)
        Me.grpResult.TabIndex = 5
        Me.grpResult.Text = "Result"
        Me.grpResult.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(425, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "( Years )"
        '
        'uceLifeExpectancy
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColorDisabled = System.Drawing.Color.White
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uceLifeExpectancy.Appearance = Appearance6
        Me.uceLifeExpectancy.BackColor = System.Drawing.Color.White
        Me.uceLifeExpectancy.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceLifeExpectancy.FormatString = "###0"
        Me.uceLifeExpectancy.Location = New System.Drawing.Point(320, 21)
        Me.uceLifeExpectancy.MaskInput = "nnnn"
        Me.uceLifeExpectancy.Name = "uceLifeExpectancy"
        Me.uceLifeExpectancy.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceLifeExpectancy.ReadOnly = True
        Me.uceLifeExpectancy.Size = New System.Drawing.Size(98, 23)
        Me.uceLifeExpectancy.TabIndex = 58
        Me.uceLifeExpectancy.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uceLifeExpectancy.TabStop = False
        '
        'ucePenValueOnRetDate
        '
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColorDisabled = System.Drawing.Color.White
        Appearance24.FontData.BoldAsString = "False"
        Appearance24.FontData.Name = "Courier New"
        Appearance24.ForeColorDisabled = System.Drawing.Color.White
        Me.ucePenValueOnRetDate.Appearance = Appearance24
        Me.ucePenValueOnRetDate.BackColor = System.Drawing.Color.White
        Me.ucePenValueOnRetDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePenValueOnRetDate.FormatString = "#,##0;-#,##0"
        Me.ucePenValueOnRetDate.Location = New System.Drawing.Point(320, 47)
        Me.ucePenValueOnRetDate.MaskInput = "-nnn,nnn,nnn"
        Me.ucePenValueOnRetDate.Name = "ucePenValueOnRetDate"
        Me.ucePenValueOnRetDate.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePenValueOnRetDate.ReadOnly = True
        Me.ucePenValueOnRetDate.Size = New System.Drawing.Size(98, 23)
        Me.ucePenValueOnRetDate.TabIndex = 58
        Me.ucePenValueOnRetDate.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.ucePenValueOnRetDate.TabStop = False
        '
        'uceTotalPenValue
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColorDisabled = System.Drawing.Color.White
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uceTotalPenValue.Appearance = Appearance4
        Me.uceTotalPenValue.BackColor = System.Drawing.Color.White
        Me.uceTotalPenValue.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTotalPenValue.FormatString = "#,##0;-#,##0"
        Me.uceTotalPenValue.Location = New System.Drawing.Point(320, 73)
        Me.uceTotalPenValue.MaskInput = "-nnn,nnn,nnn"
        Me.uceTotalPenValue.Name = "uceTotalPenValue"
        Me.uceTotalPenValue.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTotalPenValue.ReadOnly = True
        Me.uceTotalPenValue.Size = New System.Drawing.Size(98, 23)
        Me.uceTotalPenValue.TabIndex = 58
        Me.uceTotalPenValue.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uceTotalPenValue.TabStop = False
        '
        'uceMaritalPensionValue
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColorDisabled = System.Drawing.Color.White
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uceMaritalPensionValue.Appearance = Appearance5
        Me.uceMaritalPensionValue.BackColor = System.Drawing.Color.White
        Me.uceMaritalPensionValue.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMaritalPensionValue.FormatString = "#,##0;-#,##0"
        Me.uceMaritalPensionValue.Location = New System.Drawing.Point(320, 98)
        Me.uceMaritalPensionValue.MaskInput = "-nnn,nnn,nnn"
        Me.uceMaritalPensionValue.Name = "uceMaritalPensionValue"
        Me.uceMaritalPensionValue.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMaritalPensionValue.ReadOnly = True
        Me.uceMaritalPensionValue.Size = New System.Drawing.Size(98, 23)
        Me.uceMaritalPensionValue.TabIndex = 58
        Me.uceMaritalPensionValue.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uceMaritalPensionValue.TabStop = False
        '
        'UltraLabel1
        '
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Location = New System.Drawing.Point(44, 51)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(191, 14)
        Me.UltraLabel1.TabIndex = 57
        Me.UltraLabel1.Text = "Pension Value at Date of Retirement:"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.AutoSize = True
        Me.UltraLabel2.Location = New System.Drawing.Point(44, 25)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(191, 14)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "Life Expectancy When Pension Start:"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.Location = New System.Drawing.Point(44, 101)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(166, 14)
        Me.UltraLabel3.TabIndex = 4
        Me.UltraLabel3.Text = "Marital Protion of Pension Value"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.AutoSize = True
        Me.UltraLabel4.Location = New System.Drawing.Point(44, 73)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(179, 14)
        Me.UltraLabel4.TabIndex = 4
        Me.UltraLabel4.Text = "Pension Value at Date of Valuation"
        '
        'grpAssumption
        '
        Me.grpAssumption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAssumption.Controls.Add(Me.Label6)
        Me.grpAssumption.Controls.Add(Me.Label1)
        Me.grpAssumption.Controls.Add(Me.uceConvertFactor)
        Me.grpAssumption.Controls.Add(Me.cboTables)
        Me.grpAssumption.Controls.Add(Me.ubtnCalc)
        Me.grpAssumption.Controls.Add(Me.lblPostRPTIRA)
        Me.grpAssumption.Controls.Add(Me.lblPreRPTIRA)
        Me.grpAssumption.Controls.Add(Me.lblConvertFactor)
        Me.grpAssumption.Controls.Add(Me.lblLifeExpectancyTable)
        Me.grpAssumption.Controls.Add(Me.ucePostRPTIRA)
        Me.grpAssumption.Controls.Add(Me.Label4)
        Me.grpAssumption.Controls.Add(Me.ucePreRPTIRA)
        Me.grpAssumption.Controls.Add(Me.Label5)
        Appearance26.FontData.BoldAsString = "True"
        Me.grpAssumption.HeaderAppearance = Appearance26
        Me.grpAssumption.Location = New System.Drawing.Point(5, 338)
        Me.grpAssumption.Name = "grpAssumption"
        Me.grpAssumption.Size = New System.Drawing.Size(782, 131)
        Me.grpAssumption.TabIndex = 4
        Me.grpAssumption.Text = "Assumptions"
        Me.grpAssumption.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(490, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(183, 13)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "[all tables are generationally adjusted]"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(387, 105)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "%"
        '
        'uceConvertFactor
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColorDisabled = System.Drawing.Color.White
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Appearance9.ForeColorDisabled = System.Drawing.Color.White
        Me.uceConvertFactor.Appearance = Appearance9
        Me.uceConvertFactor.BackColor = System.Drawing.Color.White
        Me.uceConvertFactor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceConvertFactor.FormatString = "#,##0.00;-#,##0.00"
        Me.uceConvertFactor.Location = New System.Drawing.Point(320, 100)
        Me.uceConvertFactor.MaskInput = "nnn.nn"
        Me.uceConvertFactor.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceConvertFactor.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceConvertFactor.Name = "uceConvertFactor"
        Me.uceConvertFactor.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceConvertFactor.Size = New System.Drawing.Size(58, 23)
        Me.uceConvertFactor.TabIndex = 4
        Me.uceConvertFactor.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'cboTables
        '
        Me.cboTables.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTables.FormattingEnabled = True
        Me.cboTables.Location = New System.Drawing.Point(320, 76)
        Me.cboTables.Name = "cboTables"
        Me.cboTables.Size = New System.Drawing.Size(151, 21)
        Me.cboTables.TabIndex = 2
        '
        'ubtnCalc
        '
        Me.ubtnCalc.Location = New System.Drawing.Point(409, 100)
        Me.ubtnCalc.Name = "ubtnCalc"
        Me.ubtnCalc.Size = New System.Drawing.Size(75, 23)
        Me.ubtnCalc.TabIndex = 3
        Me.ubtnCalc.TabStop = False
        Me.ubtnCalc.Text = "CALC"
        '
        'lblPostRPTIRA
        '
        Me.lblPostRPTIRA.AutoSize = True
        Me.lblPostRPTIRA.Location = New System.Drawing.Point(43, 54)
        Me.lblPostRPTIRA.Name = "lblPostRPTIRA"
        Me.lblPostRPTIRA.Size = New System.Drawing.Size(197, 14)
        Me.lblPostRPTIRA.TabIndex = 57
        Me.lblPostRPTIRA.Text = "Post-Retirement Pre-Tax Interest Rate"
        '
        'lblPreRPTIRA
        '
        Me.lblPreRPTIRA.AutoSize = True
        Me.lblPreRPTIRA.Location = New System.Drawing.Point(43, 28)
        Me.lblPreRPTIRA.Name = "lblPreRPTIRA"
        Me.lblPreRPTIRA.Size = New System.Drawing.Size(192, 14)
        Me.lblPreRPTIRA.TabIndex = 2
        Me.lblPreRPTIRA.Text = "Pre-Retirement Pre-Tax Interest Rate"
        '
        'lblConvertFactor
        '
        Me.lblConvertFactor.AutoSize = True
        Me.lblConvertFactor.Location = New System.Drawing.Point(43, 104)
        Me.lblConvertFactor.Name = "lblConvertFactor"
        Me.lblConvertFactor.Size = New System.Drawing.Size(173, 14)
        Me.lblConvertFactor.TabIndex = 4
        Me.lblConvertFactor.Text = "Coverture Factor (Marital Portion)"
        '
        'lblLifeExpectancyTable
        '
        Me.lblLifeExpectancyTable.AutoSize = True
        Me.lblLifeExpectancyTable.Location = New System.Drawing.Point(43, 80)
        Me.lblLifeExpectancyTable.Name = "lblLifeExpectancyTable"
        Me.lblLifeExpectancyTable.Size = New System.Drawing.Size(156, 14)
        Me.lblLifeExpectancyTable.TabIndex = 4
        Me.lblLifeExpectancyTable.Text = "Life Expenctancy Table to use"
        '
        'ucePostRPTIRA
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColorDisabled = System.Drawing.Color.White
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.ucePostRPTIRA.Appearance = Appearance7
        Me.ucePostRPTIRA.BackColor = System.Drawing.Color.White
        Me.ucePostRPTIRA.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePostRPTIRA.FormatString = "#,##0.00;-#,##0.00"
        Me.ucePostRPTIRA.Location = New System.Drawing.Point(320, 50)
        Me.ucePostRPTIRA.MaskInput = "-nnn,nnn,nnn.nn"
        Me.ucePostRPTIRA.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ucePostRPTIRA.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ucePostRPTIRA.Name = "ucePostRPTIRA"
        Me.ucePostRPTIRA.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePostRPTIRA.Size = New System.Drawing.Size(58, 23)
        Me.ucePostRPTIRA.TabIndex = 1
        Me.ucePostRPTIRA.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(382, 28)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "%"
        '
        'ucePreRPTIRA
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColorDisabled = System.Drawing.Color.White
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.ucePreRPTIRA.Appearance = Appearance8
        Me.ucePreRPTIRA.BackColor = System.Drawing.Color.White
        Me.ucePreRPTIRA.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePreRPTIRA.FormatString = "#,##0.00;-#,##0.00"
        Me.ucePreRPTIRA.Location = New System.Drawing.Point(320, 24)
        Me.ucePreRPTIRA.MaskInput = "-nnn,nnn,nnn.nn"
        Me.ucePreRPTIRA.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ucePreRPTIRA.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ucePreRPTIRA.Name = "ucePreRPTIRA"
        Me.ucePreRPTIRA.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePreRPTIRA.Size = New System.Drawing.Size(58, 23)
        Me.ucePreRPTIRA.TabIndex = 0
        Me.ucePreRPTIRA.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(382, 55)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "%"
        '
        'grpEmpInfo
        '
        Me.grpEmpInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpEmpInfo.Controls.Add(Me.dtPlanEntry)
        Me.grpEmpInfo.Controls.Add(Me.uceCostOfLivingAdjust)
        Me.grpEmpInfo.Controls.Add(Me.uceMonPenAmt)
        Me.grpEmpInfo.Controls.Add(Me.label3)
        Me.grpEmpInfo.Controls.Add(Me.uceRetirAge)
        Me.grpEmpInfo.Controls.Add(Me.lblCostOfLivingAdjust)
        Me.grpEmpInfo.Controls.Add(Me.lblMonPenAmt)
        Me.grpEmpInfo.Controls.Add(Me.lblRetirAge)
        Me.grpEmpInfo.Controls.Add(Me.lblPlanEntryDt)
        Appearance25.FontData.BoldAsString = "True"
        Me.grpEmpInfo.HeaderAppearance = Appearance25
        Me.grpEmpInfo.Location = New System.Drawing.Point(5, 209)
        Me.grpEmpInfo.Name = "grpEmpInfo"
        Me.grpEmpInfo.Size = New System.Drawing.Size(782, 129)
        Me.grpEmpInfo.TabIndex = 3
        Me.grpEmpInfo.Text = "Employment Information"
        Me.grpEmpInfo.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'dtPlanEntry
        '
        Me.dtPlanEntry.CustomFormat = "MM/dd/yyyy"
        Me.dtPlanEntry.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPlanEntry.Location = New System.Drawing.Point(320, 23)
        Me.dtPlanEntry.Name = "dtPlanEntry"
        Me.dtPlanEntry.Size = New System.Drawing.Size(86, 20)
        Me.dtPlanEntry.TabIndex = 0
        '
        'uceCostOfLivingAdjust
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColorDisabled = System.Drawing.Color.White
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uceCostOfLivingAdjust.Appearance = Appearance2
        Me.uceCostOfLivingAdjust.BackColor = System.Drawing.Color.White
        Me.uceCostOfLivingAdjust.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceCostOfLivingAdjust.FormatString = "#,##0.00;-#,##0.00"
        Me.uceCostOfLivingAdjust.Location = New System.Drawing.Point(320, 98)
        Me.uceCostOfLivingAdjust.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceCostOfLivingAdjust.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceCostOfLivingAdjust.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceCostOfLivingAdjust.Name = "uceCostOfLivingAdjust"
        Me.uceCostOfLivingAdjust.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceCostOfLivingAdjust.Size = New System.Drawing.Size(58, 23)
        Me.uceCostOfLivingAdjust.TabIndex = 3
        Me.uceCostOfLivingAdjust.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceMonPenAmt
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColorDisabled = System.Drawing.Color.White
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Appearance11.ForeColorDisabled = System.Drawing.Color.White
        Me.uceMonPenAmt.Appearance = Appearance11
        Me.uceMonPenAmt.BackColor = System.Drawing.Color.White
        Me.uceMonPenAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceMonPenAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceMonPenAmt.Location = New System.Drawing.Point(320, 72)
        Me.uceMonPenAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceMonPenAmt.Name = "uceMonPenAmt"
        Me.uceMonPenAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceMonPenAmt.Size = New System.Drawing.Size(98, 23)
        Me.uceMonPenAmt.TabIndex = 2
        Me.uceMonPenAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(385, 103)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(15, 13)
        Me.label3.TabIndex = 53
        Me.label3.Text = "%"
        '
        'uceRetirAge
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColorDisabled = System.Drawing.Color.White
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Appearance10.ForeColorDisabled = System.Drawing.Color.White
        Me.uceRetirAge.Appearance = Appearance10
        Me.uceRetirAge.BackColor = System.Drawing.Color.White
        Me.uceRetirAge.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceRetirAge.FormatString = "##"
        Me.uceRetirAge.Location = New System.Drawing.Point(320, 46)
        Me.uceRetirAge.MaskInput = "nn"
        Me.uceRetirAge.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceRetirAge.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceRetirAge.Name = "uceRetirAge"
        Me.uceRetirAge.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceRetirAge.Size = New System.Drawing.Size(58, 23)
        Me.uceRetirAge.TabIndex = 1
        Me.uceRetirAge.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'lblCostOfLivingAdjust
        '
        Me.lblCostOfLivingAdjust.AutoSize = True
        Me.lblCostOfLivingAdjust.Location = New System.Drawing.Point(40, 105)
        Me.lblCostOfLivingAdjust.Name = "lblCostOfLivingAdjust"
        Me.lblCostOfLivingAdjust.Size = New System.Drawing.Size(228, 13)
        Me.lblCostOfLivingAdjust.TabIndex = 0
        Me.lblCostOfLivingAdjust.Text = "Annual Cost of Living Adjustment (If applicable)"
        '
        'lblMonPenAmt
        '
        Me.lblMonPenAmt.AutoSize = True
        Me.lblMonPenAmt.Location = New System.Drawing.Point(40, 79)
        Me.lblMonPenAmt.Name = "lblMonPenAmt"
        Me.lblMonPenAmt.Size = New System.Drawing.Size(133, 13)
        Me.lblMonPenAmt.TabIndex = 0
        Me.lblMonPenAmt.Text = "Monthly Pension Amouont:"
        '
        'lblRetirAge
        '
        Me.lblRetirAge.AutoSize = True
        Me.lblRetirAge.Location = New System.Drawing.Point(40, 53)
        Me.lblRetirAge.Name = "lblRetirAge"
        Me.lblRetirAge.Size = New System.Drawing.Size(116, 13)
        Me.lblRetirAge.TabIndex = 0
        Me.lblRetirAge.Text = "Normal Retirement Age"
        '
        'lblPlanEntryDt
        '
        Me.lblPlanEntryDt.AutoSize = True
        Me.lblPlanEntryDt.Location = New System.Drawing.Point(40, 30)
        Me.lblPlanEntryDt.Name = "lblPlanEntryDt"
        Me.lblPlanEntryDt.Size = New System.Drawing.Size(96, 13)
        Me.lblPlanEntryDt.TabIndex = 0
        Me.lblPlanEntryDt.Text = "Date of Plan Entry:"
        '
        'grpPaymentInfo
        '
        Me.grpPaymentInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPaymentInfo.Controls.Add(Me.txtLabel1)
        Me.grpPaymentInfo.Controls.Add(Me.dtValuation)
        Me.grpPaymentInfo.Controls.Add(Me.dtEqtDisCutOff)
        Me.grpPaymentInfo.Controls.Add(Me.cboPensionerGender)
        Me.grpPaymentInfo.Controls.Add(Me.btnHelp)
        Me.grpPaymentInfo.Controls.Add(Me.txtPensionerDOM)
        Me.grpPaymentInfo.Controls.Add(Me.txtPensionerDOB)
        Me.grpPaymentInfo.Controls.Add(Me.txtPensionerName)
        Me.grpPaymentInfo.Controls.Add(Me.lblDtOfValuation)
        Me.grpPaymentInfo.Controls.Add(Me.txtEqtDisCutDt)
        Me.grpPaymentInfo.Controls.Add(Me.lblDtOfMarriage)
        Me.grpPaymentInfo.Controls.Add(Me.cboPenEstFor)
        Me.grpPaymentInfo.Controls.Add(Me.lblDOB)
        Me.grpPaymentInfo.Controls.Add(Me.lblGender)
        Me.grpPaymentInfo.Controls.Add(Me.lblName)
        Me.grpPaymentInfo.Controls.Add(Me.lblPVEstFor)
        Appearance27.FontData.BoldAsString = "True"
        Me.grpPaymentInfo.HeaderAppearance = Appearance27
        Me.grpPaymentInfo.Location = New System.Drawing.Point(4, 19)
        Me.grpPaymentInfo.Name = "grpPaymentInfo"
        Me.grpPaymentInfo.Size = New System.Drawing.Size(783, 199)
        Me.grpPaymentInfo.TabIndex = 1
        Me.grpPaymentInfo.Text = "Payment Information"
        Me.grpPaymentInfo.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'txtLabel1
        '
        Me.txtLabel1.BackColor = System.Drawing.Color.PowderBlue
        Me.txtLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabel1.ForeColor = System.Drawing.Color.Blue
        Me.txtLabel1.Location = New System.Drawing.Point(462, 26)
        Me.txtLabel1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLabel1.MaxLength = 31
        Me.txtLabel1.Multiline = True
        Me.txtLabel1.Name = "txtLabel1"
        Me.txtLabel1.ReadOnly = True
        Me.txtLabel1.Size = New System.Drawing.Size(227, 55)
        Me.txtLabel1.TabIndex = 14
        Me.txtLabel1.TabStop = False
        Me.txtLabel1.Text = "Computes rough estimate of current value of a defined benefit plan’s future pensi" & _
            "on payouts. "
        '
        'dtValuation
        '
        Me.dtValuation.CustomFormat = "MM/dd/yyyy"
        Me.dtValuation.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtValuation.Location = New System.Drawing.Point(320, 164)
        Me.dtValuation.Name = "dtValuation"
        Me.dtValuation.Size = New System.Drawing.Size(86, 20)
        Me.dtValuation.TabIndex = 2
        '
        'dtEqtDisCutOff
        '
        Me.dtEqtDisCutOff.CustomFormat = "MM/dd/yyyy"
        Me.dtEqtDisCutOff.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEqtDisCutOff.Location = New System.Drawing.Point(320, 141)
        Me.dtEqtDisCutOff.Name = "dtEqtDisCutOff"
        Me.dtEqtDisCutOff.Size = New System.Drawing.Size(86, 20)
        Me.dtEqtDisCutOff.TabIndex = 1
        '
        'cboPensionerGender
        '
        Me.cboPensionerGender.Enabled = False
        Me.cboPensionerGender.FormattingEnabled = True
        Me.cboPensionerGender.Location = New System.Drawing.Point(320, 69)
        Me.cboPensionerGender.Name = "cboPensionerGender"
        Me.cboPensionerGender.Size = New System.Drawing.Size(134, 21)
        Me.cboPensionerGender.TabIndex = 12
        Me.cboPensionerGender.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(703, 24)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(51, 23)
        Me.btnHelp.TabIndex = 11
        Me.btnHelp.TabStop = False
        Me.btnHelp.Text = "Help"
        '
        'txtPensionerDOM
        '
        Me.txtPensionerDOM.Enabled = False
        Me.txtPensionerDOM.Location = New System.Drawing.Point(320, 115)
        Me.txtPensionerDOM.Name = "txtPensionerDOM"
        Me.txtPensionerDOM.Size = New System.Drawing.Size(133, 20)
        Me.txtPensionerDOM.TabIndex = 5
        Me.txtPensionerDOM.TabStop = False
        '
        'txtPensionerDOB
        '
        Me.txtPensionerDOB.Enabled = False
        Me.txtPensionerDOB.Location = New System.Drawing.Point(320, 92)
        Me.txtPensionerDOB.Name = "txtPensionerDOB"
        Me.txtPensionerDOB.Size = New System.Drawing.Size(133, 20)
        Me.txtPensionerDOB.TabIndex = 4
        Me.txtPensionerDOB.TabStop = False
        '
        'txtPensionerName
        '
        Me.txtPensionerName.Enabled = False
        Me.txtPensionerName.Location = New System.Drawing.Point(320, 46)
        Me.txtPensionerName.Name = "txtPensionerName"
        Me.txtPensionerName.Size = New System.Drawing.Size(133, 20)
        Me.txtPensionerName.TabIndex = 2
        Me.txtPensionerName.TabStop = False
        '
        'lblDtOfValuation
        '
        Me.lblDtOfValuation.AutoSize = True
        Me.lblDtOfValuation.Location = New System.Drawing.Point(41, 160)
        Me.lblDtOfValuation.Name = "lblDtOfValuation"
        Me.lblDtOfValuation.Size = New System.Drawing.Size(94, 13)
        Me.lblDtOfValuation.TabIndex = 0
        Me.lblDtOfValuation.Text = "Date Of Valuation:"
        '
        'txtEqtDisCutDt
        '
        Me.txtEqtDisCutDt.AutoSize = True
        Me.txtEqtDisCutDt.Location = New System.Drawing.Point(41, 137)
        Me.txtEqtDisCutDt.Name = "txtEqtDisCutDt"
        Me.txtEqtDisCutDt.Size = New System.Drawing.Size(171, 13)
        Me.txtEqtDisCutDt.TabIndex = 0
        Me.txtEqtDisCutDt.Text = "Equitable Distribution Cut-Off Date:"
        '
        'lblDtOfMarriage
        '
        Me.lblDtOfMarriage.AutoSize = True
        Me.lblDtOfMarriage.Location = New System.Drawing.Point(41, 114)
        Me.lblDtOfMarriage.Name = "lblDtOfMarriage"
        Me.lblDtOfMarriage.Size = New System.Drawing.Size(89, 13)
        Me.lblDtOfMarriage.TabIndex = 0
        Me.lblDtOfMarriage.Text = "Date of Marriage:"
        '
        'cboPenEstFor
        '
        Me.cboPenEstFor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPenEstFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPenEstFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPenEstFor.FormattingEnabled = True
        Me.cboPenEstFor.Location = New System.Drawing.Point(320, 22)
        Me.cboPenEstFor.Name = "cboPenEstFor"
        Me.cboPenEstFor.Size = New System.Drawing.Size(133, 21)
        Me.cboPenEstFor.TabIndex = 0
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.Location = New System.Drawing.Point(41, 91)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(69, 13)
        Me.lblDOB.TabIndex = 0
        Me.lblDOB.Text = "Date of Birth:"
        '
        'lblGender
        '
        Me.lblGender.AutoSize = True
        Me.lblGender.Location = New System.Drawing.Point(41, 68)
        Me.lblGender.Name = "lblGender"
        Me.lblGender.Size = New System.Drawing.Size(45, 13)
        Me.lblGender.TabIndex = 0
        Me.lblGender.Text = "Gender:"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(41, 45)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(38, 13)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name:"
        '
        'lblPVEstFor
        '
        Me.lblPVEstFor.AutoSize = True
        Me.lblPVEstFor.Location = New System.Drawing.Point(41, 21)
        Me.lblPVEstFor.Name = "lblPVEstFor"
        Me.lblPVEstFor.Size = New System.Drawing.Size(142, 13)
        Me.lblPVEstFor.TabIndex = 0
        Me.lblPVEstFor.Text = "Pension value estimation for:"
        '
        'ucPensionValue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.grpoDBPVE)
        Me.Name = "ucPensionValue"
        Me.Size = New System.Drawing.Size(794, 636)
        CType(Me.grpoDBPVE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpoDBPVE.ResumeLayout(False)
        CType(Me.grpResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpResult.ResumeLayout(False)
        Me.grpResult.PerformLayout()
        CType(Me.uceLifeExpectancy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucePenValueOnRetDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTotalPenValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMaritalPensionValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpAssumption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAssumption.ResumeLayout(False)
        Me.grpAssumption.PerformLayout()
        CType(Me.uceConvertFactor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucePostRPTIRA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucePreRPTIRA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpEmpInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEmpInfo.ResumeLayout(False)
        Me.grpEmpInfo.PerformLayout()
        CType(Me.uceCostOfLivingAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceMonPenAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceRetirAge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPaymentInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPaymentInfo.ResumeLayout(False)
        Me.grpPaymentInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpoDBPVE As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpPaymentInfo As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblPVEstFor As System.Windows.Forms.Label
    Public WithEvents cboPenEstFor As System.Windows.Forms.ComboBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtPensionerName As System.Windows.Forms.TextBox
    Friend WithEvents lblDOB As System.Windows.Forms.Label
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents txtPensionerDOM As System.Windows.Forms.TextBox
    Friend WithEvents txtPensionerDOB As System.Windows.Forms.TextBox
    Friend WithEvents lblDtOfMarriage As System.Windows.Forms.Label
    Friend WithEvents txtEqtDisCutDt As System.Windows.Forms.Label
    Friend WithEvents lblDtOfValuation As System.Windows.Forms.Label
    Friend WithEvents btnHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grpEmpInfo As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblMonPenAmt As System.Windows.Forms.Label
    Friend WithEvents lblRetirAge As System.Windows.Forms.Label
    Friend WithEvents lblPlanEntryDt As System.Windows.Forms.Label
    Friend WithEvents lblCostOfLivingAdjust As System.Windows.Forms.Label
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents uceRetirAge As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents grpAssumption As Infragistics.Win.Misc.UltraGroupBox
    Private WithEvents ubtnCalc As Infragistics.Win.Misc.UltraButton
    Private WithEvents lblPostRPTIRA As Infragistics.Win.Misc.UltraLabel
    Private WithEvents lblPreRPTIRA As Infragistics.Win.Misc.UltraLabel
    Private WithEvents lblLifeExpectancyTable As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ucePostRPTIRA As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ucePreRPTIRA As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents lblConvertFactor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uceConvertFactor As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents cboTables As System.Windows.Forms.ComboBox
    Friend WithEvents grpResult As Infragistics.Win.Misc.UltraGroupBox
    Private WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents uceLifeExpectancy As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents ucePenValueOnRetDate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceTotalPenValue As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceMaritalPensionValue As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceMonPenAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceCostOfLivingAdjust As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents cboPensionerGender As System.Windows.Forms.ComboBox
    Friend WithEvents dtEqtDisCutOff As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtValuation As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtPlanEntry As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLabel1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
