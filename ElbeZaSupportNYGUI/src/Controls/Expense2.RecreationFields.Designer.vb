Namespace Controls
Partial Public Class Expense2
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents uccRec_VideoRentals_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_Theatre_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_Movies_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtRec_DiningOut_Notes As System.Windows.Forms.TextBox
    Friend WithEvents uccRec_Vacations_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtRec_SportingGoods_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_TeamSports_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_HealthClub_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_CableTV_Notes As System.Windows.Forms.TextBox
    Friend WithEvents uccRec_SummerCamp_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtRec_CDs_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_PoolClub_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_VideoRentals_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_Theatre_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_Movies_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtRec_Vacations_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtRec_SummerCamp_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Fin_Rec_SportingGoods_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Rec_DiningOut_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Rec_HealthClub_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Rec_TeamSports_EN As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Fin_Rec_CableTV_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Rec_PoolClub_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Rec_CDs_EN As System.Windows.Forms.Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Fin_Rec_VideoRentals_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Rec_Theatre_EN As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Fin_Rec_Movies_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Rec_Vacations_EN As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Fin_Rec_SummerCamp_EN As System.Windows.Forms.Button
    Private WithEvents uneEdu_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAuto_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents uccVeh1_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh1_Registration_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh1_CarWash_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh1_Repairs_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh1_Gas_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh1_Payments_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtVeh1_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh1_Registration_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh1_CarWash_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh1_Repairs_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh1_Gas_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh1_Payments_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
End Class
End Namespace
