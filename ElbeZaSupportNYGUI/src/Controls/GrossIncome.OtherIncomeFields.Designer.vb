Namespace Controls
    Partial Class GrossIncome
        Inherits System.Windows.Forms.UserControl

        Friend WithEvents Fin_Inc_PartnershipIncome_EN As System.Windows.Forms.Button
        Friend WithEvents uccRoyalties_Amt As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label21 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_Royalties_EN As System.Windows.Forms.Button
        Friend WithEvents uccSaleOIfAssets_Amt As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label22 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_SaleOfAssets_EN As System.Windows.Forms.Button
        Friend WithEvents Label23 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_TotalPartnerships_EN As System.Windows.Forms.Button
        Friend WithEvents uccDividendsIncome_Amt As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label24 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_DividendsInc_EN As System.Windows.Forms.Button
        Friend WithEvents uccInterestIncome As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label25 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_InterestInc_EN As System.Windows.Forms.Button
        Friend WithEvents Label26 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_TotalDivAndInt_EN As System.Windows.Forms.Button
        Private WithEvents uneTotalAnnualBonus As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents unePartnershipIncTotal As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneTotalDivAndInt As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Friend WithEvents uccRealEstateIncome As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label27 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_REIncome_EN As System.Windows.Forms.Button
        Friend WithEvents uccTrustIncome As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label28 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_TrustIncome_EN As System.Windows.Forms.Button
        Friend WithEvents uccPensionIncome As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label29 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_PensionIncome_EN As System.Windows.Forms.Button
        Friend WithEvents uccAwardsAndPrizes_Amt As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label30 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_Awards_EN As System.Windows.Forms.Button
        Friend WithEvents uccLegaciesAndGifts_Amt As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label31 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_Legacies_EN As System.Windows.Forms.Button
        Friend WithEvents uccAlimonyFromPriorMarriage_Amt As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label32 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_Alimony_EN As System.Windows.Forms.Button
        Friend WithEvents uccChildSupFromPriorMarriage_Amt As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label33 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_ChildSupFromPriorMarriage_EN As System.Windows.Forms.Button
        Friend WithEvents uccDeferredComp_Amt As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label34 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_DeferredComp_EN As System.Windows.Forms.Button
        Friend WithEvents uccWageLikeIncome_Amt As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label35 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_WageLikeIncome_EN As System.Windows.Forms.Button
        Friend WithEvents Label36 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_TotalIncomeFromOtherSources_EN As System.Windows.Forms.Button
        Private WithEvents uneTotalAlimony As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Friend WithEvents Label37 As System.Windows.Forms.Label
        Friend WithEvents uccCapitalGainDed_Amt As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label39 As System.Windows.Forms.Label
        Friend WithEvents Fin_Inc_CapGain_EN As System.Windows.Forms.Button
        Friend WithEvents uccDepreciation_Amt As CalcAmountCtl.ucCalcAmount
        Friend WithEvents Label40 As System.Windows.Forms.Label
    End Class
End Namespace
