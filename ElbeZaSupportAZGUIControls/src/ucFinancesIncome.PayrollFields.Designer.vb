Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.SupportAZ.GUI.Common

Partial Class ucFinancesIncome
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents mskAttZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents grpLabels_ As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpPayrollIncome As System.Windows.Forms.GroupBox
    Friend WithEvents GrossPay_EN As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboPayPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents ucGrossPerPayPeriod As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents grpItemizedDeductions As System.Windows.Forms.GroupBox
    Friend WithEvents EN_PI_Other4 As System.Windows.Forms.Button
    Friend WithEvents txtPI_Other4 As System.Windows.Forms.TextBox
    Friend WithEvents EN_PI_Other3 As System.Windows.Forms.Button
    Friend WithEvents txtPI_Other3 As System.Windows.Forms.TextBox
    Friend WithEvents EN_PI_Other2 As System.Windows.Forms.Button
    Friend WithEvents txtPI_Other2 As System.Windows.Forms.TextBox
    Friend WithEvents EN_PI_Other1 As System.Windows.Forms.Button
    Friend WithEvents ucPI_Other4 As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents txtPI_Other1 As System.Windows.Forms.TextBox
    Friend WithEvents ucPI_Other3 As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ucPI_Other2 As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents ucFICA As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents ucPI_Other1 As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents ucHealthIns As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents ucUnionDues As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents ucMandRetirement As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents ucStateIncTax As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents ucLocalWageTax As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents ucFedWitholding As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents EN_PI_FICA As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents EN_PI_HealthIns As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents EN_PI_UnionDues As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents EN_PI_MandRet As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents EN_PI_StIncTax As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents EN_PI_LocalWageTax As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents EN_PI_FedWH As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grpOtherIncome As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents SelfEmpIncome_EN As System.Windows.Forms.Button
    Friend WithEvents Tips_EN As System.Windows.Forms.Button
    Friend WithEvents Commissions_EN As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents WorkComp_EN As System.Windows.Forms.Button
    Friend WithEvents SSB_EN As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtOI_Other1 As System.Windows.Forms.TextBox
    Friend WithEvents Other1_EN As System.Windows.Forms.Button
    Friend WithEvents txtOI_Other4 As System.Windows.Forms.TextBox
    Friend WithEvents txtOI_Other3 As System.Windows.Forms.TextBox
    Friend WithEvents txtOI_Other2 As System.Windows.Forms.TextBox

End Class
