Namespace Controls
Partial Class Expense2
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.uneMisc_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneRec_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Fin_Misc_Total_EN = New System.Windows.Forms.Button
        Me.Fin_Rec_Total_EN = New System.Windows.Forms.Button
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.Label92 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.pnlOtherExp = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtIncomeTax_Other2_Notes = New System.Windows.Forms.TextBox
        Me.txtIncomeTax_Other1_Notes = New System.Windows.Forms.TextBox
        Me.txtIncomeTax_SSMedicare_Notes = New System.Windows.Forms.TextBox
        Me.txtIncomeTax_City_Notes = New System.Windows.Forms.TextBox
        Me.txtIncomeTax_State_Notes = New System.Windows.Forms.TextBox
        Me.txtIncomeTax_Fed_Notes = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Fin_IncomeTax_Other2_EN = New System.Windows.Forms.Button
        Me.Label79 = New System.Windows.Forms.Label
        Me.Fin_IncomeTax_Other1_EN = New System.Windows.Forms.Button
        Me.Label80 = New System.Windows.Forms.Label
        Me.Fin_IncomeTax_SSMedicare_EN = New System.Windows.Forms.Button
        Me.Label81 = New System.Windows.Forms.Label
        Me.Fin_IncomeTax_City_EN = New System.Windows.Forms.Button
        Me.Fin_IncomeTax_St_EN = New System.Windows.Forms.Button
        Me.Label82 = New System.Windows.Forms.Label
        Me.Fin_IncomeTax_Fed_EN = New System.Windows.Forms.Button
        Me.Label93 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtMisc_BusExp_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_Other4_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_PetExp_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_Other2_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_Alimony_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_SundaySchool_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_UnionDues_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_LoanPmts_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_Transport_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_Contrib_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_ChildSup_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_ReligiousDues_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_Other3_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_DiaperSvc_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_Other1_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_Gifts_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_Allowances_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_Magazines_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_Cigarettes_Notes = New System.Windows.Forms.TextBox
        Me.txtMisc_Cosmetics_Notes = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.txtMisc_Parlour_Notes = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Fin_Misc_Other4_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_BusExp_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_Other2_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_PetExp_EN = New System.Windows.Forms.Button
        Me.Label64 = New System.Windows.Forms.Label
        Me.Fin_Misc_Alimony_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_SundaySchool_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_UnionDues_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_Other3_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_LoanPmts_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_Other1_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_Transport_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_Contrib_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_ChildSup_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_ReligiousDues_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_DiaperSvc_EN = New System.Windows.Forms.Button
        Me.Label65 = New System.Windows.Forms.Label
        Me.Fin_Misc_Gifts_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_Allowances_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_Magazines_EN = New System.Windows.Forms.Button
        Me.Label66 = New System.Windows.Forms.Label
        Me.Fin_Misc_Cigarettes_EN = New System.Windows.Forms.Button
        Me.Fin_Misc_Cosmetics_EN = New System.Windows.Forms.Button
        Me.Label67 = New System.Windows.Forms.Label
        Me.Fin_Misc_Parlour_EN = New System.Windows.Forms.Button
        Me.uneOther_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneIncomeTax_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Fin_Other_Total_EN = New System.Windows.Forms.Button
        Me.Fin_IncomeTax_Total_EN = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtRec_DiningOut_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_Other3_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_SportingGoods_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_TeamSports_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_Other2_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_HealthClub_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_CableTV_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_BDayParties_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_CDs_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_Other1_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_PoolClub_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_SportsLessons_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_VideoRentals_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_MusicDanceLessons_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_Theatre_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_Hobbies_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_Movies_Notes = New System.Windows.Forms.TextBox
        Me.txtRec_Vacations_Notes = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtRec_SummerCamp_Notes = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Fin_Rec_Other3_EN = New System.Windows.Forms.Button
        Me.Label42 = New System.Windows.Forms.Label
        Me.Fin_Rec_SportingGoods_EN = New System.Windows.Forms.Button
        Me.Fin_Rec_Other2_EN = New System.Windows.Forms.Button
        Me.Fin_Rec_DiningOut_EN = New System.Windows.Forms.Button
        Me.Fin_Rec_HealthClub_EN = New System.Windows.Forms.Button
        Me.Label37 = New System.Windows.Forms.Label
        Me.Fin_Rec_TeamSports_EN = New System.Windows.Forms.Button
        Me.Label43 = New System.Windows.Forms.Label
        Me.Fin_Rec_Other1_EN = New System.Windows.Forms.Button
        Me.Fin_Rec_CableTV_EN = New System.Windows.Forms.Button
        Me.Fin_Rec_BDayParties_EN = New System.Windows.Forms.Button
        Me.Fin_Rec_PoolClub_EN = New System.Windows.Forms.Button
        Me.Label36 = New System.Windows.Forms.Label
        Me.Fin_Rec_CDs_EN = New System.Windows.Forms.Button
        Me.Fin_Rec_SportsLessons_EN = New System.Windows.Forms.Button
        Me.Label44 = New System.Windows.Forms.Label
        Me.Fin_Rec_MusicDanceLessons_EN = New System.Windows.Forms.Button
        Me.Fin_Rec_VideoRentals_EN = New System.Windows.Forms.Button
        Me.Fin_Rec_Theatre_EN = New System.Windows.Forms.Button
        Me.Fin_Rec_Hobbies_EN = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.Fin_Rec_Movies_EN = New System.Windows.Forms.Button
        Me.Fin_Rec_Vacations_EN = New System.Windows.Forms.Button
        Me.Label46 = New System.Windows.Forms.Label
        Me.Fin_Rec_SummerCamp_EN = New System.Windows.Forms.Button
        Me.uneEdu_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneAuto_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtEdu_Events_Notes = New System.Windows.Forms.TextBox
        Me.txtEdu_Other2_Notes = New System.Windows.Forms.TextBox
        Me.txtEdu_Supplies_Notes = New System.Windows.Forms.TextBox
        Me.txtEdu_Tutoring_Notes = New System.Windows.Forms.TextBox
        Me.txtEdu_Other1_Notes = New System.Windows.Forms.TextBox
        Me.txtEdu_Transportation_Notes = New System.Windows.Forms.TextBox
        Me.txtEdu_Religious_Notes = New System.Windows.Forms.TextBox
        Me.txtEdu_PostGraduate_Notes = New System.Windows.Forms.TextBox
        Me.txtEdu_College_Notes = New System.Windows.Forms.TextBox
        Me.txtEdu_PrimaryAndSec_Notes = New System.Windows.Forms.TextBox
        Me.txtEdu_PreSchool_Notes = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Fin_Edu_Other2_EN = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.Fin_Edu_Events_EN = New System.Windows.Forms.Button
        Me.Fin_Edu_Other1_EN = New System.Windows.Forms.Button
        Me.Fin_Edu_Supplies_EN = New System.Windows.Forms.Button
        Me.Fin_Edu_Tutoring_EN = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.Fin_Edu_Transportation_EN = New System.Windows.Forms.Button
        Me.Fin_Edu_Religious_EN = New System.Windows.Forms.Button
        Me.Fin_Edu_PostGraduate_EN = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.Fin_Edu_College_EN = New System.Windows.Forms.Button
        Me.Fin_Edu_PrimaryAndSec_EN = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.Fin_Edu_PreSchool_EN = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtVeh2_Other2_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh2_Insurance_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh2_Other1_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh2_Parking_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh2_Registration_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh2_CarWash_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh2_Repairs_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh2_Gas_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh2_Payments_Notes = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Fin_VehExp2_Other2_EN = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Fin_VehExp2_Other1_EN = New System.Windows.Forms.Button
        Me.Fin_VehExp2_Insurance_EN = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Fin_VehExp2_Parking_EN = New System.Windows.Forms.Button
        Me.Fin_VehExp2_Registration_EN = New System.Windows.Forms.Button
        Me.Fin_VehExp2_CarWash_EN = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Fin_VehExp2_Repairs_EN = New System.Windows.Forms.Button
        Me.Fin_VehExp2_Gas_EN = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.btnVeh2_Details = New System.Windows.Forms.Button
        Me.Fin_VehExp2_Payments_EN = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtVeh1_Other2_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh1_Insurance_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh1_Other1_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh1_Parking_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh1_Registration_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh1_CarWash_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh1_Repairs_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh1_Gas_Notes = New System.Windows.Forms.TextBox
        Me.txtVeh1_Payments_Notes = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Fin_VehExp1_Other2_EN = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Fin_VehExp1_Other1_EN = New System.Windows.Forms.Button
        Me.Fin_VehExp1_Insurance_EN = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Fin_VehExp1_Parking_EN = New System.Windows.Forms.Button
        Me.Fin_VehExp1_Registration_EN = New System.Windows.Forms.Button
        Me.Fin_VehExp1_CarWash_EN = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Fin_VehExp1_Repairs_EN = New System.Windows.Forms.Button
        Me.Fin_VehExp1_Gas_EN = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnVeh1_Details = New System.Windows.Forms.Button
        Me.Fin_VehExp1_Payments_EN = New System.Windows.Forms.Button
        Me.Fin_Edu_Total_EN = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Fin_Auto_Total_EN = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.Fin_Exp_TotalExpenses_EN = New System.Windows.Forms.Button
        Me.uneFin_TotalExpenses = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uccIncomeTax_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccIncomeTax_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccIncomeTax_SSMedicare_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccIncomeTax_City_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccIncomeTax_State_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccIncomeTax_Fed_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Other4_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Other3_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_BusExp_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_PetExp_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_SundaySchool_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_LoanPmts_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Transport_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_ReligiousDues_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Alimony_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_UnionDues_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Contrib_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_ChildSup_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_DiaperSvc_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Gifts_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Allowances_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Magazines_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Cigarettes_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Cosmetics_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccMisc_Parlour_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_Other3_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_SportingGoods_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_HealthClub_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_PoolClub_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_DiningOut_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_TeamSports_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_CableTV_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_BDayParties_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_CDs_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_SportsLessons_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_VideoRentals_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_MusicDanceLessons_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_Theatre_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_Hobbies_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_Movies_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_Vacations_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccRec_SummerCamp_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEdu_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEdu_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEdu_Events_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEdu_Supplies_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEdu_Tutoring_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEdu_Transportation_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEdu_Religious_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEdu_PostGraduate_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEdu_College_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEdu_PrimaryAndSec_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccEdu_PreSchool_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh2_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh2_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh2_Insurance_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh2_Parking_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh2_Registration_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh2_CarWash_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh2_Repairs_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh2_Gas_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh2_Payments_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh1_Other2_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh1_Other1_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh1_Insurance_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh1_Parking_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh1_Registration_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh1_CarWash_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh1_Repairs_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh1_Gas_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Me.uccVeh1_Payments_Amt = New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        CType(Me.uneMisc_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneRec_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.uneOther_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneIncomeTax_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.uneEdu_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAuto_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.uneFin_TotalExpenses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uneMisc_Total
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneMisc_Total.Appearance = Appearance1
        Me.uneMisc_Total.BackColor = System.Drawing.Color.Red
        Me.uneMisc_Total.Enabled = False
        Me.uneMisc_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMisc_Total.FormatString = "#,##0;-#,##0"
        Me.uneMisc_Total.Location = New System.Drawing.Point(629, 2438)
        Me.uneMisc_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneMisc_Total.Name = "uneMisc_Total"
        Me.uneMisc_Total.Nullable = True
        Me.uneMisc_Total.PromptChar = " "c
        Me.uneMisc_Total.Size = New System.Drawing.Size(80, 23)
        Me.uneMisc_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneMisc_Total.TabIndex = 24
        Me.uneMisc_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMisc_Total.TabStop = False
        Me.uneMisc_Total.Value = Nothing
        '
        'uneRec_Total
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneRec_Total.Appearance = Appearance2
        Me.uneRec_Total.BackColor = System.Drawing.Color.Red
        Me.uneRec_Total.Enabled = False
        Me.uneRec_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneRec_Total.FormatString = "#,##0;-#,##0"
        Me.uneRec_Total.Location = New System.Drawing.Point(629, 1577)
        Me.uneRec_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneRec_Total.Name = "uneRec_Total"
        Me.uneRec_Total.Nullable = True
        Me.uneRec_Total.PromptChar = " "c
        Me.uneRec_Total.Size = New System.Drawing.Size(80, 23)
        Me.uneRec_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneRec_Total.TabIndex = 16
        Me.uneRec_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneRec_Total.TabStop = False
        Me.uneRec_Total.Value = Nothing
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(404, 2441)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(167, 15)
        Me.Label60.TabIndex = 22
        Me.Label60.Text = "Miscellaneous Monthly Total"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(414, 1580)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(157, 15)
        Me.Label59.TabIndex = 14
        Me.Label59.Text = "Recreational Monthly Total"
        '
        'Fin_Misc_Total_EN
        '
        Me.Fin_Misc_Total_EN.Location = New System.Drawing.Point(573, 2438)
        Me.Fin_Misc_Total_EN.Name = "Fin_Misc_Total_EN"
        Me.Fin_Misc_Total_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Misc_Total_EN.TabIndex = 23
        Me.Fin_Misc_Total_EN.TabStop = False
        Me.Fin_Misc_Total_EN.UseVisualStyleBackColor = True
        '
        'Fin_Rec_Total_EN
        '
        Me.Fin_Rec_Total_EN.Location = New System.Drawing.Point(573, 1577)
        Me.Fin_Rec_Total_EN.Name = "Fin_Rec_Total_EN"
        Me.Fin_Rec_Total_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_Total_EN.TabIndex = 15
        Me.Fin_Rec_Total_EN.TabStop = False
        Me.Fin_Rec_Total_EN.UseVisualStyleBackColor = True
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.Label92)
        Me.pnlMain.Controls.Add(Me.GroupBox5)
        Me.pnlMain.Controls.Add(Me.GroupBox4)
        Me.pnlMain.Controls.Add(Me.Label93)
        Me.pnlMain.Controls.Add(Me.GroupBox8)
        Me.pnlMain.Controls.Add(Me.uneOther_Total)
        Me.pnlMain.Controls.Add(Me.uneMisc_Total)
        Me.pnlMain.Controls.Add(Me.uneIncomeTax_Total)
        Me.pnlMain.Controls.Add(Me.uneRec_Total)
        Me.pnlMain.Controls.Add(Me.Label91)
        Me.pnlMain.Controls.Add(Me.Label60)
        Me.pnlMain.Controls.Add(Me.Label55)
        Me.pnlMain.Controls.Add(Me.Label59)
        Me.pnlMain.Controls.Add(Me.Fin_Other_Total_EN)
        Me.pnlMain.Controls.Add(Me.Fin_IncomeTax_Total_EN)
        Me.pnlMain.Controls.Add(Me.Fin_Misc_Total_EN)
        Me.pnlMain.Controls.Add(Me.Fin_Rec_Total_EN)
        Me.pnlMain.Controls.Add(Me.GroupBox6)
        Me.pnlMain.Controls.Add(Me.uneEdu_Total)
        Me.pnlMain.Controls.Add(Me.uneAuto_Total)
        Me.pnlMain.Controls.Add(Me.Label35)
        Me.pnlMain.Controls.Add(Me.Label26)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.GroupBox3)
        Me.pnlMain.Controls.Add(Me.GroupBox1)
        Me.pnlMain.Controls.Add(Me.GroupBox2)
        Me.pnlMain.Controls.Add(Me.Fin_Edu_Total_EN)
        Me.pnlMain.Controls.Add(Me.Label16)
        Me.pnlMain.Controls.Add(Me.Fin_Auto_Total_EN)
        Me.pnlMain.Controls.Add(Me.Label29)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(767, 2678)
        Me.pnlMain.TabIndex = 0
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.ForeColor = System.Drawing.Color.Red
        Me.Label92.Location = New System.Drawing.Point(10, 22)
        Me.Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(331, 15)
        Me.Label92.TabIndex = 30
        Me.Label92.Text = "(Use ""Calc"" button to convert values to monthly amounts)"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.pnlOtherExp)
        Me.GroupBox5.Location = New System.Drawing.Point(5, 2459)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(730, 185)
        Me.GroupBox5.TabIndex = 25
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "(o) Other Expenses"
        '
        'pnlOtherExp
        '
        Me.pnlOtherExp.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOtherExp.Location = New System.Drawing.Point(7, 16)
        Me.pnlOtherExp.Name = "pnlOtherExp"
        Me.pnlOtherExp.Size = New System.Drawing.Size(720, 165)
        Me.pnlOtherExp.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.uccIncomeTax_Other2_Amt)
        Me.GroupBox4.Controls.Add(Me.uccIncomeTax_Other1_Amt)
        Me.GroupBox4.Controls.Add(Me.uccIncomeTax_SSMedicare_Amt)
        Me.GroupBox4.Controls.Add(Me.uccIncomeTax_City_Amt)
        Me.GroupBox4.Controls.Add(Me.uccIncomeTax_State_Amt)
        Me.GroupBox4.Controls.Add(Me.uccIncomeTax_Fed_Amt)
        Me.GroupBox4.Controls.Add(Me.txtIncomeTax_Other2_Notes)
        Me.GroupBox4.Controls.Add(Me.txtIncomeTax_Other1_Notes)
        Me.GroupBox4.Controls.Add(Me.txtIncomeTax_SSMedicare_Notes)
        Me.GroupBox4.Controls.Add(Me.txtIncomeTax_City_Notes)
        Me.GroupBox4.Controls.Add(Me.txtIncomeTax_State_Notes)
        Me.GroupBox4.Controls.Add(Me.txtIncomeTax_Fed_Notes)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Controls.Add(Me.Label57)
        Me.GroupBox4.Controls.Add(Me.Fin_IncomeTax_Other2_EN)
        Me.GroupBox4.Controls.Add(Me.Label79)
        Me.GroupBox4.Controls.Add(Me.Fin_IncomeTax_Other1_EN)
        Me.GroupBox4.Controls.Add(Me.Label80)
        Me.GroupBox4.Controls.Add(Me.Fin_IncomeTax_SSMedicare_EN)
        Me.GroupBox4.Controls.Add(Me.Label81)
        Me.GroupBox4.Controls.Add(Me.Fin_IncomeTax_City_EN)
        Me.GroupBox4.Controls.Add(Me.Fin_IncomeTax_St_EN)
        Me.GroupBox4.Controls.Add(Me.Label82)
        Me.GroupBox4.Controls.Add(Me.Fin_IncomeTax_Fed_EN)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 1600)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(730, 185)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "(m) Income Taxes"
        '
        'txtIncomeTax_Other2_Notes
        '
        Me.txtIncomeTax_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncomeTax_Other2_Notes.Location = New System.Drawing.Point(233, 156)
        Me.txtIncomeTax_Other2_Notes.MaxLength = 40
        Me.txtIncomeTax_Other2_Notes.Name = "txtIncomeTax_Other2_Notes"
        Me.txtIncomeTax_Other2_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtIncomeTax_Other2_Notes.TabIndex = 21
        '
        'txtIncomeTax_Other1_Notes
        '
        Me.txtIncomeTax_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncomeTax_Other1_Notes.Location = New System.Drawing.Point(233, 127)
        Me.txtIncomeTax_Other1_Notes.MaxLength = 40
        Me.txtIncomeTax_Other1_Notes.Name = "txtIncomeTax_Other1_Notes"
        Me.txtIncomeTax_Other1_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtIncomeTax_Other1_Notes.TabIndex = 17
        '
        'txtIncomeTax_SSMedicare_Notes
        '
        Me.txtIncomeTax_SSMedicare_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncomeTax_SSMedicare_Notes.Location = New System.Drawing.Point(233, 99)
        Me.txtIncomeTax_SSMedicare_Notes.MaxLength = 40
        Me.txtIncomeTax_SSMedicare_Notes.Name = "txtIncomeTax_SSMedicare_Notes"
        Me.txtIncomeTax_SSMedicare_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtIncomeTax_SSMedicare_Notes.TabIndex = 13
        '
        'txtIncomeTax_City_Notes
        '
        Me.txtIncomeTax_City_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncomeTax_City_Notes.Location = New System.Drawing.Point(233, 71)
        Me.txtIncomeTax_City_Notes.MaxLength = 40
        Me.txtIncomeTax_City_Notes.Name = "txtIncomeTax_City_Notes"
        Me.txtIncomeTax_City_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtIncomeTax_City_Notes.TabIndex = 9
        '
        'txtIncomeTax_State_Notes
        '
        Me.txtIncomeTax_State_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncomeTax_State_Notes.Location = New System.Drawing.Point(233, 41)
        Me.txtIncomeTax_State_Notes.MaxLength = 40
        Me.txtIncomeTax_State_Notes.Name = "txtIncomeTax_State_Notes"
        Me.txtIncomeTax_State_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtIncomeTax_State_Notes.TabIndex = 5
        '
        'txtIncomeTax_Fed_Notes
        '
        Me.txtIncomeTax_Fed_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncomeTax_Fed_Notes.Location = New System.Drawing.Point(233, 14)
        Me.txtIncomeTax_Fed_Notes.MaxLength = 40
        Me.txtIncomeTax_Fed_Notes.Name = "txtIncomeTax_Fed_Notes"
        Me.txtIncomeTax_Fed_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtIncomeTax_Fed_Notes.TabIndex = 1
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(180, 159)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(50, 15)
        Me.Label53.TabIndex = 20
        Me.Label53.Text = "Other-2"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(180, 130)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(50, 15)
        Me.Label57.TabIndex = 16
        Me.Label57.Text = "Other-1"
        '
        'Fin_IncomeTax_Other2_EN
        '
        Me.Fin_IncomeTax_Other2_EN.Location = New System.Drawing.Point(568, 156)
        Me.Fin_IncomeTax_Other2_EN.Name = "Fin_IncomeTax_Other2_EN"
        Me.Fin_IncomeTax_Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_IncomeTax_Other2_EN.TabIndex = 22
        Me.Fin_IncomeTax_Other2_EN.TabStop = False
        Me.Fin_IncomeTax_Other2_EN.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(58, 102)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(172, 15)
        Me.Label79.TabIndex = 12
        Me.Label79.Text = "Social Security and Medicare"
        '
        'Fin_IncomeTax_Other1_EN
        '
        Me.Fin_IncomeTax_Other1_EN.Location = New System.Drawing.Point(568, 127)
        Me.Fin_IncomeTax_Other1_EN.Name = "Fin_IncomeTax_Other1_EN"
        Me.Fin_IncomeTax_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_IncomeTax_Other1_EN.TabIndex = 18
        Me.Fin_IncomeTax_Other1_EN.TabStop = False
        Me.Fin_IncomeTax_Other1_EN.UseVisualStyleBackColor = True
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(202, 74)
        Me.Label80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(28, 15)
        Me.Label80.TabIndex = 8
        Me.Label80.Text = "City"
        '
        'Fin_IncomeTax_SSMedicare_EN
        '
        Me.Fin_IncomeTax_SSMedicare_EN.Location = New System.Drawing.Point(568, 99)
        Me.Fin_IncomeTax_SSMedicare_EN.Name = "Fin_IncomeTax_SSMedicare_EN"
        Me.Fin_IncomeTax_SSMedicare_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_IncomeTax_SSMedicare_EN.TabIndex = 14
        Me.Fin_IncomeTax_SSMedicare_EN.TabStop = False
        Me.Fin_IncomeTax_SSMedicare_EN.UseVisualStyleBackColor = True
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(193, 44)
        Me.Label81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(37, 15)
        Me.Label81.TabIndex = 4
        Me.Label81.Text = "State"
        '
        'Fin_IncomeTax_City_EN
        '
        Me.Fin_IncomeTax_City_EN.Location = New System.Drawing.Point(568, 71)
        Me.Fin_IncomeTax_City_EN.Name = "Fin_IncomeTax_City_EN"
        Me.Fin_IncomeTax_City_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_IncomeTax_City_EN.TabIndex = 10
        Me.Fin_IncomeTax_City_EN.TabStop = False
        Me.Fin_IncomeTax_City_EN.UseVisualStyleBackColor = True
        '
        'Fin_IncomeTax_St_EN
        '
        Me.Fin_IncomeTax_St_EN.Location = New System.Drawing.Point(568, 42)
        Me.Fin_IncomeTax_St_EN.Name = "Fin_IncomeTax_St_EN"
        Me.Fin_IncomeTax_St_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_IncomeTax_St_EN.TabIndex = 6
        Me.Fin_IncomeTax_St_EN.TabStop = False
        Me.Fin_IncomeTax_St_EN.UseVisualStyleBackColor = True
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(181, 17)
        Me.Label82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(49, 15)
        Me.Label82.TabIndex = 0
        Me.Label82.Text = "Federal"
        '
        'Fin_IncomeTax_Fed_EN
        '
        Me.Fin_IncomeTax_Fed_EN.Location = New System.Drawing.Point(568, 14)
        Me.Fin_IncomeTax_Fed_EN.Name = "Fin_IncomeTax_Fed_EN"
        Me.Fin_IncomeTax_Fed_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_IncomeTax_Fed_EN.TabIndex = 2
        Me.Fin_IncomeTax_Fed_EN.TabStop = False
        Me.Fin_IncomeTax_Fed_EN.UseVisualStyleBackColor = True
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.ForeColor = System.Drawing.Color.Red
        Me.Label93.Location = New System.Drawing.Point(11, 5)
        Me.Label93.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(203, 15)
        Me.Label93.TabIndex = 29
        Me.Label93.Text = "ALL AMOUNTS MUST BE MONTHLY"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.uccMisc_Other4_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_Other3_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_Other2_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_Other1_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_BusExp_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_PetExp_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_SundaySchool_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_LoanPmts_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_Transport_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_ReligiousDues_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_Alimony_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_UnionDues_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_Contrib_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_ChildSup_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_DiaperSvc_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_Gifts_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_Allowances_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_Magazines_Amt)
        Me.GroupBox8.Controls.Add(Me.uccMisc_Cigarettes_Amt)
        Me.GroupBox8.Controls.Add(Me.txtMisc_BusExp_Notes)
        Me.GroupBox8.Controls.Add(Me.uccMisc_Cosmetics_Amt)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Other4_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_PetExp_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Other2_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Alimony_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_SundaySchool_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_UnionDues_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_LoanPmts_Notes)
        Me.GroupBox8.Controls.Add(Me.uccMisc_Parlour_Amt)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Transport_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Contrib_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_ChildSup_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_ReligiousDues_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Other3_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_DiaperSvc_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Other1_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Gifts_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Allowances_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Magazines_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Cigarettes_Notes)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Cosmetics_Notes)
        Me.GroupBox8.Controls.Add(Me.Label78)
        Me.GroupBox8.Controls.Add(Me.txtMisc_Parlour_Notes)
        Me.GroupBox8.Controls.Add(Me.Label84)
        Me.GroupBox8.Controls.Add(Me.Label74)
        Me.GroupBox8.Controls.Add(Me.Label61)
        Me.GroupBox8.Controls.Add(Me.Label77)
        Me.GroupBox8.Controls.Add(Me.Label71)
        Me.GroupBox8.Controls.Add(Me.Label73)
        Me.GroupBox8.Controls.Add(Me.Label76)
        Me.GroupBox8.Controls.Add(Me.Label69)
        Me.GroupBox8.Controls.Add(Me.Label83)
        Me.GroupBox8.Controls.Add(Me.Label72)
        Me.GroupBox8.Controls.Add(Me.Label62)
        Me.GroupBox8.Controls.Add(Me.Label75)
        Me.GroupBox8.Controls.Add(Me.Label70)
        Me.GroupBox8.Controls.Add(Me.Label58)
        Me.GroupBox8.Controls.Add(Me.Label63)
        Me.GroupBox8.Controls.Add(Me.Label68)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Other4_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_BusExp_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Other2_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_PetExp_EN)
        Me.GroupBox8.Controls.Add(Me.Label64)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Alimony_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_SundaySchool_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_UnionDues_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Other3_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_LoanPmts_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Other1_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Transport_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Contrib_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_ChildSup_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_ReligiousDues_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_DiaperSvc_EN)
        Me.GroupBox8.Controls.Add(Me.Label65)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Gifts_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Allowances_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Magazines_EN)
        Me.GroupBox8.Controls.Add(Me.Label66)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Cigarettes_EN)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Cosmetics_EN)
        Me.GroupBox8.Controls.Add(Me.Label67)
        Me.GroupBox8.Controls.Add(Me.Fin_Misc_Parlour_EN)
        Me.GroupBox8.Location = New System.Drawing.Point(5, 1814)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(730, 619)
        Me.GroupBox8.TabIndex = 21
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "(n) Miscellaneous"
        '
        'txtMisc_BusExp_Notes
        '
        Me.txtMisc_BusExp_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_BusExp_Notes.Location = New System.Drawing.Point(233, 475)
        Me.txtMisc_BusExp_Notes.MaxLength = 40
        Me.txtMisc_BusExp_Notes.Name = "txtMisc_BusExp_Notes"
        Me.txtMisc_BusExp_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_BusExp_Notes.TabIndex = 65
        '
        'txtMisc_Other4_Notes
        '
        Me.txtMisc_Other4_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Other4_Notes.Location = New System.Drawing.Point(233, 590)
        Me.txtMisc_Other4_Notes.MaxLength = 40
        Me.txtMisc_Other4_Notes.Name = "txtMisc_Other4_Notes"
        Me.txtMisc_Other4_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Other4_Notes.TabIndex = 81
        '
        'txtMisc_PetExp_Notes
        '
        Me.txtMisc_PetExp_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_PetExp_Notes.Location = New System.Drawing.Point(233, 359)
        Me.txtMisc_PetExp_Notes.MaxLength = 40
        Me.txtMisc_PetExp_Notes.Name = "txtMisc_PetExp_Notes"
        Me.txtMisc_PetExp_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_PetExp_Notes.TabIndex = 49
        '
        'txtMisc_Other2_Notes
        '
        Me.txtMisc_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Other2_Notes.Location = New System.Drawing.Point(233, 532)
        Me.txtMisc_Other2_Notes.MaxLength = 40
        Me.txtMisc_Other2_Notes.Name = "txtMisc_Other2_Notes"
        Me.txtMisc_Other2_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtMisc_Other2_Notes.TabIndex = 73
        '
        'txtMisc_Alimony_Notes
        '
        Me.txtMisc_Alimony_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc_Alimony_Notes.Location = New System.Drawing.Point(233, 417)
        Me.txtMisc_Alimony_Notes.MaxLength = 40
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
End Namespace
