Namespace Controls
Partial Public Class Expense1
    Inherits System.Windows.Forms.UserControl

#Region " Component Designer generated code "

    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Fin_MaintExp_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Fin_MaintExp_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Fin_MaintExp_Painting_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_MaintExp_Appl_EN As System.Windows.Forms.Button
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Fin_MaintExp_Supplies_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_MaintExp_Furniture_EN As System.Windows.Forms.Button
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Fin_MaintExp_Repairs_EN As System.Windows.Forms.Button
    Private WithEvents uneMaint_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneUnReimb_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Fin_MaintExp_Total_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_UnReimbExp_Total_EN As System.Windows.Forms.Button
    Friend WithEvents uccMaint_Gardening_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMaint_Sanitation_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtMaint_Gardening_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMaint_Sanitation_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Fin_MaintExp_Gardening_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_MaintExp_Sanitation_EN As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents uccHelp_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccHelp_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccHelp_Nurse_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccHelp_Domestic_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtHelp_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents uccHelp_Babysitter_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtHelp_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtHelp_Nurse_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtHelp_Domestic_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtHelp_Babysitter_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Fin_HHelpExp_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_HHelpExp_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Fin_HHelpExp_Nurse_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_HHelpExp_Domestic_EN As System.Windows.Forms.Button
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Fin_HHelpExp_Babysitter_EN As System.Windows.Forms.Button
    Friend WithEvents uccMaint_Extermination_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMaint_SnowRemoval_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtMaint_Extermination_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMaint_SnowRemoval_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Fin_MaintExp_Extermination_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_MaintExp_SnowRemoval_EN As System.Windows.Forms.Button
#End Region

End Class
End Namespace
