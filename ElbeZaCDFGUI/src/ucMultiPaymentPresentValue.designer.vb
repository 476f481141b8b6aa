<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMultiPaymentPresentValue
    Inherits System.Windows.Forms.UserControl
#Region " Windows Form Designer generated code "

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucMultiPaymentPresentValue))
        Me.grpMPPV = New Infragistics.Win.Misc.UltraGroupBox
        Me.ultraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.ultReceiver_Result = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.ultPayorResult = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.grpPayment_Information = New Infragistics.Win.Misc.UltraGroupBox
        Me.ubtnHelp = New Infragistics.Win.Misc.UltraButton
        Me.mskPayment_Duraction = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.label5 = New System.Windows.Forms.Label
        Me.uncProbability_Continuation = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.ucePayment_Amount = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.cboPayableType = New System.Windows.Forms.ComboBox
        Me.cboPaymentDuration = New System.Windows.Forms.ComboBox
        Me.cboPaymentType = New System.Windows.Forms.ComboBox
        Me.ulPayment_Type = New Infragistics.Win.Misc.UltraLabel
        Me.ulProbability_Continuation = New Infragistics.Win.Misc.UltraLabel
        Me.ulPayment_Duration = New Infragistics.Win.Misc.UltraLabel
        Me.ulPayment_Amount = New Infragistics.Win.Misc.UltraLabel
        Me.grpAssumption = New Infragistics.Win.Misc.UltraGroupBox
        Me.ubtnCalc = New Infragistics.Win.Misc.UltraButton
        Me.ultraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.ultraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.uce_Receiver_Pre_Tax_Assumption = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uce_Payor_Pre_Tax_Assumption = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.label6 = New System.Windows.Forms.Label
        Me.ulFMTR = New Infragistics.Win.Misc.UltraLabel
        Me.Label28 = New System.Windows.Forms.Label
        Me.ulPre_Tax_IRA = New Infragistics.Win.Misc.UltraLabel
        Me.ultraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.uceReceiver_Fed_MTR = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceReceiver_State_MTR = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.label1 = New System.Windows.Forms.Label
        Me.ucePayor_State_MTR = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.label2 = New System.Windows.Forms.Label
        Me.label3 = New System.Windows.Forms.Label
        Me.ucePayor_Fed_MTR = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.label4 = New System.Windows.Forms.Label
        Me.txtLabel2 = New System.Windows.Forms.TextBox
        CType(Me.grpMPPV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMPPV.SuspendLayout()
        CType(Me.ultraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultraGroupBox1.SuspendLayout()
        CType(Me.ultReceiver_Result, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultPayorResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPayment_Information, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPayment_Information.SuspendLayout()
        CType(Me.uncProbability_Continuation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucePayment_Amount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpAssumption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAssumption.SuspendLayout()
        CType(Me.uce_Receiver_Pre_Tax_Assumption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uce_Payor_Pre_Tax_Assumption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceReceiver_Fed_MTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceReceiver_State_MTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucePayor_State_MTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucePayor_Fed_MTR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpMPPV
        '
        Me.grpMPPV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMPPV.Controls.Add(Me.ultraGroupBox1)
        Me.grpMPPV.Controls.Add(Me.grpPayment_Information)
        Me.grpMPPV.Controls.Add(Me.grpAssumption)
        Appearance1.FontData.BoldAsString = "True"
        Me.grpMPPV.HeaderAppearance = Appearance1
        Me.grpMPPV.Location = New System.Drawing.Point(0, 0)
        Me.grpMPPV.Name = "grpMPPV"
        Me.grpMPPV.Size = New System.Drawing.Size(725, 335)
        Me.grpMPPV.TabIndex = 0
        Me.grpMPPV.Text = "Alimony Present Value (""Buyout"")"
        Me.grpMPPV.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ultraGroupBox1
        '
        Me.ultraGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ultraGroupBox1.Controls.Add(Me.UltraLabel1)
        Me.ultraGroupBox1.Controls.Add(Me.ultReceiver_Result)
        Me.ultraGroupBox1.Controls.Add(Me.ultPayorResult)
        Appearance16.FontData.BoldAsString = "True"
        Me.ultraGroupBox1.HeaderAppearance = Appearance16
        Me.ultraGroupBox1.Location = New System.Drawing.Point(0, 281)
        Me.ultraGroupBox1.Name = "ultraGroupBox1"
        Me.ultraGroupBox1.Size = New System.Drawing.Size(722, 53)
        Me.ultraGroupBox1.TabIndex = 3
        Me.ultraGroupBox1.Text = "Result"
        Me.ultraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraLabel1
        '
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Location = New System.Drawing.Point(78, 30)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(132, 14)
        Me.UltraLabel1.TabIndex = 20
        Me.UltraLabel1.Text = "Calculated Present Value"
        '
        'ultReceiver_Result
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColorDisabled = System.Drawing.Color.White
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.ultReceiver_Result.Appearance = Appearance7
        Me.ultReceiver_Result.BackColor = System.Drawing.Color.White
        Me.ultReceiver_Result.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultReceiver_Result.FormatString = "#,##0;-#,##0"
        Me.ultReceiver_Result.Location = New System.Drawing.Point(320, 25)
        Me.ultReceiver_Result.MaskInput = "-nnn,nnn,nnn"
        Me.ultReceiver_Result.Name = "ultReceiver_Result"
        Me.ultReceiver_Result.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ultReceiver_Result.ReadOnly = True
        Me.ultReceiver_Result.Size = New System.Drawing.Size(83, 23)
        Me.ultReceiver_Result.TabIndex = 19
        Me.ultReceiver_Result.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'ultPayorResult
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColorDisabled = System.Drawing.Color.White
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.ultPayorResult.Appearance = Appearance8
        Me.ultPayorResult.BackColor = System.Drawing.Color.White
        Me.ultPayorResult.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultPayorResult.FormatString = "#,##0;-#,##0"
        Me.ultPayorResult.Location = New System.Drawing.Point(221, 25)
        Me.ultPayorResult.MaskInput = "-nnn,nnn,nnn"
        Me.ultPayorResult.Name = "ultPayorResult"
        Me.ultPayorResult.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ultPayorResult.ReadOnly = True
        Me.ultPayorResult.Size = New System.Drawing.Size(83, 23)
        Me.ultPayorResult.TabIndex = 18
        Me.ultPayorResult.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'grpPayment_Information
        '
        Me.grpPayment_Information.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPayment_Information.Controls.Add(Me.txtLabel2)
        Me.grpPayment_Information.Controls.Add(Me.ubtnHelp)
        Me.grpPayment_Information.Controls.Add(Me.mskPayment_Duraction)
        Me.grpPayment_Information.Controls.Add(Me.label5)
        Me.grpPayment_Information.Controls.Add(Me.uncProbability_Continuation)
        Me.grpPayment_Information.Controls.Add(Me.ucePayment_Amount)
        Me.grpPayment_Information.Controls.Add(Me.cboPayableType)
        Me.grpPayment_Information.Controls.Add(Me.cboPaymentDuration)
        Me.grpPayment_Information.Controls.Add(Me.cboPaymentType)
        Me.grpPayment_Information.Controls.Add(Me.ulPayment_Type)
        Me.grpPayment_Information.Controls.Add(Me.ulProbability_Continuation)
        Me.grpPayment_Information.Controls.Add(Me.ulPayment_Duration)
        Me.grpPayment_Information.Controls.Add(Me.ulPayment_Amount)
        Appearance3.FontData.BoldAsString = "True"
        Me.grpPayment_Information.HeaderAppearance = Appearance3
        Me.grpPayment_Information.Location = New System.Drawing.Point(0, 18)
        Me.grpPayment_Information.Name = "grpPayment_Information"
        Me.grpPayment_Information.Size = New System.Drawing.Size(722, 136)
        Me.grpPayment_Information.TabIndex = 0
        Me.grpPayment_Information.Text = "Payment Information"
        Me.grpPayment_Information.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ubtnHelp
        '
        Me.ubtnHelp.Location = New System.Drawing.Point(650, 24)
        Me.ubtnHelp.Name = "ubtnHelp"
        Me.ubtnHelp.Size = New System.Drawing.Size(50, 22)
        Me.ubtnHelp.TabIndex = 11
        Me.ubtnHelp.TabStop = False
        Me.ubtnHelp.Text = "Help"
        '
        'mskPayment_Duraction
        '
        Me.mskPayment_Duraction.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.mskPayment_Duraction.InputMask = "nnn"
        Me.mskPayment_Duraction.Location = New System.Drawing.Point(180, 53)
        Me.mskPayment_Duraction.Name = "mskPayment_Duraction"
        Me.mskPayment_Duraction.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskPayment_Duraction.Size = New System.Drawing.Size(31, 20)
        Me.mskPayment_Duraction.TabIndex = 4
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(281, 84)
        Me.label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(15, 13)
        Me.label5.TabIndex = 8
        Me.label5.Text = "%"
        '
        'uncProbability_Continuation
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColorDisabled = System.Drawing.Color.White
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.Name = "Courier New"
        Appearance9.ForeColorDisabled = System.Drawing.Color.White
        Me.uncProbability_Continuation.Appearance = Appearance9
        Me.uncProbability_Continuation.BackColor = System.Drawing.Color.White
        Me.uncProbability_Continuation.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uncProbability_Continuation.FormatString = "#,##0.00;-#,##0.00"
        Me.uncProbability_Continuation.Location = New System.Drawing.Point(218, 78)
        Me.uncProbability_Continuation.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uncProbability_Continuation.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uncProbability_Continuation.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uncProbability_Continuation.Name = "uncProbability_Continuation"
        Me.uncProbability_Continuation.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uncProbability_Continuation.Size = New System.Drawing.Size(58, 23)
        Me.uncProbability_Continuation.TabIndex = 7
        Me.uncProbability_Continuation.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'ucePayment_Amount
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColorDisabled = System.Drawing.Color.White
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.Name = "Courier New"
        Appearance10.ForeColorDisabled = System.Drawing.Color.White
        Me.ucePayment_Amount.Appearance = Appearance10
        Me.ucePayment_Amount.BackColor = System.Drawing.Color.White
        Me.ucePayment_Amount.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePayment_Amount.FormatString = "#,##0.00;-#,##0.00"
        Me.ucePayment_Amount.Location = New System.Drawing.Point(113, 25)
        Me.ucePayment_Amount.MaskInput = "-nnn,nnn,nnn.nn"
        Me.ucePayment_Amount.Name = "ucePayment_Amount"
        Me.ucePayment_Amount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePayment_Amount.Size = New System.Drawing.Size(98, 23)
        Me.ucePayment_Amount.TabIndex = 1
        Me.ucePayment_Amount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'cboPayableType
        '
        Me.cboPayableType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPayableType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayableType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayableType.FormattingEnabled = True
        Me.cboPayableType.Location = New System.Drawing.Point(218, 105)
        Me.cboPayableType.Name = "cboPayableType"
        Me.cboPayableType.Size = New System.Drawing.Size(100, 21)
        Me.cboPayableType.TabIndex = 10
        '
        'cboPaymentDuration
        '
        Me.cboPaymentDuration.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPaymentDuration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPaymentDuration.FormattingEnabled = True
        Me.cboPaymentDuration.Location = New System.Drawing.Point(218, 53)
        Me.cboPaymentDuration.Name = "cboPaymentDuration"
        Me.cboPaymentDuration.Size = New System.Drawing.Size(110, 21)
        Me.cboPaymentDuration.TabIndex = 5
        '
        'cboPaymentType
        '
        Me.cboPaymentType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPaymentType.FormattingEnabled = True
        Me.cboPaymentType.Location = New System.Drawing.Point(218, 26)
        Me.cboPaymentType.Name = "cboPaymentType"
        Me.cboPaymentType.Size = New System.Drawing.Size(111, 21)
        Me.cboPaymentType.TabIndex = 2
        '
        'ulPayment_Type
        '
        Me.ulPayment_Type.AutoSize = True
        Me.ulPayment_Type.Location = New System.Drawing.Point(15, 109)
        Me.ulPayment_Type.Name = "ulPayment_Type"
        Me.ulPayment_Type.Size = New System.Drawing.Size(77, 14)
        Me.ulPayment_Type.TabIndex = 9
        Me.ulPayment_Type.Text = "Payment Type"
        '
        'ulProbability_Continuation
        '
        Me.ulProbability_Continuation.AutoSize = True
        Me.ulProbability_Continuation.Location = New System.Drawing.Point(15, 82)
        Me.ulProbability_Continuation.Name = "ulProbability_Continuation"
        Me.ulProbability_Continuation.Size = New System.Drawing.Size(136, 14)
        Me.ulProbability_Continuation.TabIndex = 6
        Me.ulProbability_Continuation.Text = "Probability of Continuation"
        '
        'ulPayment_Duration
        '
        Me.ulPayment_Duration.AutoSize = True
        Me.ulPayment_Duration.Location = New System.Drawing.Point(15, 57)
        Me.ulPayment_Duration.Name = "ulPayment_Duration"
        Me.ulPayment_Duration.Size = New System.Drawing.Size(98, 14)
        Me.ulPayment_Duration.TabIndex = 3
        Me.ulPayment_Duration.Text = "Payment Duration:"
        '
        'ulPayment_Amount
        '
        Me.ulPayment_Amount.AutoSize = True
        Me.ulPayment_Amount.Location = New System.Drawing.Point(15, 29)
        Me.ulPayment_Amount.Name = "ulPayment_Amount"
        Me.ulPayment_Amount.Size = New System.Drawing.Size(91, 14)
        Me.ulPayment_Amount.TabIndex = 0
        Me.ulPayment_Amount.Text = "Payment Amount"
        '
        'grpAssumption
        '
        Me.grpAssumption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAssumption.Controls.Add(Me.ubtnCalc)
        Me.grpAssumption.Controls.Add(Me.ultraLabel2)
        Me.grpAssumption.Controls.Add(Me.ultraLabel5)
        Me.grpAssumption.Controls.Add(Me.uce_Receiver_Pre_Tax_Assumption)
        Me.grpAssumption.Controls.Add(Me.uce_Payor_Pre_Tax_Assumption)
        Me.grpAssumption.Controls.Add(Me.label6)
        Me.grpAssumption.Controls.Add(Me.ulFMTR)
        Me.grpAssumption.Controls.Add(Me.Label28)
        Me.grpAssumption.Controls.Add(Me.ulPre_Tax_IRA)
        Me.grpAssumption.Controls.Add(Me.ultraLabel3)
        Me.grpAssumption.Controls.Add(Me.uceReceiver_Fed_MTR)
        Me.grpAssumption.Controls.Add(Me.uceReceiver_State_MTR)
        Me.grpAssumption.Controls.Add(Me.label1)
        Me.grpAssumption.Controls.Add(Me.ucePayor_State_MTR)
        Me.grpAssumption.Controls.Add(Me.label2)
        Me.grpAssumption.Controls.Add(Me.label3)
        Me.grpAssumption.Controls.Add(Me.ucePayor_Fed_MTR)
        Me.grpAssumption.Controls.Add(Me.label4)
        Appearance14.FontData.BoldAsString = "True"
        Me.grpAssumption.HeaderAppearance = Appearance14
        Me.grpAssumption.Location = New System.Drawing.Point(0, 153)
        Me.grpAssumption.Name = "grpAssumption"
        Me.grpAssumption.Size = New System.Drawing.Size(722, 127)
        Me.grpAssumption.TabIndex = 1
        Me.grpAssumption.Text = "Assumptions"
        Me.grpAssumption.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ubtnCalc
        '
        Me.ubtnCalc.Location = New System.Drawing.Point(404, 40)
        Me.ubtnCalc.Name = "ubtnCalc"
        Me.ubtnCalc.Size = New System.Drawing.Size(75, 23)
        Me.ubtnCalc.TabIndex = 13
        Me.ubtnCalc.TabStop = False
        Me.ubtnCalc.Text = "CALC"
        '
        'ultraLabel2
        '
        Me.ultraLabel2.AutoSize = True
        Me.ultraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraLabel2.Location = New System.Drawing.Point(233, 21)
        Me.ultraLabel2.Name = "ultraLabel2"
        Me.ultraLabel2.Size = New System.Drawing.Size(35, 14)
        Me.ultraLabel2.TabIndex = 0
        Me.ultraLabel2.Text = "Payor"
        '
        'ultraLabel5
        '
        Me.ultraLabel5.AutoSize = True
        Me.ultraLabel5.Location = New System.Drawing.Point(84, 74)
        Me.ultraLabel5.Name = "ultraLabel5"
        Me.ultraLabel5.Size = New System.Drawing.Size(126, 14)
        Me.ultraLabel5.TabIndex = 57
        Me.ultraLabel5.Text = "State Marginal Tax Rate"
        '
        'uce_Receiver_Pre_Tax_Assumption
        '
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColorDisabled = System.Drawing.Color.White
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Appearance11.ForeColorDisabled = System.Drawing.Color.White
        Me.uce_Receiver_Pre_Tax_Assumption.Appearance = Appearance11
        Me.uce_Receiver_Pre_Tax_Assumption.BackColor = System.Drawing.Color.White
        Me.uce_Receiver_Pre_Tax_Assumption.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uce_Receiver_Pre_Tax_Assumption.FormatString = "#,##0.00;-#,##0.00"
        Me.uce_Receiver_Pre_Tax_Assumption.Location = New System.Drawing.Point(316, 99)
        Me.uce_Receiver_Pre_Tax_Assumption.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uce_Receiver_Pre_Tax_Assumption.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uce_Receiver_Pre_Tax_Assumption.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uce_Receiver_Pre_Tax_Assumption.Name = "uce_Receiver_Pre_Tax_Assumption"
        Me.uce_Receiver_Pre_Tax_Assumption.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uce_Receiver_Pre_Tax_Assumption.Size = New System.Drawing.Size(58, 23)
        Me.uce_Receiver_Pre_Tax_Assumption.TabIndex = 8
        Me.uce_Receiver_Pre_Tax_Assumption.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uce_Payor_Pre_Tax_Assumption
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColorDisabled = System.Drawing.Color.White
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Appearance12.ForeColorDisabled = System.Drawing.Color.White
        Me.uce_Payor_Pre_Tax_Assumption.Appearance = Appearance12
        Me.uce_Payor_Pre_Tax_Assumption.BackColor = System.Drawing.Color.White
        Me.uce_Payor_Pre_Tax_Assumption.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uce_Payor_Pre_Tax_Assumption.FormatString = "#,##0.00;-#,##0.00"
        Me.uce_Payor_Pre_Tax_Assumption.Location = New System.Drawing.Point(221, 99)
        Me.uce_Payor_Pre_Tax_Assumption.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uce_Payor_Pre_Tax_Assumption.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uce_Payor_Pre_Tax_Assumption.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uce_Payor_Pre_Tax_Assumption.Name = "uce_Payor_Pre_Tax_Assumption"
        Me.uce_Payor_Pre_Tax_Assumption.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uce_Payor_Pre_Tax_Assumption.Size = New System.Drawing.Size(58, 23)
        Me.uce_Payor_Pre_Tax_Assumption.TabIndex = 5
        Me.uce_Payor_Pre_Tax_Assumption.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(380, 102)
        Me.label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(15, 13)
        Me.label6.TabIndex = 51
        Me.label6.Text = "%"
        '
        'ulFMTR
        '
        Me.ulFMTR.AutoSize = True
        Me.ulFMTR.Location = New System.Drawing.Point(73, 44)
        Me.ulFMTR.Name = "ulFMTR"
        Me.ulFMTR.Size = New System.Drawing.Size(138, 14)
        Me.ulFMTR.TabIndex = 2
        Me.ulFMTR.Text = "Federal Marginal Tax Rate"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(284, 105)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(15, 13)
        Me.Label28.TabIndex = 51
        Me.Label28.Text = "%"
        '
        'ulPre_Tax_IRA
        '
        Me.ulPre_Tax_IRA.AutoSize = True
        Me.ulPre_Tax_IRA.Location = New System.Drawing.Point(52, 103)
        Me.ulPre_Tax_IRA.Name = "ulPre_Tax_IRA"
        Me.ulPre_Tax_IRA.Size = New System.Drawing.Size(158, 14)
        Me.ulPre_Tax_IRA.TabIndex = 4
        Me.ulPre_Tax_IRA.Text = "Pre-Tax Interest Rate (Annual)"
        '
        'ultraLabel3
        '
        Me.ultraLabel3.AutoSize = True
        Me.ultraLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraLabel3.Location = New System.Drawing.Point(320, 21)
        Me.ultraLabel3.Name = "ultraLabel3"
        Me.ultraLabel3.Size = New System.Drawing.Size(51, 14)
        Me.ultraLabel3.TabIndex = 1
        Me.ultraLabel3.Text = "Receiver"
        '
        'uceReceiver_Fed_MTR
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColorDisabled = System.Drawing.Color.White
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.FontData.Name = "Courier New"
        Appearance15.ForeColorDisabled = System.Drawing.Color.White
        Me.uceReceiver_Fed_MTR.Appearance = Appearance15
        Me.uceReceiver_Fed_MTR.BackColor = System.Drawing.Color.White
        Me.uceReceiver_Fed_MTR.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceReceiver_Fed_MTR.FormatString = "#,##0.00;-#,##0.00"
        Me.uceReceiver_Fed_MTR.Location = New System.Drawing.Point(316, 41)
        Me.uceReceiver_Fed_MTR.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceReceiver_Fed_MTR.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceReceiver_Fed_MTR.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceReceiver_Fed_MTR.Name = "uceReceiver_Fed_MTR"
        Me.uceReceiver_Fed_MTR.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceReceiver_Fed_MTR.Size = New System.Drawing.Size(59, 23)
        Me.uceReceiver_Fed_MTR.TabIndex = 6
        Me.uceReceiver_Fed_MTR.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceReceiver_State_MTR
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColorDisabled = System.Drawing.Color.White
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uceReceiver_State_MTR.Appearance = Appearance4
        Me.uceReceiver_State_MTR.BackColor = System.Drawing.Color.White
        Me.uceReceiver_State_MTR.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceReceiver_State_MTR.FormatString = "#,##0.00;-#,##0.00"
        Me.uceReceiver_State_MTR.Location = New System.Drawing.Point(316, 70)
        Me.uceReceiver_State_MTR.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceReceiver_State_MTR.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceReceiver_State_MTR.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceReceiver_State_MTR.Name = "uceReceiver_State_MTR"
        Me.uceReceiver_State_MTR.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceReceiver_State_MTR.Size = New System.Drawing.Size(58, 23)
        Me.uceReceiver_State_MTR.TabIndex = 7
        Me.uceReceiver_State_MTR.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(380, 45)
        Me.label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(15, 13)
        Me.label1.TabIndex = 51
        Me.label1.Text = "%"
        '
        'ucePayor_State_MTR
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColorDisabled = System.Drawing.Color.White
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.ucePayor_State_MTR.Appearance = Appearance5
        Me.ucePayor_State_MTR.BackColor = System.Drawing.Color.White
        Me.ucePayor_State_MTR.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePayor_State_MTR.FormatString = "#,##0.00;-#,##0.00"
        Me.ucePayor_State_MTR.Location = New System.Drawing.Point(221, 70)
        Me.ucePayor_State_MTR.MaskInput = "-nnn,nnn,nnn.nn"
        Me.ucePayor_State_MTR.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ucePayor_State_MTR.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ucePayor_State_MTR.Name = "ucePayor_State_MTR"
        Me.ucePayor_State_MTR.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePayor_State_MTR.Size = New System.Drawing.Size(58, 23)
        Me.ucePayor_State_MTR.TabIndex = 4
        Me.ucePayor_State_MTR.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(380, 75)
        Me.label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(15, 13)
        Me.label2.TabIndex = 51
        Me.label2.Text = "%"
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(284, 45)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(15, 13)
        Me.label3.TabIndex = 51
        Me.label3.Text = "%"
        '
        'ucePayor_Fed_MTR
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColorDisabled = System.Drawing.Color.White
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.ucePayor_Fed_MTR.Appearance = Appearance6
        Me.ucePayor_Fed_MTR.BackColor = System.Drawing.Color.White
        Me.ucePayor_Fed_MTR.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePayor_Fed_MTR.FormatString = "#,##0.00;-#,##0.00"
        Me.ucePayor_Fed_MTR.Location = New System.Drawing.Point(221, 41)
        Me.ucePayor_Fed_MTR.MaskInput = "-nnn,nnn,nnn.nn"
        Me.ucePayor_Fed_MTR.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ucePayor_Fed_MTR.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ucePayor_Fed_MTR.Name = "ucePayor_Fed_MTR"
        Me.ucePayor_Fed_MTR.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePayor_Fed_MTR.Size = New System.Drawing.Size(58, 23)
        Me.ucePayor_Fed_MTR.TabIndex = 3
        Me.ucePayor_Fed_MTR.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(284, 75)
        Me.label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(15, 13)
        Me.label4.TabIndex = 51
        Me.label4.Text = "%"
        '
        'txtLabel2
        '
        Me.txtLabel2.BackColor = System.Drawing.Color.PowderBlue
        Me.txtLabel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabel2.ForeColor = System.Drawing.Color.Blue
        Me.txtLabel2.Location = New System.Drawing.Point(336, 26)
        Me.txtLabel2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLabel2.MaxLength = 31
        Me.txtLabel2.Multiline = True
        Me.txtLabel2.Name = "txtLabel2"
        Me.txtLabel2.ReadOnly = True
        Me.txtLabel2.Size = New System.Drawing.Size(307, 84)
        Me.txtLabel2.TabIndex = 15
        Me.txtLabel2.TabStop = False
        Me.txtLabel2.Text = resources.GetString("txtLabel2.Text")
        '
        'ucMultiPaymentPresentValue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.grpMPPV)
        Me.Name = "ucMultiPaymentPresentValue"
        Me.Size = New System.Drawing.Size(729, 342)
        CType(Me.grpMPPV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMPPV.ResumeLayout(False)
        CType(Me.ultraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultraGroupBox1.ResumeLayout(False)
        Me.ultraGroupBox1.PerformLayout()
        CType(Me.ultReceiver_Result, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultPayorResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPayment_Information, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPayment_Information.ResumeLayout(False)
        Me.grpPayment_Information.PerformLayout()
        CType(Me.uncProbability_Continuation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucePayment_Amount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpAssumption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAssumption.ResumeLayout(False)
        Me.grpAssumption.PerformLayout()
        CType(Me.uce_Receiver_Pre_Tax_Assumption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uce_Payor_Pre_Tax_Assumption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceReceiver_Fed_MTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceReceiver_State_MTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucePayor_State_MTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucePayor_Fed_MTR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpMPPV As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpPayment_Information As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents mskPayment_Duraction As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents uncProbability_Continuation As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents ucePayment_Amount As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Public WithEvents cboPayableType As System.Windows.Forms.ComboBox
    Public WithEvents cboPaymentDuration As System.Windows.Forms.ComboBox
    Public WithEvents cboPaymentType As System.Windows.Forms.ComboBox
    Private WithEvents ulPayment_Type As Infragistics.Win.Misc.UltraLabel
    Private WithEvents ulProbability_Continuation As Infragistics.Win.Misc.UltraLabel
    Private WithEvents ulPayment_Duration As Infragistics.Win.Misc.UltraLabel
    Private WithEvents ulPayment_Amount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpAssumption As Infragistics.Win.Misc.UltraGroupBox
    Private WithEvents ubtnCalc As Infragistics.Win.Misc.UltraButton
    Private WithEvents ultraLabel2 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents ultraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents uce_Receiver_Pre_Tax_Assumption As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce_Payor_Pre_Tax_Assumption As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents ulFMTR As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Private WithEvents ulPre_Tax_IRA As Infragistics.Win.Misc.UltraLabel
    Private WithEvents ultraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents uceReceiver_Fed_MTR As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceReceiver_State_MTR As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents ucePayor_State_MTR As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents ucePayor_Fed_MTR As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents ultraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ubtnHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ultReceiver_Result As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents ultPayorResult As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Private WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLabel2 As System.Windows.Forms.TextBox

#End Region

End Class
