Namespace Controls
Partial Class HUD1
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents chk1400Print As System.Windows.Forms.CheckBox
    Friend WithEvents txtBorrower2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSeller2 As System.Windows.Forms.TextBox
    Friend WithEvents Label240 As System.Windows.Forms.Label
    Friend WithEvents txtBorrower1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSeller1 As System.Windows.Forms.TextBox
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents txtSellerAgent As System.Windows.Forms.TextBox
    Friend WithEvents Label242 As System.Windows.Forms.Label
    Friend WithEvents Label241 As System.Windows.Forms.Label
    Friend WithEvents grp1100 As System.Windows.Forms.GroupBox
    Friend WithEvents btn1100More As System.Windows.Forms.Button
    Friend WithEvents chk1111Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1111Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1111Desc As System.Windows.Forms.TextBox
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
    Friend WithEvents chk1103Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1103Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label232 As System.Windows.Forms.Label
    Friend WithEvents chk1102Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1102Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents chk1101Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1101Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label234 As System.Windows.Forms.Label
    Friend WithEvents uce106Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce108Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce109Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce107Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce111Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce110Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce101Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce105Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce104Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce102Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce112Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce120Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce103Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce401Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce420Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce405Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce404Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce403Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
End Class
End Namespace
