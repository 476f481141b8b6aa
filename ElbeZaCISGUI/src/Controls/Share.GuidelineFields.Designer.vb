Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid

Namespace Controls
Partial Class Share
    Inherits System.Windows.Forms.UserControl

    Private WithEvents uneChildSupportGuidelinesAward As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNonCustNumAllowances As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneCustNumAllowances As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePARSharedParentingVarExp_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePARShareOfSPChildSupAmt_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneSharedParentingChildSupAmt_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePARAdjustedSPChildSupAmt_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePARShareOfTotalSupplementalExp_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePARTotalSupplementalExp_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePARNetSupplementalExp_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePARNetChildSupportObligation_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneMaxChildSupportObligation_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneChildSupportOrder_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneTotalInPPRHousehold As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePPRAmt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePerOvernights_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
End Namespace
