Namespace Controls
Partial Class Sole
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl

    Friend WithEvents txtDocketNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents uccAlimonyRecd_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents lblCombinedHeading As System.Windows.Forms.Label
    Friend WithEvents uccAlimonyRecd_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents lnlNonCustodial As System.Windows.Forms.Label
    Friend WithEvents pnlHeading As System.Windows.Forms.Panel
    Friend WithEvents lblCustodial As System.Windows.Forms.Label
    Friend WithEvents lblCustodialSep As System.Windows.Forms.Label
    Friend WithEvents lblNonCustodialSep As System.Windows.Forms.Label
    Friend WithEvents lblCombinedSep As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAllAmountsMustbeWeekly As System.Windows.Forms.Label
    Friend WithEvents btnN1 As System.Windows.Forms.Button
    Friend WithEvents pnlN1 As System.Windows.Forms.Panel
    Friend WithEvents lblNumOfChildren As System.Windows.Forms.Label
    Friend WithEvents pnlNames As System.Windows.Forms.Panel
    Friend WithEvents txtWife_MiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtWife_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblMother As System.Windows.Forms.Label
    Friend WithEvents optDefendant As System.Windows.Forms.RadioButton
    Friend WithEvents optPlaintiff As System.Windows.Forms.RadioButton
    Friend WithEvents lblCustodialParentIs As System.Windows.Forms.Label
    Friend WithEvents lblVs As System.Windows.Forms.Label
    Friend WithEvents lbl2b As System.Windows.Forms.Label
    Friend WithEvents lbl2a As System.Windows.Forms.Label
    Friend WithEvents pnlN3_N5 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents uneNetIncome_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNetIncome_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNetIncome_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNetTaxableIncome_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNetTaxableIncome_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents txtNonTaxableIncome_Desc As System.Windows.Forms.TextBox
    Friend WithEvents btnN4 As System.Windows.Forms.Button
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lbl2c As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents pnlN2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents uneAdjGrossTaxableInc_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAdjGrossTaxableInc_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents btnN2_NCP_ODD As System.Windows.Forms.Button
    Friend WithEvents btnN2_CP_ODD As System.Windows.Forms.Button
    Friend WithEvents uccMandatoryUnionDues_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMandatoryUnionDues_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccPriorChildSupportOrders_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccPriorChildSupportOrders_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIncometaxWithheld_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccIncometaxWithheld_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents lbl2d As System.Windows.Forms.Label
    Private WithEvents uneGrossTaxableIncome_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneGrossTaxableIncome_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNonTaxableIncome_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNonTaxableIncome_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAdjChildSupportOrder_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneCSObligationsWithoutODD_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneCSObligationsWithODD_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneWorkRelatedChildCare_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNetChildSupportObligations_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAdjParentingTimeExp_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
End Namespace
