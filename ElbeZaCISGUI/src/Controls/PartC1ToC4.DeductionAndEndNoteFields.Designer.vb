Namespace Controls
Partial Class PartC1ToC4
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents btnW2Calc As System.Windows.Forms.Button
    Friend WithEvents cboC1_CalYear As System.Windows.Forms.ComboBox
    Friend WithEvents txtC3_Net_YTD_Comments As System.Windows.Forms.TextBox
    Friend WithEvents uceC3_NumWeeks As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtC3OtherDed_J_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3OtherDed_I_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3OtherDed_H_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3OtherDed_G_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3OtherDed_F_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3OtherDed_E_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3OtherDed_D_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3OtherDed_C_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3OtherDed_B_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3OtherDed_A_Desc As System.Windows.Forms.TextBox
    Friend WithEvents btnC2_ImportIncomeFromWS As System.Windows.Forms.Button
    Friend WithEvents btnC3_ImportIncomeFromWS As System.Windows.Forms.Button
    Friend WithEvents grpGrossUnEarnedIncome As System.Windows.Forms.GroupBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents pnlUnearnedIncome As System.Windows.Forms.Panel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents uceC3_NetAvIncPerMo As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceC3_NetYTDEarnedIncome As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceC3OtherDed_Total As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceC3GrossIncNetTaxes As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceC3TaxDed_Total As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceC3_NetAvIncPerWeek As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneGrossUnEarnedIncome As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents PartC2_Income_EN As System.Windows.Forms.Button
    Friend WithEvents PartC1_AttachTax_EN As System.Windows.Forms.Button
    Friend WithEvents PartC1_AttachBen_EN As System.Windows.Forms.Button
    Friend WithEvents PartC1_TotalIncome_EN As System.Windows.Forms.Button
    Friend WithEvents PartC1_UnEarnedIncome_EN As System.Windows.Forms.Button
    Friend WithEvents PartC1_EarnedIncome_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_OtherDed_J_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_OtherDed_I_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_OtherDed_H_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_OtherDed_G_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_OtherDed_F_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_OtherDed_E_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_OtherDed_D_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_OtherDed_C_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_OtherDed_B_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_OtherDed_A_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_TaxDed_I_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_TaxDed_H_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_TaxDed_G_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_TaxDed_F_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_TaxDed_E_EN As System.Windows.Forms.Button
End Class
End Namespace
