Namespace Controls
Partial Class HUD1A
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents num1004Months As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label197 As System.Windows.Forms.Label
    Friend WithEvents num1006Months As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents txt1006Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents num1005Months As System.Windows.Forms.NumericUpDown
    Friend WithEvents txt1005Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents num1003Months As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents num1002Months As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents chk1001Net As System.Windows.Forms.CheckBox
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents grp1100 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl1112DollarSign As System.Windows.Forms.Label
    Friend WithEvents lbl1110DollarSign As System.Windows.Forms.Label
    Friend WithEvents lbl1109DollarSign As System.Windows.Forms.Label
    Friend WithEvents lbl1104DollarSign As System.Windows.Forms.Label
    Friend WithEvents lbl1102DollarSign As System.Windows.Forms.Label
    Friend WithEvents uce1101Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1112Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1108Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1107Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1106Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents btn1100More As System.Windows.Forms.Button
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents chk1112Net As System.Windows.Forms.CheckBox
    Friend WithEvents uce1110Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1104Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txt1112Payor As System.Windows.Forms.TextBox
    Friend WithEvents uce1102Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1109Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1103Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1105Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txt1112Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label218 As System.Windows.Forms.Label
    Friend WithEvents chk1110Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1110Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1110Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents chk1109Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1109Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1109Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents Label226 As System.Windows.Forms.Label
    Friend WithEvents Label228 As System.Windows.Forms.Label
    Friend WithEvents Label229 As System.Windows.Forms.Label
    Friend WithEvents Label230 As System.Windows.Forms.Label
    Friend WithEvents chk1104Net As System.Windows.Forms.CheckBox
    Friend WithEvents Label231 As System.Windows.Forms.Label
End Class
End Namespace
