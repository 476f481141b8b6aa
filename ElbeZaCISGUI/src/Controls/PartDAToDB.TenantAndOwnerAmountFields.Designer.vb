Namespace Controls
Partial Class PartDAToDB
    Inherits System.Windows.Forms.UserControl


    Friend WithEvents uccDA_T_Heat_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Heat_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Heat_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Heat_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Heat_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Gas_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Gas_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Gas_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Gas_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Gas_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Ins_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Ins_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Ins_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Ins_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Ins_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Parking_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Parking_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other4_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other4_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other3_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other3_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other2_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other2_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other1_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other1_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other4_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other2_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other4_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other2_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other3_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other1_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other3_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other1_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other4_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other2_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other3_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other1_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Parking_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Other_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Parking_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Parking_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_HomeIns_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Mortgage_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_HomeIns_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Mortgage_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_RealEstateTax_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_RealEstateTax_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_HomeIns_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Mortgage_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_RealEstateTax_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_HomeIns_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_HomeIns_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_RealEstateTax_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_RealEstateTax_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Mortgage_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Mortgage_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan3_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan1_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan3_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan1_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan2_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan2_F As CISCalcAmountCtl.ucCalcAmount

End Class
End Namespace
