Namespace Controls
Partial Public Class Expense1
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Fin_ClothingExp_Total_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_FoodExp_Total_EN As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents uccLaundry_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccLaundry_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccLaundry_DryCleaning_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtLaundry_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents uccLaundry_Home_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtLaundry_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtLaundry_DryCleaning_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtLaundry_Home_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Fin_LaundryExp_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_LaundryExp_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Fin_LaundryExp_DryCleaning_EN As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Fin_LaundryExp_Home_EN As System.Windows.Forms.Button
    Private WithEvents uneIns_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents uccIns_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIns_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIns_Med_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIns_Umbrella_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIns_Fire_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIns_Home_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtIns_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents uccIns_Life_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtIns_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIns_Med_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIns_Umbrella_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIns_Fire_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIns_Home_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIns_Life_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Fin_InsExp_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Fin_InsExp_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Fin_InsExp_Med_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_InsExp_Umbrella_EN As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Fin_InsExp_Fire_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_InsExp_Home_EN As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Fin_InsExp_Life_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_InsExp_Total_EN As System.Windows.Forms.Button
    Private WithEvents uneLaundry_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Fin_LaundryExp_Total_EN As System.Windows.Forms.Button
    Friend WithEvents uccIns_Other3_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIns_WorkComp_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIns_Disability_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIns_Optical_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIns_Dental_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
End Class
End Namespace
