Namespace Controls
Partial Class HUD1A
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents uce1306Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents chk1304Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1304Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1304Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents chk1303Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1303Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1302Desc As System.Windows.Forms.TextBox
    Friend WithEvents txt1303Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents chk1302Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1302Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents btn1300More As System.Windows.Forms.Button
    Friend WithEvents chk1306Net As System.Windows.Forms.CheckBox
    Friend WithEvents uce1305Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txt1306Payor As System.Windows.Forms.TextBox
    Friend WithEvents uce1303Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txt1306Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1301Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents chk1305Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1305Payor As System.Windows.Forms.TextBox
    Friend WithEvents uce1304Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txt1305Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1302Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents chk1303Include As System.Windows.Forms.CheckBox
    Friend WithEvents Label243 As System.Windows.Forms.Label
    Friend WithEvents chk1302Include As System.Windows.Forms.CheckBox
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents grp1400 As System.Windows.Forms.GroupBox
    Friend WithEvents uce1400Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label209 As System.Windows.Forms.Label
    Friend WithEvents chk1508Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1508Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1508Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1508Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chk1507Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1507Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1507Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1507Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents chk1506Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1506Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1506Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1506Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents chk1505Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1505Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1505Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1505Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents chk1504Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1504Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1504Desc As System.Windows.Forms.TextBox
End Class
End Namespace
