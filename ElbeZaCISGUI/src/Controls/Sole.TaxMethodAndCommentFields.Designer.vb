Imports Infragistics.Win.UltraWinEditors

Namespace Controls
Partial Class Sole
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboCustTaxMarital As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbl20Notes As System.Windows.Forms.Label
    Friend WithEvents pnlN20Notes As System.Windows.Forms.Panel
    Friend WithEvents lbl20 As System.Windows.Forms.Label
    Friend WithEvents lbl19 As System.Windows.Forms.Label
    Private WithEvents uneParShareOfObligation_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents pnlN21_N23 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl23 As System.Windows.Forms.Label
    Friend WithEvents lbl22 As System.Windows.Forms.Label
    Friend WithEvents lbl21 As System.Windows.Forms.Label
    Private WithEvents uneParShareOfObligation_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents pnlN24 As System.Windows.Forms.Panel
    Private WithEvents uneSelfSupportReserveTest_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneSelfSupportReserveTest_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lbl24 As System.Windows.Forms.Label
    Friend WithEvents lbl14 As System.Windows.Forms.Label
    Friend WithEvents lbl18 As System.Windows.Forms.Label
    Friend WithEvents lbl17 As System.Windows.Forms.Label
    Friend WithEvents lbl16 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Private WithEvents uneNumOvernights_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneTotalChildSupport_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents pnlN8_N13 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnLine8 As System.Windows.Forms.Button
    Friend WithEvents lbl13 As System.Windows.Forms.Label
    Friend WithEvents lbl12 As System.Windows.Forms.Label
    Friend WithEvents lbl11 As System.Windows.Forms.Label
    Friend WithEvents lbl10 As System.Windows.Forms.Label
    Friend WithEvents lbl9 As System.Windows.Forms.Label
    Friend WithEvents lbl8 As System.Windows.Forms.Label
    Friend WithEvents lbl6 As System.Windows.Forms.Label
    Friend WithEvents lbl7 As System.Windows.Forms.Label
    Friend WithEvents pnlN13Notes As System.Windows.Forms.Panel
    Friend WithEvents lbl13Notes As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlN19_N20 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents uneNumOvernights_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOvernights_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lbl15 As System.Windows.Forms.Label
    Friend WithEvents pnlN14_N18 As System.Windows.Forms.Panel
    Friend WithEvents optNonCustTaxesOther As System.Windows.Forms.RadioButton
    Friend WithEvents optNonCustTaxesCirce As System.Windows.Forms.RadioButton
    Friend WithEvents grpNonCustTaxes As System.Windows.Forms.GroupBox
    Friend WithEvents optNonCustTaxesApp9H As System.Windows.Forms.RadioButton
    Friend WithEvents pnlComments As System.Windows.Forms.Panel
    Friend WithEvents grpCustodialTaxes As System.Windows.Forms.GroupBox
    Friend WithEvents optCustTaxesOther As System.Windows.Forms.RadioButton
    Friend WithEvents optCustTaxesCirce As System.Windows.Forms.RadioButton
    Friend WithEvents optCustTaxesApp9H As System.Windows.Forms.RadioButton
    Friend WithEvents txtCourtApprovedExp As System.Windows.Forms.TextBox
    Friend WithEvents txtChildSupOrderGuideAward_Reason As System.Windows.Forms.TextBox
    Private WithEvents uneChildSupportGuidelinesAward As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents optChildSupportOrder_Was As System.Windows.Forms.RadioButton
    Friend WithEvents optChildSupportOrder_WasNot As System.Windows.Forms.RadioButton
    Friend WithEvents lblComments4 As System.Windows.Forms.Label
    Private WithEvents uneNonCustNumAllowances As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneCustNumAllowances As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lclComments1b As System.Windows.Forms.Label
    Friend WithEvents lblComments3 As System.Windows.Forms.Label
    Friend WithEvents lblComments2 As System.Windows.Forms.Label

End Class
End Namespace
