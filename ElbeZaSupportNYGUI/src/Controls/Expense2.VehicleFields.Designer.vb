Namespace Controls
Partial Class Expense2
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Fin_VehExp1_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Fin_VehExp1_Registration_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_VehExp1_CarWash_EN As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Fin_VehExp1_Repairs_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_VehExp1_Gas_EN As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Fin_VehExp1_Payments_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Edu_Total_EN As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Fin_Auto_Total_EN As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uccVeh2_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh2_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh2_Insurance_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh2_Parking_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh2_Registration_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh2_CarWash_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh2_Repairs_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh2_Gas_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh2_Payments_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtVeh2_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh2_Insurance_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh2_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh2_Parking_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh2_Registration_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh2_CarWash_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh2_Repairs_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh2_Gas_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh2_Payments_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Fin_VehExp2_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Fin_VehExp2_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_VehExp2_Insurance_EN As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Fin_VehExp2_Parking_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_VehExp2_Registration_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_VehExp2_CarWash_EN As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Fin_VehExp2_Repairs_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_VehExp2_Gas_EN As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Fin_VehExp2_Payments_EN As System.Windows.Forms.Button
    Friend WithEvents uccVeh1_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh1_Insurance_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccVeh1_Parking_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtVeh1_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtVeh1_Insurance_Notes As System.Windows.Forms.TextBox
End Class
End Namespace
