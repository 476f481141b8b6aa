Imports System.Windows.Forms

Namespace Controls
Partial Class GrossIncome
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlSalaryOrWages As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents uneTotalAnnual_Salary As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Fin_Inc_TotalAnnualInc_EN As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboPayPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents uccFedTax_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Fin_Inc_FedTax_EN As System.Windows.Forms.Button
    Friend WithEvents uccNYStateTax_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccOther1Tax_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccSSTax_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccLocalTax_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Fin_Inc_NYStateTax_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Inc_Other1Tax_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Inc_SSTax_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Inc_LocalTax_EN As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOtherDed1_Desc As System.Windows.Forms.TextBox
    Private WithEvents uneTotalAnnualDeductions As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneTotalDeductions As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Fin_Inc_TotalAnnualDed_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Inc_TotalDed_EN As System.Windows.Forms.Button
    Friend WithEvents txtOtherDed3_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherDed2_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents uccBonus_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccOther2Tax_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Fin_Inc_Other3Tax_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Inc_Other2Tax_EN As System.Windows.Forms.Button
    Private WithEvents uneAdjustedAnnualIncome As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Fin_Inc_AnnualAdjIncome_EN As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents mskSSN As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlDependents As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Fin_Inc_Bonus_EN As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents uccCommissions_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Fin_Inc_Commissions_EN As System.Windows.Forms.Button
    Friend WithEvents uccFringeBenefits As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Fin_Inc_FringeBenefits_EN As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Fin_Inc_AnnualTotalBonus_EN As System.Windows.Forms.Button
    Friend WithEvents uccPartnershipIncome As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label20 As System.Windows.Forms.Label
End Class
End Namespace
