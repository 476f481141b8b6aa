Namespace Controls
Partial Class Expense2
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents txtRec_Other3_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_BDayParties_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_SportsLessons_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_MusicDanceLessons_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_Hobbies_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
	Friend WithEvents Fin_Rec_Other3_EN As System.Windows.Forms.Button
	Friend WithEvents Fin_Rec_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
	Friend WithEvents Fin_Rec_Other1_EN As System.Windows.Forms.Button
	Friend WithEvents Fin_Rec_BDayParties_EN As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents Fin_Rec_SportsLessons_EN As System.Windows.Forms.Button
	Friend WithEvents Fin_Rec_MusicDanceLessons_EN As System.Windows.Forms.Button
	Friend WithEvents Fin_Rec_Hobbies_EN As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents uccIncomeTax_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIncomeTax_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIncomeTax_SSMedicare_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIncomeTax_City_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIncomeTax_State_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIncomeTax_Fed_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtIncomeTax_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeTax_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeTax_SSMedicare_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeTax_City_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeTax_State_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIncomeTax_Fed_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Fin_IncomeTax_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Fin_IncomeTax_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Fin_IncomeTax_SSMedicare_EN As System.Windows.Forms.Button
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Fin_IncomeTax_City_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_IncomeTax_St_EN As System.Windows.Forms.Button
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Fin_IncomeTax_Fed_EN As System.Windows.Forms.Button
    Private WithEvents uneIncomeTax_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Fin_IncomeTax_Total_EN As System.Windows.Forms.Button
    Friend WithEvents uccMisc_Other4_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMisc_Other3_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
	Friend WithEvents uccMisc_BusExp_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
	Friend WithEvents uccMisc_PetExp_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
	Friend WithEvents uccMisc_LoanPmts_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
	Friend WithEvents uccMisc_Transport_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
	Friend WithEvents uccMisc_Alimony_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
	Friend WithEvents uccMisc_UnionDues_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
	Friend WithEvents uccMisc_ChildSup_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
End Class
End Namespace
