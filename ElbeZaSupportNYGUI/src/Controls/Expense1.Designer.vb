Namespace Controls
    Partial Class Expense1
        Inherits System.Windows.Forms.UserControl

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.pnlMain = New System.Windows.Forms.Panel
            Me.GroupBox9 = New System.Windows.Forms.GroupBox
            Me.txtHelp_Other2_Notes = New System.Windows.Forms.TextBox
            Me.txtHelp_Other1_Notes = New System.Windows.Forms.TextBox
            Me.txtHelp_Nurse_Notes = New System.Windows.Forms.TextBox
            Me.txtHelp_Domestic_Notes = New System.Windows.Forms.TextBox
            Me.txtHelp_Babysitter_Notes = New System.Windows.Forms.TextBox
            Me.Label72 = New System.Windows.Forms.Label
            Me.Label73 = New System.Windows.Forms.Label
            Me.Fin_HHelpExp_Other2_EN = New System.Windows.Forms.Button
            Me.Fin_HHelpExp_Other1_EN = New System.Windows.Forms.Button
            Me.Label74 = New System.Windows.Forms.Label
            Me.Label75 = New System.Windows.Forms.Label
            Me.Fin_HHelpExp_Nurse_EN = New System.Windows.Forms.Button
            Me.Fin_HHelpExp_Domestic_EN = New System.Windows.Forms.Button
            Me.Label76 = New System.Windows.Forms.Label
            Me.Fin_HHelpExp_Babysitter_EN = New System.Windows.Forms.Button
            Me.GroupBox8 = New System.Windows.Forms.GroupBox
            Me.txtMaint_Other2_Notes = New System.Windows.Forms.TextBox
            Me.txtMaint_Extermination_Notes = New System.Windows.Forms.TextBox
            Me.txtMaint_Gardening_Notes = New System.Windows.Forms.TextBox
            Me.txtMaint_SnowRemoval_Notes = New System.Windows.Forms.TextBox
            Me.txtMaint_Other1_Notes = New System.Windows.Forms.TextBox
            Me.txtMaint_Sanitation_Notes = New System.Windows.Forms.TextBox
            Me.txtMaint_Painting_Notes = New System.Windows.Forms.TextBox
            Me.txtMaint_Appl_Notes = New System.Windows.Forms.TextBox
            Me.txtMaint_Supplies_Notes = New System.Windows.Forms.TextBox
            Me.txtMaint_Furniture_Notes = New System.Windows.Forms.TextBox
            Me.txtMaint_Repairs_Notes = New System.Windows.Forms.TextBox
            Me.Label61 = New System.Windows.Forms.Label
            Me.Label71 = New System.Windows.Forms.Label
            Me.Label69 = New System.Windows.Forms.Label
            Me.Label62 = New System.Windows.Forms.Label
            Me.Label70 = New System.Windows.Forms.Label
            Me.Label63 = New System.Windows.Forms.Label
            Me.Label68 = New System.Windows.Forms.Label
            Me.Fin_MaintExp_Other2_EN = New System.Windows.Forms.Button
            Me.Label64 = New System.Windows.Forms.Label
            Me.Fin_MaintExp_Extermination_EN = New System.Windows.Forms.Button
            Me.Fin_MaintExp_Other1_EN = New System.Windows.Forms.Button
            Me.Fin_MaintExp_Gardening_EN = New System.Windows.Forms.Button
            Me.Fin_MaintExp_SnowRemoval_EN = New System.Windows.Forms.Button
            Me.Label65 = New System.Windows.Forms.Label
            Me.Fin_MaintExp_Sanitation_EN = New System.Windows.Forms.Button
            Me.Fin_MaintExp_Painting_EN = New System.Windows.Forms.Button
            Me.Fin_MaintExp_Appl_EN = New System.Windows.Forms.Button
            Me.Label66 = New System.Windows.Forms.Label
            Me.Fin_MaintExp_Supplies_EN = New System.Windows.Forms.Button
            Me.Fin_MaintExp_Furniture_EN = New System.Windows.Forms.Button
            Me.Label67 = New System.Windows.Forms.Label
            Me.Fin_MaintExp_Repairs_EN = New System.Windows.Forms.Button
            Me.GroupBox7 = New System.Windows.Forms.GroupBox
            Me.txtUnReimb_Other2_Notes = New System.Windows.Forms.TextBox
            Me.txtUnReimb_Other1_Notes = New System.Windows.Forms.TextBox
            Me.txtUnReimb_Hosp_Notes = New System.Windows.Forms.TextBox
            Me.txtUnReimb_Pharma_Notes = New System.Windows.Forms.TextBox
            Me.txtUnReimb_Optical_Notes = New System.Windows.Forms.TextBox
            Me.txtUnReimb_Dental_Notes = New System.Windows.Forms.TextBox
            Me.txtUnReimb_Med_Notes = New System.Windows.Forms.TextBox
            Me.Label52 = New System.Windows.Forms.Label
            Me.Label53 = New System.Windows.Forms.Label
            Me.Label54 = New System.Windows.Forms.Label
            Me.Fin_UnReimbExp_Other2_EN = New System.Windows.Forms.Button
            Me.Label55 = New System.Windows.Forms.Label
            Me.Fin_UnReimbExp_Other1_EN = New System.Windows.Forms.Button
            Me.Label56 = New System.Windows.Forms.Label
            Me.Fin_UnReimbExp_Hosp_EN = New System.Windows.Forms.Button
            Me.Fin_UnReimbExp_Pharma_EN = New System.Windows.Forms.Button
            Me.Label57 = New System.Windows.Forms.Label
            Me.Fin_UnReimbExp_Optical_EN = New System.Windows.Forms.Button
            Me.Fin_UnReimbExp_Dental_EN = New System.Windows.Forms.Button
            Me.Label58 = New System.Windows.Forms.Label
            Me.Fin_UnReimbExp_Med_EN = New System.Windows.Forms.Button
            Me.uneHelp_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneMaint_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneUnReimb_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label77 = New System.Windows.Forms.Label
            Me.uneIns_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label60 = New System.Windows.Forms.Label
            Me.Label59 = New System.Windows.Forms.Label
            Me.Fin_HHelpExp_Total_EN = New System.Windows.Forms.Button
            Me.Fin_MaintExp_Total_EN = New System.Windows.Forms.Button
            Me.Label39 = New System.Windows.Forms.Label
            Me.Fin_UnReimbExp_Total_EN = New System.Windows.Forms.Button
            Me.GroupBox6 = New System.Windows.Forms.GroupBox
            Me.txtIns_WorkComp_Notes = New System.Windows.Forms.TextBox
            Me.txtIns_Other3_Notes = New System.Windows.Forms.TextBox
            Me.txtIns_Disability_Notes = New System.Windows.Forms.TextBox
            Me.txtIns_Other2_Notes = New System.Windows.Forms.TextBox
            Me.txtIns_Optical_Notes = New System.Windows.Forms.TextBox
            Me.txtIns_Dental_Notes = New System.Windows.Forms.TextBox
            Me.txtIns_Other1_Notes = New System.Windows.Forms.TextBox
            Me.txtIns_Med_Notes = New System.Windows.Forms.TextBox
            Me.txtIns_Umbrella_Notes = New System.Windows.Forms.TextBox
            Me.txtIns_Fire_Notes = New System.Windows.Forms.TextBox
            Me.txtIns_Home_Notes = New System.Windows.Forms.TextBox
            Me.Label50 = New System.Windows.Forms.Label
            Me.txtIns_Life_Notes = New System.Windows.Forms.TextBox
            Me.Label51 = New System.Windows.Forms.Label
            Me.Label49 = New System.Windows.Forms.Label
            Me.Label40 = New System.Windows.Forms.Label
            Me.Label48 = New System.Windows.Forms.Label
            Me.Label47 = New System.Windows.Forms.Label
            Me.Label41 = New System.Windows.Forms.Label
            Me.Label42 = New System.Windows.Forms.Label
            Me.Fin_InsExp_Other3_EN = New System.Windows.Forms.Button
            Me.Fin_InsExp_WorkComp_EN = New System.Windows.Forms.Button
            Me.Fin_InsExp_Other2_EN = New System.Windows.Forms.Button
            Me.Fin_InsExp_Disability_EN = New System.Windows.Forms.Button
            Me.Label43 = New System.Windows.Forms.Label
            Me.Fin_InsExp_Optical_EN = New System.Windows.Forms.Button
            Me.Fin_InsExp_Other1_EN = New System.Windows.Forms.Button
            Me.Fin_InsExp_Dental_EN = New System.Windows.Forms.Button
            Me.Label44 = New System.Windows.Forms.Label
            Me.Fin_InsExp_Med_EN = New System.Windows.Forms.Button
            Me.Fin_InsExp_Umbrella_EN = New System.Windows.Forms.Button
            Me.Label45 = New System.Windows.Forms.Label
            Me.Fin_InsExp_Fire_EN = New System.Windows.Forms.Button
            Me.Fin_InsExp_Home_EN = New System.Windows.Forms.Button
            Me.Label46 = New System.Windows.Forms.Label
            Me.Fin_InsExp_Life_EN = New System.Windows.Forms.Button
            Me.Fin_InsExp_Total_EN = New System.Windows.Forms.Button
            Me.uneLaundry_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneClothing_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneFood_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.uneUtil_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label36 = New System.Windows.Forms.Label
            Me.Label35 = New System.Windows.Forms.Label
            Me.Label26 = New System.Windows.Forms.Label
            Me.uneHome_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
            Me.Label14 = New System.Windows.Forms.Label
            Me.Label3 = New System.Windows.Forms.Label
            Me.GroupBox5 = New System.Windows.Forms.GroupBox
            Me.txtLaundry_Other2_Notes = New System.Windows.Forms.TextBox
            Me.txtLaundry_Other1_Notes = New System.Windows.Forms.TextBox
            Me.txtLaundry_DryCleaning_Notes = New System.Windows.Forms.TextBox
            Me.txtLaundry_Home_Notes = New System.Windows.Forms.TextBox
            Me.Label30 = New System.Windows.Forms.Label
            Me.Label31 = New System.Windows.Forms.Label
            Me.Fin_LaundryExp_Other2_EN = New System.Windows.Forms.Button
            Me.Fin_LaundryExp_Other1_EN = New System.Windows.Forms.Button
            Me.Label37 = New System.Windows.Forms.Label
            Me.Fin_LaundryExp_DryCleaning_EN = New System.Windows.Forms.Button
            Me.Label38 = New System.Windows.Forms.Label
            Me.Fin_LaundryExp_Home_EN = New System.Windows.Forms.Button
            Me.GroupBox4 = New System.Windows.Forms.GroupBox
            Me.txtClothing_Other2_Notes = New System.Windows.Forms.TextBox
            Me.txtClothing_Other1_Notes = New System.Windows.Forms.TextBox
            Me.txtClothing_Children_Notes = New System.Windows.Forms.TextBox
            Me.txtClothing_Wife_Notes = New System.Windows.Forms.TextBox
            Me.txtClothing_Husband_Notes = New System.Windows.Forms.TextBox
            Me.Label27 = New System.Windows.Forms.Label
            Me.Label28 = New System.Windows.Forms.Label
            Me.Fin_ClothingExp_Other2_EN = New System.Windows.Forms.Button
            Me.Fin_ClothingExp_Other1_EN = New System.Windows.Forms.Button
            Me.Label32 = New System.Windows.Forms.Label
            Me.Label33 = New System.Windows.Forms.Label
            Me.Fin_ClothingExp_Children_EN = New System.Windows.Forms.Button
            Me.Fin_ClothingExp_Wife_EN = New System.Windows.Forms.Button
            Me.Label34 = New System.Windows.Forms.Label
            Me.Fin_ClothingExp_Husband_EN = New System.Windows.Forms.Button
            Me.GroupBox3 = New System.Windows.Forms.GroupBox
            Me.txtFood_Other2_Notes = New System.Windows.Forms.TextBox
            Me.txtFood_Other1_Notes = New System.Windows.Forms.TextBox
            Me.txtFood_HomeEnt_Notes = New System.Windows.Forms.TextBox
            Me.txtFood_Liquor_Notes = New System.Windows.Forms.TextBox
            Me.txtFood_WorkLunch_Notes = New System.Windows.Forms.TextBox
            Me.txtFood_SchoolLunch_Notes = New System.Windows.Forms.TextBox
            Me.txtFood_Grocery_Notes = New System.Windows.Forms.TextBox
            Me.Label18 = New System.Windows.Forms.Label
            Me.Label19 = New System.Windows.Forms.Label
            Me.Label21 = New System.Windows.Forms.Label
            Me.Fin_FoodExp_Other2_EN = New System.Windows.Forms.Button
            Me.Label22 = New System.Windows.Forms.Label
            Me.Fin_FoodExp_Other1_EN = New System.Windows.Forms.Button
            Me.Label23 = New System.Windows.Forms.Label
            Me.Fin_FoodExp_HomeEnt_EN = New System.Windows.Forms.Button
            Me.Fin_FoodExp_Liquor_EN = New System.Windows.Forms.Button
            Me.Label24 = New System.Windows.Forms.Label
            Me.Fin_FoodExp_WorkLunch_EN = New System.Windows.Forms.Button
            Me.Fin_FoodExp_SchoolLunch_EN = New System.Windows.Forms.Button
            Me.Label25 = New System.Windows.Forms.Label
            Me.Fin_FoodExp_Grocery_EN = New System.Windows.Forms.Button
            Me.Label1 = New System.Windows.Forms.Label
            Me.GroupBox1 = New System.Windows.Forms.GroupBox
            Me.txtUtil_Other2_Notes = New System.Windows.Forms.TextBox
            Me.txtUtil_Other1_Notes = New System.Windows.Forms.TextBox
            Me.txtUtil_Water_Notes = New System.Windows.Forms.TextBox
            Me.txtUtil_Tel_Notes = New System.Windows.Forms.TextBox
            Me.txtUtil_Elec_Notes = New System.Windows.Forms.TextBox
            Me.txtUtil_Gas_Notes = New System.Windows.Forms.TextBox
            Me.txtUtil_Fuel_Notes = New System.Windows.Forms.TextBox
            Me.Label15 = New System.Windows.Forms.Label
            Me.Label4 = New System.Windows.Forms.Label
            Me.Label7 = New System.Windows.Forms.Label
            Me.Fin_UtilExp_Other2_EN = New System.Windows.Forms.Button
            Me.Label8 = New System.Windows.Forms.Label
            Me.Fin_UtilExp_Other1_EN = New System.Windows.Forms.Button
            Me.Label10 = New System.Windows.Forms.Label
            Me.Fin_UtilExp_Water_EN = New System.Windows.Forms.Button
            Me.Fin_UtilExp_Tel_EN = New System.Windows.Forms.Button
            Me.Label11 = New System.Windows.Forms.Label
            Me.Fin_UtilExp_Elec_EN = New System.Windows.Forms.Button
            Me.Fin_UtilExp_Gas_EN = New System.Windows.Forms.Button
            Me.Label13 = New System.Windows.Forms.Label
            Me.Fin_UtilExp_Fuel_EN = New System.Windows.Forms.Button
            Me.Fin_LaundryExp_Total_EN = New System.Windows.Forms.Button
            Me.GroupBox2 = New System.Windows.Forms.GroupBox
            Me.txtHome_Other_Notes = New System.Windows.Forms.TextBox
            Me.txtHome_Maint_Notes = New System.Windows.Forms.TextBox
            Me.txtHome_Condo_Notes = New System.Windows.Forms.TextBox
            Me.txtHome_RETax_Notes = New System.Windows.Forms.TextBox
            Me.txtHome_Mort_Notes = New System.Windows.Forms.TextBox
            Me.txtHome_Rent_Notes = New System.Windows.Forms.TextBox
            Me.Label17 = New System.Windows.Forms.Label
            Me.Label20 = New System.Windows.Forms.Label
            Me.Label12 = New System.Windows.Forms.Label
            Me.Fin_HomeExp_Other1_EN = New System.Windows.Forms.Button
            Me.Label9 = New System.Windows.Forms.Label
            Me.Fin_HomeExp_Maint_EN = New System.Windows.Forms.Button
            Me.Fin_HomeExp_Condo_EN = New System.Windows.Forms.Button
            Me.Label5 = New System.Windows.Forms.Label
            Me.Fin_HomeExp_RETax_EN = New System.Windows.Forms.Button
            Me.Fin_HomeExp_Mort_EN = New System.Windows.Forms.Button
            Me.Label6 = New System.Windows.Forms.Label
            Me.Fin_HomeExp_Rent_EN = New System.Windows.Forms.Button
            Me.Fin_ClothingExp_Total_EN = New System.Windows.Forms.Button
            Me.Label16 = New System.Windows.Forms.Label
            Me.Fin_FoodExp_Total_EN = New System.Windows.Forms.Button
            Me.Label29 = New System.Windows.Forms.Label
            Me.Fin_UtilExp_Total_EN = New System.Windows.Forms.Button
            Me.Label79 = New System.Windows.Forms.Label
            Me.Label78 = New System.Windows.Forms.Label
            Me.Label2 = New System.Windows.Forms.Label
            Me.Fin_HomeExp_Total_EN = New System.Windows.Forms.Button
            Me.lblNotes = New System.Windows.Forms.Label
            Me.txtNotes = New System.Windows.Forms.TextBox
            Me.uccHelp_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccHelp_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccHelp_Nurse_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccHelp_Domestic_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccHelp_Babysitter_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccMaint_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccMaint_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccMaint_Extermination_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccMaint_SnowRemoval_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccMaint_Gardening_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccMaint_Sanitation_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccMaint_Plainting_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccMaint_Appl_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccMaint_Supplies_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccMaint_Furniture_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccMaint_Repairs_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUnReimb_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUnReimb_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUnReimb_Hosp_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUnReimb_Pharma_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUnReimb_Optical_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUnReimb_Dental_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUnReimb_Med_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccIns_Other3_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccIns_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccIns_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccIns_WorkComp_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccIns_Disability_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccIns_Optical_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccIns_Dental_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccIns_Med_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccIns_Umbrella_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccIns_Fire_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccIns_Home_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccIns_Life_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccLaundry_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccLaundry_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccLaundry_DryCleaning_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccLaundry_Home_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccClothing_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccClothing_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccClothing_Children_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccClothing_Wife_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccClothing_Husband_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccFood_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccFood_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccFood_HomeEnt_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccFood_Liquor_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccFood_WorkLunch_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccFood_SchoolLunch_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccFood_Grocery_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUtil_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUtil_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUtil_Water_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUtil_Tel_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUtil_Elec_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUtil_Gas_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccUtil_Fuel_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccHome_Other_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccHome_Maint_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccHome_Condo_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccHome_RETax_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccHome_Mort_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.uccHome_Rent_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
            Me.pnlMain.SuspendLayout()
            Me.GroupBox9.SuspendLayout()
            Me.GroupBox8.SuspendLayout()
            Me.GroupBox7.SuspendLayout()
            CType(Me.uneHelp_Total, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneMaint_Total, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneUnReimb_Total, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneIns_Total, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.GroupBox6.SuspendLayout()
            CType(Me.uneLaundry_Total, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneClothing_Total, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneFood_Total, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneUtil_Total, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.uneHome_Total, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.GroupBox5.SuspendLayout()
            Me.GroupBox4.SuspendLayout()
            Me.GroupBox3.SuspendLayout()
            Me.GroupBox1.SuspendLayout()
            Me.GroupBox2.SuspendLayout()
            Me.SuspendLayout()
            '
            'pnlMain
            '
            Me.pnlMain.Controls.Add(Me.GroupBox9)
            Me.pnlMain.Controls.Add(Me.GroupBox8)
            Me.pnlMain.Controls.Add(Me.GroupBox7)
            Me.pnlMain.Controls.Add(Me.uneHelp_Total)
            Me.pnlMain.Controls.Add(Me.uneMaint_Total)
            Me.pnlMain.Controls.Add(Me.uneUnReimb_Total)
            Me.pnlMain.Controls.Add(Me.Label77)
            Me.pnlMain.Controls.Add(Me.uneIns_Total)
            Me.pnlMain.Controls.Add(Me.Label60)
            Me.pnlMain.Controls.Add(Me.Label59)
            Me.pnlMain.Controls.Add(Me.Fin_HHelpExp_Total_EN)
            Me.pnlMain.Controls.Add(Me.Fin_MaintExp_Total_EN)
            Me.pnlMain.Controls.Add(Me.Label39)
            Me.pnlMain.Controls.Add(Me.Fin_UnReimbExp_Total_EN)
            Me.pnlMain.Controls.Add(Me.GroupBox6)
            Me.pnlMain.Controls.Add(Me.Fin_InsExp_Total_EN)
            Me.pnlMain.Controls.Add(Me.uneLaundry_Total)
            Me.pnlMain.Controls.Add(Me.uneClothing_Total)
            Me.pnlMain.Controls.Add(Me.uneFood_Total)
            Me.pnlMain.Controls.Add(Me.uneUtil_Total)
            Me.pnlMain.Controls.Add(Me.Label36)
            Me.pnlMain.Controls.Add(Me.Label35)
            Me.pnlMain.Controls.Add(Me.Label26)
            Me.pnlMain.Controls.Add(Me.uneHome_Total)
            Me.pnlMain.Controls.Add(Me.Label14)
            Me.pnlMain.Controls.Add(Me.Label3)
            Me.pnlMain.Controls.Add(Me.GroupBox5)
            Me.pnlMain.Controls.Add(Me.GroupBox4)
            Me.pnlMain.Controls.Add(Me.GroupBox3)
            Me.pnlMain.Controls.Add(Me.Label1)
            Me.pnlMain.Controls.Add(Me.GroupBox1)
            Me.pnlMain.Controls.Add(Me.Fin_LaundryExp_Total_EN)
            Me.pnlMain.Controls.Add(Me.GroupBox2)
            Me.pnlMain.Controls.Add(Me.Fin_ClothingExp_Total_EN)
            Me.pnlMain.Controls.Add(Me.Label16)
            Me.pnlMain.Controls.Add(Me.Fin_FoodExp_Total_EN)
            Me.pnlMain.Controls.Add(Me.Label29)
            Me.pnlMain.Controls.Add(Me.Fin_UtilExp_Total_EN)
            Me.pnlMain.Controls.Add(Me.Label79)
            Me.pnlMain.Controls.Add(Me.Label78)
            Me.pnlMain.Controls.Add(Me.Label2)
            Me.pnlMain.Controls.Add(Me.Fin_HomeExp_Total_EN)
            Me.pnlMain.Location = New System.Drawing.Point(0, 0)
            Me.pnlMain.Name = "pnlMain"
            Me.pnlMain.Size = New System.Drawing.Size(767, 2303)
            Me.pnlMain.TabIndex = 0
            '
            'GroupBox9
            '
            Me.GroupBox9.Controls.Add(Me.uccHelp_Other2_Amt)
            Me.GroupBox9.Controls.Add(Me.uccHelp_Other1_Amt)
            Me.GroupBox9.Controls.Add(Me.uccHelp_Nurse_Amt)
            Me.GroupBox9.Controls.Add(Me.uccHelp_Domestic_Amt)
            Me.GroupBox9.Controls.Add(Me.txtHelp_Other2_Notes)
            Me.GroupBox9.Controls.Add(Me.uccHelp_Babysitter_Amt)
            Me.GroupBox9.Controls.Add(Me.txtHelp_Other1_Notes)
            Me.GroupBox9.Controls.Add(Me.txtHelp_Nurse_Notes)
            Me.GroupBox9.Controls.Add(Me.txtHelp_Domestic_Notes)
            Me.GroupBox9.Controls.Add(Me.txtHelp_Babysitter_Notes)
            Me.GroupBox9.Controls.Add(Me.Label72)
            Me.GroupBox9.Controls.Add(Me.Label73)
            Me.GroupBox9.Controls.Add(Me.Fin_HHelpExp_Other2_EN)
            Me.GroupBox9.Controls.Add(Me.Fin_HHelpExp_Other1_EN)
            Me.GroupBox9.Controls.Add(Me.Label74)
            Me.GroupBox9.Controls.Add(Me.Label75)
            Me.GroupBox9.Controls.Add(Me.Fin_HHelpExp_Nurse_EN)
            Me.GroupBox9.Controls.Add(Me.Fin_HHelpExp_Domestic_EN)
            Me.GroupBox9.Controls.Add(Me.Label76)
            Me.GroupBox9.Controls.Add(Me.Fin_HHelpExp_Babysitter_EN)
            Me.GroupBox9.Location = New System.Drawing.Point(5, 2108)
            Me.GroupBox9.Name = "GroupBox9"
            Me.GroupBox9.Size = New System.Drawing.Size(730, 160)
            Me.GroupBox9.TabIndex = 44
            Me.GroupBox9.TabStop = False
            Me.GroupBox9.Text = "(i) Household Help"
            '
            'txtHelp_Other2_Notes
            '
            Me.txtHelp_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtHelp_Other2_Notes.Location = New System.Drawing.Point(233, 128)
            Me.txtHelp_Other2_Notes.MaxLength = 40
            Me.txtHelp_Other2_Notes.Name = "txtHelp_Other2_Notes"
            Me.txtHelp_Other2_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtHelp_Other2_Notes.TabIndex = 19
            '
            'txtHelp_Other1_Notes
            '
            Me.txtHelp_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtHelp_Other1_Notes.Location = New System.Drawing.Point(233, 99)
            Me.txtHelp_Other1_Notes.MaxLength = 40
            Me.txtHelp_Other1_Notes.Name = "txtHelp_Other1_Notes"
            Me.txtHelp_Other1_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtHelp_Other1_Notes.TabIndex = 14
            '
            'txtHelp_Nurse_Notes
            '
            Me.txtHelp_Nurse_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtHelp_Nurse_Notes.Location = New System.Drawing.Point(233, 71)
            Me.txtHelp_Nurse_Notes.MaxLength = 40
            Me.txtHelp_Nurse_Notes.Name = "txtHelp_Nurse_Notes"
            Me.txtHelp_Nurse_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtHelp_Nurse_Notes.TabIndex = 9
            '
            'txtHelp_Domestic_Notes
            '
            Me.txtHelp_Domestic_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtHelp_Domestic_Notes.Location = New System.Drawing.Point(233, 41)
            Me.txtHelp_Domestic_Notes.MaxLength = 40
            Me.txtHelp_Domestic_Notes.Name = "txtHelp_Domestic_Notes"
            Me.txtHelp_Domestic_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtHelp_Domestic_Notes.TabIndex = 5
            '
            'txtHelp_Babysitter_Notes
            '
            Me.txtHelp_Babysitter_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtHelp_Babysitter_Notes.Location = New System.Drawing.Point(233, 14)
            Me.txtHelp_Babysitter_Notes.MaxLength = 40
            Me.txtHelp_Babysitter_Notes.Name = "txtHelp_Babysitter_Notes"
            Me.txtHelp_Babysitter_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtHelp_Babysitter_Notes.TabIndex = 1
            '
            'Label72
            '
            Me.Label72.AutoSize = True
            Me.Label72.Location = New System.Drawing.Point(180, 130)
            Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label72.Name = "Label72"
            Me.Label72.Size = New System.Drawing.Size(50, 15)
            Me.Label72.TabIndex = 17
            Me.Label72.Text = "Other-2"
            '
            'Label73
            '
            Me.Label73.AutoSize = True
            Me.Label73.Location = New System.Drawing.Point(180, 101)
            Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label73.Name = "Label73"
            Me.Label73.Size = New System.Drawing.Size(50, 15)
            Me.Label73.TabIndex = 12
            Me.Label73.Text = "Other-1"
            '
            'Fin_HHelpExp_Other2_EN
            '
            Me.Fin_HHelpExp_Other2_EN.Location = New System.Drawing.Point(568, 128)
            Me.Fin_HHelpExp_Other2_EN.Name = "Fin_HHelpExp_Other2_EN"
            Me.Fin_HHelpExp_Other2_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_HHelpExp_Other2_EN.TabIndex = 20
            Me.Fin_HHelpExp_Other2_EN.TabStop = False
            Me.Fin_HHelpExp_Other2_EN.UseVisualStyleBackColor = True
            '
            'Fin_HHelpExp_Other1_EN
            '
            Me.Fin_HHelpExp_Other1_EN.Location = New System.Drawing.Point(568, 99)
            Me.Fin_HHelpExp_Other1_EN.Name = "Fin_HHelpExp_Other1_EN"
            Me.Fin_HHelpExp_Other1_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_HHelpExp_Other1_EN.TabIndex = 15
            Me.Fin_HHelpExp_Other1_EN.TabStop = False
            Me.Fin_HHelpExp_Other1_EN.UseVisualStyleBackColor = True
            '
            'Label74
            '
            Me.Label74.AutoSize = True
            Me.Label74.Location = New System.Drawing.Point(189, 74)
            Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label74.Name = "Label74"
            Me.Label74.Size = New System.Drawing.Size(41, 15)
            Me.Label74.TabIndex = 8
            Me.Label74.Text = "Nurse"
            '
            'Label75
            '
            Me.Label75.AutoSize = True
            Me.Label75.Location = New System.Drawing.Point(22, 45)
            Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label75.Name = "Label75"
            Me.Label75.Size = New System.Drawing.Size(208, 15)
            Me.Label75.TabIndex = 4
            Me.Label75.Text = "Domestic (housekeeper, maid, etc.)"
            '
            'Fin_HHelpExp_Nurse_EN
            '
            Me.Fin_HHelpExp_Nurse_EN.Location = New System.Drawing.Point(568, 71)
            Me.Fin_HHelpExp_Nurse_EN.Name = "Fin_HHelpExp_Nurse_EN"
            Me.Fin_HHelpExp_Nurse_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_HHelpExp_Nurse_EN.TabIndex = 10
            Me.Fin_HHelpExp_Nurse_EN.TabStop = False
            Me.Fin_HHelpExp_Nurse_EN.UseVisualStyleBackColor = True
            '
            'Fin_HHelpExp_Domestic_EN
            '
            Me.Fin_HHelpExp_Domestic_EN.Location = New System.Drawing.Point(568, 42)
            Me.Fin_HHelpExp_Domestic_EN.Name = "Fin_HHelpExp_Domestic_EN"
            Me.Fin_HHelpExp_Domestic_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_HHelpExp_Domestic_EN.TabIndex = 6
            Me.Fin_HHelpExp_Domestic_EN.TabStop = False
            Me.Fin_HHelpExp_Domestic_EN.UseVisualStyleBackColor = True
            '
            'Label76
            '
            Me.Label76.AutoSize = True
            Me.Label76.Location = New System.Drawing.Point(165, 17)
            Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label76.Name = "Label76"
            Me.Label76.Size = New System.Drawing.Size(65, 15)
            Me.Label76.TabIndex = 0
            Me.Label76.Text = "Babysitter"
            '
            'Fin_HHelpExp_Babysitter_EN
            '
            Me.Fin_HHelpExp_Babysitter_EN.Location = New System.Drawing.Point(568, 14)
            Me.Fin_HHelpExp_Babysitter_EN.Name = "Fin_HHelpExp_Babysitter_EN"
            Me.Fin_HHelpExp_Babysitter_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_HHelpExp_Babysitter_EN.TabIndex = 2
            Me.Fin_HHelpExp_Babysitter_EN.TabStop = False
            Me.Fin_HHelpExp_Babysitter_EN.UseVisualStyleBackColor = True
            '
            'GroupBox8
            '
            Me.GroupBox8.Controls.Add(Me.uccMaint_Other2_Amt)
            Me.GroupBox8.Controls.Add(Me.uccMaint_Other1_Amt)
            Me.GroupBox8.Controls.Add(Me.uccMaint_Extermination_Amt)
            Me.GroupBox8.Controls.Add(Me.uccMaint_SnowRemoval_Amt)
            Me.GroupBox8.Controls.Add(Me.uccMaint_Gardening_Amt)
            Me.GroupBox8.Controls.Add(Me.uccMaint_Sanitation_Amt)
            Me.GroupBox8.Controls.Add(Me.uccMaint_Plainting_Amt)
            Me.GroupBox8.Controls.Add(Me.uccMaint_Appl_Amt)
            Me.GroupBox8.Controls.Add(Me.uccMaint_Supplies_Amt)
            Me.GroupBox8.Controls.Add(Me.uccMaint_Furniture_Amt)
            Me.GroupBox8.Controls.Add(Me.txtMaint_Other2_Notes)
            Me.GroupBox8.Controls.Add(Me.txtMaint_Extermination_Notes)
            Me.GroupBox8.Controls.Add(Me.uccMaint_Repairs_Amt)
            Me.GroupBox8.Controls.Add(Me.txtMaint_Gardening_Notes)
            Me.GroupBox8.Controls.Add(Me.txtMaint_SnowRemoval_Notes)
            Me.GroupBox8.Controls.Add(Me.txtMaint_Other1_Notes)
            Me.GroupBox8.Controls.Add(Me.txtMaint_Sanitation_Notes)
            Me.GroupBox8.Controls.Add(Me.txtMaint_Painting_Notes)
            Me.GroupBox8.Controls.Add(Me.txtMaint_Appl_Notes)
            Me.GroupBox8.Controls.Add(Me.txtMaint_Supplies_Notes)
            Me.GroupBox8.Controls.Add(Me.txtMaint_Furniture_Notes)
            Me.GroupBox8.Controls.Add(Me.txtMaint_Repairs_Notes)
            Me.GroupBox8.Controls.Add(Me.Label61)
            Me.GroupBox8.Controls.Add(Me.Label71)
            Me.GroupBox8.Controls.Add(Me.Label69)
            Me.GroupBox8.Controls.Add(Me.Label62)
            Me.GroupBox8.Controls.Add(Me.Label70)
            Me.GroupBox8.Controls.Add(Me.Label63)
            Me.GroupBox8.Controls.Add(Me.Label68)
            Me.GroupBox8.Controls.Add(Me.Fin_MaintExp_Other2_EN)
            Me.GroupBox8.Controls.Add(Me.Label64)
            Me.GroupBox8.Controls.Add(Me.Fin_MaintExp_Extermination_EN)
            Me.GroupBox8.Controls.Add(Me.Fin_MaintExp_Other1_EN)
            Me.GroupBox8.Controls.Add(Me.Fin_MaintExp_Gardening_EN)
            Me.GroupBox8.Controls.Add(Me.Fin_MaintExp_SnowRemoval_EN)
            Me.GroupBox8.Controls.Add(Me.Label65)
            Me.GroupBox8.Controls.Add(Me.Fin_MaintExp_Sanitation_EN)
            Me.GroupBox8.Controls.Add(Me.Fin_MaintExp_Painting_EN)
            Me.GroupBox8.Controls.Add(Me.Fin_MaintExp_Appl_EN)
            Me.GroupBox8.Controls.Add(Me.Label66)
            Me.GroupBox8.Controls.Add(Me.Fin_MaintExp_Supplies_EN)
            Me.GroupBox8.Controls.Add(Me.Fin_MaintExp_Furniture_EN)
            Me.GroupBox8.Controls.Add(Me.Label67)
            Me.GroupBox8.Controls.Add(Me.Fin_MaintExp_Repairs_EN)
            Me.GroupBox8.Location = New System.Drawing.Point(5, 1747)
            Me.GroupBox8.Name = "GroupBox8"
            Me.GroupBox8.Size = New System.Drawing.Size(730, 332)
            Me.GroupBox8.TabIndex = 39
            Me.GroupBox8.TabStop = False
            Me.GroupBox8.Text = "(h) Household Maintenance"
            '
            'txtMaint_Other2_Notes
            '
            Me.txtMaint_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtMaint_Other2_Notes.Location = New System.Drawing.Point(233, 302)
            Me.txtMaint_Other2_Notes.MaxLength = 40
            Me.txtMaint_Other2_Notes.Name = "txtMaint_Other2_Notes"
            Me.txtMaint_Other2_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtMaint_Other2_Notes.TabIndex = 43
            '
            'txtMaint_Extermination_Notes
            '
            Me.txtMaint_Extermination_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtMaint_Extermination_Notes.Location = New System.Drawing.Point(233, 244)
            Me.txtMaint_Extermination_Notes.MaxLength = 40
            Me.txtMaint_Extermination_Notes.Name = "txtMaint_Extermination_Notes"
            Me.txtMaint_Extermination_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtMaint_Extermination_Notes.TabIndex = 33
            '
            'txtMaint_Gardening_Notes
            '
            Me.txtMaint_Gardening_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtMaint_Gardening_Notes.Location = New System.Drawing.Point(233, 186)
            Me.txtMaint_Gardening_Notes.MaxLength = 40
            Me.txtMaint_Gardening_Notes.Name = "txtMaint_Gardening_Notes"
            Me.txtMaint_Gardening_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtMaint_Gardening_Notes.TabIndex = 25
            '
            'txtMaint_SnowRemoval_Notes
            '
            Me.txtMaint_SnowRemoval_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtMaint_SnowRemoval_Notes.Location = New System.Drawing.Point(233, 215)
            Me.txtMaint_SnowRemoval_Notes.MaxLength = 40
            Me.txtMaint_SnowRemoval_Notes.Name = "txtMaint_SnowRemoval_Notes"
            Me.txtMaint_SnowRemoval_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtMaint_SnowRemoval_Notes.TabIndex = 29
            '
            'txtMaint_Other1_Notes
            '
            Me.txtMaint_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtMaint_Other1_Notes.Location = New System.Drawing.Point(233, 273)
            Me.txtMaint_Other1_Notes.MaxLength = 40
            Me.txtMaint_Other1_Notes.Name = "txtMaint_Other1_Notes"
            Me.txtMaint_Other1_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtMaint_Other1_Notes.TabIndex = 38
            '
            'txtMaint_Sanitation_Notes
            '
            Me.txtMaint_Sanitation_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtMaint_Sanitation_Notes.Location = New System.Drawing.Point(233, 157)
            Me.txtMaint_Sanitation_Notes.MaxLength = 40
            Me.txtMaint_Sanitation_Notes.Name = "txtMaint_Sanitation_Notes"
            Me.txtMaint_Sanitation_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtMaint_Sanitation_Notes.TabIndex = 21
            '
            'txtMaint_Painting_Notes
            '
            Me.txtMaint_Painting_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtMaint_Painting_Notes.Location = New System.Drawing.Point(233, 128)
            Me.txtMaint_Painting_Notes.MaxLength = 40
            Me.txtMaint_Painting_Notes.Name = "txtMaint_Painting_Notes"
            Me.txtMaint_Painting_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtMaint_Painting_Notes.TabIndex = 17
            '
            'txtMaint_Appl_Notes
            '
            Me.txtMaint_Appl_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtMaint_Appl_Notes.Location = New System.Drawing.Point(233, 99)
            Me.txtMaint_Appl_Notes.MaxLength = 40
            Me.txtMaint_Appl_Notes.Name = "txtMaint_Appl_Notes"
            Me.txtMaint_Appl_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtMaint_Appl_Notes.TabIndex = 13
            '
            'txtMaint_Supplies_Notes
            '
            Me.txtMaint_Supplies_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtMaint_Supplies_Notes.Location = New System.Drawing.Point(233, 71)
            Me.txtMaint_Supplies_Notes.MaxLength = 40
            Me.txtMaint_Supplies_Notes.Name = "txtMaint_Supplies_Notes"
            Me.txtMaint_Supplies_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtMaint_Supplies_Notes.TabIndex = 9
            '
            'txtMaint_Furniture_Notes
            '
            Me.txtMaint_Furniture_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtMaint_Furniture_Notes.Location = New System.Drawing.Point(233, 41)
            Me.txtMaint_Furniture_Notes.MaxLength = 40
            Me.txtMaint_Furniture_Notes.Name = "txtMaint_Furniture_Notes"
            Me.txtMaint_Furniture_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtMaint_Furniture_Notes.TabIndex = 5
            '
            'txtMaint_Repairs_Notes
            '
            Me.txtMaint_Repairs_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtMaint_Repairs_Notes.Location = New System.Drawing.Point(233, 14)
            Me.txtMaint_Repairs_Notes.MaxLength = 40
            Me.txtMaint_Repairs_Notes.Name = "txtMaint_Repairs_Notes"
            Me.txtMaint_Repairs_Notes.Size = New System.Drawing.Size(329, 21)
            Me.txtMaint_Repairs_Notes.TabIndex = 1
            '
            'Label61
            '
            Me.Label61.AutoSize = True
            Me.Label61.Location = New System.Drawing.Point(180, 304)
            Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label61.Name = "Label61"
            Me.Label61.Size = New System.Drawing.Size(50, 15)
            Me.Label61.TabIndex = 41
            Me.Label61.Text = "Other-2"
            '
            'Label71
            '
            Me.Label71.AutoSize = True
            Me.Label71.Location = New System.Drawing.Point(144, 246)
            Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label71.Name = "Label71"
            Me.Label71.Size = New System.Drawing.Size(86, 15)
            Me.Label71.TabIndex = 32
            Me.Label71.Text = "Extermination"
            '
            'Label69
            '
            Me.Label69.AutoSize = True
            Me.Label69.Location = New System.Drawing.Point(93, 188)
            Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label69.Name = "Label69"
            Me.Label69.Size = New System.Drawing.Size(137, 15)
            Me.Label69.TabIndex = 24
            Me.Label69.Text = "Gardening/landscaping"
            '
            'Label62
            '
            Me.Label62.AutoSize = True
            Me.Label62.Location = New System.Drawing.Point(180, 276)
            Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label62.Name = "Label62"
            Me.Label62.Size = New System.Drawing.Size(50, 15)
            Me.Label62.TabIndex = 36
            Me.Label62.Text = "Other-1"
            '
            'Label70
            '
            Me.Label70.AutoSize = True
            Me.Label70.Location = New System.Drawing.Point(142, 218)
            Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label70.Name = "Label70"
            Me.Label70.Size = New System.Drawing.Size(88, 15)
            Me.Label70.TabIndex = 28
            Me.Label70.Text = "Snow removal"
            '
            'Label63
            '
            Me.Label63.AutoSize = True
            Me.Label63.Location = New System.Drawing.Point(177, 130)
            Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label63.Name = "Label63"
            Me.Label63.Size = New System.Drawing.Size(53, 15)
            Me.Label63.TabIndex = 16
            Me.Label63.Text = "Painting"
            '
            'Label68
            '
            Me.Label68.AutoSize = True
            Me.Label68.Location = New System.Drawing.Point(123, 160)
            Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label68.Name = "Label68"
            Me.Label68.Size = New System.Drawing.Size(107, 15)
            Me.Label68.TabIndex = 20
            Me.Label68.Text = "Sanitation/carting"
            '
            'Fin_MaintExp_Other2_EN
            '
            Me.Fin_MaintExp_Other2_EN.Location = New System.Drawing.Point(568, 302)
            Me.Fin_MaintExp_Other2_EN.Name = "Fin_MaintExp_Other2_EN"
            Me.Fin_MaintExp_Other2_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_MaintExp_Other2_EN.TabIndex = 44
            Me.Fin_MaintExp_Other2_EN.TabStop = False
            Me.Fin_MaintExp_Other2_EN.UseVisualStyleBackColor = True
            '
            'Label64
            '
            Me.Label64.AutoSize = True
            Me.Label64.Location = New System.Drawing.Point(26, 102)
            Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label64.Name = "Label64"
            Me.Label64.Size = New System.Drawing.Size(204, 15)
            Me.Label64.TabIndex = 12
            Me.Label64.Text = "Appliances, including maintenance"
            '
            'Fin_MaintExp_Extermination_EN
            '
            Me.Fin_MaintExp_Extermination_EN.Location = New System.Drawing.Point(568, 244)
            Me.Fin_MaintExp_Extermination_EN.Name = "Fin_MaintExp_Extermination_EN"
            Me.Fin_MaintExp_Extermination_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_MaintExp_Extermination_EN.TabIndex = 34
            Me.Fin_MaintExp_Extermination_EN.TabStop = False
            Me.Fin_MaintExp_Extermination_EN.UseVisualStyleBackColor = True
            '
            'Fin_MaintExp_Other1_EN
            '
            Me.Fin_MaintExp_Other1_EN.Location = New System.Drawing.Point(568, 273)
            Me.Fin_MaintExp_Other1_EN.Name = "Fin_MaintExp_Other1_EN"
            Me.Fin_MaintExp_Other1_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_MaintExp_Other1_EN.TabIndex = 39
            Me.Fin_MaintExp_Other1_EN.TabStop = False
            Me.Fin_MaintExp_Other1_EN.UseVisualStyleBackColor = True
            '
            'Fin_MaintExp_Gardening_EN
            '
            Me.Fin_MaintExp_Gardening_EN.Location = New System.Drawing.Point(568, 186)
            Me.Fin_MaintExp_Gardening_EN.Name = "Fin_MaintExp_Gardening_EN"
            Me.Fin_MaintExp_Gardening_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_MaintExp_Gardening_EN.TabIndex = 26
            Me.Fin_MaintExp_Gardening_EN.TabStop = False
            Me.Fin_MaintExp_Gardening_EN.UseVisualStyleBackColor = True
            '
            'Fin_MaintExp_SnowRemoval_EN
            '
            Me.Fin_MaintExp_SnowRemoval_EN.Location = New System.Drawing.Point(568, 215)
            Me.Fin_MaintExp_SnowRemoval_EN.Name = "Fin_MaintExp_SnowRemoval_EN"
            Me.Fin_MaintExp_SnowRemoval_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_MaintExp_SnowRemoval_EN.TabIndex = 30
            Me.Fin_MaintExp_SnowRemoval_EN.TabStop = False
            Me.Fin_MaintExp_SnowRemoval_EN.UseVisualStyleBackColor = True
            '
            'Label65
            '
            Me.Label65.AutoSize = True
            Me.Label65.Location = New System.Drawing.Point(123, 74)
            Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label65.Name = "Label65"
            Me.Label65.Size = New System.Drawing.Size(107, 15)
            Me.Label65.TabIndex = 8
            Me.Label65.Text = "Cleaning supplies"
            '
            'Fin_MaintExp_Sanitation_EN
            '
            Me.Fin_MaintExp_Sanitation_EN.Location = New System.Drawing.Point(568, 157)
            Me.Fin_MaintExp_Sanitation_EN.Name = "Fin_MaintExp_Sanitation_EN"
            Me.Fin_MaintExp_Sanitation_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_MaintExp_Sanitation_EN.TabIndex = 22
            Me.Fin_MaintExp_Sanitation_EN.TabStop = False
            Me.Fin_MaintExp_Sanitation_EN.UseVisualStyleBackColor = True
            '
            'Fin_MaintExp_Painting_EN
            '
            Me.Fin_MaintExp_Painting_EN.Location = New System.Drawing.Point(568, 128)
            Me.Fin_MaintExp_Painting_EN.Name = "Fin_MaintExp_Painting_EN"
            Me.Fin_MaintExp_Painting_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_MaintExp_Painting_EN.TabIndex = 18
            Me.Fin_MaintExp_Painting_EN.TabStop = False
            Me.Fin_MaintExp_Painting_EN.UseVisualStyleBackColor = True
            '
            'Fin_MaintExp_Appl_EN
            '
            Me.Fin_MaintExp_Appl_EN.Location = New System.Drawing.Point(568, 99)
            Me.Fin_MaintExp_Appl_EN.Name = "Fin_MaintExp_Appl_EN"
            Me.Fin_MaintExp_Appl_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_MaintExp_Appl_EN.TabIndex = 14
            Me.Fin_MaintExp_Appl_EN.TabStop = False
            Me.Fin_MaintExp_Appl_EN.UseVisualStyleBackColor = True
            '
            'Label66
            '
            Me.Label66.AutoSize = True
            Me.Label66.Location = New System.Drawing.Point(25, 45)
            Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label66.Name = "Label66"
            Me.Label66.Size = New System.Drawing.Size(205, 15)
            Me.Label66.TabIndex = 4
            Me.Label66.Text = "Furniture, furnishings, housewares"
            '
            'Fin_MaintExp_Supplies_EN
            '
            Me.Fin_MaintExp_Supplies_EN.Location = New System.Drawing.Point(568, 71)
            Me.Fin_MaintExp_Supplies_EN.Name = "Fin_MaintExp_Supplies_EN"
            Me.Fin_MaintExp_Supplies_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_MaintExp_Supplies_EN.TabIndex = 10
            Me.Fin_MaintExp_Supplies_EN.TabStop = False
            Me.Fin_MaintExp_Supplies_EN.UseVisualStyleBackColor = True
            '
            'Fin_MaintExp_Furniture_EN
            '
            Me.Fin_MaintExp_Furniture_EN.Location = New System.Drawing.Point(568, 42)
            Me.Fin_MaintExp_Furniture_EN.Name = "Fin_MaintExp_Furniture_EN"
            Me.Fin_MaintExp_Furniture_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_MaintExp_Furniture_EN.TabIndex = 6
            Me.Fin_MaintExp_Furniture_EN.TabStop = False
            Me.Fin_MaintExp_Furniture_EN.UseVisualStyleBackColor = True
            '
            'Label67
            '
            Me.Label67.AutoSize = True
            Me.Label67.Location = New System.Drawing.Point(179, 17)
            Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
            Me.Label67.Name = "Label67"
            Me.Label67.Size = New System.Drawing.Size(51, 15)
            Me.Label67.TabIndex = 0
            Me.Label67.Text = "Repairs"
            '
            'Fin_MaintExp_Repairs_EN
            '
            Me.Fin_MaintExp_Repairs_EN.Location = New System.Drawing.Point(568, 14)
            Me.Fin_MaintExp_Repairs_EN.Name = "Fin_MaintExp_Repairs_EN"
            Me.Fin_MaintExp_Repairs_EN.Size = New System.Drawing.Size(20, 21)
            Me.Fin_MaintExp_Repairs_EN.TabIndex = 2
            InitializeComponentPart2()
            InitializeComponentPart3()
            InitializeComponentPart4()
            InitializeComponentPart5()
        End Sub

    End Class
End Namespace
