Namespace Controls
Partial Class HUD1A
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents chk1103Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1103Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label232 As System.Windows.Forms.Label
    Friend WithEvents chk1102Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1102Payor As System.Windows.Forms.TextBox
    Friend WithEvents chk1110Include As System.Windows.Forms.CheckBox
    Friend WithEvents chk1112Include As System.Windows.Forms.CheckBox
    Friend WithEvents chk1104Include As System.Windows.Forms.CheckBox
    Friend WithEvents chk1109Include As System.Windows.Forms.CheckBox
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents chk1102Include As System.Windows.Forms.CheckBox
    Friend WithEvents chk1101Net As System.Windows.Forms.CheckBox
    Friend WithEvents Label234 As System.Windows.Forms.Label
    Friend WithEvents lbl1111DollarSign As System.Windows.Forms.Label
    Friend WithEvents uce1111Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents chk1111Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1111Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1111Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chk1111Include As System.Windows.Forms.CheckBox
    Friend WithEvents grp1200 As System.Windows.Forms.GroupBox
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents Label206 As System.Windows.Forms.Label
    Friend WithEvents Label239 As System.Windows.Forms.Label
    Friend WithEvents Label204 As System.Windows.Forms.Label
    Friend WithEvents Label238 As System.Windows.Forms.Label
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label236 As System.Windows.Forms.Label
    Friend WithEvents Label235 As System.Windows.Forms.Label
    Friend WithEvents uce1203Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txt1207Desc As System.Windows.Forms.TextBox
    Friend WithEvents txt1206Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents chk1203Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1203Payor As System.Windows.Forms.TextBox
    Friend WithEvents uce1202Amt_D As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1205Amt_D As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1207Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1204Amt_D As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1206Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1205Amt_M As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1204Amt_M As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1202Amt_M As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1201Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1202Amt_R As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents Label205 As System.Windows.Forms.Label
    Friend WithEvents Label203 As System.Windows.Forms.Label
    Friend WithEvents chk1201Net As System.Windows.Forms.CheckBox
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents txt1201Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents grp1300 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl1303DollarSign As System.Windows.Forms.Label
    Friend WithEvents lbl1302DollarSign As System.Windows.Forms.Label
End Class
End Namespace
