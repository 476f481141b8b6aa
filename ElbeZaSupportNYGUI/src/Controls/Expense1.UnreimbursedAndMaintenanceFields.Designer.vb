Namespace Controls
Partial Public Class Expense1
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents txtIns_WorkComp_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIns_Other3_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIns_Disability_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIns_Optical_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtIns_Dental_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Fin_InsExp_Other3_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_InsExp_WorkComp_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_InsExp_Disability_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_InsExp_Optical_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_InsExp_Dental_EN As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents uccUnReimb_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUnReimb_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUnReimb_Hosp_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUnReimb_Pharma_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUnReimb_Optical_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUnReimb_Dental_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtUnReimb_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents uccUnReimb_Med_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtUnReimb_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtUnReimb_Hosp_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtUnReimb_Pharma_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtUnReimb_Optical_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtUnReimb_Dental_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtUnReimb_Med_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Fin_UnReimbExp_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Fin_UnReimbExp_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Fin_UnReimbExp_Hosp_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_UnReimbExp_Pharma_EN As System.Windows.Forms.Button
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Fin_UnReimbExp_Optical_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_UnReimbExp_Dental_EN As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Fin_UnReimbExp_Med_EN As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents uccMaint_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMaint_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMaint_Plainting_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMaint_Appl_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMaint_Supplies_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMaint_Furniture_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtMaint_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents uccMaint_Repairs_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtMaint_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMaint_Painting_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMaint_Appl_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMaint_Supplies_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMaint_Furniture_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMaint_Repairs_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label

End Class
End Namespace
