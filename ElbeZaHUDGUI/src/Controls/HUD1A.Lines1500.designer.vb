Namespace Controls
Partial Class HUD1A
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents uce1504Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chk1503Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1503Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1503Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1503Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chk1502Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1502Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1502Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1502Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chk1501Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1501Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1501Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1501Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents chk1515Net As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chk1514Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1514Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1514Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1514Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents chk1513Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1513Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1513Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1513Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents chk1512Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1512Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1512Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1512Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents chk1511Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1511Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1511Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1511Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents chk1510Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1510Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1510Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1510Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents chk1509Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt1509Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1509Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1509Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dtpClosingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtBorrower2 As System.Windows.Forms.TextBox
    Friend WithEvents Label240 As System.Windows.Forms.Label
    Friend WithEvents txtBorrower1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSellerAgent As System.Windows.Forms.TextBox
    Friend WithEvents Label242 As System.Windows.Forms.Label
    Friend WithEvents Label241 As System.Windows.Forms.Label
    Friend WithEvents chk1400Print As System.Windows.Forms.CheckBox
    Friend WithEvents txt1515Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt1515Desc As System.Windows.Forms.TextBox
End Class
End Namespace
