Namespace Controls
Partial Public Class PartDAToDB
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents DA_T_Gas_EN As System.Windows.Forms.Button
    Friend WithEvents DA_T_Heat_EN As System.Windows.Forms.Button
    Friend WithEvents DA_T_Rent_EN As System.Windows.Forms.Button
    Friend WithEvents DA_TH_Other4_EN As System.Windows.Forms.Button
    Friend WithEvents DA_TH_Other3_EN As System.Windows.Forms.Button
    Friend WithEvents DA_TH_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents DA_TH_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents DA_TH_Other_EN As System.Windows.Forms.Button
    Friend WithEvents DA_TH_InternetChgs_EN As System.Windows.Forms.Button
    Friend WithEvents DA_TH_Equipment_EN As System.Windows.Forms.Button
    Friend WithEvents DA_TH_Plumber_EN As System.Windows.Forms.Button
    Friend WithEvents DA_TH_Cable_EN As System.Windows.Forms.Button
    Friend WithEvents DA_TH_Svc_EN As System.Windows.Forms.Button
    Friend WithEvents DA_TH_Mobile_EN As System.Windows.Forms.Button
    Friend WithEvents DA_TH_Tel_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Other4_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Other3_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Other_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Repairs_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Maint_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_LawnCare_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_SnowRemoval_EN As System.Windows.Forms.Button
    Friend WithEvents DB_T_Other4_EN As System.Windows.Forms.Button
    Friend WithEvents DB_T_Other3_EN As System.Windows.Forms.Button
    Friend WithEvents DB_T_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents DB_T_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents DB_T_Other_EN As System.Windows.Forms.Button
    Friend WithEvents DB_T_CommutingExp_EN As System.Windows.Forms.Button
    Friend WithEvents DB_T_Fuel_EN As System.Windows.Forms.Button
    Friend WithEvents DB_T_Maint_EN As System.Windows.Forms.Button
    Friend WithEvents DB_T_Reg_EN As System.Windows.Forms.Button
    Friend WithEvents DB_T_AutoIns_EN As System.Windows.Forms.Button
    Friend WithEvents DB_T_AutoPayment_EN As System.Windows.Forms.Button
    Friend WithEvents DA_Total_EN As System.Windows.Forms.Button
    Friend WithEvents DB_Total_EN As System.Windows.Forms.Button
    Friend WithEvents D_NumChildren_Cur_EN As System.Windows.Forms.Button
    Friend WithEvents D_NumChildren_Jt_EN As System.Windows.Forms.Button
    Friend WithEvents uccDA_T_Rent_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Rent_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Rent_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Rent_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_T_Rent_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents grpHE1 As System.Windows.Forms.GroupBox
End Class
End Namespace
