Namespace Controls
Partial Class PartDC
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents DA_FinalTotal_EN As System.Windows.Forms.Button

    Friend WithEvents uccDC_Restaurants_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_HairCare_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_PresDrugs_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Restaurants_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_HairCare_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_SchoolLunch_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_DryCleaning_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Food_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_SchoolLunch_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_DryCleaning_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Food_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_DomesticHelp_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_NonPresDrugs_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Clothing_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_DomesticHelp_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_NonPresDrugs_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Clothing_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_PresDrugs_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents grpHE3 As System.Windows.Forms.GroupBox
    Friend WithEvents uccDC_Restaurants_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_HairCare_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_PresDrugs_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Restaurants_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Restaurants_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_HairCare_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_HairCare_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_PresDrugs_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_PresDrugs_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_SchoolLunch_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_DryCleaning_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Food_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_SchoolLunch_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_SchoolLunch_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_DryCleaning_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_DryCleaning_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Food_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Food_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_DomesticHelp_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_NonPresDrugs_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_DomesticHelp_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Clothing_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_NonPresDrugs_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_DomesticHelp_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Clothing_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_NonPresDrugs_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Clothing_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Orthodontic_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_EyeCare_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Orthodontic_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Orthodontic_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_EyeCare_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_EyeCare_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Dental_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDC_Medical_M As CISCalcAmountCtl.ucCalcAmount
End Class
End Namespace
