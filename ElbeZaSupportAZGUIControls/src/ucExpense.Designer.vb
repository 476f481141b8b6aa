Partial Class ucExpense
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucExpense))
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label55 = New System.Windows.Forms.Label
        Me.cboHE_FirstMortgage = New System.Windows.Forms.ComboBox
        Me.grpLabels = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.grpExpenses = New System.Windows.Forms.GroupBox
        Me.grpFoddExpenses = New System.Windows.Forms.GroupBox
        Me.uccFE_MealOutSide = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccFE_SchoolLunches = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccFE_FoodMile = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.cboFE_SchoolLunches = New System.Windows.Forms.ComboBox
        Me.cboFE_MealOutSide = New System.Windows.Forms.ComboBox
        Me.cboFE_FoodMilk = New System.Windows.Forms.ComboBox
        Me.uneFE_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.FETotal_EN = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.FESchoolLunches_EN = New System.Windows.Forms.Button
        Me.FEMealOutSide_EN = New System.Windows.Forms.Button
        Me.FEFoodMilK_EN = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.grpClothingExpenses = New System.Windows.Forms.GroupBox
        Me.uccExp_LaundAndDryClen = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccExp_ChothingForKids = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccExp_WorkClothis = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccExp_ClothingForYou = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.cboExp_LaundAndDryClen = New System.Windows.Forms.ComboBox
        Me.cboExp_WorkClothis = New System.Windows.Forms.ComboBox
        Me.cboExp_ChothingForKids = New System.Windows.Forms.ComboBox
        Me.cboExp_ClothingForYou = New System.Windows.Forms.ComboBox
        Me.uneCE_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.CETotal_EN = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.CELaundAndDryClen_EN = New System.Windows.Forms.Button
        Me.CEWorkClothis_EN = New System.Windows.Forms.Button
        Me.CEChothingForKids_EN = New System.Windows.Forms.Button
        Me.CEClothingForYou_EN = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.grpMisc = New System.Windows.Forms.GroupBox
        Me.uccME_Cigrate = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_LifeInsBenficiary = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_Other3 = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_UnionDues = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_ExtraCurActivities = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_PetExpenses = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_BarberShop = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_Other2 = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_ChildrenAllowance = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_SchoolActivitiesFee = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_FamilyGifes = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_NewsPaper = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_Other1 = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_Entertment = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_SchoolSup = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_Other4 = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_RetireContribution = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_ChrchContribution = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_Alochol = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccME_DisabilityIns = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.cboME_Cigrate = New System.Windows.Forms.ComboBox
        Me.uccME_SchoolTution = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.cboME_PetExpenses = New System.Windows.Forms.ComboBox
        Me.cboME_LifeInsBenficiary = New System.Windows.Forms.ComboBox
        Me.cboME_FamilyGifes = New System.Windows.Forms.ComboBox
        Me.cboME_Other4 = New System.Windows.Forms.ComboBox
        Me.cboME_BarberShop = New System.Windows.Forms.ComboBox
        Me.cboME_RetireContribution = New System.Windows.Forms.ComboBox
        Me.cboME_Other3 = New System.Windows.Forms.ComboBox
        Me.cboME_NewsPaper = New System.Windows.Forms.ComboBox
        Me.cboME_UnionDues = New System.Windows.Forms.ComboBox
        Me.cboME_Other1 = New System.Windows.Forms.ComboBox
        Me.cboME_ChrchContribution = New System.Windows.Forms.ComboBox
        Me.cboME_Entertment = New System.Windows.Forms.ComboBox
        Me.cboME_Other2 = New System.Windows.Forms.ComboBox
        Me.cboME_ExtraCurActivities = New System.Windows.Forms.ComboBox
        Me.cboME_ChildrenAllowance = New System.Windows.Forms.ComboBox
        Me.cboME_Alochol = New System.Windows.Forms.ComboBox
        Me.cboME_SchoolSup = New System.Windows.Forms.ComboBox
        Me.cboME_DisabilityIns = New System.Windows.Forms.ComboBox
        Me.cboME_SchoolActivitiesFee = New System.Windows.Forms.ComboBox
        Me.cboME_SchoolTution = New System.Windows.Forms.ComboBox
        Me.UltraNumericEditor5 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraNumericEditor4 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraNumericEditor3 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraNumericEditor2 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtME_Other4 = New System.Windows.Forms.TextBox
        Me.txtME_Other3 = New System.Windows.Forms.TextBox
        Me.txtME_Other2 = New System.Windows.Forms.TextBox
        Me.txtME_Other1 = New System.Windows.Forms.TextBox
        Me.uneME_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtME_LifeInsBenficiary = New System.Windows.Forms.TextBox
        Me.METotal_EN = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.MEUnionDues_EN = New System.Windows.Forms.Button
        Me.MEAlochol_EN = New System.Windows.Forms.Button
        Me.MENewsPaper_EN = New System.Windows.Forms.Button
        Me.MEOther4_EN = New System.Windows.Forms.Button
        Me.MEChildrenAllowance_EN = New System.Windows.Forms.Button
        Me.MECigrate_EN = New System.Windows.Forms.Button
        Me.MEChrchContribution_EN = New System.Windows.Forms.Button
        Me.MEOther3_EN = New System.Windows.Forms.Button
        Me.MEEntertment_EN = New System.Windows.Forms.Button
        Me.MEPetExpenses_EN = New System.Windows.Forms.Button
        Me.MEExtraCurActivities_EN = New System.Windows.Forms.Button
        Me.MEOther1_EN = New System.Windows.Forms.Button
        Me.MELifeInsBenficiary_EN = New System.Windows.Forms.Button
        Me.MERetireContribution_EN = New System.Windows.Forms.Button
        Me.MESchoolSup_EN = New System.Windows.Forms.Button
        Me.MEOther2_EN = New System.Windows.Forms.Button
        Me.MEDisabilityIns_EN = New System.Windows.Forms.Button
        Me.MEFamilyGifes_EN = New System.Windows.Forms.Button
        Me.MESchoolActivitiesFee_EN = New System.Windows.Forms.Button
        Me.MEBarberShop_EN = New System.Windows.Forms.Button
        Me.MESchoolTution_EN = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.grpTransportationExpenses = New System.Windows.Forms.GroupBox
        Me.uccAE_FareParking = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccAE_Gas = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccAE_Repair = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccAE_Other = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccAE_CarPayment = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.cboAE_Other = New System.Windows.Forms.ComboBox
        Me.cboAE_FareParking = New System.Windows.Forms.ComboBox
        Me.cboAE_Repair = New System.Windows.Forms.ComboBox
        Me.cboAE_Gas = New System.Windows.Forms.ComboBox
        Me.cboAE_CarPayment = New System.Windows.Forms.ComboBox
        Me.uccAE_Ins = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.cboAE_Ins = New System.Windows.Forms.ComboBox
        Me.uneAE_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtAE_Car3 = New System.Windows.Forms.TextBox
        Me.txtAE_Car2 = New System.Windows.Forms.TextBox
        Me.txtAE_Car1 = New System.Windows.Forms.TextBox
        Me.txtAE_Other = New System.Windows.Forms.TextBox
        Me.AETotal_EN = New System.Windows.Forms.Button
        Me.Label41 = New System.Windows.Forms.Label
        Me.AEOther_EN = New System.Windows.Forms.Button
        Me.AEFareParking_EN = New System.Windows.Forms.Button
        Me.AEGas_EN = New System.Windows.Forms.Button
        Me.AECarPayment_EN = New System.Windows.Forms.Button
        Me.AERepair_EN = New System.Windows.Forms.Button
        Me.AEIns_EN = New System.Windows.Forms.Button
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.grpUtilitiesExpenses = New System.Windows.Forms.GroupBox
        Me.uccUE_Other = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccUE_Telephone = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccUE_CableTV = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccUE_Gas = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccUE_InternetService = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccUE_Electricity = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccUE_MobliePhone = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccUE_Water = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uncUE_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.cboUE_Other = New System.Windows.Forms.ComboBox
        Me.cboUE_CableTV = New System.Windows.Forms.ComboBox
        Me.cboUE_InternetService = New System.Windows.Forms.ComboBox
        Me.cboUE_MobliePhone = New System.Windows.Forms.ComboBox
        Me.cboUE_Telephone = New System.Windows.Forms.ComboBox
        Me.cboUE_Electricity = New System.Windows.Forms.ComboBox
        Me.cboUE_Gas = New System.Windows.Forms.ComboBox
        Me.cboUE_Water = New System.Windows.Forms.ComboBox
        Me.txtUE_Other = New System.Windows.Forms.TextBox
        Me.UETotal_EN = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.UEOther_EN = New System.Windows.Forms.Button
        Me.UECableTV_EN = New System.Windows.Forms.Button
        Me.UEInternetService_EN = New System.Windows.Forms.Button
        Me.UEMobliePhone_EN = New System.Windows.Forms.Button
        Me.UETelephone_EN = New System.Windows.Forms.Button
        Me.UElectricity_EN = New System.Windows.Forms.Button
        Me.UEGas_EN = New System.Windows.Forms.Button
        Me.UEWater_EN = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.grpHousingExp = New System.Windows.Forms.GroupBox
        Me.uccHE_Other = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccHE_Rent = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccHE_InsTaxes = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccHE_HomeAssocFee = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccHE_YardWorketc = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccHE_SecondMortgage = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccHE_Repair = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uccHE_FirstMortgage = New ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
        Me.uneHE_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtHE_Other = New System.Windows.Forms.TextBox
        Me.HETotal_EN = New System.Windows.Forms.Button
        Me.cboHE_Other = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.cboHE_InsTaxes = New System.Windows.Forms.ComboBox
        Me.cboHE_YardWorketc = New System.Windows.Forms.ComboBox
        Me.cboHE_Repair = New System.Windows.Forms.ComboBox
        Me.cboHE_Rent = New System.Windows.Forms.ComboBox
        Me.cboHE_SecondMortgage = New System.Windows.Forms.ComboBox
        Me.cboHE_HomeAssocFee = New System.Windows.Forms.ComboBox
        Me.HEOther_EN = New System.Windows.Forms.Button
        Me.HEInsTaxes_EN = New System.Windows.Forms.Button
        Me.HEYardWorketc_EN = New System.Windows.Forms.Button
        Me.HERepair_EN = New System.Windows.Forms.Button
        Me.HERent_EN = New System.Windows.Forms.Button
        Me.HESecondMortgage_EN = New System.Windows.Forms.Button
        Me.HEHomeAssocFee_EN = New System.Windows.Forms.Button
        Me.HEFirstMortgage_EN = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.ExpensesTotal_EN = New System.Windows.Forms.Button
        Me.uneExpenses_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.grpLabels.SuspendLayout()
        Me.grpExpenses.SuspendLayout()
        Me.grpFoddExpenses.SuspendLayout()
        CType(Me.uneFE_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpClothingExpenses.SuspendLayout()
        CType(Me.uneCE_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMisc.SuspendLayout()
        CType(Me.UltraNumericEditor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraNumericEditor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraNumericEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraNumericEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneME_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTransportationExpenses.SuspendLayout()
        CType(Me.uneAE_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUtilitiesExpenses.SuspendLayout()
        CType(Me.uncUE_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHousingExp.SuspendLayout()
        CType(Me.uneHE_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneExpenses_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(13, 2094)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(360, 15)
        Me.Label55.TabIndex = 20
        Me.Label55.Text = "Notes (for internal use only - will not be printed with Finances) :"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cboHE_FirstMortgage
        '
        Me.cboHE_FirstMortgage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHE_FirstMortgage.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHE_FirstMortgage.FormattingEnabled = True
        Me.cboHE_FirstMortgage.Location = New System.Drawing.Point(523, 35)
        Me.cboHE_FirstMortgage.Name = "cboHE_FirstMortgage"
        Me.cboHE_FirstMortgage.Size = New System.Drawing.Size(119, 23)
        Me.cboHE_FirstMortgage.TabIndex = 1
        '
        'grpLabels
        '
        Me.grpLabels.Controls.Add(Me.Label1)
        Me.grpLabels.Controls.Add(Me.Label22)
        Me.grpLabels.Controls.Add(Me.Label24)
        Me.grpLabels.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLabels.Location = New System.Drawing.Point(11, 14)
        Me.grpLabels.Margin = New System.Windows.Forms.Padding(4)
        Me.grpLabels.Name = "grpLabels"
        Me.grpLabels.Padding = New System.Windows.Forms.Padding(4)
        Me.grpLabels.Size = New System.Drawing.Size(752, 74)
        Me.grpLabels.TabIndex = 17
        Me.grpLabels.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(11, 50)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(387, 15)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "     If you are listing anticipated expenses, select appropriate option."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Image = CType(resources.GetObject("Label22.Image"), System.Drawing.Image)
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Location = New System.Drawing.Point(11, 31)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(382, 15)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "     Use a monthly average for items that vary from month to month."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Image = CType(resources.GetObject("Label24.Image"), System.Drawing.Image)
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.Location = New System.Drawing.Point(11, 14)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(719, 15)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "     Do NOT list any expenses for the other party, or children who live with the" & _
            "other party unless you are paying those expenses."
        '
        'grpExpenses
        '
        Me.grpExpenses.Controls.Add(Me.grpFoddExpenses)
        Me.grpExpenses.Controls.Add(Me.grpClothingExpenses)
        Me.grpExpenses.Controls.Add(Me.grpMisc)
        Me.grpExpenses.Controls.Add(Me.grpTransportationExpenses)
        Me.grpExpenses.Controls.Add(Me.grpUtilitiesExpenses)
        Me.grpExpenses.Controls.Add(Me.grpHousingExp)
        Me.grpExpenses.Controls.Add(Me.Label56)
        Me.grpExpenses.Controls.Add(Me.ExpensesTotal_EN)
        Me.grpExpenses.Controls.Add(Me.uneExpenses_Total)
        Me.grpExpenses.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpExpenses.Location = New System.Drawing.Point(11, 93)
        Me.grpExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.grpExpenses.Name = "grpExpenses"
        Me.grpExpenses.Padding = New System.Windows.Forms.Padding(4)
        Me.grpExpenses.Size = New System.Drawing.Size(752, 1997)
        Me.grpExpenses.TabIndex = 0
        Me.grpExpenses.TabStop = False
        '
        'grpFoddExpenses
        '
        Me.grpFoddExpenses.Controls.Add(Me.uccFE_MealOutSide)
        Me.grpFoddExpenses.Controls.Add(Me.uccFE_SchoolLunches)
        Me.grpFoddExpenses.Controls.Add(Me.uccFE_FoodMile)
        Me.grpFoddExpenses.Controls.Add(Me.cboFE_SchoolLunches)
        Me.grpFoddExpenses.Controls.Add(Me.cboFE_MealOutSide)
        Me.grpFoddExpenses.Controls.Add(Me.cboFE_FoodMilk)
        Me.grpFoddExpenses.Controls.Add(Me.uneFE_Total)
        Me.grpFoddExpenses.Controls.Add(Me.FETotal_EN)
        Me.grpFoddExpenses.Controls.Add(Me.Label3)
        Me.grpFoddExpenses.Controls.Add(Me.FESchoolLunches_EN)
        Me.grpFoddExpenses.Controls.Add(Me.FEMealOutSide_EN)
        Me.grpFoddExpenses.Controls.Add(Me.FEFoodMilK_EN)
        Me.grpFoddExpenses.Controls.Add(Me.Label11)
        Me.grpFoddExpenses.Controls.Add(Me.Label12)
        Me.grpFoddExpenses.Controls.Add(Me.Label13)
        Me.grpFoddExpenses.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFoddExpenses.Location = New System.Drawing.Point(5, 607)
        Me.grpFoddExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.grpFoddExpenses.Name = "grpFoddExpenses"
        Me.grpFoddExpenses.Padding = New System.Windows.Forms.Padding(4)
        Me.grpFoddExpenses.Size = New System.Drawing.Size(739, 143)
        Me.grpFoddExpenses.TabIndex = 2
        Me.grpFoddExpenses.TabStop = False
        Me.grpFoddExpenses.Text = "C. Food  Expenses"
        '
        'uccFE_MealOutSide
        '
        Me.uccFE_MealOutSide.BackColor = System.Drawing.Color.Transparent
        Me.uccFE_MealOutSide.Location = New System.Drawing.Point(395, 74)
        Me.uccFE_MealOutSide.Name = "uccFE_MealOutSide"
        Me.uccFE_MealOutSide.ShowCalc = True
        Me.uccFE_MealOutSide.ShowHelp = True
        Me.uccFE_MealOutSide.Size = New System.Drawing.Size(128, 27)
        Me.uccFE_MealOutSide.TabIndex = 4
        '
        'uccFE_SchoolLunches
        '
        Me.uccFE_SchoolLunches.BackColor = System.Drawing.Color.Transparent
        Me.uccFE_SchoolLunches.Location = New System.Drawing.Point(395, 45)
        Me.uccFE_SchoolLunches.Name = "uccFE_SchoolLunches"
        Me.uccFE_SchoolLunches.ShowCalc = True
        Me.uccFE_SchoolLunches.ShowHelp = True
        Me.uccFE_SchoolLunches.Size = New System.Drawing.Size(128, 27)
        Me.uccFE_SchoolLunches.TabIndex = 2
        '
        'uccFE_FoodMile
        '
        Me.uccFE_FoodMile.BackColor = System.Drawing.Color.Transparent
        Me.uccFE_FoodMile.Location = New System.Drawing.Point(395, 17)
        Me.uccFE_FoodMile.Name = "uccFE_FoodMile"
        Me.uccFE_FoodMile.ShowCalc = True
        Me.uccFE_FoodMile.ShowHelp = True
        Me.uccFE_FoodMile.Size = New System.Drawing.Size(128, 27)
        Me.uccFE_FoodMile.TabIndex = 0
        '
        'cboFE_SchoolLunches
        '
        Me.cboFE_SchoolLunches.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFE_SchoolLunches.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFE_SchoolLunches.FormattingEnabled = True
        Me.cboFE_SchoolLunches.Location = New System.Drawing.Point(523, 48)
        Me.cboFE_SchoolLunches.Name = "cboFE_SchoolLunches"
        Me.cboFE_SchoolLunches.Size = New System.Drawing.Size(119, 23)
        Me.cboFE_SchoolLunches.TabIndex = 3
        '
        'cboFE_MealOutSide
        '
        Me.cboFE_MealOutSide.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFE_MealOutSide.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFE_MealOutSide.FormattingEnabled = True
        Me.cboFE_MealOutSide.Location = New System.Drawing.Point(523, 77)
        Me.cboFE_MealOutSide.Name = "cboFE_MealOutSide"
        Me.cboFE_MealOutSide.Size = New System.Drawing.Size(119, 23)
        Me.cboFE_MealOutSide.TabIndex = 5
        '
        'cboFE_FoodMilk
        '
        Me.cboFE_FoodMilk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFE_FoodMilk.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFE_FoodMilk.FormattingEnabled = True
        Me.cboFE_FoodMilk.Location = New System.Drawing.Point(523, 19)
        Me.cboFE_FoodMilk.Name = "cboFE_FoodMilk"
        Me.cboFE_FoodMilk.Size = New System.Drawing.Size(119, 23)
        Me.cboFE_FoodMilk.TabIndex = 1
        '
        'uneFE_Total
        '
        Appearance57.BackColor = System.Drawing.Color.Red
        Appearance57.BackColorDisabled = System.Drawing.Color.Red
        Appearance57.FontData.BoldAsString = "False"
        Appearance57.FontData.Name = "Courier New"
        Appearance57.ForeColorDisabled = System.Drawing.Color.White
        Me.uneFE_Total.Appearance = Appearance57
        Me.uneFE_Total.BackColor = System.Drawing.Color.Red
        Me.uneFE_Total.Enabled = False
        Me.uneFE_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneFE_Total.FormatString = "#,##0;-#,##0"
        Me.uneFE_Total.Location = New System.Drawing.Point(410, 110)
        Me.uneFE_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneFE_Total.Name = "uneFE_Total"
        Me.uneFE_Total.Nullable = True
        Me.uneFE_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneFE_Total.Size = New System.Drawing.Size(113, 23)
        Me.uneFE_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneFE_Total.TabIndex = 46
        Me.uneFE_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneFE_Total.Value = Nothing
        '
        'FETotal_EN
        '
        Me.FETotal_EN.Location = New System.Drawing.Point(529, 112)
        Me.FETotal_EN.Name = "FETotal_EN"
        Me.FETotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.FETotal_EN.TabIndex = 5
        Me.FETotal_EN.TabStop = False
        Me.FETotal_EN.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(357, 115)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Total"
        '
        'FESchoolLunches_EN
        '
        Me.FESchoolLunches_EN.Location = New System.Drawing.Point(650, 48)
        Me.FESchoolLunches_EN.Name = "FESchoolLunches_EN"
        Me.FESchoolLunches_EN.Size = New System.Drawing.Size(20, 21)
        Me.FESchoolLunches_EN.TabIndex = 5
        Me.FESchoolLunches_EN.TabStop = False
        Me.FESchoolLunches_EN.UseVisualStyleBackColor = True
        '
        'FEMealOutSide_EN
        '
        Me.FEMealOutSide_EN.Location = New System.Drawing.Point(650, 77)
        Me.FEMealOutSide_EN.Name = "FEMealOutSide_EN"
        Me.FEMealOutSide_EN.Size = New System.Drawing.Size(20, 21)
        Me.FEMealOutSide_EN.TabIndex = 5
        Me.FEMealOutSide_EN.TabStop = False
        Me.FEMealOutSide_EN.UseVisualStyleBackColor = True
        '
        'FEFoodMilK_EN
        '
        Me.FEFoodMilK_EN.Location = New System.Drawing.Point(650, 19)
        Me.FEFoodMilK_EN.Name = "FEFoodMilK_EN"
        Me.FEFoodMilK_EN.Size = New System.Drawing.Size(20, 21)
        Me.FEFoodMilK_EN.TabIndex = 5
        Me.FEFoodMilK_EN.TabStop = False
        Me.FEFoodMilK_EN.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 79)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(134, 15)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "3. Meals outside home"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 50)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 15)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "2. School lunches"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 22)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(217, 15)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "1. Food, milk, and household supplies"
        '
        'grpClothingExpenses
        '
        Me.grpClothingExpenses.Controls.Add(Me.uccExp_LaundAndDryClen)
        Me.grpClothingExpenses.Controls.Add(Me.uccExp_ChothingForKids)
        Me.grpClothingExpenses.Controls.Add(Me.uccExp_WorkClothis)
        Me.grpClothingExpenses.Controls.Add(Me.uccExp_ClothingForYou)
        Me.grpClothingExpenses.Controls.Add(Me.cboExp_LaundAndDryClen)
        Me.grpClothingExpenses.Controls.Add(Me.cboExp_WorkClothis)
        Me.grpClothingExpenses.Controls.Add(Me.cboExp_ChothingForKids)
        Me.grpClothingExpenses.Controls.Add(Me.cboExp_ClothingForYou)
        Me.grpClothingExpenses.Controls.Add(Me.uneCE_Total)
        Me.grpClothingExpenses.Controls.Add(Me.CETotal_EN)
        Me.grpClothingExpenses.Controls.Add(Me.Label10)
        Me.grpClothingExpenses.Controls.Add(Me.CELaundAndDryClen_EN)
        Me.grpClothingExpenses.Controls.Add(Me.CEWorkClothis_EN)
        Me.grpClothingExpenses.Controls.Add(Me.CEChothingForKids_EN)
        Me.grpClothingExpenses.Controls.Add(Me.CEClothingForYou_EN)
        Me.grpClothingExpenses.Controls.Add(Me.Label14)
        Me.grpClothingExpenses.Controls.Add(Me.Label15)
        Me.grpClothingExpenses.Controls.Add(Me.Label16)
        Me.grpClothingExpenses.Controls.Add(Me.Label17)
        Me.grpClothingExpenses.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpClothingExpenses.Location = New System.Drawing.Point(5, 754)
        Me.grpClothingExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.grpClothingExpenses.Name = "grpClothingExpenses"
        Me.grpClothingExpenses.Padding = New System.Windows.Forms.Padding(4)
        Me.grpClothingExpenses.Size = New System.Drawing.Size(739, 173)
        Me.grpClothingExpenses.TabIndex = 3
        Me.grpClothingExpenses.TabStop = False
        Me.grpClothingExpenses.Text = "D. Clothing"
        '
        'uccExp_LaundAndDryClen
        '
        Me.uccExp_LaundAndDryClen.BackColor = System.Drawing.Color.Transparent
        Me.uccExp_LaundAndDryClen.Location = New System.Drawing.Point(395, 104)
        Me.uccExp_LaundAndDryClen.Name = "uccExp_LaundAndDryClen"
        Me.uccExp_LaundAndDryClen.ShowCalc = True
        Me.uccExp_LaundAndDryClen.ShowHelp = True
        Me.uccExp_LaundAndDryClen.Size = New System.Drawing.Size(128, 27)
        Me.uccExp_LaundAndDryClen.TabIndex = 6
        '
        'uccExp_ChothingForKids
        '
        Me.uccExp_ChothingForKids.BackColor = System.Drawing.Color.Transparent
        Me.uccExp_ChothingForKids.Location = New System.Drawing.Point(395, 75)
        Me.uccExp_ChothingForKids.Name = "uccExp_ChothingForKids"
        Me.uccExp_ChothingForKids.ShowCalc = True
        Me.uccExp_ChothingForKids.ShowHelp = True
        Me.uccExp_ChothingForKids.Size = New System.Drawing.Size(128, 27)
        Me.uccExp_ChothingForKids.TabIndex = 4
        '
        'uccExp_WorkClothis
        '
        Me.uccExp_WorkClothis.BackColor = System.Drawing.Color.Transparent
        Me.uccExp_WorkClothis.Location = New System.Drawing.Point(395, 46)
        Me.uccExp_WorkClothis.Name = "uccExp_WorkClothis"
        Me.uccExp_WorkClothis.ShowCalc = True
        Me.uccExp_WorkClothis.ShowHelp = True
        Me.uccExp_WorkClothis.Size = New System.Drawing.Size(128, 27)
        Me.uccExp_WorkClothis.TabIndex = 2
        '
        'uccExp_ClothingForYou
        '
        Me.uccExp_ClothingForYou.BackColor = System.Drawing.Color.Transparent
        Me.uccExp_ClothingForYou.Location = New System.Drawing.Point(395, 18)
        Me.uccExp_ClothingForYou.Name = "uccExp_ClothingForYou"
        Me.uccExp_ClothingForYou.ShowCalc = True
        Me.uccExp_ClothingForYou.ShowHelp = True
        Me.uccExp_ClothingForYou.Size = New System.Drawing.Size(128, 27)
        Me.uccExp_ClothingForYou.TabIndex = 0
        '
        'cboExp_LaundAndDryClen
        '
        Me.cboExp_LaundAndDryClen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExp_LaundAndDryClen.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExp_LaundAndDryClen.FormattingEnabled = True
        Me.cboExp_LaundAndDryClen.Location = New System.Drawing.Point(523, 105)
        Me.cboExp_LaundAndDryClen.Name = "cboExp_LaundAndDryClen"
        Me.cboExp_LaundAndDryClen.Size = New System.Drawing.Size(119, 23)
        Me.cboExp_LaundAndDryClen.TabIndex = 7
        '
        'cboExp_WorkClothis
        '
        Me.cboExp_WorkClothis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExp_WorkClothis.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExp_WorkClothis.FormattingEnabled = True
        Me.cboExp_WorkClothis.Location = New System.Drawing.Point(523, 49)
        Me.cboExp_WorkClothis.Name = "cboExp_WorkClothis"
        Me.cboExp_WorkClothis.Size = New System.Drawing.Size(119, 23)
        Me.cboExp_WorkClothis.TabIndex = 3
        '
        'cboExp_ChothingForKids
        '
        Me.cboExp_ChothingForKids.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExp_ChothingForKids.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExp_ChothingForKids.FormattingEnabled = True
        Me.cboExp_ChothingForKids.Location = New System.Drawing.Point(523, 78)
        Me.cboExp_ChothingForKids.Name = "cboExp_ChothingForKids"
        Me.cboExp_ChothingForKids.Size = New System.Drawing.Size(119, 23)
        Me.cboExp_ChothingForKids.TabIndex = 5
        '
        'cboExp_ClothingForYou
        '
        Me.cboExp_ClothingForYou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExp_ClothingForYou.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExp_ClothingForYou.FormattingEnabled = True
        Me.cboExp_ClothingForYou.Location = New System.Drawing.Point(523, 20)
        Me.cboExp_ClothingForYou.Name = "cboExp_ClothingForYou"
        Me.cboExp_ClothingForYou.Size = New System.Drawing.Size(119, 23)
        Me.cboExp_ClothingForYou.TabIndex = 1
        '
        'uneCE_Total
        '
        Appearance25.BackColor = System.Drawing.Color.Red
        Appearance25.BackColorDisabled = System.Drawing.Color.Red
        Appearance25.FontData.BoldAsString = "False"
        Appearance25.FontData.Name = "Courier New"
        Appearance25.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCE_Total.Appearance = Appearance25
        Me.uneCE_Total.BackColor = System.Drawing.Color.Red
        Me.uneCE_Total.Enabled = False
        Me.uneCE_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCE_Total.FormatString = "#,##0;-#,##0"
        Me.uneCE_Total.Location = New System.Drawing.Point(410, 142)
        Me.uneCE_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneCE_Total.Name = "uneCE_Total"
        Me.uneCE_Total.Nullable = True
        Me.uneCE_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCE_Total.Size = New System.Drawing.Size(113, 23)
        Me.uneCE_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneCE_Total.TabIndex = 46
        Me.uneCE_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCE_Total.Value = Nothing
        '
        'CETotal_EN
        '
        Me.CETotal_EN.Location = New System.Drawing.Point(529, 142)
        Me.CETotal_EN.Name = "CETotal_EN"
        Me.CETotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.CETotal_EN.TabIndex = 5
        Me.CETotal_EN.TabStop = False
        Me.CETotal_EN.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(357, 146)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 15)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Total"
        '
        'CELaundAndDryClen_EN
        '
        Me.CELaundAndDryClen_EN.Location = New System.Drawing.Point(650, 105)
        Me.CELaundAndDryClen_EN.Name = "CELaundAndDryClen_EN"
        Me.CELaundAndDryClen_EN.Size = New System.Drawing.Size(20, 21)
        Me.CELaundAndDryClen_EN.TabIndex = 5
        Me.CELaundAndDryClen_EN.TabStop = False
        Me.CELaundAndDryClen_EN.UseVisualStyleBackColor = True
        '
        'CEWorkClothis_EN
        '
        Me.CEWorkClothis_EN.Location = New System.Drawing.Point(650, 49)
        Me.CEWorkClothis_EN.Name = "CEWorkClothis_EN"
        Me.CEWorkClothis_EN.Size = New System.Drawing.Size(20, 21)
        Me.CEWorkClothis_EN.TabIndex = 5
        Me.CEWorkClothis_EN.TabStop = False
        Me.CEWorkClothis_EN.UseVisualStyleBackColor = True
        '
        'CEChothingForKids_EN
        '
        Me.CEChothingForKids_EN.Location = New System.Drawing.Point(650, 78)
        Me.CEChothingForKids_EN.Name = "CEChothingForKids_EN"
        Me.CEChothingForKids_EN.Size = New System.Drawing.Size(20, 21)
        Me.CEChothingForKids_EN.TabIndex = 5
        Me.CEChothingForKids_EN.TabStop = False
        Me.CEChothingForKids_EN.UseVisualStyleBackColor = True
        '
        'CEClothingForYou_EN
        '
        Me.CEClothingForYou_EN.Location = New System.Drawing.Point(650, 20)
        Me.CEClothingForYou_EN.Name = "CEClothingForYou_EN"
        Me.CEClothingForYou_EN.Size = New System.Drawing.Size(20, 21)
        Me.CEClothingForYou_EN.TabIndex = 5
        Me.CEClothingForYou_EN.TabStop = False
        Me.CEClothingForYou_EN.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 124)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(163, 15)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "4. Laundry and dry-cleaning"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 91)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(216, 15)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "3. Clothing for children living with you"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 60)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(208, 15)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "2. Uniforms or special work clothes"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(13, 30)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(108, 15)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "1. Clothing for you"
        '
        'grpMisc
        '
        Me.grpMisc.Controls.Add(Me.uccME_Cigrate)
        Me.grpMisc.Controls.Add(Me.uccME_LifeInsBenficiary)
        Me.grpMisc.Controls.Add(Me.uccME_Other3)
        Me.grpMisc.Controls.Add(Me.uccME_UnionDues)
        Me.grpMisc.Controls.Add(Me.uccME_ExtraCurActivities)
        Me.grpMisc.Controls.Add(Me.uccME_PetExpenses)
        Me.grpMisc.Controls.Add(Me.uccME_BarberShop)
        Me.grpMisc.Controls.Add(Me.uccME_Other2)
        Me.grpMisc.Controls.Add(Me.uccME_ChildrenAllowance)
        Me.grpMisc.Controls.Add(Me.uccME_SchoolActivitiesFee)
        Me.grpMisc.Controls.Add(Me.uccME_FamilyGifes)
        Me.grpMisc.Controls.Add(Me.uccME_NewsPaper)
        Me.grpMisc.Controls.Add(Me.uccME_Other1)
        Me.grpMisc.Controls.Add(Me.uccME_Entertment)
        Me.grpMisc.Controls.Add(Me.uccME_SchoolSup)
        Me.grpMisc.Controls.Add(Me.uccME_Other4)
        Me.grpMisc.Controls.Add(Me.uccME_RetireContribution)
        Me.grpMisc.Controls.Add(Me.uccME_ChrchContribution)
        Me.grpMisc.Controls.Add(Me.uccME_Alochol)
        Me.grpMisc.Controls.Add(Me.uccME_DisabilityIns)
        Me.grpMisc.Controls.Add(Me.cboME_Cigrate)
        Me.grpMisc.Controls.Add(Me.uccME_SchoolTution)
        Me.grpMisc.Controls.Add(Me.cboME_PetExpenses)
        Me.grpMisc.Controls.Add(Me.cboME_LifeInsBenficiary)
        Me.grpMisc.Controls.Add(Me.cboME_FamilyGifes)
        Me.grpMisc.Controls.Add(Me.cboME_Other4)
        Me.grpMisc.Controls.Add(Me.cboME_BarberShop)
        Me.grpMisc.Controls.Add(Me.cboME_RetireContribution)
        Me.grpMisc.Controls.Add(Me.cboME_Other3)
        Me.grpMisc.Controls.Add(Me.cboME_NewsPaper)
        Me.grpMisc.Controls.Add(Me.cboME_UnionDues)
        Me.grpMisc.Controls.Add(Me.cboME_Other1)
        Me.grpMisc.Controls.Add(Me.cboME_ChrchContribution)
        Me.grpMisc.Controls.Add(Me.cboME_Entertment)
        Me.grpMisc.Controls.Add(Me.cboME_Other2)
        Me.grpMisc.Controls.Add(Me.cboME_ExtraCurActivities)
        Me.grpMisc.Controls.Add(Me.cboME_ChildrenAllowance)
        Me.grpMisc.Controls.Add(Me.cboME_Alochol)
        Me.grpMisc.Controls.Add(Me.cboME_SchoolSup)
        Me.grpMisc.Controls.Add(Me.cboME_DisabilityIns)
        Me.grpMisc.Controls.Add(Me.cboME_SchoolActivitiesFee)
        Me.grpMisc.Controls.Add(Me.cboME_SchoolTution)
        Me.grpMisc.Controls.Add(Me.UltraNumericEditor5)
        Me.grpMisc.Controls.Add(Me.UltraNumericEditor4)
        Me.grpMisc.Controls.Add(Me.UltraNumericEditor3)
        Me.grpMisc.Controls.Add(Me.UltraNumericEditor2)
        Me.grpMisc.Controls.Add(Me.txtME_Other4)
        Me.grpMisc.Controls.Add(Me.txtME_Other3)
        Me.grpMisc.Controls.Add(Me.txtME_Other2)
        Me.grpMisc.Controls.Add(Me.txtME_Other1)
        Me.grpMisc.Controls.Add(Me.uneME_Total)
        Me.grpMisc.Controls.Add(Me.txtME_LifeInsBenficiary)
        Me.grpMisc.Controls.Add(Me.METotal_EN)
        Me.grpMisc.Controls.Add(Me.Label19)
        Me.grpMisc.Controls.Add(Me.MEUnionDues_EN)
        Me.grpMisc.Controls.Add(Me.MEAlochol_EN)
        Me.grpMisc.Controls.Add(Me.MENewsPaper_EN)
        Me.grpMisc.Controls.Add(Me.MEOther4_EN)
        Me.grpMisc.Controls.Add(Me.MEChildrenAllowance_EN)
        Me.grpMisc.Controls.Add(Me.MECigrate_EN)
        Me.grpMisc.Controls.Add(Me.MEChrchContribution_EN)
        Me.grpMisc.Controls.Add(Me.MEOther3_EN)
        Me.grpMisc.Controls.Add(Me.MEEntertment_EN)
        Me.grpMisc.Controls.Add(Me.MEPetExpenses_EN)
        Me.grpMisc.Controls.Add(Me.MEExtraCurActivities_EN)
        Me.grpMisc.Controls.Add(Me.MEOther1_EN)
        Me.grpMisc.Controls.Add(Me.MELifeInsBenficiary_EN)
        Me.grpMisc.Controls.Add(Me.MERetireContribution_EN)
        Me.grpMisc.Controls.Add(Me.MESchoolSup_EN)
        Me.grpMisc.Controls.Add(Me.MEOther2_EN)
        Me.grpMisc.Controls.Add(Me.MEDisabilityIns_EN)
        Me.grpMisc.Controls.Add(Me.MEFamilyGifes_EN)
        Me.grpMisc.Controls.Add(Me.MESchoolActivitiesFee_EN)
        Me.grpMisc.Controls.Add(Me.MEBarberShop_EN)
        Me.grpMisc.Controls.Add(Me.MESchoolTution_EN)
        Me.grpMisc.Controls.Add(Me.Label52)
        Me.grpMisc.Controls.Add(Me.Label64)
        Me.grpMisc.Controls.Add(Me.Label20)
        Me.grpMisc.Controls.Add(Me.Label51)
        Me.grpMisc.Controls.Add(Me.Label62)
        Me.grpMisc.Controls.Add(Me.Label23)
        Me.grpMisc.Controls.Add(Me.Label50)
        Me.grpMisc.Controls.Add(Me.Label60)
        Me.grpMisc.Controls.Add(Me.Label25)
        Me.grpMisc.Controls.Add(Me.Label59)
        Me.grpMisc.Controls.Add(Me.Label48)
        Me.grpMisc.Controls.Add(Me.Label47)
        Me.grpMisc.Controls.Add(Me.Label58)
        Me.grpMisc.Controls.Add(Me.Label32)
        Me.grpMisc.Controls.Add(Me.Label54)
        Me.grpMisc.Controls.Add(Me.Label26)
        Me.grpMisc.Controls.Add(Me.Label53)
        Me.grpMisc.Controls.Add(Me.Label33)
        Me.grpMisc.Controls.Add(Me.Label40)
        Me.grpMisc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMisc.Location = New System.Drawing.Point(5, 1285)
        Me.grpMisc.Margin = New System.Windows.Forms.Padding(4)
        Me.grpMisc.Name = "grpMisc"
        Me.grpMisc.Padding = New System.Windows.Forms.Padding(4)
        Me.grpMisc.Size = New System.Drawing.Size(739, 672)
        Me.grpMisc.TabIndex = 5
        Me.grpMisc.TabStop = False
        Me.grpMisc.Text = "F. Miscellaneous Expenses"
        '
        'uccME_Cigrate
        '
        Me.uccME_Cigrate.BackColor = System.Drawing.Color.Transparent
        Me.uccME_Cigrate.Location = New System.Drawing.Point(395, 454)
        Me.uccME_Cigrate.Name = "uccME_Cigrate"
        Me.uccME_Cigrate.ShowCalc = True
        Me.uccME_Cigrate.ShowHelp = True
        Me.uccME_Cigrate.Size = New System.Drawing.Size(128, 27)
        Me.uccME_Cigrate.TabIndex = 31
        '
        'uccME_LifeInsBenficiary
        '
        Me.uccME_LifeInsBenficiary.BackColor = System.Drawing.Color.Transparent
        Me.uccME_LifeInsBenficiary.Location = New System.Drawing.Point(395, 222)
        Me.uccME_LifeInsBenficiary.Name = "uccME_LifeInsBenficiary"
        Me.uccME_LifeInsBenficiary.ShowCalc = True
        Me.uccME_LifeInsBenficiary.ShowHelp = True
        Me.uccME_LifeInsBenficiary.Size = New System.Drawing.Size(128, 27)
        Me.uccME_LifeInsBenficiary.TabIndex = 15
        '
        'uccME_Other3
        '
        Me.uccME_Other3.BackColor = System.Drawing.Color.Transparent
        Me.uccME_Other3.Location = New System.Drawing.Point(395, 571)
        Me.uccME_Other3.Name = "uccME_Other3"
        Me.uccME_Other3.ShowCalc = True
        Me.uccME_Other3.ShowHelp = True
        Me.uccME_Other3.Size = New System.Drawing.Size(128, 27)
        Me.uccME_Other3.TabIndex = 42
        '
        'uccME_UnionDues
        '
        Me.uccME_UnionDues.BackColor = System.Drawing.Color.Transparent
        Me.uccME_UnionDues.Location = New System.Drawing.Point(395, 338)
        Me.uccME_UnionDues.Name = "uccME_UnionDues"
        Me.uccME_UnionDues.ShowCalc = True
        Me.uccME_UnionDues.ShowHelp = True
        Me.uccME_UnionDues.Size = New System.Drawing.Size(128, 27)
        Me.uccME_UnionDues.TabIndex = 23
        '
        'uccME_ExtraCurActivities
        '
        Me.uccME_ExtraCurActivities.BackColor = System.Drawing.Color.Transparent
        Me.uccME_ExtraCurActivities.Location = New System.Drawing.Point(395, 106)
        Me.uccME_ExtraCurActivities.Name = "uccME_ExtraCurActivities"
        Me.uccME_ExtraCurActivities.ShowCalc = True
        Me.uccME_ExtraCurActivities.ShowHelp = True
        Me.uccME_ExtraCurActivities.Size = New System.Drawing.Size(128, 27)
        Me.uccME_ExtraCurActivities.TabIndex = 6
        '
        'uccME_PetExpenses
        '
        Me.uccME_PetExpenses.BackColor = System.Drawing.Color.Transparent
        Me.uccME_PetExpenses.Location = New System.Drawing.Point(395, 425)
        Me.uccME_PetExpenses.Name = "uccME_PetExpenses"
        Me.uccME_PetExpenses.ShowCalc = True
        Me.uccME_PetExpenses.ShowHelp = True
        Me.uccME_PetExpenses.Size = New System.Drawing.Size(128, 27)
        Me.uccME_PetExpenses.TabIndex = 29
        '
        'uccME_BarberShop
        '
        Me.uccME_BarberShop.BackColor = System.Drawing.Color.Transparent
        Me.uccME_BarberShop.Location = New System.Drawing.Point(395, 193)
        Me.uccME_BarberShop.Name = "uccME_BarberShop"
        Me.uccME_BarberShop.ShowCalc = True
        Me.uccME_BarberShop.ShowHelp = True
        Me.uccME_BarberShop.Size = New System.Drawing.Size(128, 27)
        Me.uccME_BarberShop.TabIndex = 12
        '
        'uccME_Other2
        '
        Me.uccME_Other2.BackColor = System.Drawing.Color.Transparent
        Me.uccME_Other2.Location = New System.Drawing.Point(395, 542)
        Me.uccME_Other2.Name = "uccME_Other2"
        Me.uccME_Other2.ShowCalc = True
        Me.uccME_Other2.ShowHelp = True
        Me.uccME_Other2.Size = New System.Drawing.Size(128, 27)
        Me.uccME_Other2.TabIndex = 39
        '
        'uccME_ChildrenAllowance
        '
        Me.uccME_ChildrenAllowance.BackColor = System.Drawing.Color.Transparent
        Me.uccME_ChildrenAllowance.Location = New System.Drawing.Point(395, 309)
        Me.uccME_ChildrenAllowance.Name = "uccME_ChildrenAllowance"
        Me.uccME_ChildrenAllowance.ShowCalc = True
        Me.uccME_ChildrenAllowance.ShowHelp = True
        Me.uccME_ChildrenAllowance.Size = New System.Drawing.Size(128, 27)
        Me.uccME_ChildrenAllowance.TabIndex = 21
        '
        'uccME_SchoolActivitiesFee
        '
        Me.uccME_SchoolActivitiesFee.BackColor = System.Drawing.Color.Transparent
        Me.uccME_SchoolActivitiesFee.Location = New System.Drawing.Point(395, 77)
        Me.uccME_SchoolActivitiesFee.Name = "uccME_SchoolActivitiesFee"
        Me.uccME_SchoolActivitiesFee.ShowCalc = True
        Me.uccME_SchoolActivitiesFee.ShowHelp = True
        Me.uccME_SchoolActivitiesFee.Size = New System.Drawing.Size(128, 27)
        Me.uccME_SchoolActivitiesFee.TabIndex = 4
        '
        'uccME_FamilyGifes
        '
        Me.uccME_FamilyGifes.BackColor = System.Drawing.Color.Transparent
        Me.uccME_FamilyGifes.Location = New System.Drawing.Point(395, 396)
        Me.uccME_FamilyGifes.Name = "uccME_FamilyGifes"
        Me.uccME_FamilyGifes.ShowCalc = True
        Me.uccME_FamilyGifes.ShowHelp = True
        Me.uccME_FamilyGifes.Size = New System.Drawing.Size(128, 27)
        Me.uccME_FamilyGifes.TabIndex = 27
        '
        'uccME_NewsPaper
        '
        Me.uccME_NewsPaper.BackColor = System.Drawing.Color.Transparent
        Me.uccME_NewsPaper.Location = New System.Drawing.Point(395, 164)
        Me.uccME_NewsPaper.Name = "uccME_NewsPaper"
        Me.uccME_NewsPaper.ShowCalc = True
        Me.uccME_NewsPaper.ShowHelp = True
        Me.uccME_NewsPaper.Size = New System.Drawing.Size(128, 27)
        Me.uccME_NewsPaper.TabIndex = 10
        '
        'uccME_Other1
        '
        Me.uccME_Other1.BackColor = System.Drawing.Color.Transparent
        Me.uccME_Other1.Location = New System.Drawing.Point(395, 513)
        Me.uccME_Other1.Name = "uccME_Other1"
        Me.uccME_Other1.ShowCalc = True
        Me.uccME_Other1.ShowHelp = True
        Me.uccME_Other1.Size = New System.Drawing.Size(128, 27)
        Me.uccME_Other1.TabIndex = 36
        '
        'uccME_Entertment
        '
        Me.uccME_Entertment.BackColor = System.Drawing.Color.Transparent
        Me.uccME_Entertment.Location = New System.Drawing.Point(395, 280)
        Me.uccME_Entertment.Name = "uccME_Entertment"
        Me.uccME_Entertment.ShowCalc = True
        Me.uccME_Entertment.ShowHelp = True
        Me.uccME_Entertment.Size = New System.Drawing.Size(128, 27)
        Me.uccME_Entertment.TabIndex = 19
        '
        'uccME_SchoolSup
        '
        Me.uccME_SchoolSup.BackColor = System.Drawing.Color.Transparent
        Me.uccME_SchoolSup.Location = New System.Drawing.Point(395, 48)
        Me.uccME_SchoolSup.Name = "uccME_SchoolSup"
        Me.uccME_SchoolSup.ShowCalc = True
        Me.uccME_SchoolSup.ShowHelp = True
        Me.uccME_SchoolSup.Size = New System.Drawing.Size(128, 27)
        Me.uccME_SchoolSup.TabIndex = 2
        '
        'uccME_Other4
        '
        Me.uccME_Other4.BackColor = System.Drawing.Color.Transparent
        Me.uccME_Other4.Location = New System.Drawing.Point(395, 600)
        Me.uccME_Other4.Name = "uccME_Other4"
        Me.uccME_Other4.ShowCalc = True
        Me.uccME_Other4.ShowHelp = True
        Me.uccME_Other4.Size = New System.Drawing.Size(128, 27)
        Me.uccME_Other4.TabIndex = 45
        '
        'uccME_RetireContribution
        '
        Me.uccME_RetireContribution.BackColor = System.Drawing.Color.Transparent
        Me.uccME_RetireContribution.Location = New System.Drawing.Point(395, 367)
        Me.uccME_RetireContribution.Name = "uccME_RetireContribution"
        Me.uccME_RetireContribution.ShowCalc = True
        Me.uccME_RetireContribution.ShowHelp = True
        Me.uccME_RetireContribution.Size = New System.Drawing.Size(128, 27)
        Me.uccME_RetireContribution.TabIndex = 25
        '
        'uccME_ChrchContribution
        '
        Me.uccME_ChrchContribution.BackColor = System.Drawing.Color.Transparent
        Me.uccME_ChrchContribution.Location = New System.Drawing.Point(395, 135)
        Me.uccME_ChrchContribution.Name = "uccME_ChrchContribution"
        Me.uccME_ChrchContribution.ShowCalc = True
        Me.uccME_ChrchContribution.ShowHelp = True
        Me.uccME_ChrchContribution.Size = New System.Drawing.Size(128, 27)
        Me.uccME_ChrchContribution.TabIndex = 8
        '
        'uccME_Alochol
        '
        Me.uccME_Alochol.BackColor = System.Drawing.Color.Transparent
        Me.uccME_Alochol.Location = New System.Drawing.Point(395, 485)
        Me.uccME_Alochol.Name = "uccME_Alochol"
        Me.uccME_Alochol.ShowCalc = True
        Me.uccME_Alochol.ShowHelp = True
        Me.uccME_Alochol.Size = New System.Drawing.Size(128, 27)
        Me.uccME_Alochol.TabIndex = 33
        '
        'uccME_DisabilityIns
        '
        Me.uccME_DisabilityIns.BackColor = System.Drawing.Color.Transparent
        Me.uccME_DisabilityIns.Location = New System.Drawing.Point(395, 252)
        Me.uccME_DisabilityIns.Name = "uccME_DisabilityIns"
        Me.uccME_DisabilityIns.ShowCalc = True
        Me.uccME_DisabilityIns.ShowHelp = True
        Me.uccME_DisabilityIns.Size = New System.Drawing.Size(128, 27)
        Me.uccME_DisabilityIns.TabIndex = 17
        '
        'cboME_Cigrate
        '
        Me.cboME_Cigrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_Cigrate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_Cigrate.FormattingEnabled = True
        Me.cboME_Cigrate.Location = New System.Drawing.Point(523, 456)
        Me.cboME_Cigrate.Name = "cboME_Cigrate"
        Me.cboME_Cigrate.Size = New System.Drawing.Size(119, 23)
        Me.cboME_Cigrate.TabIndex = 32
        '
        'uccME_SchoolTution
        '
        Me.uccME_SchoolTution.BackColor = System.Drawing.Color.Transparent
        Me.uccME_SchoolTution.Location = New System.Drawing.Point(395, 20)
        Me.uccME_SchoolTution.Name = "uccME_SchoolTution"
        Me.uccME_SchoolTution.ShowCalc = True
        Me.uccME_SchoolTution.ShowHelp = True
        Me.uccME_SchoolTution.Size = New System.Drawing.Size(128, 27)
        Me.uccME_SchoolTution.TabIndex = 0
        '
        'cboME_PetExpenses
        '
        Me.cboME_PetExpenses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_PetExpenses.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_PetExpenses.FormattingEnabled = True
        Me.cboME_PetExpenses.Location = New System.Drawing.Point(523, 427)
        Me.cboME_PetExpenses.Name = "cboME_PetExpenses"
        Me.cboME_PetExpenses.Size = New System.Drawing.Size(119, 23)
        Me.cboME_PetExpenses.TabIndex = 30
        '
        'cboME_LifeInsBenficiary
        '
        Me.cboME_LifeInsBenficiary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_LifeInsBenficiary.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_LifeInsBenficiary.FormattingEnabled = True
        Me.cboME_LifeInsBenficiary.Location = New System.Drawing.Point(523, 224)
        Me.cboME_LifeInsBenficiary.Name = "cboME_LifeInsBenficiary"
        Me.cboME_LifeInsBenficiary.Size = New System.Drawing.Size(119, 23)
        Me.cboME_LifeInsBenficiary.TabIndex = 16
        '
        'cboME_FamilyGifes
        '
        Me.cboME_FamilyGifes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_FamilyGifes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_FamilyGifes.FormattingEnabled = True
        Me.cboME_FamilyGifes.Location = New System.Drawing.Point(523, 399)
        Me.cboME_FamilyGifes.Name = "cboME_FamilyGifes"
        Me.cboME_FamilyGifes.Size = New System.Drawing.Size(119, 23)
        Me.cboME_FamilyGifes.TabIndex = 28
        '
        'cboME_Other4
        '
        Me.cboME_Other4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_Other4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_Other4.FormattingEnabled = True
        Me.cboME_Other4.Location = New System.Drawing.Point(523, 602)
        Me.cboME_Other4.Name = "cboME_Other4"
        Me.cboME_Other4.Size = New System.Drawing.Size(119, 23)
        Me.cboME_Other4.TabIndex = 46
        '
        'cboME_BarberShop
        '
        Me.cboME_BarberShop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_BarberShop.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_BarberShop.FormattingEnabled = True
        Me.cboME_BarberShop.Location = New System.Drawing.Point(523, 195)
        Me.cboME_BarberShop.Name = "cboME_BarberShop"
        Me.cboME_BarberShop.Size = New System.Drawing.Size(119, 23)
        Me.cboME_BarberShop.TabIndex = 13
        '
        'cboME_RetireContribution
        '
        Me.cboME_RetireContribution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_RetireContribution.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_RetireContribution.FormattingEnabled = True
        Me.cboME_RetireContribution.Location = New System.Drawing.Point(523, 369)
        Me.cboME_RetireContribution.Name = "cboME_RetireContribution"
        Me.cboME_RetireContribution.Size = New System.Drawing.Size(119, 23)
        Me.cboME_RetireContribution.TabIndex = 26
        '
        'cboME_Other3
        '
        Me.cboME_Other3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_Other3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_Other3.FormattingEnabled = True
        Me.cboME_Other3.Location = New System.Drawing.Point(523, 572)
        Me.cboME_Other3.Name = "cboME_Other3"
        Me.cboME_Other3.Size = New System.Drawing.Size(119, 23)
        Me.cboME_Other3.TabIndex = 43
        '
        'cboME_NewsPaper
        '
        Me.cboME_NewsPaper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_NewsPaper.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_NewsPaper.FormattingEnabled = True
        Me.cboME_NewsPaper.Location = New System.Drawing.Point(523, 167)
        Me.cboME_NewsPaper.Name = "cboME_NewsPaper"
        Me.cboME_NewsPaper.Size = New System.Drawing.Size(119, 23)
        Me.cboME_NewsPaper.TabIndex = 11
        '
        'cboME_UnionDues
        '
        Me.cboME_UnionDues.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_UnionDues.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_UnionDues.FormattingEnabled = True
        Me.cboME_UnionDues.Location = New System.Drawing.Point(523, 339)
        Me.cboME_UnionDues.Name = "cboME_UnionDues"
        Me.cboME_UnionDues.Size = New System.Drawing.Size(119, 23)
        Me.cboME_UnionDues.TabIndex = 24
        '
        'cboME_Other1
        '
        Me.cboME_Other1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_Other1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_Other1.FormattingEnabled = True
        Me.cboME_Other1.Location = New System.Drawing.Point(523, 516)
        Me.cboME_Other1.Name = "cboME_Other1"
        Me.cboME_Other1.Size = New System.Drawing.Size(119, 23)
        Me.cboME_Other1.TabIndex = 37
        '
        'cboME_ChrchContribution
        '
        Me.cboME_ChrchContribution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_ChrchContribution.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_ChrchContribution.FormattingEnabled = True
        Me.cboME_ChrchContribution.Location = New System.Drawing.Point(523, 137)
        Me.cboME_ChrchContribution.Name = "cboME_ChrchContribution"
        Me.cboME_ChrchContribution.Size = New System.Drawing.Size(119, 23)
        Me.cboME_ChrchContribution.TabIndex = 9
        '
        'cboME_Entertment
        '
        Me.cboME_Entertment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_Entertment.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_Entertment.FormattingEnabled = True
        Me.cboME_Entertment.Location = New System.Drawing.Point(523, 283)
        Me.cboME_Entertment.Name = "cboME_Entertment"
        Me.cboME_Entertment.Size = New System.Drawing.Size(119, 23)
        Me.cboME_Entertment.TabIndex = 20
        '
        'cboME_Other2
        '
        Me.cboME_Other2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_Other2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_Other2.FormattingEnabled = True
        Me.cboME_Other2.Location = New System.Drawing.Point(523, 545)
        Me.cboME_Other2.Name = "cboME_Other2"
        Me.cboME_Other2.Size = New System.Drawing.Size(119, 23)
        Me.cboME_Other2.TabIndex = 40
        '
        'cboME_ExtraCurActivities
        '
        Me.cboME_ExtraCurActivities.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_ExtraCurActivities.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_ExtraCurActivities.FormattingEnabled = True
        Me.cboME_ExtraCurActivities.Location = New System.Drawing.Point(523, 107)
        Me.cboME_ExtraCurActivities.Name = "cboME_ExtraCurActivities"
        Me.cboME_ExtraCurActivities.Size = New System.Drawing.Size(119, 23)
        Me.cboME_ExtraCurActivities.TabIndex = 7
        '
        'cboME_ChildrenAllowance
        '
        Me.cboME_ChildrenAllowance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_ChildrenAllowance.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_ChildrenAllowance.FormattingEnabled = True
        Me.cboME_ChildrenAllowance.Location = New System.Drawing.Point(523, 312)
        Me.cboME_ChildrenAllowance.Name = "cboME_ChildrenAllowance"
        Me.cboME_ChildrenAllowance.Size = New System.Drawing.Size(119, 23)
        Me.cboME_ChildrenAllowance.TabIndex = 22
        '
        'cboME_Alochol
        '
        Me.cboME_Alochol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_Alochol.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_Alochol.FormattingEnabled = True
        Me.cboME_Alochol.Location = New System.Drawing.Point(523, 487)
        Me.cboME_Alochol.Name = "cboME_Alochol"
        Me.cboME_Alochol.Size = New System.Drawing.Size(119, 23)
        Me.cboME_Alochol.TabIndex = 34
        '
        'cboME_SchoolSup
        '
        Me.cboME_SchoolSup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_SchoolSup.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_SchoolSup.FormattingEnabled = True
        Me.cboME_SchoolSup.Location = New System.Drawing.Point(523, 51)
        Me.cboME_SchoolSup.Name = "cboME_SchoolSup"
        Me.cboME_SchoolSup.Size = New System.Drawing.Size(119, 23)
        Me.cboME_SchoolSup.TabIndex = 3
        '
        'cboME_DisabilityIns
        '
        Me.cboME_DisabilityIns.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_DisabilityIns.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_DisabilityIns.FormattingEnabled = True
        Me.cboME_DisabilityIns.Location = New System.Drawing.Point(523, 254)
        Me.cboME_DisabilityIns.Name = "cboME_DisabilityIns"
        Me.cboME_DisabilityIns.Size = New System.Drawing.Size(119, 23)
        Me.cboME_DisabilityIns.TabIndex = 18
        '
        'cboME_SchoolActivitiesFee
        '
        Me.cboME_SchoolActivitiesFee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_SchoolActivitiesFee.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_SchoolActivitiesFee.FormattingEnabled = True
        Me.cboME_SchoolActivitiesFee.Location = New System.Drawing.Point(523, 80)
        Me.cboME_SchoolActivitiesFee.Name = "cboME_SchoolActivitiesFee"
        Me.cboME_SchoolActivitiesFee.Size = New System.Drawing.Size(119, 23)
        Me.cboME_SchoolActivitiesFee.TabIndex = 5
        '
        'cboME_SchoolTution
        '
        Me.cboME_SchoolTution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboME_SchoolTution.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboME_SchoolTution.FormattingEnabled = True
        Me.cboME_SchoolTution.Location = New System.Drawing.Point(523, 22)
        Me.cboME_SchoolTution.Name = "cboME_SchoolTution"
        Me.cboME_SchoolTution.Size = New System.Drawing.Size(119, 23)
        Me.cboME_SchoolTution.TabIndex = 1
        '
        'UltraNumericEditor5
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.UltraNumericEditor5.Appearance = Appearance5
        Me.UltraNumericEditor5.BackColor = System.Drawing.Color.Red
        Me.UltraNumericEditor5.Enabled = False
        Me.UltraNumericEditor5.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraNumericEditor5.FormatString = "#,##0;-#,##0"
        Me.UltraNumericEditor5.Location = New System.Drawing.Point(330, 1377)
        Me.UltraNumericEditor5.MaskInput = "-nnn,nnn,nnn"
        Me.UltraNumericEditor5.Name = "UltraNumericEditor5"
        Me.UltraNumericEditor5.Nullable = True
        Me.UltraNumericEditor5.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraNumericEditor5.Size = New System.Drawing.Size(113, 23)
        Me.UltraNumericEditor5.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.UltraNumericEditor5.TabIndex = 48
        Me.UltraNumericEditor5.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.UltraNumericEditor5.Value = Nothing
        '
        'UltraNumericEditor4
        '
        Appearance12.BackColor = System.Drawing.Color.Red
        Appearance12.BackColorDisabled = System.Drawing.Color.Red
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Appearance12.ForeColorDisabled = System.Drawing.Color.White
        Me.UltraNumericEditor4.Appearance = Appearance12
        Me.UltraNumericEditor4.BackColor = System.Drawing.Color.Red
        Me.UltraNumericEditor4.Enabled = False
        Me.UltraNumericEditor4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraNumericEditor4.FormatString = "#,##0;-#,##0"
        Me.UltraNumericEditor4.Location = New System.Drawing.Point(528, 1346)
        Me.UltraNumericEditor4.MaskInput = "-nnn,nnn,nnn"
        Me.UltraNumericEditor4.Name = "UltraNumericEditor4"
        Me.UltraNumericEditor4.Nullable = True
        Me.UltraNumericEditor4.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraNumericEditor4.Size = New System.Drawing.Size(113, 23)
        Me.UltraNumericEditor4.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.UltraNumericEditor4.TabIndex = 48
        Me.UltraNumericEditor4.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.UltraNumericEditor4.Value = Nothing
        '
        'UltraNumericEditor3
        '
        Appearance45.BackColor = System.Drawing.Color.Red
        Appearance45.BackColorDisabled = System.Drawing.Color.Red
        Appearance45.FontData.BoldAsString = "False"
        Appearance45.FontData.Name = "Courier New"
        Appearance45.ForeColorDisabled = System.Drawing.Color.White
        Me.UltraNumericEditor3.Appearance = Appearance45
        Me.UltraNumericEditor3.BackColor = System.Drawing.Color.Red
        Me.UltraNumericEditor3.Enabled = False
        Me.UltraNumericEditor3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraNumericEditor3.FormatString = "#,##0;-#,##0"
        Me.UltraNumericEditor3.Location = New System.Drawing.Point(529, 1315)
        Me.UltraNumericEditor3.MaskInput = "-nnn,nnn,nnn"
        Me.UltraNumericEditor3.Name = "UltraNumericEditor3"
        Me.UltraNumericEditor3.Nullable = True
        Me.UltraNumericEditor3.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraNumericEditor3.Size = New System.Drawing.Size(113, 23)
        Me.UltraNumericEditor3.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.UltraNumericEditor3.TabIndex = 48
        Me.UltraNumericEditor3.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.UltraNumericEditor3.Value = Nothing
        '
        'UltraNumericEditor2
        '
        Appearance48.BackColor = System.Drawing.Color.Red
        Appearance48.BackColorDisabled = System.Drawing.Color.Red
        Appearance48.FontData.BoldAsString = "False"
        Appearance48.FontData.Name = "Courier New"
        Appearance48.ForeColorDisabled = System.Drawing.Color.White
        Me.UltraNumericEditor2.Appearance = Appearance48
        Me.UltraNumericEditor2.BackColor = System.Drawing.Color.Red
        Me.UltraNumericEditor2.Enabled = False
        Me.UltraNumericEditor2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraNumericEditor2.FormatString = "#,##0;-#,##0"
        Me.UltraNumericEditor2.Location = New System.Drawing.Point(529, 1287)
        Me.UltraNumericEditor2.MaskInput = "-nnn,nnn,nnn"
        Me.UltraNumericEditor2.Name = "UltraNumericEditor2"
        Me.UltraNumericEditor2.Nullable = True
        Me.UltraNumericEditor2.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UltraNumericEditor2.Size = New System.Drawing.Size(113, 23)
        Me.UltraNumericEditor2.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.UltraNumericEditor2.TabIndex = 48
        Me.UltraNumericEditor2.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.UltraNumericEditor2.Value = Nothing
        '
        'txtME_Other4
        '
        Me.txtME_Other4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtME_Other4.Location = New System.Drawing.Point(71, 602)
        Me.txtME_Other4.MaxLength = 20
        Me.txtME_Other4.Name = "txtME_Other4"
        Me.txtME_Other4.Size = New System.Drawing.Size(165, 21)
        Me.txtME_Other4.TabIndex = 44
        '
        'txtME_Other3
        '
        Me.txtME_Other3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtME_Other3.Location = New System.Drawing.Point(71, 572)
        Me.txtME_Other3.MaxLength = 20
        Me.txtME_Other3.Name = "txtME_Other3"
        Me.txtME_Other3.Size = New System.Drawing.Size(165, 21)
        Me.txtME_Other3.TabIndex = 41
        '
        'txtME_Other2
        '
        Me.txtME_Other2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtME_Other2.Location = New System.Drawing.Point(71, 545)
        Me.txtME_Other2.MaxLength = 20
        Me.txtME_Other2.Name = "txtME_Other2"
        Me.txtME_Other2.Size = New System.Drawing.Size(165, 21)
        Me.txtME_Other2.TabIndex = 38
        '
        'txtME_Other1
        '
        Me.txtME_Other1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtME_Other1.Location = New System.Drawing.Point(71, 516)
        Me.txtME_Other1.MaxLength = 20
        Me.txtME_Other1.Name = "txtME_Other1"
        Me.txtME_Other1.Size = New System.Drawing.Size(165, 21)
        Me.txtME_Other1.TabIndex = 35
        '
        'uneME_Total
        '
        Appearance50.BackColor = System.Drawing.Color.Red
        Appearance50.BackColorDisabled = System.Drawing.Color.Red
        Appearance50.FontData.BoldAsString = "False"
        Appearance50.FontData.Name = "Courier New"
        Appearance50.ForeColorDisabled = System.Drawing.Color.White
        Me.uneME_Total.Appearance = Appearance50
        Me.uneME_Total.BackColor = System.Drawing.Color.Red
        Me.uneME_Total.Enabled = False
        Me.uneME_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneME_Total.FormatString = "#,##0;-#,##0"
        Me.uneME_Total.Location = New System.Drawing.Point(408, 638)
        Me.uneME_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneME_Total.Name = "uneME_Total"
        Me.uneME_Total.Nullable = True
        Me.uneME_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneME_Total.Size = New System.Drawing.Size(113, 23)
        Me.uneME_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneME_Total.TabIndex = 46
        Me.uneME_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneME_Total.Value = Nothing
        '
        'txtME_LifeInsBenficiary
        '
        Me.txtME_LifeInsBenficiary.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtME_LifeInsBenficiary.Location = New System.Drawing.Point(183, 224)
        Me.txtME_LifeInsBenficiary.MaxLength = 20
        Me.txtME_LifeInsBenficiary.Name = "txtME_LifeInsBenficiary"
        Me.txtME_LifeInsBenficiary.Size = New System.Drawing.Size(162, 21)
        Me.txtME_LifeInsBenficiary.TabIndex = 14
        '
        'METotal_EN
        '
        Me.METotal_EN.Location = New System.Drawing.Point(529, 640)
        Me.METotal_EN.Name = "METotal_EN"
        Me.METotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.METotal_EN.TabIndex = 5
        Me.METotal_EN.TabStop = False
        Me.METotal_EN.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(357, 643)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 15)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Total"
        '
        'MEUnionDues_EN
        '
        Me.MEUnionDues_EN.Location = New System.Drawing.Point(650, 339)
        Me.MEUnionDues_EN.Name = "MEUnionDues_EN"
        Me.MEUnionDues_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEUnionDues_EN.TabIndex = 5
        Me.MEUnionDues_EN.TabStop = False
        Me.MEUnionDues_EN.UseVisualStyleBackColor = True
        '
        'MEAlochol_EN
        '
        Me.MEAlochol_EN.Location = New System.Drawing.Point(650, 489)
        Me.MEAlochol_EN.Name = "MEAlochol_EN"
        Me.MEAlochol_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEAlochol_EN.TabIndex = 5
        Me.MEAlochol_EN.TabStop = False
        Me.MEAlochol_EN.UseVisualStyleBackColor = True
        '
        'MENewsPaper_EN
        '
        Me.MENewsPaper_EN.Location = New System.Drawing.Point(650, 167)
        Me.MENewsPaper_EN.Name = "MENewsPaper_EN"
        Me.MENewsPaper_EN.Size = New System.Drawing.Size(20, 21)
        Me.MENewsPaper_EN.TabIndex = 5
        Me.MENewsPaper_EN.TabStop = False
        Me.MENewsPaper_EN.UseVisualStyleBackColor = True
        '
        'MEOther4_EN
        '
        Me.MEOther4_EN.Location = New System.Drawing.Point(650, 602)
        Me.MEOther4_EN.Name = "MEOther4_EN"
        Me.MEOther4_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEOther4_EN.TabIndex = 5
        Me.MEOther4_EN.TabStop = False
        Me.MEOther4_EN.UseVisualStyleBackColor = True
        '
        'MEChildrenAllowance_EN
        '
        Me.MEChildrenAllowance_EN.Location = New System.Drawing.Point(650, 312)
        Me.MEChildrenAllowance_EN.Name = "MEChildrenAllowance_EN"
        Me.MEChildrenAllowance_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEChildrenAllowance_EN.TabIndex = 5
        Me.MEChildrenAllowance_EN.TabStop = False
        Me.MEChildrenAllowance_EN.UseVisualStyleBackColor = True
        '
        'MECigrate_EN
        '
        Me.MECigrate_EN.Location = New System.Drawing.Point(650, 456)
        Me.MECigrate_EN.Name = "MECigrate_EN"
        Me.MECigrate_EN.Size = New System.Drawing.Size(20, 21)
        Me.MECigrate_EN.TabIndex = 5
        Me.MECigrate_EN.TabStop = False
        Me.MECigrate_EN.UseVisualStyleBackColor = True
        '
        'MEChrchContribution_EN
        '
        Me.MEChrchContribution_EN.Location = New System.Drawing.Point(650, 137)
        Me.MEChrchContribution_EN.Name = "MEChrchContribution_EN"
        Me.MEChrchContribution_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEChrchContribution_EN.TabIndex = 5
        Me.MEChrchContribution_EN.TabStop = False
        Me.MEChrchContribution_EN.UseVisualStyleBackColor = True
        '
        'MEOther3_EN
        '
        Me.MEOther3_EN.Location = New System.Drawing.Point(650, 572)
        Me.MEOther3_EN.Name = "MEOther3_EN"
        Me.MEOther3_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEOther3_EN.TabIndex = 5
        Me.MEOther3_EN.TabStop = False
        Me.MEOther3_EN.UseVisualStyleBackColor = True
        '
        'MEEntertment_EN
        '
        Me.MEEntertment_EN.Location = New System.Drawing.Point(650, 283)
        Me.MEEntertment_EN.Name = "MEEntertment_EN"
        Me.MEEntertment_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEEntertment_EN.TabIndex = 5
        Me.MEEntertment_EN.TabStop = False
        Me.MEEntertment_EN.UseVisualStyleBackColor = True
        '
        'MEPetExpenses_EN
        '
        Me.MEPetExpenses_EN.Location = New System.Drawing.Point(650, 428)
        Me.MEPetExpenses_EN.Name = "MEPetExpenses_EN"
        Me.MEPetExpenses_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEPetExpenses_EN.TabIndex = 5
        Me.MEPetExpenses_EN.TabStop = False
        Me.MEPetExpenses_EN.UseVisualStyleBackColor = True
        '
        'MEExtraCurActivities_EN
        '
        Me.MEExtraCurActivities_EN.Location = New System.Drawing.Point(650, 107)
        Me.MEExtraCurActivities_EN.Name = "MEExtraCurActivities_EN"
        Me.MEExtraCurActivities_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEExtraCurActivities_EN.TabIndex = 5
        Me.MEExtraCurActivities_EN.TabStop = False
        Me.MEExtraCurActivities_EN.UseVisualStyleBackColor = True
        '
        'MEOther1_EN
        '
        Me.MEOther1_EN.Location = New System.Drawing.Point(650, 516)
        Me.MEOther1_EN.Name = "MEOther1_EN"
        Me.MEOther1_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEOther1_EN.TabIndex = 5
        Me.MEOther1_EN.TabStop = False
        Me.MEOther1_EN.UseVisualStyleBackColor = True
        '
        'MELifeInsBenficiary_EN
        '
        Me.MELifeInsBenficiary_EN.Location = New System.Drawing.Point(650, 224)
        Me.MELifeInsBenficiary_EN.Name = "MELifeInsBenficiary_EN"
        Me.MELifeInsBenficiary_EN.Size = New System.Drawing.Size(20, 21)
        Me.MELifeInsBenficiary_EN.TabIndex = 5
        Me.MELifeInsBenficiary_EN.TabStop = False
        Me.MELifeInsBenficiary_EN.UseVisualStyleBackColor = True
        '
        'MERetireContribution_EN
        '
        Me.MERetireContribution_EN.Location = New System.Drawing.Point(650, 369)
        Me.MERetireContribution_EN.Name = "MERetireContribution_EN"
        Me.MERetireContribution_EN.Size = New System.Drawing.Size(20, 21)
        Me.MERetireContribution_EN.TabIndex = 5
        Me.MERetireContribution_EN.TabStop = False
        Me.MERetireContribution_EN.UseVisualStyleBackColor = True
        '
        'MESchoolSup_EN
        '
        Me.MESchoolSup_EN.Location = New System.Drawing.Point(650, 51)
        Me.MESchoolSup_EN.Name = "MESchoolSup_EN"
        Me.MESchoolSup_EN.Size = New System.Drawing.Size(20, 21)
        Me.MESchoolSup_EN.TabIndex = 5
        Me.MESchoolSup_EN.TabStop = False
        Me.MESchoolSup_EN.UseVisualStyleBackColor = True
        '
        'MEOther2_EN
        '
        Me.MEOther2_EN.Location = New System.Drawing.Point(650, 545)
        Me.MEOther2_EN.Name = "MEOther2_EN"
        Me.MEOther2_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEOther2_EN.TabIndex = 5
        Me.MEOther2_EN.TabStop = False
        Me.MEOther2_EN.UseVisualStyleBackColor = True
        '
        'MEDisabilityIns_EN
        '
        Me.MEDisabilityIns_EN.Location = New System.Drawing.Point(650, 254)
        Me.MEDisabilityIns_EN.Name = "MEDisabilityIns_EN"
        Me.MEDisabilityIns_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEDisabilityIns_EN.TabIndex = 5
        Me.MEDisabilityIns_EN.TabStop = False
        Me.MEDisabilityIns_EN.UseVisualStyleBackColor = True
        '
        'MEFamilyGifes_EN
        '
        Me.MEFamilyGifes_EN.Location = New System.Drawing.Point(650, 399)
        Me.MEFamilyGifes_EN.Name = "MEFamilyGifes_EN"
        Me.MEFamilyGifes_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEFamilyGifes_EN.TabIndex = 5
        Me.MEFamilyGifes_EN.TabStop = False
        Me.MEFamilyGifes_EN.UseVisualStyleBackColor = True
        '
        'MESchoolActivitiesFee_EN
        '
        Me.MESchoolActivitiesFee_EN.Location = New System.Drawing.Point(650, 80)
        Me.MESchoolActivitiesFee_EN.Name = "MESchoolActivitiesFee_EN"
        Me.MESchoolActivitiesFee_EN.Size = New System.Drawing.Size(20, 21)
        Me.MESchoolActivitiesFee_EN.TabIndex = 5
        Me.MESchoolActivitiesFee_EN.TabStop = False
        Me.MESchoolActivitiesFee_EN.UseVisualStyleBackColor = True
        '
        'MEBarberShop_EN
        '
        Me.MEBarberShop_EN.Location = New System.Drawing.Point(650, 195)
        Me.MEBarberShop_EN.Name = "MEBarberShop_EN"
        Me.MEBarberShop_EN.Size = New System.Drawing.Size(20, 21)
        Me.MEBarberShop_EN.TabIndex = 5
        Me.MEBarberShop_EN.TabStop = False
        Me.MEBarberShop_EN.UseVisualStyleBackColor = True
        '
        'MESchoolTution_EN
        '
        Me.MESchoolTution_EN.Location = New System.Drawing.Point(650, 22)
        Me.MESchoolTution_EN.Name = "MESchoolTution_EN"
        Me.MESchoolTution_EN.Size = New System.Drawing.Size(20, 21)
        Me.MESchoolTution_EN.TabIndex = 5
        Me.MESchoolTution_EN.TabStop = False
        Me.MESchoolTution_EN.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(13, 286)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(172, 15)
        Me.Label52.TabIndex = 3
        Me.Label52.Text = "10. Recreation/entertainment"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(13, 430)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(105, 15)
        Me.Label64.TabIndex = 3
        Me.Label64.Text = "15. Pet expenses"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 110)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(231, 15)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "4. Extracurricular activities of child(ren)"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(13, 257)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(131, 15)
        Me.Label51.TabIndex = 3
        Me.Label51.Text = "9. Disability insurance"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(13, 402)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(91, 15)
        Me.Label62.TabIndex = 3
        Me.Label62.Text = "14. Family gifts"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(13, 83)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(156, 15)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "3. School activities or fees"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(13, 227)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(174, 15)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "8. Life insurance (beneficiary:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(13, 372)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(358, 15)
        Me.Label60.TabIndex = 3
        Me.Label60.Text = "13. Voluntary retirement contributions and savings deductions"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(13, 54)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(110, 15)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "2. School supplies"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(13, 519)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(59, 15)
        Me.Label59.TabIndex = 3
        Me.Label59.Text = "18. Other"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(13, 195)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(155, 15)
        Me.Label48.TabIndex = 3
        Me.Label48.Text = "7. Barber and beauty shop"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(13, 342)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(164, 15)
        Me.Label47.TabIndex = 3
        Me.Label47.Text = "12. Union/professional dues"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(351, 227)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(11, 15)
        Me.Label58.TabIndex = 3
        Me.Label58.Text = ")"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(13, 25)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(97, 15)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "1. School tuition"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(13, 490)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(69, 15)
        Me.Label54.TabIndex = 3
        Me.Label54.Text = "17. Alcohol"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(13, 315)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(167, 15)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "11. Child(ren)'s allowance(s)"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(13, 459)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(86, 15)
        Me.Label53.TabIndex = 3
        Me.Label53.Text = "16. Cigarettes"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(13, 170)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(222, 15)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "6. Newspapers, magazines and books"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(13, 140)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(139, 15)
        Me.Label40.TabIndex = 3
        Me.Label40.Text = "5. Church/contributions"
        '
        'grpTransportationExpenses
        '
        Me.grpTransportationExpenses.Controls.Add(Me.uccAE_FareParking)
        Me.grpTransportationExpenses.Controls.Add(Me.uccAE_Gas)
        Me.grpTransportationExpenses.Controls.Add(Me.uccAE_Repair)
        Me.grpTransportationExpenses.Controls.Add(Me.uccAE_Other)
        Me.grpTransportationExpenses.Controls.Add(Me.uccAE_CarPayment)
        Me.grpTransportationExpenses.Controls.Add(Me.cboAE_Other)
        Me.grpTransportationExpenses.Controls.Add(Me.cboAE_FareParking)
        Me.grpTransportationExpenses.Controls.Add(Me.cboAE_Repair)
        Me.grpTransportationExpenses.Controls.Add(Me.cboAE_Gas)
        Me.grpTransportationExpenses.Controls.Add(Me.cboAE_CarPayment)
        Me.grpTransportationExpenses.Controls.Add(Me.uccAE_Ins)
        Me.grpTransportationExpenses.Controls.Add(Me.cboAE_Ins)
        Me.grpTransportationExpenses.Controls.Add(Me.uneAE_Total)
        Me.grpTransportationExpenses.Controls.Add(Me.txtAE_Car3)
        Me.grpTransportationExpenses.Controls.Add(Me.txtAE_Car2)
        Me.grpTransportationExpenses.Controls.Add(Me.txtAE_Car1)
        Me.grpTransportationExpenses.Controls.Add(Me.txtAE_Other)
        Me.grpTransportationExpenses.Controls.Add(Me.AETotal_EN)
        Me.grpTransportationExpenses.Controls.Add(Me.Label41)
        Me.grpTransportationExpenses.Controls.Add(Me.AEOther_EN)
        Me.grpTransportationExpenses.Controls.Add(Me.AEFareParking_EN)
        Me.grpTransportationExpenses.Controls.Add(Me.AEGas_EN)
        Me.grpTransportationExpenses.Controls.Add(Me.AECarPayment_EN)
        Me.grpTransportationExpenses.Controls.Add(Me.AERepair_EN)
        Me.grpTransportationExpenses.Controls.Add(Me.AEIns_EN)
        Me.grpTransportationExpenses.Controls.Add(Me.Label42)
        Me.grpTransportationExpenses.Controls.Add(Me.Label43)
        Me.grpTransportationExpenses.Controls.Add(Me.Label44)
        Me.grpTransportationExpenses.Controls.Add(Me.Label18)
        Me.grpTransportationExpenses.Controls.Add(Me.Label45)
        Me.grpTransportationExpenses.Controls.Add(Me.Label46)
        Me.grpTransportationExpenses.Controls.Add(Me.Label49)
        Me.grpTransportationExpenses.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTransportationExpenses.Location = New System.Drawing.Point(5, 931)
        Me.grpTransportationExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.grpTransportationExpenses.Name = "grpTransportationExpenses"
        Me.grpTransportationExpenses.Padding = New System.Windows.Forms.Padding(4)
        Me.grpTransportationExpenses.Size = New System.Drawing.Size(739, 349)
        Me.grpTransportationExpenses.TabIndex = 4
        Me.grpTransportationExpenses.TabStop = False
        Me.grpTransportationExpenses.Text = "E. Transportation/Automobile Expenses"
        '
        'uccAE_FareParking
        '
        Me.uccAE_FareParking.BackColor = System.Drawing.Color.Transparent
        Me.uccAE_FareParking.Location = New System.Drawing.Point(395, 249)
        Me.uccAE_FareParking.Name = "uccAE_FareParking"
        Me.uccAE_FareParking.ShowCalc = True
        Me.uccAE_FareParking.ShowHelp = True
        Me.uccAE_FareParking.Size = New System.Drawing.Size(128, 27)
        Me.uccAE_FareParking.TabIndex = 11
        '
        'uccAE_Gas
        '
        Me.uccAE_Gas.BackColor = System.Drawing.Color.Transparent
        Me.uccAE_Gas.Location = New System.Drawing.Point(395, 220)
        Me.uccAE_Gas.Name = "uccAE_Gas"
        Me.uccAE_Gas.ShowCalc = True
        Me.uccAE_Gas.ShowHelp = True
        Me.uccAE_Gas.Size = New System.Drawing.Size(128, 27)
        Me.uccAE_Gas.TabIndex = 9
        '
        'uccAE_Repair
        '
        Me.uccAE_Repair.BackColor = System.Drawing.Color.Transparent
        Me.uccAE_Repair.Location = New System.Drawing.Point(395, 191)
        Me.uccAE_Repair.Name = "uccAE_Repair"
        Me.uccAE_Repair.ShowCalc = True
        Me.uccAE_Repair.ShowHelp = True
        Me.uccAE_Repair.Size = New System.Drawing.Size(128, 27)
        Me.uccAE_Repair.TabIndex = 7
        '
        'uccAE_Other
        '
        Me.uccAE_Other.BackColor = System.Drawing.Color.Transparent
        Me.uccAE_Other.Location = New System.Drawing.Point(395, 278)
        Me.uccAE_Other.Name = "uccAE_Other"
        Me.uccAE_Other.ShowCalc = True
        Me.uccAE_Other.ShowHelp = True
        Me.uccAE_Other.Size = New System.Drawing.Size(128, 27)
        Me.uccAE_Other.TabIndex = 14
        '
        'uccAE_CarPayment
        '
        Me.uccAE_CarPayment.BackColor = System.Drawing.Color.Transparent
        Me.uccAE_CarPayment.Location = New System.Drawing.Point(395, 163)
        Me.uccAE_CarPayment.Name = "uccAE_CarPayment"
        Me.uccAE_CarPayment.ShowCalc = True
        Me.uccAE_CarPayment.ShowHelp = True
        Me.uccAE_CarPayment.Size = New System.Drawing.Size(128, 27)
        Me.uccAE_CarPayment.TabIndex = 5
        '
        'cboAE_Other
        '
        Me.cboAE_Other.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAE_Other.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAE_Other.FormattingEnabled = True
        Me.cboAE_Other.Location = New System.Drawing.Point(523, 280)
        Me.cboAE_Other.Name = "cboAE_Other"
        Me.cboAE_Other.Size = New System.Drawing.Size(119, 23)
        Me.cboAE_Other.TabIndex = 15
        '
        'cboAE_FareParking
        '
        Me.cboAE_FareParking.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAE_FareParking.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAE_FareParking.FormattingEnabled = True
        Me.cboAE_FareParking.Location = New System.Drawing.Point(523, 250)
        Me.cboAE_FareParking.Name = "cboAE_FareParking"
        Me.cboAE_FareParking.Size = New System.Drawing.Size(119, 23)
        Me.cboAE_FareParking.TabIndex = 12
        '
        'cboAE_Repair
        '
        Me.cboAE_Repair.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAE_Repair.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAE_Repair.FormattingEnabled = True
        Me.cboAE_Repair.Location = New System.Drawing.Point(523, 194)
        Me.cboAE_Repair.Name = "cboAE_Repair"
        Me.cboAE_Repair.Size = New System.Drawing.Size(119, 23)
        Me.cboAE_Repair.TabIndex = 8
        '
        'cboAE_Gas
        '
        Me.cboAE_Gas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAE_Gas.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAE_Gas.FormattingEnabled = True
        Me.cboAE_Gas.Location = New System.Drawing.Point(523, 223)
        Me.cboAE_Gas.Name = "cboAE_Gas"
        Me.cboAE_Gas.Size = New System.Drawing.Size(119, 23)
        Me.cboAE_Gas.TabIndex = 10
        '
        'cboAE_CarPayment
        '
        Me.cboAE_CarPayment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAE_CarPayment.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAE_CarPayment.FormattingEnabled = True
        Me.cboAE_CarPayment.Location = New System.Drawing.Point(523, 165)
        Me.cboAE_CarPayment.Name = "cboAE_CarPayment"
        Me.cboAE_CarPayment.Size = New System.Drawing.Size(119, 23)
        Me.cboAE_CarPayment.TabIndex = 6
        '
        'uccAE_Ins
        '
        Me.uccAE_Ins.BackColor = System.Drawing.Color.Transparent
        Me.uccAE_Ins.Location = New System.Drawing.Point(395, 21)
        Me.uccAE_Ins.Name = "uccAE_Ins"
        Me.uccAE_Ins.ShowCalc = True
        Me.uccAE_Ins.ShowHelp = True
        Me.uccAE_Ins.Size = New System.Drawing.Size(128, 27)
        Me.uccAE_Ins.TabIndex = 0
        '
        'cboAE_Ins
        '
        Me.cboAE_Ins.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAE_Ins.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAE_Ins.FormattingEnabled = True
        Me.cboAE_Ins.Location = New System.Drawing.Point(523, 23)
        Me.cboAE_Ins.Name = "cboAE_Ins"
        Me.cboAE_Ins.Size = New System.Drawing.Size(119, 23)
        Me.cboAE_Ins.TabIndex = 1
        '
        'uneAE_Total
        '
        Appearance30.BackColor = System.Drawing.Color.Red
        Appearance30.BackColorDisabled = System.Drawing.Color.Red
        Appearance30.FontData.BoldAsString = "False"
        Appearance30.FontData.Name = "Courier New"
        Appearance30.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAE_Total.Appearance = Appearance30
        Me.uneAE_Total.BackColor = System.Drawing.Color.Red
        Me.uneAE_Total.Enabled = False
        Me.uneAE_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAE_Total.FormatString = "#,##0;-#,##0"
        Me.uneAE_Total.Location = New System.Drawing.Point(410, 316)
        Me.uneAE_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneAE_Total.Name = "uneAE_Total"
        Me.uneAE_Total.Nullable = True
        Me.uneAE_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAE_Total.Size = New System.Drawing.Size(113, 23)
        Me.uneAE_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAE_Total.TabIndex = 46
        Me.uneAE_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAE_Total.Value = Nothing
        '
        'txtAE_Car3
        '
        Me.txtAE_Car3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAE_Car3.Location = New System.Drawing.Point(21, 130)
        Me.txtAE_Car3.MaxLength = 100
        Me.txtAE_Car3.Name = "txtAE_Car3"
        Me.txtAE_Car3.Size = New System.Drawing.Size(657, 21)
        Me.txtAE_Car3.TabIndex = 4
        '
        'txtAE_Car2
        '
        Me.txtAE_Car2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAE_Car2.Location = New System.Drawing.Point(21, 103)
        Me.txtAE_Car2.MaxLength = 100
        Me.txtAE_Car2.Name = "txtAE_Car2"
        Me.txtAE_Car2.Size = New System.Drawing.Size(657, 21)
        Me.txtAE_Car2.TabIndex = 3
        '
        'txtAE_Car1
        '
        Me.txtAE_Car1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAE_Car1.Location = New System.Drawing.Point(21, 76)
        Me.txtAE_Car1.MaxLength = 100
        Me.txtAE_Car1.Name = "txtAE_Car1"
        Me.txtAE_Car1.Size = New System.Drawing.Size(657, 21)
        Me.txtAE_Car1.TabIndex = 2
        '
        'txtAE_Other
        '
        Me.txtAE_Other.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAE_Other.Location = New System.Drawing.Point(71, 280)
        Me.txtAE_Other.MaxLength = 20
        Me.txtAE_Other.Name = "txtAE_Other"
        Me.txtAE_Other.Size = New System.Drawing.Size(165, 21)
        Me.txtAE_Other.TabIndex = 13
        '
        'AETotal_EN
        '
        Me.AETotal_EN.Location = New System.Drawing.Point(529, 316)
        Me.AETotal_EN.Name = "AETotal_EN"
        Me.AETotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.AETotal_EN.TabIndex = 5
        Me.AETotal_EN.TabStop = False
        Me.AETotal_EN.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(357, 319)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(34, 15)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "Total"
        '
        'AEOther_EN
        '
        Me.AEOther_EN.Location = New System.Drawing.Point(650, 280)
        Me.AEOther_EN.Name = "AEOther_EN"
        Me.AEOther_EN.Size = New System.Drawing.Size(20, 21)
        Me.AEOther_EN.TabIndex = 5
        Me.AEOther_EN.TabStop = False
        Me.AEOther_EN.UseVisualStyleBackColor = True
        '
        'AEFareParking_EN
        '
        Me.AEFareParking_EN.Location = New System.Drawing.Point(650, 253)
        Me.AEFareParking_EN.Name = "AEFareParking_EN"
        Me.AEFareParking_EN.Size = New System.Drawing.Size(20, 21)
        Me.AEFareParking_EN.TabIndex = 5
        Me.AEFareParking_EN.TabStop = False
        Me.AEFareParking_EN.UseVisualStyleBackColor = True
        '
        'AEGas_EN
        '
        Me.AEGas_EN.Location = New System.Drawing.Point(650, 223)
        Me.AEGas_EN.Name = "AEGas_EN"
        Me.AEGas_EN.Size = New System.Drawing.Size(20, 21)
        Me.AEGas_EN.TabIndex = 5
        Me.AEGas_EN.TabStop = False
        Me.AEGas_EN.UseVisualStyleBackColor = True
        '
        'AECarPayment_EN
        '
        Me.AECarPayment_EN.Location = New System.Drawing.Point(650, 165)
        Me.AECarPayment_EN.Name = "AECarPayment_EN"
        Me.AECarPayment_EN.Size = New System.Drawing.Size(20, 21)
        Me.AECarPayment_EN.TabIndex = 5
        Me.AECarPayment_EN.TabStop = False
        Me.AECarPayment_EN.UseVisualStyleBackColor = True
        '
        'AERepair_EN
        '
        Me.AERepair_EN.Location = New System.Drawing.Point(650, 194)
        Me.AERepair_EN.Name = "AERepair_EN"
        Me.AERepair_EN.Size = New System.Drawing.Size(20, 21)
        Me.AERepair_EN.TabIndex = 5
        Me.AERepair_EN.TabStop = False
        Me.AERepair_EN.UseVisualStyleBackColor = True
        '
        'AEIns_EN
        '
        Me.AEIns_EN.Location = New System.Drawing.Point(650, 23)
        Me.AEIns_EN.Name = "AEIns_EN"
        Me.AEIns_EN.Size = New System.Drawing.Size(20, 21)
        Me.AEIns_EN.TabIndex = 5
        Me.AEIns_EN.TabStop = False
        Me.AEIns_EN.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(13, 226)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(82, 15)
        Me.Label42.TabIndex = 3
        Me.Label42.Text = "5. Gas and oil"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(13, 197)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(178, 15)
        Me.Label43.TabIndex = 3
        Me.Label43.Text = "4. Car repair and maintenance"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(13, 168)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(128, 15)
        Me.Label44.TabIndex = 3
        Me.Label44.Text = "3. Car payment, if any"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 55)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(222, 15)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "2. List all cars and individuals covered"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(13, 29)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(100, 15)
        Me.Label45.TabIndex = 3
        Me.Label45.Text = "1. Car insurance"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(13, 283)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(52, 15)
        Me.Label46.TabIndex = 3
        Me.Label46.Text = "7. Other"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(13, 253)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(142, 15)
        Me.Label49.TabIndex = 3
        Me.Label49.Text = "6. Bus fare/parking fees"
        '
        'grpUtilitiesExpenses
        '
        Me.grpUtilitiesExpenses.Controls.Add(Me.uccUE_Other)
        Me.grpUtilitiesExpenses.Controls.Add(Me.uccUE_Telephone)
        Me.grpUtilitiesExpenses.Controls.Add(Me.uccUE_CableTV)
        Me.grpUtilitiesExpenses.Controls.Add(Me.uccUE_Gas)
        Me.grpUtilitiesExpenses.Controls.Add(Me.uccUE_InternetService)
        Me.grpUtilitiesExpenses.Controls.Add(Me.uccUE_Electricity)
        Me.grpUtilitiesExpenses.Controls.Add(Me.uccUE_MobliePhone)
        Me.grpUtilitiesExpenses.Controls.Add(Me.uccUE_Water)
        Me.grpUtilitiesExpenses.Controls.Add(Me.uncUE_Total)
        Me.grpUtilitiesExpenses.Controls.Add(Me.cboUE_Other)
        Me.grpUtilitiesExpenses.Controls.Add(Me.cboUE_CableTV)
        Me.grpUtilitiesExpenses.Controls.Add(Me.cboUE_InternetService)
        Me.grpUtilitiesExpenses.Controls.Add(Me.cboUE_MobliePhone)
        Me.grpUtilitiesExpenses.Controls.Add(Me.cboUE_Telephone)
        Me.grpUtilitiesExpenses.Controls.Add(Me.cboUE_Electricity)
        Me.grpUtilitiesExpenses.Controls.Add(Me.cboUE_Gas)
        Me.grpUtilitiesExpenses.Controls.Add(Me.cboUE_Water)
        Me.grpUtilitiesExpenses.Controls.Add(Me.txtUE_Other)
        Me.grpUtilitiesExpenses.Controls.Add(Me.UETotal_EN)
        Me.grpUtilitiesExpenses.Controls.Add(Me.Label27)
        Me.grpUtilitiesExpenses.Controls.Add(Me.UEOther_EN)
        Me.grpUtilitiesExpenses.Controls.Add(Me.UECableTV_EN)
        Me.grpUtilitiesExpenses.Controls.Add(Me.UEInternetService_EN)
        Me.grpUtilitiesExpenses.Controls.Add(Me.UEMobliePhone_EN)
        Me.grpUtilitiesExpenses.Controls.Add(Me.UETelephone_EN)
        Me.grpUtilitiesExpenses.Controls.Add(Me.UElectricity_EN)
        Me.grpUtilitiesExpenses.Controls.Add(Me.UEGas_EN)
        Me.grpUtilitiesExpenses.Controls.Add(Me.UEWater_EN)
        Me.grpUtilitiesExpenses.Controls.Add(Me.Label28)
        Me.grpUtilitiesExpenses.Controls.Add(Me.Label29)
        Me.grpUtilitiesExpenses.Controls.Add(Me.Label30)
        Me.grpUtilitiesExpenses.Controls.Add(Me.Label31)
        Me.grpUtilitiesExpenses.Controls.Add(Me.Label36)
        Me.grpUtilitiesExpenses.Controls.Add(Me.Label37)
        Me.grpUtilitiesExpenses.Controls.Add(Me.Label38)
        Me.grpUtilitiesExpenses.Controls.Add(Me.Label39)
        Me.grpUtilitiesExpenses.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUtilitiesExpenses.Location = New System.Drawing.Point(5, 319)
        Me.grpUtilitiesExpenses.Margin = New System.Windows.Forms.Padding(4)
        Me.grpUtilitiesExpenses.Name = "grpUtilitiesExpenses"
        Me.grpUtilitiesExpenses.Padding = New System.Windows.Forms.Padding(4)
        Me.grpUtilitiesExpenses.Size = New System.Drawing.Size(739, 285)
        Me.grpUtilitiesExpenses.TabIndex = 1
        Me.grpUtilitiesExpenses.TabStop = False
        Me.grpUtilitiesExpenses.Text = "B. Utilities  Expenses"
        '
        'uccUE_Other
        '
        Me.uccUE_Other.BackColor = System.Drawing.Color.Transparent
        Me.uccUE_Other.Location = New System.Drawing.Point(395, 219)
        Me.uccUE_Other.Name = "uccUE_Other"
        Me.uccUE_Other.ShowCalc = True
        Me.uccUE_Other.ShowHelp = True
        Me.uccUE_Other.Size = New System.Drawing.Size(128, 27)
        Me.uccUE_Other.TabIndex = 15
        '
        'uccUE_Telephone
        '
        Me.uccUE_Telephone.BackColor = System.Drawing.Color.Transparent
        Me.uccUE_Telephone.Location = New System.Drawing.Point(395, 103)
        Me.uccUE_Telephone.Name = "uccUE_Telephone"
        Me.uccUE_Telephone.ShowCalc = True
        Me.uccUE_Telephone.ShowHelp = True
        Me.uccUE_Telephone.Size = New System.Drawing.Size(128, 27)
        Me.uccUE_Telephone.TabIndex = 6
        '
        'uccUE_CableTV
        '
        Me.uccUE_CableTV.BackColor = System.Drawing.Color.Transparent
        Me.uccUE_CableTV.Location = New System.Drawing.Point(395, 190)
        Me.uccUE_CableTV.Name = "uccUE_CableTV"
        Me.uccUE_CableTV.ShowCalc = True
        Me.uccUE_CableTV.ShowHelp = True
        Me.uccUE_CableTV.Size = New System.Drawing.Size(128, 27)
        Me.uccUE_CableTV.TabIndex = 12
        '
        'uccUE_Gas
        '
        Me.uccUE_Gas.BackColor = System.Drawing.Color.Transparent
        Me.uccUE_Gas.Location = New System.Drawing.Point(395, 74)
        Me.uccUE_Gas.Name = "uccUE_Gas"
        Me.uccUE_Gas.ShowCalc = True
        Me.uccUE_Gas.ShowHelp = True
        Me.uccUE_Gas.Size = New System.Drawing.Size(128, 27)
        Me.uccUE_Gas.TabIndex = 4
        '
        'uccUE_InternetService
        '
        Me.uccUE_InternetService.BackColor = System.Drawing.Color.Transparent
        Me.uccUE_InternetService.Location = New System.Drawing.Point(395, 161)
        Me.uccUE_InternetService.Name = "uccUE_InternetService"
        Me.uccUE_InternetService.ShowCalc = True
        Me.uccUE_InternetService.ShowHelp = True
        Me.uccUE_InternetService.Size = New System.Drawing.Size(128, 27)
        Me.uccUE_InternetService.TabIndex = 10
        '
        'uccUE_Electricity
        '
        Me.uccUE_Electricity.BackColor = System.Drawing.Color.Transparent
        Me.uccUE_Electricity.Location = New System.Drawing.Point(395, 45)
        Me.uccUE_Electricity.Name = "uccUE_Electricity"
        Me.uccUE_Electricity.ShowCalc = True
        Me.uccUE_Electricity.ShowHelp = True
        Me.uccUE_Electricity.Size = New System.Drawing.Size(128, 27)
        Me.uccUE_Electricity.TabIndex = 2
        '
        'uccUE_MobliePhone
        '
        Me.uccUE_MobliePhone.BackColor = System.Drawing.Color.Transparent
        Me.uccUE_MobliePhone.Location = New System.Drawing.Point(395, 132)
        Me.uccUE_MobliePhone.Name = "uccUE_MobliePhone"
        Me.uccUE_MobliePhone.ShowCalc = True
        Me.uccUE_MobliePhone.ShowHelp = True
        Me.uccUE_MobliePhone.Size = New System.Drawing.Size(128, 27)
        Me.uccUE_MobliePhone.TabIndex = 8
        '
        'uccUE_Water
        '
        Me.uccUE_Water.BackColor = System.Drawing.Color.Transparent
        Me.uccUE_Water.Location = New System.Drawing.Point(395, 17)
        Me.uccUE_Water.Name = "uccUE_Water"
        Me.uccUE_Water.ShowCalc = True
        Me.uccUE_Water.ShowHelp = True
        Me.uccUE_Water.Size = New System.Drawing.Size(128, 27)
        Me.uccUE_Water.TabIndex = 0
        '
        'uncUE_Total
        '
        Appearance54.BackColor = System.Drawing.Color.Red
        Appearance54.BackColorDisabled = System.Drawing.Color.Red
        Appearance54.FontData.BoldAsString = "False"
        Appearance54.FontData.Name = "Courier New"
        Appearance54.ForeColorDisabled = System.Drawing.Color.White
        Me.uncUE_Total.Appearance = Appearance54
        Me.uncUE_Total.BackColor = System.Drawing.Color.Red
        Me.uncUE_Total.Enabled = False
        Me.uncUE_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uncUE_Total.FormatString = "#,##0;-#,##0"
        Me.uncUE_Total.Location = New System.Drawing.Point(410, 255)
        Me.uncUE_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uncUE_Total.Name = "uncUE_Total"
        Me.uncUE_Total.Nullable = True
        Me.uncUE_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uncUE_Total.Size = New System.Drawing.Size(113, 23)
        Me.uncUE_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uncUE_Total.TabIndex = 63
        Me.uncUE_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uncUE_Total.Value = Nothing
        '
        'cboUE_Other
        '
        Me.cboUE_Other.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUE_Other.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUE_Other.FormattingEnabled = True
        Me.cboUE_Other.Location = New System.Drawing.Point(523, 221)
        Me.cboUE_Other.Name = "cboUE_Other"
        Me.cboUE_Other.Size = New System.Drawing.Size(119, 23)
        Me.cboUE_Other.TabIndex = 16
        '
        'cboUE_CableTV
        '
        Me.cboUE_CableTV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUE_CableTV.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUE_CableTV.FormattingEnabled = True
        Me.cboUE_CableTV.Location = New System.Drawing.Point(523, 192)
        Me.cboUE_CableTV.Name = "cboUE_CableTV"
        Me.cboUE_CableTV.Size = New System.Drawing.Size(119, 23)
        Me.cboUE_CableTV.TabIndex = 13
        '
        'cboUE_InternetService
        '
        Me.cboUE_InternetService.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUE_InternetService.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUE_InternetService.FormattingEnabled = True
        Me.cboUE_InternetService.Location = New System.Drawing.Point(523, 164)
        Me.cboUE_InternetService.Name = "cboUE_InternetService"
        Me.cboUE_InternetService.Size = New System.Drawing.Size(119, 23)
        Me.cboUE_InternetService.TabIndex = 11
        '
        'cboUE_MobliePhone
        '
        Me.cboUE_MobliePhone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUE_MobliePhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUE_MobliePhone.FormattingEnabled = True
        Me.cboUE_MobliePhone.Location = New System.Drawing.Point(523, 134)
        Me.cboUE_MobliePhone.Name = "cboUE_MobliePhone"
        Me.cboUE_MobliePhone.Size = New System.Drawing.Size(119, 23)
        Me.cboUE_MobliePhone.TabIndex = 9
        '
        'cboUE_Telephone
        '
        Me.cboUE_Telephone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUE_Telephone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUE_Telephone.FormattingEnabled = True
        Me.cboUE_Telephone.Location = New System.Drawing.Point(523, 104)
        Me.cboUE_Telephone.Name = "cboUE_Telephone"
        Me.cboUE_Telephone.Size = New System.Drawing.Size(119, 23)
        Me.cboUE_Telephone.TabIndex = 7
        '
        'cboUE_Electricity
        '
        Me.cboUE_Electricity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUE_Electricity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUE_Electricity.FormattingEnabled = True
        Me.cboUE_Electricity.Location = New System.Drawing.Point(523, 48)
        Me.cboUE_Electricity.Name = "cboUE_Electricity"
        Me.cboUE_Electricity.Size = New System.Drawing.Size(119, 23)
        Me.cboUE_Electricity.TabIndex = 3
        '
        'cboUE_Gas
        '
        Me.cboUE_Gas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUE_Gas.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUE_Gas.FormattingEnabled = True
        Me.cboUE_Gas.Location = New System.Drawing.Point(523, 77)
        Me.cboUE_Gas.Name = "cboUE_Gas"
        Me.cboUE_Gas.Size = New System.Drawing.Size(119, 23)
        Me.cboUE_Gas.TabIndex = 5
        '
        'cboUE_Water
        '
        Me.cboUE_Water.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUE_Water.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUE_Water.FormattingEnabled = True
        Me.cboUE_Water.Location = New System.Drawing.Point(523, 19)
        Me.cboUE_Water.Name = "cboUE_Water"
        Me.cboUE_Water.Size = New System.Drawing.Size(119, 23)
        Me.cboUE_Water.TabIndex = 1
        '
        'txtUE_Other
        '
        Me.txtUE_Other.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUE_Other.Location = New System.Drawing.Point(71, 221)
        Me.txtUE_Other.MaxLength = 20
        Me.txtUE_Other.Name = "txtUE_Other"
        Me.txtUE_Other.Size = New System.Drawing.Size(165, 21)
        Me.txtUE_Other.TabIndex = 14
        '
        'UETotal_EN
        '
        Me.UETotal_EN.Location = New System.Drawing.Point(529, 257)
        Me.UETotal_EN.Name = "UETotal_EN"
        Me.UETotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.UETotal_EN.TabIndex = 5
        Me.UETotal_EN.TabStop = False
        Me.UETotal_EN.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(357, 261)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(34, 15)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "Total"
        '
        'UEOther_EN
        '
        Me.UEOther_EN.Location = New System.Drawing.Point(650, 219)
        Me.UEOther_EN.Name = "UEOther_EN"
        Me.UEOther_EN.Size = New System.Drawing.Size(20, 21)
        Me.UEOther_EN.TabIndex = 5
        Me.UEOther_EN.TabStop = False
        Me.UEOther_EN.UseVisualStyleBackColor = True
        '
        'UECableTV_EN
        '
        Me.UECableTV_EN.Location = New System.Drawing.Point(650, 195)
        Me.UECableTV_EN.Name = "UECableTV_EN"
        Me.UECableTV_EN.Size = New System.Drawing.Size(20, 21)
        Me.UECableTV_EN.TabIndex = 5
        Me.UECableTV_EN.TabStop = False
        Me.UECableTV_EN.UseVisualStyleBackColor = True
        '
        'UEInternetService_EN
        '
        Me.UEInternetService_EN.Location = New System.Drawing.Point(650, 164)
        Me.UEInternetService_EN.Name = "UEInternetService_EN"
        Me.UEInternetService_EN.Size = New System.Drawing.Size(20, 21)
        Me.UEInternetService_EN.TabIndex = 5
        Me.UEInternetService_EN.TabStop = False
        Me.UEInternetService_EN.UseVisualStyleBackColor = True
        '
        'UEMobliePhone_EN
        '
        Me.UEMobliePhone_EN.Location = New System.Drawing.Point(650, 134)
        Me.UEMobliePhone_EN.Name = "UEMobliePhone_EN"
        Me.UEMobliePhone_EN.Size = New System.Drawing.Size(20, 21)
        Me.UEMobliePhone_EN.TabIndex = 5
        Me.UEMobliePhone_EN.TabStop = False
        Me.UEMobliePhone_EN.UseVisualStyleBackColor = True
        '
        'UETelephone_EN
        '
        Me.UETelephone_EN.Location = New System.Drawing.Point(650, 107)
        Me.UETelephone_EN.Name = "UETelephone_EN"
        Me.UETelephone_EN.Size = New System.Drawing.Size(20, 21)
        Me.UETelephone_EN.TabIndex = 5
        Me.UETelephone_EN.TabStop = False
        Me.UETelephone_EN.UseVisualStyleBackColor = True
        '
        'UElectricity_EN
        '
        Me.UElectricity_EN.Location = New System.Drawing.Point(650, 48)
        Me.UElectricity_EN.Name = "UElectricity_EN"
        Me.UElectricity_EN.Size = New System.Drawing.Size(20, 21)
        Me.UElectricity_EN.TabIndex = 5
        Me.UElectricity_EN.TabStop = False
        Me.UElectricity_EN.UseVisualStyleBackColor = True
        '
        'UEGas_EN
        '
        Me.UEGas_EN.Location = New System.Drawing.Point(650, 80)
        Me.UEGas_EN.Name = "UEGas_EN"
        Me.UEGas_EN.Size = New System.Drawing.Size(20, 21)
        Me.UEGas_EN.TabIndex = 5
        Me.UEGas_EN.TabStop = False
        Me.UEGas_EN.UseVisualStyleBackColor = True
        '
        'UEWater_EN
        '
        Me.UEWater_EN.Location = New System.Drawing.Point(650, 19)
        Me.UEWater_EN.Name = "UEWater_EN"
        Me.UEWater_EN.Size = New System.Drawing.Size(20, 21)
        Me.UEWater_EN.TabIndex = 5
        Me.UEWater_EN.TabStop = False
        Me.UEWater_EN.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(16, 110)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(78, 15)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "4. Telephone"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(16, 83)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(42, 15)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "3. Gas"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(16, 54)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(76, 15)
        Me.Label30.TabIndex = 3
        Me.Label30.Text = "2. Electricity"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(16, 29)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(172, 15)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "1. Water, sewer, and garbage"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(16, 227)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(52, 15)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "8. Other"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(16, 198)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(157, 15)
        Me.Label37.TabIndex = 3
        Me.Label37.Text = "7. Cable/satellite television"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(16, 170)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(114, 15)
        Me.Label38.TabIndex = 3
        Me.Label38.Text = "6. Internet provider"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(16, 140)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(131, 15)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "5. Mobile phone/pager"
        '
        'grpHousingExp
        '
        Me.grpHousingExp.Controls.Add(Me.uccHE_Other)
        Me.grpHousingExp.Controls.Add(Me.uccHE_Rent)
        Me.grpHousingExp.Controls.Add(Me.uccHE_InsTaxes)
        Me.grpHousingExp.Controls.Add(Me.uccHE_HomeAssocFee)
        Me.grpHousingExp.Controls.Add(Me.uccHE_YardWorketc)
        Me.grpHousingExp.Controls.Add(Me.uccHE_SecondMortgage)
        Me.grpHousingExp.Controls.Add(Me.uccHE_Repair)
        Me.grpHousingExp.Controls.Add(Me.uccHE_FirstMortgage)
        Me.grpHousingExp.Controls.Add(Me.uneHE_Total)
        Me.grpHousingExp.Controls.Add(Me.txtHE_Other)
        Me.grpHousingExp.Controls.Add(Me.HETotal_EN)
        Me.grpHousingExp.Controls.Add(Me.cboHE_Other)
        Me.grpHousingExp.Controls.Add(Me.Label35)
        Me.grpHousingExp.Controls.Add(Me.cboHE_InsTaxes)
        Me.grpHousingExp.Controls.Add(Me.cboHE_YardWorketc)
        Me.grpHousingExp.Controls.Add(Me.cboHE_Repair)
        Me.grpHousingExp.Controls.Add(Me.cboHE_Rent)
        Me.grpHousingExp.Controls.Add(Me.cboHE_SecondMortgage)
        Me.grpHousingExp.Controls.Add(Me.cboHE_HomeAssocFee)
        Me.grpHousingExp.Controls.Add(Me.HEOther_EN)
        Me.grpHousingExp.Controls.Add(Me.HEInsTaxes_EN)
        Me.grpHousingExp.Controls.Add(Me.HEYardWorketc_EN)
        Me.grpHousingExp.Controls.Add(Me.HERepair_EN)
        Me.grpHousingExp.Controls.Add(Me.cboHE_FirstMortgage)
        Me.grpHousingExp.Controls.Add(Me.HERent_EN)
        Me.grpHousingExp.Controls.Add(Me.HESecondMortgage_EN)
        Me.grpHousingExp.Controls.Add(Me.HEHomeAssocFee_EN)
        Me.grpHousingExp.Controls.Add(Me.HEFirstMortgage_EN)
        Me.grpHousingExp.Controls.Add(Me.Label5)
        Me.grpHousingExp.Controls.Add(Me.Label2)
        Me.grpHousingExp.Controls.Add(Me.Label7)
        Me.grpHousingExp.Controls.Add(Me.Label6)
        Me.grpHousingExp.Controls.Add(Me.Label34)
        Me.grpHousingExp.Controls.Add(Me.Label21)
        Me.grpHousingExp.Controls.Add(Me.Label9)
        Me.grpHousingExp.Controls.Add(Me.Label8)
        Me.grpHousingExp.Controls.Add(Me.Label4)
        Me.grpHousingExp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHousingExp.Location = New System.Drawing.Point(5, 11)
        Me.grpHousingExp.Margin = New System.Windows.Forms.Padding(4)
        Me.grpHousingExp.Name = "grpHousingExp"
        Me.grpHousingExp.Padding = New System.Windows.Forms.Padding(4)
        Me.grpHousingExp.Size = New System.Drawing.Size(739, 304)
        Me.grpHousingExp.TabIndex = 0
        Me.grpHousingExp.TabStop = False
        Me.grpHousingExp.Text = "A. Housing Expenses"
        '
        'uccHE_Other
        '
        Me.uccHE_Other.BackColor = System.Drawing.Color.Transparent
        Me.uccHE_Other.Location = New System.Drawing.Point(395, 235)
        Me.uccHE_Other.Name = "uccHE_Other"
        Me.uccHE_Other.ShowCalc = True
        Me.uccHE_Other.ShowHelp = True
        Me.uccHE_Other.Size = New System.Drawing.Size(128, 27)
        Me.uccHE_Other.TabIndex = 15
        '
        'uccHE_Rent
        '
        Me.uccHE_Rent.BackColor = System.Drawing.Color.Transparent
        Me.uccHE_Rent.Location = New System.Drawing.Point(395, 119)
        Me.uccHE_Rent.Name = "uccHE_Rent"
        Me.uccHE_Rent.ShowCalc = True
        Me.uccHE_Rent.ShowHelp = True
        Me.uccHE_Rent.Size = New System.Drawing.Size(128, 27)
        Me.uccHE_Rent.TabIndex = 6
        '
        'uccHE_InsTaxes
        '
        Me.uccHE_InsTaxes.BackColor = System.Drawing.Color.Transparent
        Me.uccHE_InsTaxes.Location = New System.Drawing.Point(395, 206)
        Me.uccHE_InsTaxes.Name = "uccHE_InsTaxes"
        Me.uccHE_InsTaxes.ShowCalc = True
        Me.uccHE_InsTaxes.ShowHelp = True
        Me.uccHE_InsTaxes.Size = New System.Drawing.Size(128, 27)
        Me.uccHE_InsTaxes.TabIndex = 12
        '
        'uccHE_HomeAssocFee
        '
        Me.uccHE_HomeAssocFee.BackColor = System.Drawing.Color.Transparent
        Me.uccHE_HomeAssocFee.Location = New System.Drawing.Point(395, 90)
        Me.uccHE_HomeAssocFee.Name = "uccHE_HomeAssocFee"
        Me.uccHE_HomeAssocFee.ShowCalc = True
        Me.uccHE_HomeAssocFee.ShowHelp = True
        Me.uccHE_HomeAssocFee.Size = New System.Drawing.Size(128, 27)
        Me.uccHE_HomeAssocFee.TabIndex = 4
        '
        'uccHE_YardWorketc
        '
        Me.uccHE_YardWorketc.BackColor = System.Drawing.Color.Transparent
        Me.uccHE_YardWorketc.Location = New System.Drawing.Point(395, 177)
        Me.uccHE_YardWorketc.Name = "uccHE_YardWorketc"
        Me.uccHE_YardWorketc.ShowCalc = True
        Me.uccHE_YardWorketc.ShowHelp = True
        Me.uccHE_YardWorketc.Size = New System.Drawing.Size(128, 27)
        Me.uccHE_YardWorketc.TabIndex = 10
        '
        'uccHE_SecondMortgage
        '
        Me.uccHE_SecondMortgage.BackColor = System.Drawing.Color.Transparent
        Me.uccHE_SecondMortgage.Location = New System.Drawing.Point(395, 61)
        Me.uccHE_SecondMortgage.Name = "uccHE_SecondMortgage"
        Me.uccHE_SecondMortgage.ShowCalc = True
        Me.uccHE_SecondMortgage.ShowHelp = True
        Me.uccHE_SecondMortgage.Size = New System.Drawing.Size(128, 27)
        Me.uccHE_SecondMortgage.TabIndex = 2
        '
        'uccHE_Repair
        '
        Me.uccHE_Repair.BackColor = System.Drawing.Color.Transparent
        Me.uccHE_Repair.Location = New System.Drawing.Point(395, 148)
        Me.uccHE_Repair.Name = "uccHE_Repair"
        Me.uccHE_Repair.ShowCalc = True
        Me.uccHE_Repair.ShowHelp = True
        Me.uccHE_Repair.Size = New System.Drawing.Size(128, 27)
        Me.uccHE_Repair.TabIndex = 8
        '
        'uccHE_FirstMortgage
        '
        Me.uccHE_FirstMortgage.BackColor = System.Drawing.Color.Transparent
        Me.uccHE_FirstMortgage.Location = New System.Drawing.Point(395, 33)
        Me.uccHE_FirstMortgage.Name = "uccHE_FirstMortgage"
        Me.uccHE_FirstMortgage.ShowCalc = True
        Me.uccHE_FirstMortgage.ShowHelp = True
        Me.uccHE_FirstMortgage.Size = New System.Drawing.Size(128, 27)
        Me.uccHE_FirstMortgage.TabIndex = 0
        '
        'uneHE_Total
        '
        Appearance8.BackColor = System.Drawing.Color.Red
        Appearance8.BackColorDisabled = System.Drawing.Color.Red
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.uneHE_Total.Appearance = Appearance8
        Me.uneHE_Total.BackColor = System.Drawing.Color.Red
        Me.uneHE_Total.Enabled = False
        Me.uneHE_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneHE_Total.FormatString = "#,##0;-#,##0"
        Me.uneHE_Total.Location = New System.Drawing.Point(410, 268)
        Me.uneHE_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneHE_Total.Name = "uneHE_Total"
        Me.uneHE_Total.Nullable = True
        Me.uneHE_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneHE_Total.Size = New System.Drawing.Size(113, 23)
        Me.uneHE_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneHE_Total.TabIndex = 46
        Me.uneHE_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneHE_Total.Value = Nothing
        '
        'txtHE_Other
        '
        Me.txtHE_Other.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHE_Other.Location = New System.Drawing.Point(71, 237)
        Me.txtHE_Other.MaxLength = 20
        Me.txtHE_Other.Name = "txtHE_Other"
        Me.txtHE_Other.Size = New System.Drawing.Size(165, 21)
        Me.txtHE_Other.TabIndex = 14
        '
        'HETotal_EN
        '
        Me.HETotal_EN.Location = New System.Drawing.Point(529, 270)
        Me.HETotal_EN.Name = "HETotal_EN"
        Me.HETotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.HETotal_EN.TabIndex = 5
        Me.HETotal_EN.TabStop = False
        Me.HETotal_EN.UseVisualStyleBackColor = True
        '
        'cboHE_Other
        '
        Me.cboHE_Other.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHE_Other.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHE_Other.FormattingEnabled = True
        Me.cboHE_Other.Location = New System.Drawing.Point(523, 237)
        Me.cboHE_Other.Name = "cboHE_Other"
        Me.cboHE_Other.Size = New System.Drawing.Size(119, 23)
        Me.cboHE_Other.TabIndex = 16
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(357, 273)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(34, 15)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Total"
        '
        'cboHE_InsTaxes
        '
        Me.cboHE_InsTaxes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHE_InsTaxes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHE_InsTaxes.FormattingEnabled = True
        Me.cboHE_InsTaxes.Location = New System.Drawing.Point(523, 208)
        Me.cboHE_InsTaxes.Name = "cboHE_InsTaxes"
        Me.cboHE_InsTaxes.Size = New System.Drawing.Size(119, 23)
        Me.cboHE_InsTaxes.TabIndex = 13
        '
        'cboHE_YardWorketc
        '
        Me.cboHE_YardWorketc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHE_YardWorketc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHE_YardWorketc.FormattingEnabled = True
        Me.cboHE_YardWorketc.Location = New System.Drawing.Point(523, 180)
        Me.cboHE_YardWorketc.Name = "cboHE_YardWorketc"
        Me.cboHE_YardWorketc.Size = New System.Drawing.Size(119, 23)
        Me.cboHE_YardWorketc.TabIndex = 11
        '
        'cboHE_Repair
        '
        Me.cboHE_Repair.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHE_Repair.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHE_Repair.FormattingEnabled = True
        Me.cboHE_Repair.Location = New System.Drawing.Point(523, 150)
        Me.cboHE_Repair.Name = "cboHE_Repair"
        Me.cboHE_Repair.Size = New System.Drawing.Size(119, 23)
        Me.cboHE_Repair.TabIndex = 9
        '
        'cboHE_Rent
        '
        Me.cboHE_Rent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHE_Rent.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHE_Rent.FormattingEnabled = True
        Me.cboHE_Rent.Location = New System.Drawing.Point(523, 120)
        Me.cboHE_Rent.Name = "cboHE_Rent"
        Me.cboHE_Rent.Size = New System.Drawing.Size(119, 23)
        Me.cboHE_Rent.TabIndex = 7
        '
        'cboHE_SecondMortgage
        '
        Me.cboHE_SecondMortgage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHE_SecondMortgage.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHE_SecondMortgage.FormattingEnabled = True
        Me.cboHE_SecondMortgage.Location = New System.Drawing.Point(523, 64)
        Me.cboHE_SecondMortgage.Name = "cboHE_SecondMortgage"
        Me.cboHE_SecondMortgage.Size = New System.Drawing.Size(119, 23)
        Me.cboHE_SecondMortgage.TabIndex = 3
        '
        'cboHE_HomeAssocFee
        '
        Me.cboHE_HomeAssocFee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHE_HomeAssocFee.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHE_HomeAssocFee.FormattingEnabled = True
        Me.cboHE_HomeAssocFee.Location = New System.Drawing.Point(523, 93)
        Me.cboHE_HomeAssocFee.Name = "cboHE_HomeAssocFee"
        Me.cboHE_HomeAssocFee.Size = New System.Drawing.Size(119, 23)
        Me.cboHE_HomeAssocFee.TabIndex = 5
        '
        'HEOther_EN
        '
        Me.HEOther_EN.Location = New System.Drawing.Point(650, 238)
        Me.HEOther_EN.Name = "HEOther_EN"
        Me.HEOther_EN.Size = New System.Drawing.Size(20, 21)
        Me.HEOther_EN.TabIndex = 5
        Me.HEOther_EN.TabStop = False
        Me.HEOther_EN.UseVisualStyleBackColor = True
        '
        'HEInsTaxes_EN
        '
        Me.HEInsTaxes_EN.Location = New System.Drawing.Point(650, 206)
        Me.HEInsTaxes_EN.Name = "HEInsTaxes_EN"
        Me.HEInsTaxes_EN.Size = New System.Drawing.Size(20, 21)
        Me.HEInsTaxes_EN.TabIndex = 5
        Me.HEInsTaxes_EN.TabStop = False
        Me.HEInsTaxes_EN.UseVisualStyleBackColor = True
        '
        'HEYardWorketc_EN
        '
        Me.HEYardWorketc_EN.Location = New System.Drawing.Point(650, 178)
        Me.HEYardWorketc_EN.Name = "HEYardWorketc_EN"
        Me.HEYardWorketc_EN.Size = New System.Drawing.Size(20, 21)
        Me.HEYardWorketc_EN.TabIndex = 5
        Me.HEYardWorketc_EN.TabStop = False
        Me.HEYardWorketc_EN.UseVisualStyleBackColor = True
        '
        'HERepair_EN
        '
        Me.HERepair_EN.Location = New System.Drawing.Point(650, 148)
        Me.HERepair_EN.Name = "HERepair_EN"
        Me.HERepair_EN.Size = New System.Drawing.Size(20, 21)
        Me.HERepair_EN.TabIndex = 5
        Me.HERepair_EN.TabStop = False
        Me.HERepair_EN.UseVisualStyleBackColor = True
        '
        'HERent_EN
        '
        Me.HERent_EN.Location = New System.Drawing.Point(650, 118)
        Me.HERent_EN.Name = "HERent_EN"
        Me.HERent_EN.Size = New System.Drawing.Size(20, 21)
        Me.HERent_EN.TabIndex = 5
        Me.HERent_EN.TabStop = False
        Me.HERent_EN.UseVisualStyleBackColor = True
        '
        'HESecondMortgage_EN
        '
        Me.HESecondMortgage_EN.Location = New System.Drawing.Point(650, 65)
        Me.HESecondMortgage_EN.Name = "HESecondMortgage_EN"
        Me.HESecondMortgage_EN.Size = New System.Drawing.Size(20, 21)
        Me.HESecondMortgage_EN.TabIndex = 5
        Me.HESecondMortgage_EN.TabStop = False
        Me.HESecondMortgage_EN.UseVisualStyleBackColor = True
        '
        'HEHomeAssocFee_EN
        '
        Me.HEHomeAssocFee_EN.Location = New System.Drawing.Point(650, 92)
        Me.HEHomeAssocFee_EN.Name = "HEHomeAssocFee_EN"
        Me.HEHomeAssocFee_EN.Size = New System.Drawing.Size(20, 21)
        Me.HEHomeAssocFee_EN.TabIndex = 5
        Me.HEHomeAssocFee_EN.TabStop = False
        Me.HEHomeAssocFee_EN.UseVisualStyleBackColor = True
        '
        'HEFirstMortgage_EN
        '
        Me.HEFirstMortgage_EN.Location = New System.Drawing.Point(650, 35)
        Me.HEFirstMortgage_EN.Name = "HEFirstMortgage_EN"
        Me.HEFirstMortgage_EN.Size = New System.Drawing.Size(20, 21)
        Me.HEFirstMortgage_EN.TabIndex = 5
        Me.HEFirstMortgage_EN.TabStop = False
        Me.HEFirstMortgage_EN.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(204, 123)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "d. Rent"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(204, 96)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "c. Homeowners’ association fee"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(204, 67)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 15)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "b. Second mortgage"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(204, 38)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 15)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "a. First Mortgage"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(13, 239)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 15)
        Me.Label34.TabIndex = 32
        Me.Label34.Text = "5. Other"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(13, 209)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(302, 15)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "4.  Insurance && taxes not included in house payment"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 180)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(175, 15)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "3. Yard work/pool/pest control"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 152)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 15)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "2. Repair && upkeep"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 18)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "1. House Payments:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(362, 1967)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(34, 15)
        Me.Label56.TabIndex = 3
        Me.Label56.Text = "Total"
        '
        'ExpensesTotal_EN
        '
        Me.ExpensesTotal_EN.Location = New System.Drawing.Point(534, 1964)
        Me.ExpensesTotal_EN.Name = "ExpensesTotal_EN"
        Me.ExpensesTotal_EN.Size = New System.Drawing.Size(20, 21)
        Me.ExpensesTotal_EN.TabIndex = 5
        Me.ExpensesTotal_EN.TabStop = False
        Me.ExpensesTotal_EN.UseVisualStyleBackColor = True
        '
        'uneExpenses_Total
        '
        Appearance56.BackColor = System.Drawing.Color.Red
        Appearance56.BackColorDisabled = System.Drawing.Color.Red
        Appearance56.FontData.BoldAsString = "False"
        Appearance56.FontData.Name = "Courier New"
        Appearance56.ForeColorDisabled = System.Drawing.Color.White
        Me.uneExpenses_Total.Appearance = Appearance56
        Me.uneExpenses_Total.BackColor = System.Drawing.Color.Red
        Me.uneExpenses_Total.Enabled = False
        Me.uneExpenses_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneExpenses_Total.FormatString = "#,##0;-#,##0"
        Me.uneExpenses_Total.Location = New System.Drawing.Point(413, 1964)
        Me.uneExpenses_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneExpenses_Total.Name = "uneExpenses_Total"
        Me.uneExpenses_Total.Nullable = True
        Me.uneExpenses_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneExpenses_Total.Size = New System.Drawing.Size(113, 23)
        Me.uneExpenses_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneExpenses_Total.TabIndex = 46
        Me.uneExpenses_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneExpenses_Total.Value = Nothing
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(10, 2110)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(752, 87)
        Me.txtNotes.TabIndex = 1
        '
        'ucExpense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.grpLabels)
        Me.Controls.Add(Me.grpExpenses)
        Me.Controls.Add(Me.txtNotes)
        Me.Name = "ucExpense"
        Me.Size = New System.Drawing.Size(780, 2201)
        Me.grpLabels.ResumeLayout(False)
        Me.grpLabels.PerformLayout()
        Me.grpExpenses.ResumeLayout(False)
        Me.grpExpenses.PerformLayout()
        Me.grpFoddExpenses.ResumeLayout(False)
        Me.grpFoddExpenses.PerformLayout()
        CType(Me.uneFE_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpClothingExpenses.ResumeLayout(False)
        Me.grpClothingExpenses.PerformLayout()
        CType(Me.uneCE_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMisc.ResumeLayout(False)
        Me.grpMisc.PerformLayout()
        CType(Me.UltraNumericEditor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraNumericEditor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraNumericEditor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraNumericEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneME_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTransportationExpenses.ResumeLayout(False)
        Me.grpTransportationExpenses.PerformLayout()
        CType(Me.uneAE_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUtilitiesExpenses.ResumeLayout(False)
        Me.grpUtilitiesExpenses.PerformLayout()
        CType(Me.uncUE_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHousingExp.ResumeLayout(False)
        Me.grpHousingExp.PerformLayout()
        CType(Me.uneHE_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneExpenses_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
