Namespace Controls
Partial Class Expense1
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Private WithEvents uneUtil_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneHome_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uccUtil_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUtil_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUtil_Water_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUtil_Tel_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUtil_Elec_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUtil_Gas_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtUtil_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents uccUtil_Fuel_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtUtil_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtUtil_Water_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtUtil_Tel_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtUtil_Elec_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtUtil_Gas_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtUtil_Fuel_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Fin_UtilExp_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Fin_UtilExp_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Fin_UtilExp_Water_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_UtilExp_Tel_EN As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Fin_UtilExp_Elec_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_UtilExp_Gas_EN As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Fin_UtilExp_Fuel_EN As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents uccHome_Other_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccHome_Maint_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccHome_Condo_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccHome_RETax_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccHome_Mort_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccHome_Rent_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtHome_Other_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtHome_Maint_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtHome_Condo_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtHome_RETax_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtHome_Mort_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtHome_Rent_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Fin_HomeExp_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Fin_HomeExp_Maint_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_HomeExp_Condo_EN As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Fin_HomeExp_RETax_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_HomeExp_Mort_EN As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Fin_HomeExp_Rent_EN As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
End Namespace
