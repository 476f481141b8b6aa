Namespace Controls

Partial Class PartDC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpScheduleC = New System.Windows.Forms.GroupBox
        Me.grpHE3 = New System.Windows.Forms.GroupBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.uneGrandTotal_Child = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneGrandTotal_F = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label70 = New System.Windows.Forms.Label
        Me.uneGrandTotal_M = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDC_Other3_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uneSummary_DC_Child = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneSummary_DC_F = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDC_LifeIns_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uneSummary_DC_M = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDC_Other1_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uneSummary_DB_Child = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneSummary_DB_F = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDC_OtherFlyObligation_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uneSummary_DB_M = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDC_Other3_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uneSummary_DA_Child = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneSummary_DA_F = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneDC_DebtService_Child = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneSummary_DA_M = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDC_ProfessionalExp1_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_LifeIns_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other3_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uneDC_DebtService_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uccDC_Other1_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ThisFlyObligation_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other1_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uneDC_DebtService_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uccDC_ProfessionalExp1_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_LifeIns_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ProfessionalExp1_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Alcohol_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_TaxReserve_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ParentingTime_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_TaxReserve_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Orthodontic_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ParentingTime_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_TaxReserve_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ParentingTime_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_PrivateSchool_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other4_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Savings_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ProfessionalExp2_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Restaurants_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other2_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Savings_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other4_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_NonChildDepPayments_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ProfessionalExp2_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Savings_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other2_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_EyeCare_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other4_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Contributions_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ProfessionalExp2_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_HairCare_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other2_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Babysitting_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_OtherFlyObligation_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Orthodontic_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Sports_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_OtherFlyObligation_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_PresDrugs_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ThisFlyObligation_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Alcohol_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ThisFlyObligation_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Orthodontic_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_PrivateSchool_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Restaurants_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Alcohol_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_EyeCare_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_NonChildDepPayments_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Restaurants_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_PrivateSchool_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_EyeCare_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Contributions_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_HairCare_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_NonChildDepPayments_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Dental_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Babysitting_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_HairCare_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Contributions_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Medical_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Babysitting_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Dental_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Sports_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_PresDrugs_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Sports_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Dental_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Entertainment_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_PresDrugs_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Vacation_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Medical_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Gifts_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_SchoolLunch_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ChildrenLessons_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Medical_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Club_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Entertainment_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_DryCleaning_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Vacation_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Psychiatric_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Entertainment_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Food_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Gifts_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_MedIns_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Vacation_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_SchoolLunch_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Gifts_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Psychiatric_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ChildrenLessons_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_SchoolLunch_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ChildrenLessons_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_MedIns_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Club_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_DryCleaning_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Club_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uneDC_Total_Child = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDC_Psychiatric_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uneDC_Total_F = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDC_DayCare_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uneDC_Total_M = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDC_DryCleaning_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Camps_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_MedIns_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_NewsPapers_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Food_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_DayCare_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Food_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ParentEdu_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_DomesticHelp_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Camps_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_NonPresDrugs_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_NewsPapers_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_DomesticHelp_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_DayCare_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Clothing_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ParentEdu_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_NonPresDrugs_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_NewsPapers_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_DomesticHelp_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Camps_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Clothing_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ParentEdu_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_NonPresDrugs_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Clothing_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other3_J = New CISCalcAmountCtl.ucCalcAmount
        Me.grpCombinedTotal = New System.Windows.Forms.GroupBox
        Me.D_FinalTotal_EN = New System.Windows.Forms.Button
        Me.DC_FinalTotal_EN = New System.Windows.Forms.Button
        Me.DB_FinalTotal_EN = New System.Windows.Forms.Button
        Me.DA_FinalTotal_EN = New System.Windows.Forms.Button
        Me.uneGrandTotal_C = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneGrandTotal_J = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneSummary_DC_C = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneSummary_DC_J = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneSummary_DB_C = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneSummary_DB_J = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneSummary_DA_C = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneSummary_DA_J = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneSummaryNumChildren_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneSummaryNumChildren_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.uccDC_LifeIns_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other1_J = New CISCalcAmountCtl.ucCalcAmount
        Me.Label43 = New System.Windows.Forms.Label
        Me.uccDC_Alcohol_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other3_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_LifeIns_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ProfessionalExp1_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other1_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Restaurants_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ProfessionalExp1_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_TaxReserve_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_TaxReserve_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ParentingTime_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_PrivateSchool_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Savings_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ParentingTime_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Savings_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other4_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Contributions_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ProfessionalExp2_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_HairCare_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other2_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Babysitting_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other4_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ProfessionalExp2_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Sports_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Other2_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_PresDrugs_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Alcohol_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_PrivateSchool_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Restaurants_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Contributions_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Babysitting_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_HairCare_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Sports_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_PresDrugs_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Entertainment_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Gifts_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_SchoolLunch_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Vacation_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_DryCleaning_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ChildrenLessons_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_Total_EN = New System.Windows.Forms.Button
        Me.uccDC_Entertainment_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Food_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Club_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Gifts_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_SchoolLunch_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Vacation_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_Other4_EN = New System.Windows.Forms.Button
        Me.uccDC_ChildrenLessons_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_DryCleaning_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_NonChildDepPayments_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_Other3_EN = New System.Windows.Forms.Button
        Me.uccDC_Club_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Food_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_DayCare_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_Other2_EN = New System.Windows.Forms.Button
        Me.uccDC_NewsPapers_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_DomesticHelp_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Camps_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_Other1_EN = New System.Windows.Forms.Button
        Me.uccDC_NonChildDepPayments_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_NonPresDrugs_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ParentEdu_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_Other_EN = New System.Windows.Forms.Button
        Me.uccDC_DayCare_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Clothing_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_NewsPapers_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_ProfExp2_EN = New System.Windows.Forms.Button
        Me.uccDC_Camps_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_DomesticHelp_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ParentEdu_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_ProfExp1_EN = New System.Windows.Forms.Button
        Me.uccDC_NonPresDrugs_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_ParentingTimeExp_EN = New System.Windows.Forms.Button
        Me.uccDC_Clothing_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_Savings_EN = New System.Windows.Forms.Button
        Me.DC_P_LifeIns_EN = New System.Windows.Forms.Button
        Me.DC_P_TaxReserve_EN = New System.Windows.Forms.Button
        Me.DC_P_NonChildDep_EN = New System.Windows.Forms.Button
        Me.DC_P_Contrib_EN = New System.Windows.Forms.Button
        Me.DC_P_Gifts_EN = New System.Windows.Forms.Button
        Me.DC_P_NewsPaper_EN = New System.Windows.Forms.Button
        Me.DC_P_Alcohol_EN = New System.Windows.Forms.Button
        Me.DC_P_Entertaintment_EN = New System.Windows.Forms.Button
        Me.DC_P_DayCare_EN = New System.Windows.Forms.Button
        Me.DC_P_BabySitting_EN = New System.Windows.Forms.Button
        Me.DC_P_ChildrenLessons_EN = New System.Windows.Forms.Button
        Me.DC_P_ParentEdu_EN = New System.Windows.Forms.Button
        Me.DC_P_PrivateSchool_EN = New System.Windows.Forms.Button
        Me.DC_P_Vacations_EN = New System.Windows.Forms.Button
        Me.DC_P_Camps_EN = New System.Windows.Forms.Button
        Me.DC_P_Sports_EN = New System.Windows.Forms.Button
        Me.DC_P_ClubDues_EN = New System.Windows.Forms.Button
        Me.DC_P_Help_EN = New System.Windows.Forms.Button
        Me.DC_P_HairCare_EN = New System.Windows.Forms.Button
        Me.DC_P_DryCleaning_EN = New System.Windows.Forms.Button
        Me.DC_P_Clothing_EN = New System.Windows.Forms.Button
        Me.DC_P_Restaurants_EN = New System.Windows.Forms.Button
        Me.DC_P_SchoolLunch_EN = New System.Windows.Forms.Button
        Me.DC_P_NonPresDrugs_EN = New System.Windows.Forms.Button
        Me.DC_P_PresDrugs_EN = New System.Windows.Forms.Button
        Me.DC_P_Food_EN = New System.Windows.Forms.Button
        Me.uneDC_Total_C = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneDC_Total_J = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.grpDebtService = New System.Windows.Forms.GroupBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.uneDC_DebtService_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneDC_DebtService_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.chkDC_DebtService_Auto_C = New System.Windows.Forms.CheckBox
        Me.chkDC_DebtService_Auto_J = New System.Windows.Forms.CheckBox
        Me.chkCalcCurrent = New System.Windows.Forms.CheckBox
        Me.chkCalcJoint = New System.Windows.Forms.CheckBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.DC_P_DebtService_EN = New System.Windows.Forms.Button
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.uneNumChildren_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNumChildren_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label42 = New System.Windows.Forms.Label
        Me.grpPriorSupportObligation = New System.Windows.Forms.GroupBox
        Me.uccDC_OtherFlyObligation_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_OtherFlyObligation_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ThisFlyObligation_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_ThisFlyObligation_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_OtherFlyObligations_EN = New System.Windows.Forms.Button
        Me.DC_P_ThisFlyObligations_EN = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtDC_ThisFlyObligation_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_OtherFlyObligation_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_TaxReserve_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_ParentingTime_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Savings_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_LifeIns_Desc = New System.Windows.Forms.TextBox
        Me.grpUnreimbursedOnly = New System.Windows.Forms.GroupBox
        Me.uccDC_Orthodontic_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_MedIns_EN = New System.Windows.Forms.Button
        Me.uccDC_EyeCare_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_Orthodontic_EN = New System.Windows.Forms.Button
        Me.uccDC_Orthodontic_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_Dental_EN = New System.Windows.Forms.Button
        Me.uccDC_EyeCare_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_Psychiatric_EN = New System.Windows.Forms.Button
        Me.uccDC_Dental_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_EyeCare_EN = New System.Windows.Forms.Button
        Me.uccDC_Medical_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDC_Dental_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DC_P_Medical_EN = New System.Windows.Forms.Button
        Me.uccDC_Medical_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label16 = New System.Windows.Forms.Label
        Me.uccDC_Psychiatric_J = New CISCalcAmountCtl.ucCalcAmount
        Me.Label15 = New System.Windows.Forms.Label
        Me.uccDC_MedIns_J = New CISCalcAmountCtl.ucCalcAmount
        Me.Label14 = New System.Windows.Forms.Label
        Me.uccDC_Psychiatric_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label13 = New System.Windows.Forms.Label
        Me.uccDC_MedIns_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtDC_Medical_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Dental_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_MedIns_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Psychiatric_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Orthodontic_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_EyeCare_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Other_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Other_Notes = New System.Windows.Forms.TextBox
        Me.txtDC_Other4_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Other3_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Other2_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Other1_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_ProfessionalExp2_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_ProfessionalExp1_Desc = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtDC_NonChildDepPayments_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Contributions_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Gifts_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_NewsPapers_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Alcohol_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Entertainment_Desc = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtDC_DayCare_Desc = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtDC_Babysitting_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_ChildrenLessons_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_ParentEdu_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_PrivateSchool_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Vacation_Desc = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtDC_Camps_Desc = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtDC_Sports_Desc = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtDC_Club_Desc = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtDC_DomesticHelp_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_DryCleaning_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Clothing_Desc = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDC_HairCare_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_PresDrugs_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Restaurants_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_NonPresDrugs_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_Food_Desc = New System.Windows.Forms.TextBox
        Me.txtDC_SchoolLunch_Desc = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.grpScheduleC.SuspendLayout()
        Me.grpHE3.SuspendLayout()
        CType(Me.uneGrandTotal_Child, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGrandTotal_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGrandTotal_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DC_Child, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DC_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DC_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DB_Child, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DB_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DB_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DA_Child, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DA_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDC_DebtService_Child, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DA_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDC_DebtService_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDC_DebtService_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDC_Total_Child, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDC_Total_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDC_Total_M, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCombinedTotal.SuspendLayout()
        CType(Me.uneGrandTotal_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneGrandTotal_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DC_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DC_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DB_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DB_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DA_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummary_DA_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummaryNumChildren_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneSummaryNumChildren_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDC_Total_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDC_Total_J, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDebtService.SuspendLayout()
        CType(Me.uneDC_DebtService_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDC_DebtService_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumChildren_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumChildren_J, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPriorSupportObligation.SuspendLayout()
        Me.grpUnreimbursedOnly.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpScheduleC
        '
        Me.grpScheduleC.Controls.Add(Me.grpHE3)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Other3_J)
        Me.grpScheduleC.Controls.Add(Me.grpCombinedTotal)
        Me.grpScheduleC.Controls.Add(Me.uccDC_LifeIns_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Other1_J)
        Me.grpScheduleC.Controls.Add(Me.Label43)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Alcohol_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Other3_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_LifeIns_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_ProfessionalExp1_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Other1_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Restaurants_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_ProfessionalExp1_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_TaxReserve_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Other_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_TaxReserve_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_ParentingTime_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_PrivateSchool_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Other_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Savings_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_ParentingTime_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Savings_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Other4_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Contributions_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_ProfessionalExp2_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_HairCare_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Other2_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Babysitting_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Other4_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_ProfessionalExp2_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Sports_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Other2_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_PresDrugs_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Alcohol_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_PrivateSchool_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Restaurants_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Contributions_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Babysitting_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_HairCare_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Sports_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_PresDrugs_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Entertainment_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Gifts_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_SchoolLunch_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Vacation_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_DryCleaning_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_ChildrenLessons_J)
        Me.grpScheduleC.Controls.Add(Me.DC_Total_EN)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Entertainment_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Food_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Club_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Gifts_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_SchoolLunch_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Vacation_C)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Other4_EN)
        Me.grpScheduleC.Controls.Add(Me.uccDC_ChildrenLessons_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_DryCleaning_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_NonChildDepPayments_J)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Other3_EN)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Club_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Food_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_DayCare_J)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Other2_EN)
        Me.grpScheduleC.Controls.Add(Me.uccDC_NewsPapers_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_DomesticHelp_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Camps_J)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Other1_EN)
        Me.grpScheduleC.Controls.Add(Me.uccDC_NonChildDepPayments_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_NonPresDrugs_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_ParentEdu_J)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Other_EN)
        Me.grpScheduleC.Controls.Add(Me.uccDC_DayCare_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Clothing_J)
        Me.grpScheduleC.Controls.Add(Me.uccDC_NewsPapers_C)
        Me.grpScheduleC.Controls.Add(Me.DC_P_ProfExp2_EN)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Camps_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_DomesticHelp_C)
        Me.grpScheduleC.Controls.Add(Me.uccDC_ParentEdu_C)
        Me.grpScheduleC.Controls.Add(Me.DC_P_ProfExp1_EN)
        Me.grpScheduleC.Controls.Add(Me.uccDC_NonPresDrugs_C)
        Me.grpScheduleC.Controls.Add(Me.DC_P_ParentingTimeExp_EN)
        Me.grpScheduleC.Controls.Add(Me.uccDC_Clothing_C)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Savings_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_LifeIns_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_TaxReserve_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_NonChildDep_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Contrib_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Gifts_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_NewsPaper_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Alcohol_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Entertaintment_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_DayCare_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_BabySitting_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_ChildrenLessons_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_ParentEdu_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_PrivateSchool_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Vacations_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Camps_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Sports_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_ClubDues_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Help_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_HairCare_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_DryCleaning_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Clothing_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Restaurants_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_SchoolLunch_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_NonPresDrugs_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_PresDrugs_EN)
        Me.grpScheduleC.Controls.Add(Me.DC_P_Food_EN)
        Me.grpScheduleC.Controls.Add(Me.uneDC_Total_C)
        Me.grpScheduleC.Controls.Add(Me.uneDC_Total_J)
        Me.grpScheduleC.Controls.Add(Me.grpDebtService)
        Me.grpScheduleC.Controls.Add(Me.uneNumChildren_C)
        Me.grpScheduleC.Controls.Add(Me.uneNumChildren_J)
        Me.grpScheduleC.Controls.Add(Me.Label42)
        Me.grpScheduleC.Controls.Add(Me.grpPriorSupportObligation)
        Me.grpScheduleC.Controls.Add(Me.txtDC_TaxReserve_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_ParentingTime_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Savings_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_LifeIns_Desc)
        Me.grpScheduleC.Controls.Add(Me.grpUnreimbursedOnly)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Other_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Other_Notes)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Other4_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Other3_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Other2_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Other1_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_ProfessionalExp2_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_ProfessionalExp1_Desc)
        Me.grpScheduleC.Controls.Add(Me.Label10)
        Me.grpScheduleC.Controls.Add(Me.Label40)
        Me.grpScheduleC.Controls.Add(Me.Label55)
        Me.grpScheduleC.Controls.Add(Me.Label54)
        Me.grpScheduleC.Controls.Add(Me.Label52)
        Me.grpScheduleC.Controls.Add(Me.Label53)
        Me.grpScheduleC.Controls.Add(Me.Label50)
        Me.grpScheduleC.Controls.Add(Me.Label51)
        Me.grpScheduleC.Controls.Add(Me.Label6)
        Me.grpScheduleC.Controls.Add(Me.Label41)
        Me.grpScheduleC.Controls.Add(Me.Label39)
        Me.grpScheduleC.Controls.Add(Me.Label35)
        Me.grpScheduleC.Controls.Add(Me.Label25)
        Me.grpScheduleC.Controls.Add(Me.Label34)
        Me.grpScheduleC.Controls.Add(Me.Label33)
        Me.grpScheduleC.Controls.Add(Me.Label24)
        Me.grpScheduleC.Controls.Add(Me.Label30)
        Me.grpScheduleC.Controls.Add(Me.txtDC_NonChildDepPayments_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Contributions_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Gifts_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_NewsPapers_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Alcohol_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Entertainment_Desc)
        Me.grpScheduleC.Controls.Add(Me.Label29)
        Me.grpScheduleC.Controls.Add(Me.Label23)
        Me.grpScheduleC.Controls.Add(Me.Label28)
        Me.grpScheduleC.Controls.Add(Me.txtDC_DayCare_Desc)
        Me.grpScheduleC.Controls.Add(Me.Label27)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Babysitting_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_ChildrenLessons_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_ParentEdu_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_PrivateSchool_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Vacation_Desc)
        Me.grpScheduleC.Controls.Add(Me.Label26)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Camps_Desc)
        Me.grpScheduleC.Controls.Add(Me.Label22)
        Me.grpScheduleC.Controls.Add(Me.Label5)
        Me.grpScheduleC.Controls.Add(Me.Label21)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Sports_Desc)
        Me.grpScheduleC.Controls.Add(Me.Label20)
        Me.grpScheduleC.Controls.Add(Me.Label36)
        Me.grpScheduleC.Controls.Add(Me.Label19)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Club_Desc)
        Me.grpScheduleC.Controls.Add(Me.Label37)
        Me.grpScheduleC.Controls.Add(Me.Label18)
        Me.grpScheduleC.Controls.Add(Me.Label4)
        Me.grpScheduleC.Controls.Add(Me.Label17)
        Me.grpScheduleC.Controls.Add(Me.txtDC_DomesticHelp_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_DryCleaning_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Clothing_Desc)
        Me.grpScheduleC.Controls.Add(Me.Label3)
        Me.grpScheduleC.Controls.Add(Me.txtDC_HairCare_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_PresDrugs_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Restaurants_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_NonPresDrugs_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_Food_Desc)
        Me.grpScheduleC.Controls.Add(Me.txtDC_SchoolLunch_Desc)
        Me.grpScheduleC.Controls.Add(Me.Label2)
        Me.grpScheduleC.Controls.Add(Me.Label8)
        Me.grpScheduleC.Controls.Add(Me.Label1)
        Me.grpScheduleC.Controls.Add(Me.Label7)
        Me.grpScheduleC.Controls.Add(Me.Label9)
        Me.grpScheduleC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpScheduleC.Location = New System.Drawing.Point(0, 3)
        Me.grpScheduleC.Name = "grpScheduleC"
        Me.grpScheduleC.Size = New System.Drawing.Size(1100, 1876)
        Me.grpScheduleC.TabIndex = 0
        Me.grpScheduleC.TabStop = False
        Me.grpScheduleC.Text = "Schedule C: Personal"
        '
        'grpHE3
        '
        Me.grpHE3.Controls.Add(Me.Label66)
        Me.grpHE3.Controls.Add(Me.Label67)
        Me.grpHE3.Controls.Add(Me.Label68)
        Me.grpHE3.Controls.Add(Me.Label69)
        Me.grpHE3.Controls.Add(Me.uneGrandTotal_Child)
        Me.grpHE3.Controls.Add(Me.uneGrandTotal_F)
        Me.grpHE3.Controls.Add(Me.Label70)
        Me.grpHE3.Controls.Add(Me.uneGrandTotal_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Other3_M)
        Me.grpHE3.Controls.Add(Me.uneSummary_DC_Child)
        Me.grpHE3.Controls.Add(Me.uneSummary_DC_F)
        Me.grpHE3.Controls.Add(Me.uccDC_LifeIns_M)
        Me.grpHE3.Controls.Add(Me.uneSummary_DC_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Other1_M)
        Me.grpHE3.Controls.Add(Me.uneSummary_DB_Child)
        Me.grpHE3.Controls.Add(Me.uneSummary_DB_F)
        Me.grpHE3.Controls.Add(Me.uccDC_OtherFlyObligation_Child)
        Me.grpHE3.Controls.Add(Me.uneSummary_DB_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Other3_Child)
        Me.grpHE3.Controls.Add(Me.uneSummary_DA_Child)
        Me.grpHE3.Controls.Add(Me.uneSummary_DA_F)
        Me.grpHE3.Controls.Add(Me.uneDC_DebtService_Child)
        Me.grpHE3.Controls.Add(Me.uneSummary_DA_M)
        Me.grpHE3.Controls.Add(Me.uccDC_ProfessionalExp1_M)
        Me.grpHE3.Controls.Add(Me.uccDC_LifeIns_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Other3_F)
        Me.grpHE3.Controls.Add(Me.uneDC_DebtService_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Other1_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_ThisFlyObligation_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Other1_F)
        Me.grpHE3.Controls.Add(Me.uneDC_DebtService_M)
        Me.grpHE3.Controls.Add(Me.uccDC_ProfessionalExp1_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_LifeIns_F)
        Me.grpHE3.Controls.Add(Me.uccDC_ProfessionalExp1_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Alcohol_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Other_M)
        Me.grpHE3.Controls.Add(Me.uccDC_TaxReserve_M)
        Me.grpHE3.Controls.Add(Me.uccDC_ParentingTime_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Other_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_TaxReserve_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Other_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Orthodontic_M)
        Me.grpHE3.Controls.Add(Me.uccDC_ParentingTime_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_TaxReserve_F)
        Me.grpHE3.Controls.Add(Me.uccDC_ParentingTime_F)
        Me.grpHE3.Controls.Add(Me.uccDC_PrivateSchool_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Other4_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Savings_M)
        Me.grpHE3.Controls.Add(Me.uccDC_ProfessionalExp2_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Restaurants_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Other2_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Savings_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Other4_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_NonChildDepPayments_M)
        Me.grpHE3.Controls.Add(Me.uccDC_ProfessionalExp2_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Savings_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Other2_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_EyeCare_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Other4_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Contributions_M)
        Me.grpHE3.Controls.Add(Me.uccDC_ProfessionalExp2_F)
        Me.grpHE3.Controls.Add(Me.uccDC_HairCare_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Other2_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Babysitting_M)
        Me.grpHE3.Controls.Add(Me.uccDC_OtherFlyObligation_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Orthodontic_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Sports_M)
        Me.grpHE3.Controls.Add(Me.uccDC_OtherFlyObligation_F)
        Me.grpHE3.Controls.Add(Me.uccDC_PresDrugs_M)
        Me.grpHE3.Controls.Add(Me.uccDC_ThisFlyObligation_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Alcohol_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_ThisFlyObligation_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Orthodontic_F)
        Me.grpHE3.Controls.Add(Me.uccDC_PrivateSchool_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Restaurants_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Alcohol_F)
        Me.grpHE3.Controls.Add(Me.uccDC_EyeCare_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_NonChildDepPayments_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Restaurants_F)
        Me.grpHE3.Controls.Add(Me.uccDC_PrivateSchool_F)
        Me.grpHE3.Controls.Add(Me.uccDC_EyeCare_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Contributions_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_HairCare_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_NonChildDepPayments_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Dental_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Babysitting_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_HairCare_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Contributions_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Medical_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Babysitting_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Dental_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Sports_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_PresDrugs_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Sports_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Dental_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Entertainment_M)
        Me.grpHE3.Controls.Add(Me.uccDC_PresDrugs_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Vacation_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Medical_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Gifts_M)
        Me.grpHE3.Controls.Add(Me.uccDC_SchoolLunch_M)
        Me.grpHE3.Controls.Add(Me.uccDC_ChildrenLessons_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Medical_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Club_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Entertainment_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_DryCleaning_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Vacation_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Psychiatric_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Entertainment_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Food_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Gifts_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_MedIns_M)
        Me.grpHE3.Controls.Add(Me.uccDC_Vacation_F)
        Me.grpHE3.Controls.Add(Me.uccDC_SchoolLunch_Child)
        Me.grpHE3.Controls.Add(Me.uccDC_Gifts_F)
        Me.grpHE3.Controls.Add(Me.uccDC_Psychiatric_Child)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
End Class
End Namespace
