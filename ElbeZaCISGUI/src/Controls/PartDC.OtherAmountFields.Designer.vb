Namespace Controls
Partial Class PartDC
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents uccDC_Contributions_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Alcohol_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Alcohol_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Contributions_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Contributions_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Entertainment_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Gifts_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Entertainment_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Entertainment_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Gifts_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Gifts_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_ThisFlyObligation_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_ThisFlyObligation_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_NewsPapers_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_ThisFlyObligation_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_NewsPapers_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_NewsPapers_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_OtherFlyObligation_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_OtherFlyObligation_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_OtherFlyObligation_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_NonChildDepPayments_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_NonChildDepPayments_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_NonChildDepPayments_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_LifeIns_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_LifeIns_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_LifeIns_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_TaxReserve_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_TaxReserve_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_TaxReserve_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Savings_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Savings_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Savings_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_LifeIns_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_LifeIns_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_TaxReserve_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_TaxReserve_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Savings_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Savings_C As CISCalcAmountCtl.ucCalcAmount

    Private WithEvents uneDC_DebtService_Child As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneDC_DebtService_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneDC_DebtService_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents uccDC_Other1_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_ProfessionalExp1_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Other1_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_ProfessionalExp1_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Other_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_ParentingTime_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Other_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_ParentingTime_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_ProfessionalExp2_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Other2_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_ProfessionalExp2_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Other2_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Other3_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Other3_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Other4_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Other4_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Other3_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Other1_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Other3_Child As CISCalcAmountCtl.ucCalcAmount
End Class
End Namespace
