Namespace Controls
Partial Class PartDAToDB
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtDB_Maint_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDB_Fuel_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtDA_TOrH_Other4_Desc As System.Windows.Forms.TextBox
    Friend WithEvents cboDB_NumOfVehicles As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtDB_Other4_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDB_Other2_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDB_Other3_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDB_Other1_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDA_H_OtherMortLoan3_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDA_H_OtherMortLoan2_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtDA_T_Other4_Desc As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Private WithEvents uneDA_NumChildren_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneDA_NumChildren_J As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboD_NumChildrenWithDefendant As System.Windows.Forms.ComboBox
    Friend WithEvents cboD_NumChildrenWithPlaintiff As System.Windows.Forms.ComboBox
    Friend WithEvents uneDA_Total_J As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneDA_Total_C As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneDB_Total_C As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneDB_Total_J As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents DA_H_Garbage_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Water_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Gas_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Heat_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Mort3_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Mort2_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Mort1_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_HomeIns_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_RealEstateTax_EN As System.Windows.Forms.Button
    Friend WithEvents DA_H_Mort_EN As System.Windows.Forms.Button
    Friend WithEvents DA_T_Other4_EN As System.Windows.Forms.Button
    Friend WithEvents DA_T_Other3_EN As System.Windows.Forms.Button
    Friend WithEvents DA_T_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents DA_T_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents DA_T_Other_EN As System.Windows.Forms.Button
    Friend WithEvents DA_T_Parking_EN As System.Windows.Forms.Button
    Friend WithEvents DA_T_Ins_EN As System.Windows.Forms.Button
#End Region


End Class
End Namespace
