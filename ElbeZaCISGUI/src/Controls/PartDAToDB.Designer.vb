Namespace Controls
Partial Class PartDAToDB
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpScheduleA = New System.Windows.Forms.GroupBox
        Me.grpHE1 = New System.Windows.Forms.GroupBox
        Me.uneDA_Total_F = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneDA_Total_M = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDA_TOrH_Other4_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other4_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other3_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other3_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Plumber_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_LawnCare_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Mobile_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Water_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_OtherMortLoan3_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_HomeIns_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other4_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other1_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other1_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Equipment_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Maint_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other4_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other4_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other3_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other3_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_SvcContracts_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_GarbageRemoval_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Heat_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Plumber_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_LawnCare_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_OtherMortLoan1_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Mobile_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Water_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other1_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other1_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Mortgage_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Equipment_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Maint_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_OtherMortLoan3_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_SvcContracts_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_GarbageRemoval_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other2_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Heat_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_HomeIns_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other2_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other2_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_OtherMortLoan1_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_IntenetChg_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Repairs_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Ins_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_CableTV_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_SnowRemoval_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Mortgage_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Tel_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Gas_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other2_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other4_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other2_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_IntenetChg_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_OtherMortLoan2_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Repairs_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_CableTV_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other2_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_SnowRemoval_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Tel_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_RealEstateTax_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Gas_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Ins_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_OtherMortLoan2_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other4_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other3_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other4_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other3_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_RealEstateTax_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other3_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other1_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Plumber_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other3_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_LawnCare_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Mobile_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Gas_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Water_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other1_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other1_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other1_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Equipment_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_OtherMortLoan3_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Maint_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_SvcContracts_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Gas_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_GarbageRemoval_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_HomeIns_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Heat_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other2_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_OtherMortLoan1_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other2_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_IntenetChg_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other4_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Repairs_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_CableTV_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Mortgage_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_SnowRemoval_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uneDA_Total_Child = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDA_TOrH_Tel_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Heat_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Gas_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other2_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_OtherMortLoan2_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Ins_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_RealEstateTax_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other3_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Heat_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other1_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Gas_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Parking_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Rent_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Parking_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Heat_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Parking_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Rent_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Rent_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.uccDA_TOrH_Other4_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other4_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Equipment_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_Total_EN = New System.Windows.Forms.Button
        Me.uccDA_TOrH_Other1_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_TH_Other4_EN = New System.Windows.Forms.Button
        Me.uccDA_TOrH_SvcContracts_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other3_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other4_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_TH_Other3_EN = New System.Windows.Forms.Button
        Me.uccDA_TOrH_Equipment_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_TH_Other2_EN = New System.Windows.Forms.Button
        Me.uccDA_TOrH_Other1_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_LawnCare_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_SvcContracts_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_TH_Other1_EN = New System.Windows.Forms.Button
        Me.uccDA_TOrH_Other3_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_TH_Other_EN = New System.Windows.Forms.Button
        Me.uccDA_TOrH_Plumber_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Other_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_TH_InternetChgs_EN = New System.Windows.Forms.Button
        Me.uccDA_TOrH_Mobile_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_TH_Equipment_EN = New System.Windows.Forms.Button
        Me.uccDA_TOrH_Other3_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Water_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Plumber_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_TH_Plumber_EN = New System.Windows.Forms.Button
        Me.uccDA_TOrH_Other_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_OtherMortLoan3_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Mobile_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_TH_Cable_EN = New System.Windows.Forms.Button
        Me.uccDA_TOrH_Other2_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other4_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_CableTV_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_HomeIns_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_IntenetChg_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_TH_Svc_EN = New System.Windows.Forms.Button
        Me.uccDA_TOrH_Other2_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other3_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_Tel_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_CableTV_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other4_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_TOrH_IntenetChg_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_TH_Mobile_EN = New System.Windows.Forms.Button
        Me.uccDA_TOrH_Tel_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_LawnCare_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_TH_Tel_EN = New System.Windows.Forms.Button
        Me.uccDA_T_Other_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_Other4_EN = New System.Windows.Forms.Button
        Me.DA_H_Other3_EN = New System.Windows.Forms.Button
        Me.uccDA_H_Water_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_Other2_EN = New System.Windows.Forms.Button
        Me.uccDA_H_OtherMortLoan3_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_Other1_EN = New System.Windows.Forms.Button
        Me.DA_H_Other_EN = New System.Windows.Forms.Button
        Me.uccDA_H_Other2_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_Repairs_EN = New System.Windows.Forms.Button
        Me.uccDA_H_HomeIns_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_Maint_EN = New System.Windows.Forms.Button
        Me.uccDA_H_SnowRemoval_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_LawnCare_EN = New System.Windows.Forms.Button
        Me.DA_H_SnowRemoval_EN = New System.Windows.Forms.Button
        Me.uccDA_H_Repairs_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_Garbage_EN = New System.Windows.Forms.Button
        Me.uccDA_H_Gas_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_Water_EN = New System.Windows.Forms.Button
        Me.uccDA_H_OtherMortLoan2_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Other4_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_Gas_EN = New System.Windows.Forms.Button
        Me.uccDA_T_Other_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Other2_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_Heat_EN = New System.Windows.Forms.Button
        Me.DA_H_Mort3_EN = New System.Windows.Forms.Button
        Me.uccDA_H_SnowRemoval_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_RealEstateTax_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_Mort2_EN = New System.Windows.Forms.Button
        Me.uccDA_H_Repairs_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_Mort1_EN = New System.Windows.Forms.Button
        Me.uccDA_H_Gas_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_HomeIns_EN = New System.Windows.Forms.Button
        Me.uccDA_H_OtherMortLoan2_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_H_RealEstateTax_EN = New System.Windows.Forms.Button
        Me.DA_H_Mort_EN = New System.Windows.Forms.Button
        Me.DA_T_Other4_EN = New System.Windows.Forms.Button
        Me.uccDA_H_Other1_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_T_Other3_EN = New System.Windows.Forms.Button
        Me.DA_T_Other2_EN = New System.Windows.Forms.Button
        Me.uccDA_H_GarbageRemoval_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_T_Other1_EN = New System.Windows.Forms.Button
        Me.uccDA_T_Other3_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Maint_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_RealEstateTax_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_T_Other_EN = New System.Windows.Forms.Button
        Me.uccDA_H_Other1_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_T_Parking_EN = New System.Windows.Forms.Button
        Me.uccDA_T_Parking_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Heat_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_T_Ins_EN = New System.Windows.Forms.Button
        Me.DA_T_Gas_EN = New System.Windows.Forms.Button
        Me.uccDA_H_GarbageRemoval_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_T_Heat_EN = New System.Windows.Forms.Button
        Me.uccDA_H_Maint_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DA_T_Rent_EN = New System.Windows.Forms.Button
        Me.uccDA_H_OtherMortLoan1_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_Heat_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_H_OtherMortLoan1_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uneDA_Total_C = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneDA_Total_J = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.txtDA_TOrH_Other_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_T_Other3_C = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_TOrH_Equipment_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_TOrH_SvcContracts_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_T_Parking_C = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_TOrH_InternetChgs_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_H_Mortgage_J = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_TOrH_Plumber_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_H_Mortgage_C = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_H_Other_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_TOrH_Mobile_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_TOrH_CableTV_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_H_Repairs_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_TOrH_Tel_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_H_Maint_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_H_Other4_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_H_LawnCare_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_TOrH_Other1_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_H_SnowRemoval_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_T_Other4_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_H_Other1_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_T_Other3_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_H_Water_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_H_Gas_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_H_GarbageRemoval_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_TOrH_Other2_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_T_Other2_J = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_T_Other_Desc = New System.Windows.Forms.TextBox
        Me.txtDA_H_Other2_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_T_Ins_J = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_T_Other1_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_T_Other2_C = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_H_OtherMortLoan3_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_T_Ins_C = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_H_OtherMortLoan2_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_T_Other1_J = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_H_OtherMortLoan1_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_T_Other1_C = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_T_Ins_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_T_Gas_J = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_TOrH_Other4_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_T_Gas_C = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_TOrH_Other3_Desc = New System.Windows.Forms.TextBox
        Me.uccDA_T_Heat_J = New CISCalcAmountCtl.ucCalcAmount
        Me.Label40 = New System.Windows.Forms.Label
        Me.uccDA_T_Heat_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label39 = New System.Windows.Forms.Label
        Me.uccDA_T_Rent_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDA_T_Rent_C = New CISCalcAmountCtl.ucCalcAmount
        Me.txtDA_H_Other3_Desc = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtDA_T_Other2_Desc = New System.Windows.Forms.TextBox
        Me.uneDA_NumChildren_J = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label35 = New System.Windows.Forms.Label
        Me.uneDA_NumChildren_C = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label29 = New System.Windows.Forms.Label
        Me.D_NumChildren_Jt_EN = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.D_NumChildren_Cur_EN = New System.Windows.Forms.Button
        Me.txtDA_H_Heat_Desc = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtDA_T_Parking_Desc = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtDA_T_Heat_Desc = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtDA_T_Gas_Desc = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtDA_H_Mortgage_Desc = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtDA_T_Rent_Desc = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtDB_CommExp_Desc = New System.Windows.Forms.TextBox
        Me.txtDB_Other_Desc = New System.Windows.Forms.TextBox
        Me.txtDB_AutoPayment_Desc = New System.Windows.Forms.TextBox
        Me.grpScheduleB = New System.Windows.Forms.GroupBox
        Me.uccDB_Other4_J = New CISCalcAmountCtl.ucCalcAmount
        Me.grpHE2 = New System.Windows.Forms.GroupBox
        Me.uccDB_Other4_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Fuel_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other1_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_AutoIns_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other4_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other4_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Fuel_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Fuel_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other1_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other1_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_AutoIns_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_AutoIns_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other3_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Maint_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uneDB_Total_M = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uneDB_Total_F = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDB_AutoPayment_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uneDB_Total_Child = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDB_Other3_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other3_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Maint_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Maint_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_AutoPayment_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_AutoPayment_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other2_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Registration_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other2_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_CommExp_M = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Registration_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other2_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_CommExp_Child = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Registration_F = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_CommExp_F = New CISCalcAmountCtl.ucCalcAmount
        Me.DB_Total_EN = New System.Windows.Forms.Button
        Me.uccDB_Fuel_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DB_T_Other4_EN = New System.Windows.Forms.Button
        Me.uccDB_Other1_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DB_T_Other3_EN = New System.Windows.Forms.Button
        Me.uccDB_AutoIns_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DB_T_Other2_EN = New System.Windows.Forms.Button
        Me.uccDB_Other4_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DB_T_Other1_EN = New System.Windows.Forms.Button
        Me.uccDB_Fuel_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DB_T_Other_EN = New System.Windows.Forms.Button
        Me.uccDB_Other1_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DB_T_CommutingExp_EN = New System.Windows.Forms.Button
        Me.uccDB_AutoIns_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DB_T_Fuel_EN = New System.Windows.Forms.Button
        Me.uccDB_Other3_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DB_T_Maint_EN = New System.Windows.Forms.Button
        Me.uccDB_Maint_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DB_T_Reg_EN = New System.Windows.Forms.Button
        Me.uccDB_Other_J = New CISCalcAmountCtl.ucCalcAmount
        Me.DB_T_AutoIns_EN = New System.Windows.Forms.Button
        Me.uccDB_AutoPayment_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other3_C = New CISCalcAmountCtl.ucCalcAmount
        Me.DB_T_AutoPayment_EN = New System.Windows.Forms.Button
        Me.uccDB_Maint_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Other_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_AutoPayment_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uneDB_Total_C = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDB_Other2_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Registration_J = New CISCalcAmountCtl.ucCalcAmount
        Me.uneDB_Total_J = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uccDB_CommExp_J = New CISCalcAmountCtl.ucCalcAmount
        Me.cboDB_NumOfVehicles = New System.Windows.Forms.ComboBox
        Me.uccDB_Other2_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccDB_Registration_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label41 = New System.Windows.Forms.Label
        Me.uccDB_CommExp_C = New CISCalcAmountCtl.ucCalcAmount
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtDB_Maint_Desc = New System.Windows.Forms.TextBox
        Me.txtDB_Other4_Desc = New System.Windows.Forms.TextBox
        Me.txtDB_Other2_Desc = New System.Windows.Forms.TextBox
        Me.txtDB_Other3_Desc = New System.Windows.Forms.TextBox
        Me.txtDB_Other1_Desc = New System.Windows.Forms.TextBox
        Me.txtDB_Fuel_Desc = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.cboD_NumChildrenWithDefendant = New System.Windows.Forms.ComboBox
        Me.cboD_NumChildrenWithPlaintiff = New System.Windows.Forms.ComboBox
        Me.chkHE = New System.Windows.Forms.CheckBox
        Me.grpScheduleA.SuspendLayout()
        Me.grpHE1.SuspendLayout()
        CType(Me.uneDA_Total_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDA_Total_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDA_Total_Child, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDA_Total_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDA_Total_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDA_NumChildren_J, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDA_NumChildren_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpScheduleB.SuspendLayout()
        Me.grpHE2.SuspendLayout()
        CType(Me.uneDB_Total_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDB_Total_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDB_Total_Child, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDB_Total_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDB_Total_J, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpScheduleA
        '
        Me.grpScheduleA.Controls.Add(Me.grpHE1)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Other4_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Other4_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Equipment_J)
        Me.grpScheduleA.Controls.Add(Me.DA_Total_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Other1_J)
        Me.grpScheduleA.Controls.Add(Me.DA_TH_Other4_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_SvcContracts_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Other3_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Other4_C)
        Me.grpScheduleA.Controls.Add(Me.DA_TH_Other3_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Equipment_C)
        Me.grpScheduleA.Controls.Add(Me.DA_TH_Other2_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Other1_C)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_LawnCare_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_SvcContracts_C)
        Me.grpScheduleA.Controls.Add(Me.DA_TH_Other1_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Other3_J)
        Me.grpScheduleA.Controls.Add(Me.DA_TH_Other_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Plumber_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Other_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Other_J)
        Me.grpScheduleA.Controls.Add(Me.DA_TH_InternetChgs_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Mobile_J)
        Me.grpScheduleA.Controls.Add(Me.DA_TH_Equipment_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Other3_C)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Water_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Plumber_C)
        Me.grpScheduleA.Controls.Add(Me.DA_TH_Plumber_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Other_C)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_OtherMortLoan3_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Mobile_C)
        Me.grpScheduleA.Controls.Add(Me.DA_TH_Cable_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Other2_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Other4_C)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_CableTV_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_HomeIns_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_IntenetChg_J)
        Me.grpScheduleA.Controls.Add(Me.DA_TH_Svc_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Other2_C)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Other3_C)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Tel_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_CableTV_C)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Other4_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_IntenetChg_C)
        Me.grpScheduleA.Controls.Add(Me.DA_TH_Mobile_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_TOrH_Tel_C)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_LawnCare_C)
        Me.grpScheduleA.Controls.Add(Me.DA_TH_Tel_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Other_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Other_C)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Other4_EN)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Other3_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Water_C)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Other2_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_OtherMortLoan3_C)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Other1_EN)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Other_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Other2_J)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Repairs_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_HomeIns_C)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Maint_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_SnowRemoval_J)
        Me.grpScheduleA.Controls.Add(Me.DA_H_LawnCare_EN)
        Me.grpScheduleA.Controls.Add(Me.DA_H_SnowRemoval_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Repairs_J)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Garbage_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Gas_J)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Water_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_OtherMortLoan2_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Other4_C)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Gas_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Other_C)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Other2_C)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Heat_EN)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Mort3_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_SnowRemoval_C)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_RealEstateTax_J)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Mort2_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Repairs_C)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Mort1_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Gas_C)
        Me.grpScheduleA.Controls.Add(Me.DA_H_HomeIns_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_OtherMortLoan2_C)
        Me.grpScheduleA.Controls.Add(Me.DA_H_RealEstateTax_EN)
        Me.grpScheduleA.Controls.Add(Me.DA_H_Mort_EN)
        Me.grpScheduleA.Controls.Add(Me.DA_T_Other4_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Other1_J)
        Me.grpScheduleA.Controls.Add(Me.DA_T_Other3_EN)
        Me.grpScheduleA.Controls.Add(Me.DA_T_Other2_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_GarbageRemoval_J)
        Me.grpScheduleA.Controls.Add(Me.DA_T_Other1_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Other3_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Maint_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_RealEstateTax_C)
        Me.grpScheduleA.Controls.Add(Me.DA_T_Other_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Other1_C)
        Me.grpScheduleA.Controls.Add(Me.DA_T_Parking_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Parking_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Heat_J)
        Me.grpScheduleA.Controls.Add(Me.DA_T_Ins_EN)
        Me.grpScheduleA.Controls.Add(Me.DA_T_Gas_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_GarbageRemoval_C)
        Me.grpScheduleA.Controls.Add(Me.DA_T_Heat_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Maint_C)
        Me.grpScheduleA.Controls.Add(Me.DA_T_Rent_EN)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_OtherMortLoan1_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Heat_C)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_OtherMortLoan1_C)
        Me.grpScheduleA.Controls.Add(Me.uneDA_Total_C)
        Me.grpScheduleA.Controls.Add(Me.uneDA_Total_J)
        Me.grpScheduleA.Controls.Add(Me.txtDA_TOrH_Other_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Other3_C)
        Me.grpScheduleA.Controls.Add(Me.txtDA_TOrH_Equipment_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_TOrH_SvcContracts_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Parking_C)
        Me.grpScheduleA.Controls.Add(Me.txtDA_TOrH_InternetChgs_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Mortgage_J)
        Me.grpScheduleA.Controls.Add(Me.txtDA_TOrH_Plumber_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_H_Mortgage_C)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_Other_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_TOrH_Mobile_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_TOrH_CableTV_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_Repairs_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_TOrH_Tel_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_Maint_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_Other4_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_LawnCare_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_TOrH_Other1_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_SnowRemoval_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_T_Other4_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_Other1_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_T_Other3_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_Water_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_Gas_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_GarbageRemoval_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_TOrH_Other2_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Other2_J)
        Me.grpScheduleA.Controls.Add(Me.txtDA_T_Other_Desc)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_Other2_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Ins_J)
        Me.grpScheduleA.Controls.Add(Me.txtDA_T_Other1_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Other2_C)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_OtherMortLoan3_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Ins_C)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_OtherMortLoan2_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Other1_J)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_OtherMortLoan1_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Other1_C)
        Me.grpScheduleA.Controls.Add(Me.txtDA_T_Ins_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Gas_J)
        Me.grpScheduleA.Controls.Add(Me.txtDA_TOrH_Other4_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Gas_C)
        Me.grpScheduleA.Controls.Add(Me.txtDA_TOrH_Other3_Desc)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Heat_J)
        Me.grpScheduleA.Controls.Add(Me.Label40)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Heat_C)
        Me.grpScheduleA.Controls.Add(Me.Label39)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Rent_J)
        Me.grpScheduleA.Controls.Add(Me.uccDA_T_Rent_C)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_Other3_Desc)
        Me.grpScheduleA.Controls.Add(Me.Label7)
        Me.grpScheduleA.Controls.Add(Me.Label37)
        Me.grpScheduleA.Controls.Add(Me.Label8)
        Me.grpScheduleA.Controls.Add(Me.Label33)
        Me.grpScheduleA.Controls.Add(Me.Label51)
        Me.grpScheduleA.Controls.Add(Me.Label38)
        Me.grpScheduleA.Controls.Add(Me.Label50)
        Me.grpScheduleA.Controls.Add(Me.Label36)
        Me.grpScheduleA.Controls.Add(Me.Label53)
        Me.grpScheduleA.Controls.Add(Me.Label30)
        Me.grpScheduleA.Controls.Add(Me.Label52)
        Me.grpScheduleA.Controls.Add(Me.Label32)
        Me.grpScheduleA.Controls.Add(Me.Label54)
        Me.grpScheduleA.Controls.Add(Me.txtDA_T_Other2_Desc)
        Me.grpScheduleA.Controls.Add(Me.uneDA_NumChildren_J)
        Me.grpScheduleA.Controls.Add(Me.Label35)
        Me.grpScheduleA.Controls.Add(Me.uneDA_NumChildren_C)
        Me.grpScheduleA.Controls.Add(Me.Label29)
        Me.grpScheduleA.Controls.Add(Me.D_NumChildren_Jt_EN)
        Me.grpScheduleA.Controls.Add(Me.Label31)
        Me.grpScheduleA.Controls.Add(Me.D_NumChildren_Cur_EN)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_Heat_Desc)
        Me.grpScheduleA.Controls.Add(Me.Label26)
        Me.grpScheduleA.Controls.Add(Me.Label25)
        Me.grpScheduleA.Controls.Add(Me.txtDA_T_Parking_Desc)
        Me.grpScheduleA.Controls.Add(Me.Label24)
        Me.grpScheduleA.Controls.Add(Me.txtDA_T_Heat_Desc)
        Me.grpScheduleA.Controls.Add(Me.Label23)
        Me.grpScheduleA.Controls.Add(Me.Label22)
        Me.grpScheduleA.Controls.Add(Me.txtDA_T_Gas_Desc)
        Me.grpScheduleA.Controls.Add(Me.Label21)
        Me.grpScheduleA.Controls.Add(Me.txtDA_H_Mortgage_Desc)
        Me.grpScheduleA.Controls.Add(Me.Label14)
        Me.grpScheduleA.Controls.Add(Me.Label20)
        Me.grpScheduleA.Controls.Add(Me.txtDA_T_Rent_Desc)
        Me.grpScheduleA.Controls.Add(Me.Label12)
        Me.grpScheduleA.Controls.Add(Me.Label19)
        Me.grpScheduleA.Controls.Add(Me.Label18)
        Me.grpScheduleA.Controls.Add(Me.Label13)
        Me.grpScheduleA.Controls.Add(Me.Label17)
        Me.grpScheduleA.Controls.Add(Me.Label10)
        Me.grpScheduleA.Controls.Add(Me.Label11)
        Me.grpScheduleA.Controls.Add(Me.Label16)
        Me.grpScheduleA.Controls.Add(Me.Label34)
        Me.grpScheduleA.Controls.Add(Me.Label15)
        Me.grpScheduleA.Controls.Add(Me.Label9)
        Me.grpScheduleA.Controls.Add(Me.Label6)
        Me.grpScheduleA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpScheduleA.Location = New System.Drawing.Point(3, 105)
        Me.grpScheduleA.Name = "grpScheduleA"
        Me.grpScheduleA.Size = New System.Drawing.Size(1084, 1268)
        Me.grpScheduleA.TabIndex = 0
        Me.grpScheduleA.TabStop = False
        Me.grpScheduleA.Text = "Schedule &A: Shelter"
        '
        'grpHE1
        '
        Me.grpHE1.Controls.Add(Me.uneDA_Total_F)
        Me.grpHE1.Controls.Add(Me.uneDA_Total_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other4_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other4_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other3_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other3_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Plumber_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_LawnCare_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Mobile_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Water_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_OtherMortLoan3_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_HomeIns_M)
        Me.grpHE1.Controls.Add(Me.uccDA_T_Other4_F)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other1_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other1_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Equipment_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Maint_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other4_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other4_F)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other3_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other3_F)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_SvcContracts_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_GarbageRemoval_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Heat_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Plumber_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_LawnCare_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_OtherMortLoan1_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Mobile_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Water_F)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other1_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other1_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Mortgage_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Equipment_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Maint_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_OtherMortLoan3_F)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_SvcContracts_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_GarbageRemoval_F)
        Me.grpHE1.Controls.Add(Me.uccDA_T_Other2_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Heat_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_HomeIns_F)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other2_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other2_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_OtherMortLoan1_F)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_IntenetChg_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Repairs_M)
        Me.grpHE1.Controls.Add(Me.uccDA_T_Ins_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_CableTV_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_SnowRemoval_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Mortgage_F)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Tel_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Gas_M)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other2_F)
        Me.grpHE1.Controls.Add(Me.uccDA_T_Other4_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other2_F)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_IntenetChg_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_OtherMortLoan2_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Repairs_F)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_CableTV_F)
        Me.grpHE1.Controls.Add(Me.uccDA_T_Other2_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_SnowRemoval_F)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Tel_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_RealEstateTax_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Gas_F)
        Me.grpHE1.Controls.Add(Me.uccDA_T_Ins_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_OtherMortLoan2_F)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other4_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_T_Other3_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other4_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other3_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_H_RealEstateTax_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other3_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_T_Other1_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Plumber_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_T_Other3_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_LawnCare_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Mobile_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_T_Gas_M)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Water_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Other1_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_T_Other1_F)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Other1_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_Equipment_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_H_OtherMortLoan3_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_H_Maint_Child)
        Me.grpHE1.Controls.Add(Me.uccDA_TOrH_SvcContracts_Child)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub

End Class
End Namespace
