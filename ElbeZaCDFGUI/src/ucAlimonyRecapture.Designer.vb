<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAlimonyRecapture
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
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucAlimonyRecapture))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpAlimony_Recapture = New Infragistics.Win.Misc.UltraGroupBox
        Me.ultraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtAliRecapApply = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.uceEstTaxPmtByReceiver = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceEstTaxPmtByPayor = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceTotalRecapAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceYr3RecapAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceYr2RecapAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.grpAssumption = New Infragistics.Win.Misc.UltraGroupBox
        Me.btnCalc = New Infragistics.Win.Misc.UltraButton
        Me.ultraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblMSTR = New Infragistics.Win.Misc.UltraLabel
        Me.lblMFTR = New Infragistics.Win.Misc.UltraLabel
        Me.ultraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.uceReceiverFedMTR = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceReceiverStateMTR = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.label1 = New System.Windows.Forms.Label
        Me.ucePayorStateMTR = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.label2 = New System.Windows.Forms.Label
        Me.label3 = New System.Windows.Forms.Label
        Me.ucePayorFedMTR = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.label4 = New System.Windows.Forms.Label
        Me.grpAlimony_Payment_Information = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtLabel3 = New System.Windows.Forms.TextBox
        Me.btnHelp = New Infragistics.Win.Misc.UltraButton
        Me.uceyr3PropPaymentAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.lblYear3_Payment = New Infragistics.Win.Misc.UltraLabel
        Me.uceyr2PropPaymentAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.lblYear2_Payment = New Infragistics.Win.Misc.UltraLabel
        Me.uceyr1PropPaymentAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.lblYear1_Payment = New Infragistics.Win.Misc.UltraLabel
        CType(Me.grpAlimony_Recapture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAlimony_Recapture.SuspendLayout()
        CType(Me.ultraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultraGroupBox1.SuspendLayout()
        CType(Me.txtAliRecapApply, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceEstTaxPmtByReceiver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceEstTaxPmtByPayor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTotalRecapAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceYr3RecapAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceYr2RecapAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpAssumption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAssumption.SuspendLayout()
        CType(Me.uceReceiverFedMTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceReceiverStateMTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucePayorStateMTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucePayorFedMTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpAlimony_Payment_Information, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAlimony_Payment_Information.SuspendLayout()
        CType(Me.uceyr3PropPaymentAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceyr2PropPaymentAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceyr1PropPaymentAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAlimony_Recapture
        '
        Me.grpAlimony_Recapture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpAlimony_Recapture.Controls.Add(Me.ultraGroupBox1)
        Me.grpAlimony_Recapture.Controls.Add(Me.grpAssumption)
        Me.grpAlimony_Recapture.Controls.Add(Me.grpAlimony_Payment_Information)
        Appearance23.FontData.BoldAsString = "True"
        Me.grpAlimony_Recapture.HeaderAppearance = Appearance23
        Me.grpAlimony_Recapture.Location = New System.Drawing.Point(3, 0)
        Me.grpAlimony_Recapture.Name = "grpAlimony_Recapture"
        Me.grpAlimony_Recapture.Size = New System.Drawing.Size(721, 423)
        Me.grpAlimony_Recapture.TabIndex = 0
        Me.grpAlimony_Recapture.Text = "Alimony Recapture"
        Me.grpAlimony_Recapture.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ultraGroupBox1
        '
        Me.ultraGroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ultraGroupBox1.Controls.Add(Me.txtAliRecapApply)
        Me.ultraGroupBox1.Controls.Add(Me.uceEstTaxPmtByReceiver)
        Me.ultraGroupBox1.Controls.Add(Me.uceEstTaxPmtByPayor)
        Me.ultraGroupBox1.Controls.Add(Me.uceTotalRecapAmt)
        Me.ultraGroupBox1.Controls.Add(Me.uceYr3RecapAmt)
        Me.ultraGroupBox1.Controls.Add(Me.uceYr2RecapAmt)
        Me.ultraGroupBox1.Controls.Add(Me.UltraLabel8)
        Me.ultraGroupBox1.Controls.Add(Me.UltraLabel7)
        Me.ultraGroupBox1.Controls.Add(Me.UltraLabel6)
        Me.ultraGroupBox1.Controls.Add(Me.UltraLabel5)
        Me.ultraGroupBox1.Controls.Add(Me.UltraLabel4)
        Me.ultraGroupBox1.Controls.Add(Me.UltraLabel1)
        Appearance24.FontData.BoldAsString = "True"
        Me.ultraGroupBox1.HeaderAppearance = Appearance24
        Me.ultraGroupBox1.Location = New System.Drawing.Point(3, 228)
        Me.ultraGroupBox1.Name = "ultraGroupBox1"
        Me.ultraGroupBox1.Size = New System.Drawing.Size(718, 194)
        Me.ultraGroupBox1.TabIndex = 4
        Me.ultraGroupBox1.Text = "Result"
        Me.ultraGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'txtAliRecapApply
        '
        Me.txtAliRecapApply.Location = New System.Drawing.Point(215, 23)
        Me.txtAliRecapApply.Name = "txtAliRecapApply"
        Me.txtAliRecapApply.ReadOnly = True
        Me.txtAliRecapApply.Size = New System.Drawing.Size(54, 21)
        Me.txtAliRecapApply.TabIndex = 11
        Me.txtAliRecapApply.Text = "UltraTextEditor1"
        '
        'uceEstTaxPmtByReceiver
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColorDisabled = System.Drawing.Color.White
        Appearance25.FontData.BoldAsString = "False"
        Appearance25.FontData.Name = "Courier New"
        Appearance25.ForeColorDisabled = System.Drawing.Color.White
        Me.uceEstTaxPmtByReceiver.Appearance = Appearance25
        Me.uceEstTaxPmtByReceiver.BackColor = System.Drawing.Color.White
        Me.uceEstTaxPmtByReceiver.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceEstTaxPmtByReceiver.FormatString = "#,##0;-#,##0"
        Me.uceEstTaxPmtByReceiver.Location = New System.Drawing.Point(215, 165)
        Me.uceEstTaxPmtByReceiver.MaskInput = "-nnn,nnn,nnn"
        Me.uceEstTaxPmtByReceiver.Name = "uceEstTaxPmtByReceiver"
        Me.uceEstTaxPmtByReceiver.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceEstTaxPmtByReceiver.ReadOnly = True
        Me.uceEstTaxPmtByReceiver.Size = New System.Drawing.Size(98, 23)
        Me.uceEstTaxPmtByReceiver.TabIndex = 5
        Me.uceEstTaxPmtByReceiver.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceEstTaxPmtByPayor
        '
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColorDisabled = System.Drawing.Color.White
        Appearance27.FontData.BoldAsString = "False"
        Appearance27.FontData.Name = "Courier New"
        Appearance27.ForeColorDisabled = System.Drawing.Color.White
        Me.uceEstTaxPmtByPayor.Appearance = Appearance27
        Me.uceEstTaxPmtByPayor.BackColor = System.Drawing.Color.White
        Me.uceEstTaxPmtByPayor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceEstTaxPmtByPayor.FormatString = "#,##0;-#,##0"
        Me.uceEstTaxPmtByPayor.Location = New System.Drawing.Point(215, 136)
        Me.uceEstTaxPmtByPayor.MaskInput = "-nnn,nnn,nnn"
        Me.uceEstTaxPmtByPayor.Name = "uceEstTaxPmtByPayor"
        Me.uceEstTaxPmtByPayor.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceEstTaxPmtByPayor.ReadOnly = True
        Me.uceEstTaxPmtByPayor.Size = New System.Drawing.Size(98, 23)
        Me.uceEstTaxPmtByPayor.TabIndex = 4
        Me.uceEstTaxPmtByPayor.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceTotalRecapAmt
        '
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColorDisabled = System.Drawing.Color.White
        Appearance26.FontData.BoldAsString = "False"
        Appearance26.FontData.Name = "Courier New"
        Appearance26.ForeColorDisabled = System.Drawing.Color.White
        Me.uceTotalRecapAmt.Appearance = Appearance26
        Me.uceTotalRecapAmt.BackColor = System.Drawing.Color.White
        Me.uceTotalRecapAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTotalRecapAmt.FormatString = "#,##0;-#,##0"
        Me.uceTotalRecapAmt.Location = New System.Drawing.Point(215, 107)
        Me.uceTotalRecapAmt.MaskInput = "-nnn,nnn,nnn"
        Me.uceTotalRecapAmt.Name = "uceTotalRecapAmt"
        Me.uceTotalRecapAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTotalRecapAmt.ReadOnly = True
        Me.uceTotalRecapAmt.Size = New System.Drawing.Size(98, 23)
        Me.uceTotalRecapAmt.TabIndex = 3
        Me.uceTotalRecapAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceYr3RecapAmt
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColorDisabled = System.Drawing.Color.White
        Appearance28.FontData.BoldAsString = "False"
        Appearance28.FontData.Name = "Courier New"
        Appearance28.ForeColorDisabled = System.Drawing.Color.White
        Me.uceYr3RecapAmt.Appearance = Appearance28
        Me.uceYr3RecapAmt.BackColor = System.Drawing.Color.White
        Me.uceYr3RecapAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceYr3RecapAmt.FormatString = "#,##0;-#,##0"
        Me.uceYr3RecapAmt.Location = New System.Drawing.Point(215, 78)
        Me.uceYr3RecapAmt.MaskInput = "-nnn,nnn,nnn"
        Me.uceYr3RecapAmt.Name = "uceYr3RecapAmt"
        Me.uceYr3RecapAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceYr3RecapAmt.ReadOnly = True
        Me.uceYr3RecapAmt.Size = New System.Drawing.Size(98, 23)
        Me.uceYr3RecapAmt.TabIndex = 2
        Me.uceYr3RecapAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceYr2RecapAmt
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColorDisabled = System.Drawing.Color.White
        Appearance29.FontData.BoldAsString = "False"
        Appearance29.FontData.Name = "Courier New"
        Appearance29.ForeColorDisabled = System.Drawing.Color.White
        Me.uceYr2RecapAmt.Appearance = Appearance29
        Me.uceYr2RecapAmt.BackColor = System.Drawing.Color.White
        Me.uceYr2RecapAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceYr2RecapAmt.FormatString = "#,##0;-#,##0"
        Me.uceYr2RecapAmt.Location = New System.Drawing.Point(215, 49)
        Me.uceYr2RecapAmt.MaskInput = "-nnn,nnn,nnn"
        Me.uceYr2RecapAmt.Name = "uceYr2RecapAmt"
        Me.uceYr2RecapAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceYr2RecapAmt.ReadOnly = True
        Me.uceYr2RecapAmt.Size = New System.Drawing.Size(98, 23)
        Me.uceYr2RecapAmt.TabIndex = 1
        Me.uceYr2RecapAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'UltraLabel8
        '
        Me.UltraLabel8.AutoSize = True
        Me.UltraLabel8.Location = New System.Drawing.Point(15, 171)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(180, 14)
        Me.UltraLabel8.TabIndex = 8
        Me.UltraLabel8.Text = "Estimated Tax Refund for Receiver"
        '
        'UltraLabel7
        '
        Me.UltraLabel7.AutoSize = True
        Me.UltraLabel7.Location = New System.Drawing.Point(15, 142)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(172, 14)
        Me.UltraLabel7.TabIndex = 7
        Me.UltraLabel7.Text = "Estimated Tax Payment by Payor"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.AutoSize = True
        Me.UltraLabel6.Location = New System.Drawing.Point(15, 113)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(130, 14)
        Me.UltraLabel6.TabIndex = 6
        Me.UltraLabel6.Text = "Total Recapture Amount:"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.AutoSize = True
        Me.UltraLabel5.Location = New System.Drawing.Point(15, 84)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(145, 14)
        Me.UltraLabel5.TabIndex = 5
        Me.UltraLabel5.Text = "Recapture Amt from Year 2:"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.AutoSize = True
        Me.UltraLabel4.Location = New System.Drawing.Point(15, 56)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(145, 14)
        Me.UltraLabel4.TabIndex = 4
        Me.UltraLabel4.Text = "Recapture Amt from Year 1:"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Location = New System.Drawing.Point(15, 27)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(158, 14)
        Me.UltraLabel1.TabIndex = 3
        Me.UltraLabel1.Text = "Alimony Recapture Applicable:"
        '
        'grpAssumption
        '
        Me.grpAssumption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpAssumption.Controls.Add(Me.btnCalc)
        Me.grpAssumption.Controls.Add(Me.ultraLabel2)
        Me.grpAssumption.Controls.Add(Me.lblMSTR)
        Me.grpAssumption.Controls.Add(Me.lblMFTR)
        Me.grpAssumption.Controls.Add(Me.ultraLabel3)
        Me.grpAssumption.Controls.Add(Me.uceReceiverFedMTR)
        Me.grpAssumption.Controls.Add(Me.uceReceiverStateMTR)
        Me.grpAssumption.Controls.Add(Me.label1)
        Me.grpAssumption.Controls.Add(Me.ucePayorStateMTR)
        Me.grpAssumption.Controls.Add(Me.label2)
        Me.grpAssumption.Controls.Add(Me.label3)
        Me.grpAssumption.Controls.Add(Me.ucePayorFedMTR)
        Me.grpAssumption.Controls.Add(Me.label4)
        Appearance30.FontData.BoldAsString = "True"
        Me.grpAssumption.HeaderAppearance = Appearance30
        Me.grpAssumption.Location = New System.Drawing.Point(1, 129)
        Me.grpAssumption.Name = "grpAssumption"
        Me.grpAssumption.Size = New System.Drawing.Size(718, 100)
        Me.grpAssumption.TabIndex = 2
        Me.grpAssumption.Text = "Assumptions"
        Me.grpAssumption.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'btnCalc
        '
        Me.btnCalc.Location = New System.Drawing.Point(400, 40)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(75, 23)
        Me.btnCalc.TabIndex = 13
        Me.btnCalc.TabStop = False
        Me.btnCalc.Text = "CALC"
        '
        'ultraLabel2
        '
        Me.ultraLabel2.AutoSize = True
        Me.ultraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraLabel2.Location = New System.Drawing.Point(229, 21)
        Me.ultraLabel2.Name = "ultraLabel2"
        Me.ultraLabel2.Size = New System.Drawing.Size(35, 14)
        Me.ultraLabel2.TabIndex = 0
        Me.ultraLabel2.Text = "Payor"
        '
        'lblMSTR
        '
        Me.lblMSTR.AutoSize = True
        Me.lblMSTR.Location = New System.Drawing.Point(15, 74)
        Me.lblMSTR.Name = "lblMSTR"
        Me.lblMSTR.Size = New System.Drawing.Size(126, 14)
        Me.lblMSTR.TabIndex = 57
        Me.lblMSTR.Text = "State Marginal Tax Rate"
        '
        'lblMFTR
        '
        Me.lblMFTR.AutoSize = True
        Me.lblMFTR.Location = New System.Drawing.Point(15, 44)
        Me.lblMFTR.Name = "lblMFTR"
        Me.lblMFTR.Size = New System.Drawing.Size(138, 14)
        Me.lblMFTR.TabIndex = 2
        Me.lblMFTR.Text = "Federal Marginal Tax Rate"
        '
        'ultraLabel3
        '
        Me.ultraLabel3.AutoSize = True
        Me.ultraLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraLabel3.Location = New System.Drawing.Point(318, 21)
        Me.ultraLabel3.Name = "ultraLabel3"
        Me.ultraLabel3.Size = New System.Drawing.Size(51, 14)
        Me.ultraLabel3.TabIndex = 1
        Me.ultraLabel3.Text = "Receiver"
        '
        'uceReceiverFedMTR
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColorDisabled = System.Drawing.Color.White
        Appearance31.FontData.BoldAsString = "False"
        Appearance31.FontData.Name = "Courier New"
        Appearance31.ForeColorDisabled = System.Drawing.Color.White
        Me.uceReceiverFedMTR.Appearance = Appearance31
        Me.uceReceiverFedMTR.BackColor = System.Drawing.Color.White
        Me.uceReceiverFedMTR.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceReceiverFedMTR.FormatString = "#,##0.00;-#,##0.00"
        Me.uceReceiverFedMTR.Location = New System.Drawing.Point(314, 41)
        Me.uceReceiverFedMTR.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceReceiverFedMTR.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceReceiverFedMTR.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceReceiverFedMTR.Name = "uceReceiverFedMTR"
        Me.uceReceiverFedMTR.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceReceiverFedMTR.Size = New System.Drawing.Size(59, 23)
        Me.uceReceiverFedMTR.TabIndex = 3
        Me.uceReceiverFedMTR.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceReceiverStateMTR
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColorDisabled = System.Drawing.Color.White
        Appearance32.FontData.BoldAsString = "False"
        Appearance32.FontData.Name = "Courier New"
        Appearance32.ForeColorDisabled = System.Drawing.Color.White
        Me.uceReceiverStateMTR.Appearance = Appearance32
        Me.uceReceiverStateMTR.BackColor = System.Drawing.Color.White
        Me.uceReceiverStateMTR.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceReceiverStateMTR.FormatString = "#,##0.00;-#,##0.00"
        Me.uceReceiverStateMTR.Location = New System.Drawing.Point(314, 70)
        Me.uceReceiverStateMTR.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceReceiverStateMTR.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uceReceiverStateMTR.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uceReceiverStateMTR.Name = "uceReceiverStateMTR"
        Me.uceReceiverStateMTR.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceReceiverStateMTR.Size = New System.Drawing.Size(58, 23)
        Me.uceReceiverStateMTR.TabIndex = 4
        Me.uceReceiverStateMTR.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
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
        'ucePayorStateMTR
        '
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColorDisabled = System.Drawing.Color.White
        Appearance33.FontData.BoldAsString = "False"
        Appearance33.FontData.Name = "Courier New"
        Appearance33.ForeColorDisabled = System.Drawing.Color.White
        Me.ucePayorStateMTR.Appearance = Appearance33
        Me.ucePayorStateMTR.BackColor = System.Drawing.Color.White
        Me.ucePayorStateMTR.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePayorStateMTR.FormatString = "#,##0.00;-#,##0.00"
        Me.ucePayorStateMTR.Location = New System.Drawing.Point(217, 70)
        Me.ucePayorStateMTR.MaskInput = "-nnn,nnn,nnn.nn"
        Me.ucePayorStateMTR.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ucePayorStateMTR.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ucePayorStateMTR.Name = "ucePayorStateMTR"
        Me.ucePayorStateMTR.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePayorStateMTR.Size = New System.Drawing.Size(58, 23)
        Me.ucePayorStateMTR.TabIndex = 2
        Me.ucePayorStateMTR.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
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
        'ucePayorFedMTR
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColorDisabled = System.Drawing.Color.White
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.ucePayorFedMTR.Appearance = Appearance1
        Me.ucePayorFedMTR.BackColor = System.Drawing.Color.White
        Me.ucePayorFedMTR.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePayorFedMTR.FormatString = "#,##0.00;-#,##0.00"
        Me.ucePayorFedMTR.Location = New System.Drawing.Point(217, 41)
        Me.ucePayorFedMTR.MaskInput = "-nnn,nnn,nnn.nn"
        Me.ucePayorFedMTR.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ucePayorFedMTR.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ucePayorFedMTR.Name = "ucePayorFedMTR"
        Me.ucePayorFedMTR.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePayorFedMTR.Size = New System.Drawing.Size(58, 23)
        Me.ucePayorFedMTR.TabIndex = 1
        Me.ucePayorFedMTR.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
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
        'grpAlimony_Payment_Information
        '
        Me.grpAlimony_Payment_Information.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpAlimony_Payment_Information.Controls.Add(Me.txtLabel3)
        Me.grpAlimony_Payment_Information.Controls.Add(Me.btnHelp)
        Me.grpAlimony_Payment_Information.Controls.Add(Me.uceyr3PropPaymentAmt)
        Me.grpAlimony_Payment_Information.Controls.Add(Me.lblYear3_Payment)
        Me.grpAlimony_Payment_Information.Controls.Add(Me.uceyr2PropPaymentAmt)
        Me.grpAlimony_Payment_Information.Controls.Add(Me.lblYear2_Payment)
        Me.grpAlimony_Payment_Information.Controls.Add(Me.uceyr1PropPaymentAmt)
        Me.grpAlimony_Payment_Information.Controls.Add(Me.lblYear1_Payment)
        Appearance2.FontData.BoldAsString = "True"
        Me.grpAlimony_Payment_Information.HeaderAppearance = Appearance2
        Me.grpAlimony_Payment_Information.Location = New System.Drawing.Point(1, 18)
        Me.grpAlimony_Payment_Information.Name = "grpAlimony_Payment_Information"
        Me.grpAlimony_Payment_Information.Size = New System.Drawing.Size(718, 111)
        Me.grpAlimony_Payment_Information.TabIndex = 0
        Me.grpAlimony_Payment_Information.Text = "Payment Information"
        Me.grpAlimony_Payment_Information.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'txtLabel3
        '
        Me.txtLabel3.BackColor = System.Drawing.Color.PowderBlue
        Me.txtLabel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabel3.ForeColor = System.Drawing.Color.Blue
        Me.txtLabel3.Location = New System.Drawing.Point(322, 22)
        Me.txtLabel3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLabel3.MaxLength = 31
        Me.txtLabel3.Multiline = True
        Me.txtLabel3.Name = "txtLabel3"
        Me.txtLabel3.ReadOnly = True
        Me.txtLabel3.Size = New System.Drawing.Size(319, 84)
        Me.txtLabel3.TabIndex = 16
        Me.txtLabel3.TabStop = False
        Me.txtLabel3.Text = resources.GetString("txtLabel3.Text")
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(648, 22)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(51, 23)
        Me.btnHelp.TabIndex = 4
        Me.btnHelp.TabStop = False
        Me.btnHelp.Text = "Help"
        '
        'uceyr3PropPaymentAmt
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColorDisabled = System.Drawing.Color.White
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uceyr3PropPaymentAmt.Appearance = Appearance3
        Me.uceyr3PropPaymentAmt.BackColor = System.Drawing.Color.White
        Me.uceyr3PropPaymentAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceyr3PropPaymentAmt.FormatString = "#,##0;-#,##0"
        Me.uceyr3PropPaymentAmt.Location = New System.Drawing.Point(217, 80)
        Me.uceyr3PropPaymentAmt.MaskInput = "-nnn,nnn,nnn"
        Me.uceyr3PropPaymentAmt.Name = "uceyr3PropPaymentAmt"
        Me.uceyr3PropPaymentAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceyr3PropPaymentAmt.Size = New System.Drawing.Size(98, 23)
        Me.uceyr3PropPaymentAmt.TabIndex = 3
        Me.uceyr3PropPaymentAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'lblYear3_Payment
        '
        Me.lblYear3_Payment.AutoSize = True
        Me.lblYear3_Payment.Location = New System.Drawing.Point(15, 83)
        Me.lblYear3_Payment.Name = "lblYear3_Payment"
        Me.lblYear3_Payment.Size = New System.Drawing.Size(137, 14)
        Me.lblYear3_Payment.TabIndex = 0
        Me.lblYear3_Payment.Text = "Proposed Year 3 Payment"
        '
        'uceyr2PropPaymentAmt
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColorDisabled = System.Drawing.Color.White
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uceyr2PropPaymentAmt.Appearance = Appearance4
        Me.uceyr2PropPaymentAmt.BackColor = System.Drawing.Color.White
        Me.uceyr2PropPaymentAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceyr2PropPaymentAmt.FormatString = "#,##0;-#,##0"
        Me.uceyr2PropPaymentAmt.Location = New System.Drawing.Point(217, 51)
        Me.uceyr2PropPaymentAmt.MaskInput = "-nnn,nnn,nnn"
        Me.uceyr2PropPaymentAmt.Name = "uceyr2PropPaymentAmt"
        Me.uceyr2PropPaymentAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceyr2PropPaymentAmt.Size = New System.Drawing.Size(98, 23)
        Me.uceyr2PropPaymentAmt.TabIndex = 2
        Me.uceyr2PropPaymentAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'lblYear2_Payment
        '
        Me.lblYear2_Payment.AutoSize = True
        Me.lblYear2_Payment.Location = New System.Drawing.Point(15, 54)
        Me.lblYear2_Payment.Name = "lblYear2_Payment"
        Me.lblYear2_Payment.Size = New System.Drawing.Size(137, 14)
        Me.lblYear2_Payment.TabIndex = 0
        Me.lblYear2_Payment.Text = "Proposed Year 2 Payment"
        '
        'uceyr1PropPaymentAmt
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColorDisabled = System.Drawing.Color.White
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uceyr1PropPaymentAmt.Appearance = Appearance5
        Me.uceyr1PropPaymentAmt.BackColor = System.Drawing.Color.White
        Me.uceyr1PropPaymentAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceyr1PropPaymentAmt.FormatString = "#,##0;-#,##0"
        Me.uceyr1PropPaymentAmt.Location = New System.Drawing.Point(217, 22)
        Me.uceyr1PropPaymentAmt.MaskInput = "-nnn,nnn,nnn"
        Me.uceyr1PropPaymentAmt.Name = "uceyr1PropPaymentAmt"
        Me.uceyr1PropPaymentAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceyr1PropPaymentAmt.Size = New System.Drawing.Size(98, 23)
        Me.uceyr1PropPaymentAmt.TabIndex = 1
        Me.uceyr1PropPaymentAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'lblYear1_Payment
        '
        Me.lblYear1_Payment.AutoSize = True
        Me.lblYear1_Payment.Location = New System.Drawing.Point(15, 25)
        Me.lblYear1_Payment.Name = "lblYear1_Payment"
        Me.lblYear1_Payment.Size = New System.Drawing.Size(137, 14)
        Me.lblYear1_Payment.TabIndex = 0
        Me.lblYear1_Payment.Text = "Proposed Year 1 Payment"
        '
        'ucAlimonyRecapture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.grpAlimony_Recapture)
        Me.Name = "ucAlimonyRecapture"
        Me.Size = New System.Drawing.Size(728, 466)
        CType(Me.grpAlimony_Recapture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAlimony_Recapture.ResumeLayout(False)
        CType(Me.ultraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultraGroupBox1.ResumeLayout(False)
        Me.ultraGroupBox1.PerformLayout()
        CType(Me.txtAliRecapApply, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceEstTaxPmtByReceiver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceEstTaxPmtByPayor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTotalRecapAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceYr3RecapAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceYr2RecapAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpAssumption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAssumption.ResumeLayout(False)
        Me.grpAssumption.PerformLayout()
        CType(Me.uceReceiverFedMTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceReceiverStateMTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucePayorStateMTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucePayorFedMTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpAlimony_Payment_Information, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAlimony_Payment_Information.ResumeLayout(False)
        Me.grpAlimony_Payment_Information.PerformLayout()
        CType(Me.uceyr3PropPaymentAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceyr2PropPaymentAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceyr1PropPaymentAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpAlimony_Recapture As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpAlimony_Payment_Information As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents uceyr1PropPaymentAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Private WithEvents lblYear1_Payment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents uceyr3PropPaymentAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Private WithEvents lblYear3_Payment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents uceyr2PropPaymentAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Private WithEvents lblYear2_Payment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpAssumption As Infragistics.Win.Misc.UltraGroupBox
    Private WithEvents btnCalc As Infragistics.Win.Misc.UltraButton
    Private WithEvents ultraLabel2 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents lblMSTR As Infragistics.Win.Misc.UltraLabel
    Private WithEvents lblMFTR As Infragistics.Win.Misc.UltraLabel
    Private WithEvents ultraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents uceReceiverFedMTR As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceReceiverStateMTR As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents ucePayorStateMTR As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents ucePayorFedMTR As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents ultraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Private WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents uceYr3RecapAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceYr2RecapAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceEstTaxPmtByReceiver As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceEstTaxPmtByPayor As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceTotalRecapAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txtAliRecapApply As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnHelp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtLabel3 As System.Windows.Forms.TextBox

End Class
