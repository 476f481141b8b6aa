Namespace Controls
Partial Class PartDC
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_Vacation_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtDC_Clothing_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_PresDrugs_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_NonPresDrugs_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_Food_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_NonChildDepPayments_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_Contributions_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_Gifts_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_NewsPapers_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_Alcohol_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_ChildrenLessons_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_ParentEdu_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_PrivateSchool_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_DomesticHelp_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_DryCleaning_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDC_HairCare_Desc As System.Windows.Forms.TextBox
    Friend WithEvents uneSummary_DC_C As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneSummary_DC_J As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneSummary_DB_C As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneSummary_DB_J As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneSummary_DA_C As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneSummary_DA_J As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneGrandTotal_C As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneGrandTotal_J As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Private WithEvents uneDC_DebtService_J As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneDC_DebtService_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor

End Class
End Namespace
