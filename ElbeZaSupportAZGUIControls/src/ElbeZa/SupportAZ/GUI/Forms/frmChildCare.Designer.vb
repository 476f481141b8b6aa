Imports ElbeZa.SupportAZ.GUI.Controls
Namespace Global.ElbeZa.SupportAZ.GUI.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChildCare
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim uneNetChildCareCost_Com_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uneNetChildCareCost_M_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uneChildCareCostTaxCredit_M_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uneNetChildCareCost_F_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uneChildCareCostTaxCredit_F_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uneExtradChildExp_Com_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uneEduExpenses_Com_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim uneMed_De_Ve_Com_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblEPMessage = New System.Windows.Forms.Label
        Me.chkChildTaxCreditCalc = New System.Windows.Forms.CheckBox
        Me.uneNetChildCareCost_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNetChildCareCost_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneChildCareCostTaxCredit_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.uneNetChildCareCost_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneChildCareCostTaxCredit_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneExtradChildExp_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneEduExpenses_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneMed_De_Ve_Com = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uccChildCareCost_Monthly_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccExtradChildExp_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccEduExpenses_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccMed_De_Ve_M = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccChildCareCost_Monthly_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccExtradChildExp_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccEduExpenses_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccMed_De_Ve_F = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl1a = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.uneNetChildCareCost_Com, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNetChildCareCost_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneChildCareCostTaxCredit_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNetChildCareCost_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneChildCareCostTaxCredit_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneExtradChildExp_Com, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneEduExpenses_Com, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneMed_De_Ve_Com, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblEPMessage)
        Me.Panel1.Controls.Add(Me.chkChildTaxCreditCalc)
        Me.Panel1.Controls.Add(Me.uneNetChildCareCost_Com)
        Me.Panel1.Controls.Add(Me.uneNetChildCareCost_M)
        Me.Panel1.Controls.Add(Me.uneChildCareCostTaxCredit_M)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.uneNetChildCareCost_F)
        Me.Panel1.Controls.Add(Me.uneChildCareCostTaxCredit_F)
        Me.Panel1.Controls.Add(Me.uneExtradChildExp_Com)
        Me.Panel1.Controls.Add(Me.uneEduExpenses_Com)
        Me.Panel1.Controls.Add(Me.uneMed_De_Ve_Com)
        Me.Panel1.Controls.Add(Me.uccChildCareCost_Monthly_M)
        Me.Panel1.Controls.Add(Me.uccExtradChildExp_M)
        Me.Panel1.Controls.Add(Me.uccEduExpenses_M)
        Me.Panel1.Controls.Add(Me.uccMed_De_Ve_M)
        Me.Panel1.Controls.Add(Me.uccChildCareCost_Monthly_F)
        Me.Panel1.Controls.Add(Me.uccExtradChildExp_F)
        Me.Panel1.Controls.Add(Me.uccEduExpenses_F)
        Me.Panel1.Controls.Add(Me.uccMed_De_Ve_F)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lbl1a)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(747, 275)
        Me.Panel1.TabIndex = 0
        '
        'lblEPMessage
        '
        Me.lblEPMessage.BackColor = System.Drawing.SystemColors.Control
        Me.lblEPMessage.ForeColor = System.Drawing.Color.Red
        Me.lblEPMessage.Location = New System.Drawing.Point(22, 176)
        Me.lblEPMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEPMessage.Name = "lblEPMessage"
        Me.lblEPMessage.Size = New System.Drawing.Size(221, 39)
        Me.lblEPMessage.TabIndex = 24
        Me.lblEPMessage.Text = "EPMessage"
        Me.lblEPMessage.Visible = False
        '
        'chkChildTaxCreditCalc
        '
        Me.chkChildTaxCreditCalc.AutoSize = True
        Me.chkChildTaxCreditCalc.Location = New System.Drawing.Point(193, 125)
        Me.chkChildTaxCreditCalc.Name = "chkChildTaxCreditCalc"
        Me.chkChildTaxCreditCalc.Size = New System.Drawing.Size(51, 19)
        Me.chkChildTaxCreditCalc.TabIndex = 13
        Me.chkChildTaxCreditCalc.TabStop = False
        Me.chkChildTaxCreditCalc.Text = "Calc"
        Me.chkChildTaxCreditCalc.UseVisualStyleBackColor = True
        '
        'uneNetChildCareCost_Com
        '
        uneNetChildCareCost_Com_Appearance.BackColor = System.Drawing.Color.Red
        uneNetChildCareCost_Com_Appearance.BackColorDisabled = System.Drawing.Color.Red
        uneNetChildCareCost_Com_Appearance.FontData.BoldAsString = "False"
        uneNetChildCareCost_Com_Appearance.FontData.Name = "Courier New"
        uneNetChildCareCost_Com_Appearance.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetChildCareCost_Com.Appearance = uneNetChildCareCost_Com_Appearance
        Me.uneNetChildCareCost_Com.BackColor = System.Drawing.Color.Red
        Me.uneNetChildCareCost_Com.Enabled = False
        Me.uneNetChildCareCost_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetChildCareCost_Com.FormatString = "#,##0;-#,##0"
        Me.uneNetChildCareCost_Com.Location = New System.Drawing.Point(623, 155)
        Me.uneNetChildCareCost_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetChildCareCost_Com.Name = "uneNetChildCareCost_Com"
        Me.uneNetChildCareCost_Com.Nullable = True
        Me.uneNetChildCareCost_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetChildCareCost_Com.Size = New System.Drawing.Size(80, 23)
        Me.uneNetChildCareCost_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNetChildCareCost_Com.TabIndex = 22
        Me.uneNetChildCareCost_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetChildCareCost_Com.Value = Nothing
        '
        'uneNetChildCareCost_M
        '
        uneNetChildCareCost_M_Appearance.BackColor = System.Drawing.Color.Red
        uneNetChildCareCost_M_Appearance.BackColorDisabled = System.Drawing.Color.Red
        uneNetChildCareCost_M_Appearance.FontData.BoldAsString = "False"
        uneNetChildCareCost_M_Appearance.FontData.Name = "Courier New"
        uneNetChildCareCost_M_Appearance.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetChildCareCost_M.Appearance = uneNetChildCareCost_M_Appearance
        Me.uneNetChildCareCost_M.BackColor = System.Drawing.Color.Red
        Me.uneNetChildCareCost_M.Enabled = False
        Me.uneNetChildCareCost_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetChildCareCost_M.FormatString = "#,##0;-#,##0"
        Me.uneNetChildCareCost_M.Location = New System.Drawing.Point(492, 155)
        Me.uneNetChildCareCost_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetChildCareCost_M.Name = "uneNetChildCareCost_M"
        Me.uneNetChildCareCost_M.Nullable = True
        Me.uneNetChildCareCost_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetChildCareCost_M.Size = New System.Drawing.Size(80, 23)
        Me.uneNetChildCareCost_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNetChildCareCost_M.TabIndex = 22
        Me.uneNetChildCareCost_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetChildCareCost_M.Value = Nothing
        '
        'uneChildCareCostTaxCredit_M
        '
        uneChildCareCostTaxCredit_M_Appearance.BackColor = System.Drawing.Color.Red
        uneChildCareCostTaxCredit_M_Appearance.BackColorDisabled = System.Drawing.Color.Red
        uneChildCareCostTaxCredit_M_Appearance.FontData.BoldAsString = "False"
        uneChildCareCostTaxCredit_M_Appearance.FontData.Name = "Courier New"
        uneChildCareCostTaxCredit_M_Appearance.ForeColorDisabled = System.Drawing.Color.White
        Me.uneChildCareCostTaxCredit_M.Appearance = uneChildCareCostTaxCredit_M_Appearance
        Me.uneChildCareCostTaxCredit_M.BackColor = System.Drawing.Color.Red
        Me.uneChildCareCostTaxCredit_M.Enabled = False
        Me.uneChildCareCostTaxCredit_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildCareCostTaxCredit_M.FormatString = "#,##0;-#,##0"
        Me.uneChildCareCostTaxCredit_M.Location = New System.Drawing.Point(492, 126)
        Me.uneChildCareCostTaxCredit_M.MaskInput = "-nnn,nnn,nnn"
        Me.uneChildCareCostTaxCredit_M.Name = "uneChildCareCostTaxCredit_M"
        Me.uneChildCareCostTaxCredit_M.Nullable = True
        Me.uneChildCareCostTaxCredit_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneChildCareCostTaxCredit_M.Size = New System.Drawing.Size(80, 23)
        Me.uneChildCareCostTaxCredit_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneChildCareCostTaxCredit_M.TabIndex = 9
        Me.uneChildCareCostTaxCredit_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneChildCareCostTaxCredit_M.Value = Nothing
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 155)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 15)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "4. Net Childcare Costs (2 – 3)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 126)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(171, 15)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "3. Childcare Costs Tax Credit"
        '
        'uneNetChildCareCost_F
        '
        uneNetChildCareCost_F_Appearance.BackColor = System.Drawing.Color.Red
        uneNetChildCareCost_F_Appearance.BackColorDisabled = System.Drawing.Color.Red
        uneNetChildCareCost_F_Appearance.FontData.BoldAsString = "False"
        uneNetChildCareCost_F_Appearance.FontData.Name = "Courier New"
        uneNetChildCareCost_F_Appearance.ForeColorDisabled = System.Drawing.Color.White
        Me.uneNetChildCareCost_F.Appearance = uneNetChildCareCost_F_Appearance
        Me.uneNetChildCareCost_F.BackColor = System.Drawing.Color.Red
        Me.uneNetChildCareCost_F.Enabled = False
        Me.uneNetChildCareCost_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNetChildCareCost_F.FormatString = "#,##0;-#,##0"
        Me.uneNetChildCareCost_F.Location = New System.Drawing.Point(336, 155)
        Me.uneNetChildCareCost_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneNetChildCareCost_F.Name = "uneNetChildCareCost_F"
        Me.uneNetChildCareCost_F.Nullable = True
        Me.uneNetChildCareCost_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNetChildCareCost_F.Size = New System.Drawing.Size(80, 23)
        Me.uneNetChildCareCost_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneNetChildCareCost_F.TabIndex = 21
        Me.uneNetChildCareCost_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNetChildCareCost_F.Value = Nothing
        '
        'uneChildCareCostTaxCredit_F
        '
        uneChildCareCostTaxCredit_F_Appearance.BackColor = System.Drawing.Color.Red
        uneChildCareCostTaxCredit_F_Appearance.BackColorDisabled = System.Drawing.Color.Red
        uneChildCareCostTaxCredit_F_Appearance.FontData.BoldAsString = "False"
        uneChildCareCostTaxCredit_F_Appearance.FontData.Name = "Courier New"
        uneChildCareCostTaxCredit_F_Appearance.ForeColorDisabled = System.Drawing.Color.White
        Me.uneChildCareCostTaxCredit_F.Appearance = uneChildCareCostTaxCredit_F_Appearance
        Me.uneChildCareCostTaxCredit_F.BackColor = System.Drawing.Color.Red
        Me.uneChildCareCostTaxCredit_F.Enabled = False
        Me.uneChildCareCostTaxCredit_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildCareCostTaxCredit_F.FormatString = "#,##0;-#,##0"
        Me.uneChildCareCostTaxCredit_F.Location = New System.Drawing.Point(336, 126)
        Me.uneChildCareCostTaxCredit_F.MaskInput = "-nnn,nnn,nnn"
        Me.uneChildCareCostTaxCredit_F.Name = "uneChildCareCostTaxCredit_F"
        Me.uneChildCareCostTaxCredit_F.Nullable = True
        Me.uneChildCareCostTaxCredit_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneChildCareCostTaxCredit_F.Size = New System.Drawing.Size(80, 23)
        Me.uneChildCareCostTaxCredit_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneChildCareCostTaxCredit_F.TabIndex = 8
        Me.uneChildCareCostTaxCredit_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneChildCareCostTaxCredit_F.Value = Nothing
        '
        'uneExtradChildExp_Com
        '
        uneExtradChildExp_Com_Appearance.BackColor = System.Drawing.Color.Red
        uneExtradChildExp_Com_Appearance.BackColorDisabled = System.Drawing.Color.Red
        uneExtradChildExp_Com_Appearance.FontData.BoldAsString = "False"
        uneExtradChildExp_Com_Appearance.FontData.Name = "Courier New"
        uneExtradChildExp_Com_Appearance.ForeColorDisabled = System.Drawing.Color.White
        Me.uneExtradChildExp_Com.Appearance = uneExtradChildExp_Com_Appearance
        Me.uneExtradChildExp_Com.BackColor = System.Drawing.Color.Red
        Me.uneExtradChildExp_Com.Enabled = False
        Me.uneExtradChildExp_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneExtradChildExp_Com.FormatString = "#,##0;-#,##0"
        Me.uneExtradChildExp_Com.Location = New System.Drawing.Point(623, 242)
        Me.uneExtradChildExp_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneExtradChildExp_Com.Name = "uneExtradChildExp_Com"
        Me.uneExtradChildExp_Com.Nullable = True
        Me.uneExtradChildExp_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneExtradChildExp_Com.Size = New System.Drawing.Size(80, 23)
        Me.uneExtradChildExp_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneExtradChildExp_Com.TabIndex = 19
        Me.uneExtradChildExp_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneExtradChildExp_Com.Value = Nothing
        '
        'uneEduExpenses_Com
        '
        uneEduExpenses_Com_Appearance.BackColor = System.Drawing.Color.Red
        uneEduExpenses_Com_Appearance.BackColorDisabled = System.Drawing.Color.Red
        uneEduExpenses_Com_Appearance.FontData.BoldAsString = "False"
        uneEduExpenses_Com_Appearance.FontData.Name = "Courier New"
        uneEduExpenses_Com_Appearance.ForeColorDisabled = System.Drawing.Color.White
        Me.uneEduExpenses_Com.Appearance = uneEduExpenses_Com_Appearance
        Me.uneEduExpenses_Com.BackColor = System.Drawing.Color.Red
        Me.uneEduExpenses_Com.Enabled = False
        Me.uneEduExpenses_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneEduExpenses_Com.FormatString = "#,##0;-#,##0"
        Me.uneEduExpenses_Com.Location = New System.Drawing.Point(623, 213)
        Me.uneEduExpenses_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneEduExpenses_Com.Name = "uneEduExpenses_Com"
        Me.uneEduExpenses_Com.Nullable = True
        Me.uneEduExpenses_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneEduExpenses_Com.Size = New System.Drawing.Size(80, 23)
        Me.uneEduExpenses_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneEduExpenses_Com.TabIndex = 19
        Me.uneEduExpenses_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneEduExpenses_Com.Value = Nothing
        '
        'uneMed_De_Ve_Com
        '
        uneMed_De_Ve_Com_Appearance.BackColor = System.Drawing.Color.Red
        uneMed_De_Ve_Com_Appearance.BackColorDisabled = System.Drawing.Color.Red
        uneMed_De_Ve_Com_Appearance.FontData.BoldAsString = "False"
        uneMed_De_Ve_Com_Appearance.FontData.Name = "Courier New"
        uneMed_De_Ve_Com_Appearance.ForeColorDisabled = System.Drawing.Color.White
        Me.uneMed_De_Ve_Com.Appearance = uneMed_De_Ve_Com_Appearance
        Me.uneMed_De_Ve_Com.BackColor = System.Drawing.Color.Red
        Me.uneMed_De_Ve_Com.Enabled = False
        Me.uneMed_De_Ve_Com.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMed_De_Ve_Com.FormatString = "#,##0;-#,##0"
        Me.uneMed_De_Ve_Com.Location = New System.Drawing.Point(623, 68)
        Me.uneMed_De_Ve_Com.MaskInput = "-nnn,nnn,nnn"
        Me.uneMed_De_Ve_Com.Name = "uneMed_De_Ve_Com"
        Me.uneMed_De_Ve_Com.Nullable = True
        Me.uneMed_De_Ve_Com.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMed_De_Ve_Com.Size = New System.Drawing.Size(80, 23)
        Me.uneMed_De_Ve_Com.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneMed_De_Ve_Com.TabIndex = 19
        Me.uneMed_De_Ve_Com.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMed_De_Ve_Com.Value = Nothing
        '
        'uccChildCareCost_Monthly_M
        '
        Me.uccChildCareCost_Monthly_M.BackColor = System.Drawing.Color.Transparent
        Me.uccChildCareCost_Monthly_M.Location = New System.Drawing.Point(464, 93)
        Me.uccChildCareCost_Monthly_M.Margin = New System.Windows.Forms.Padding(4)
        Me.uccChildCareCost_Monthly_M.Name = "uccChildCareCost_Monthly_M"
        Me.uccChildCareCost_Monthly_M.ShowCalc = True
        Me.uccChildCareCost_Monthly_M.ShowHelp = True
        Me.uccChildCareCost_Monthly_M.Size = New System.Drawing.Size(128, 27)
        Me.uccChildCareCost_Monthly_M.TabIndex = 3
        '
        'uccExtradChildExp_M
        '
        Me.uccExtradChildExp_M.BackColor = System.Drawing.Color.Transparent
        Me.uccExtradChildExp_M.Location = New System.Drawing.Point(464, 238)
        Me.uccExtradChildExp_M.Margin = New System.Windows.Forms.Padding(4)
        Me.uccExtradChildExp_M.Name = "uccExtradChildExp_M"
        Me.uccExtradChildExp_M.ShowCalc = True
        Me.uccExtradChildExp_M.ShowHelp = True
        Me.uccExtradChildExp_M.Size = New System.Drawing.Size(128, 27)
        Me.uccExtradChildExp_M.TabIndex = 7
        '
        'uccEduExpenses_M
        '
        Me.uccEduExpenses_M.BackColor = System.Drawing.Color.Transparent
        Me.uccEduExpenses_M.Location = New System.Drawing.Point(464, 209)
        Me.uccEduExpenses_M.Margin = New System.Windows.Forms.Padding(4)
        Me.uccEduExpenses_M.Name = "uccEduExpenses_M"
        Me.uccEduExpenses_M.ShowCalc = True
        Me.uccEduExpenses_M.ShowHelp = True
        Me.uccEduExpenses_M.Size = New System.Drawing.Size(128, 27)
        Me.uccEduExpenses_M.TabIndex = 5
        '
        'uccMed_De_Ve_M
        '
        Me.uccMed_De_Ve_M.BackColor = System.Drawing.Color.Transparent
        Me.uccMed_De_Ve_M.Location = New System.Drawing.Point(464, 64)
        Me.uccMed_De_Ve_M.Margin = New System.Windows.Forms.Padding(4)
        Me.uccMed_De_Ve_M.Name = "uccMed_De_Ve_M"
        Me.uccMed_De_Ve_M.ShowCalc = True
        Me.uccMed_De_Ve_M.ShowHelp = True
        Me.uccMed_De_Ve_M.Size = New System.Drawing.Size(128, 27)
        Me.uccMed_De_Ve_M.TabIndex = 1
        '
        'uccChildCareCost_Monthly_F
        '
        Me.uccChildCareCost_Monthly_F.BackColor = System.Drawing.Color.Transparent
        Me.uccChildCareCost_Monthly_F.Location = New System.Drawing.Point(310, 93)
        Me.uccChildCareCost_Monthly_F.Margin = New System.Windows.Forms.Padding(4)
        Me.uccChildCareCost_Monthly_F.Name = "uccChildCareCost_Monthly_F"
        Me.uccChildCareCost_Monthly_F.ShowCalc = True
        Me.uccChildCareCost_Monthly_F.ShowHelp = True
        Me.uccChildCareCost_Monthly_F.Size = New System.Drawing.Size(128, 27)
        Me.uccChildCareCost_Monthly_F.TabIndex = 2
        '
        'uccExtradChildExp_F
        '
        Me.uccExtradChildExp_F.BackColor = System.Drawing.Color.Transparent
        Me.uccExtradChildExp_F.Location = New System.Drawing.Point(310, 238)
        Me.uccExtradChildExp_F.Margin = New System.Windows.Forms.Padding(4)
        Me.uccExtradChildExp_F.Name = "uccExtradChildExp_F"
        Me.uccExtradChildExp_F.ShowCalc = True
        Me.uccExtradChildExp_F.ShowHelp = True
        Me.uccExtradChildExp_F.Size = New System.Drawing.Size(128, 27)
        Me.uccExtradChildExp_F.TabIndex = 6
        '
        'uccEduExpenses_F
        '
        Me.uccEduExpenses_F.BackColor = System.Drawing.Color.Transparent
        Me.uccEduExpenses_F.Location = New System.Drawing.Point(310, 209)
        Me.uccEduExpenses_F.Margin = New System.Windows.Forms.Padding(4)
        Me.uccEduExpenses_F.Name = "uccEduExpenses_F"
        Me.uccEduExpenses_F.ShowCalc = True
        Me.uccEduExpenses_F.ShowHelp = True
        Me.uccEduExpenses_F.Size = New System.Drawing.Size(128, 27)
        Me.uccEduExpenses_F.TabIndex = 4
        '
        'uccMed_De_Ve_F
        '
        Me.uccMed_De_Ve_F.BackColor = System.Drawing.Color.Transparent
        Me.uccMed_De_Ve_F.Location = New System.Drawing.Point(310, 64)
        Me.uccMed_De_Ve_F.Margin = New System.Windows.Forms.Padding(4)
        Me.uccMed_De_Ve_F.Name = "uccMed_De_Ve_F"
        Me.uccMed_De_Ve_F.ShowCalc = True
        Me.uccMed_De_Ve_F.ShowHelp = True
        Me.uccMed_De_Ve_F.Size = New System.Drawing.Size(128, 27)
        Me.uccMed_De_Ve_F.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 98)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 15)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "2. Childcare Costs "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 244)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(187, 15)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "6. Extraordinary Child Expenses"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 215)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(145, 15)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "5. Educational Expenses"
        '
        'lbl1a
        '
        Me.lbl1a.AutoSize = True
        Me.lbl1a.Location = New System.Drawing.Point(16, 70)
        Me.lbl1a.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl1a.Name = "lbl1a"
        Me.lbl1a.Size = New System.Drawing.Size(189, 15)
        Me.lbl1a.TabIndex = 17
        Me.lbl1a.Text = "1. Medical/Dental/Vision Support"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Location = New System.Drawing.Point(8, 9)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(729, 48)
        Me.Panel2.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial Narrow", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 21)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(284, 26)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "(Use ""Calc"" button to convert values to monthly amounts.)"
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(582, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1, 47)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Label9"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(626, 6)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 15)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "COMBINED"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(487, 6)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 15)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "MOTHER"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(345, 6)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "FATHER"
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(291, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(1, 47)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "Label9"
        '
        'Label30
        '
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Location = New System.Drawing.Point(433, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(1, 47)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "Label7"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(7, 6)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(203, 15)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "ALL AMOUNTS MUST BE MONTHLY"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnClose)
        Me.Panel3.Location = New System.Drawing.Point(12, 293)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(747, 37)
        Me.Panel3.TabIndex = 11
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(662, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmChildCare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 337)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Name = "frmChildCare"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Child Care Cost Worksheet"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.uneNetChildCareCost_Com, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetChildCareCost_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneChildCareCostTaxCredit_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNetChildCareCost_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneChildCareCostTaxCredit_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneExtradChildExp_Com, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneEduExpenses_Com, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMed_De_Ve_Com, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl1a As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Private WithEvents uneMed_De_Ve_Com As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents uccMed_De_Ve_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMed_De_Ve_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccChildCareCost_Monthly_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccChildCareCost_Monthly_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents uneChildCareCostTaxCredit_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents uneChildCareCostTaxCredit_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents chkChildTaxCreditCalc As System.Windows.Forms.CheckBox
    Private WithEvents uneNetChildCareCost_Com As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNetChildCareCost_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents uneNetChildCareCost_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneExtradChildExp_Com As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneEduExpenses_Com As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents uccExtradChildExp_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccEduExpenses_M As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccExtradChildExp_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccEduExpenses_F As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblEPMessage As System.Windows.Forms.Label
End Class
End Namespace
