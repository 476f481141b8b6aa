Namespace Controls
Partial Public Class Share
    Inherits System.Windows.Forms.UserControl

    Private WithEvents uneChildShareInsPremium_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneUnReimbursedExp_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneCourtApprovedExp_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneHealthInsChildPaid_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneUnreimbursedHealthcarePaid_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneExtraordinaryExpPaid_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOfChildrenOver12 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneGrossTaxableIncome_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneGrossTaxableIncome_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePPRThreshold As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumWitholdingAllowances_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumWitholdingAllowances_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNonTaxableIncome_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNonTaxableIncome_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneBasicChildSupport_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneWorkRelatedChildCare_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneGovtBenefits_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAdjChildSupportOrder_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneCSObligationsWithoutODD_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneCSObligationsWithODD_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneChildCarePaid_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneCurrentPovertyGuideline_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneOtherDepDeductions_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneOtherDepDeductions_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
End Namespace
