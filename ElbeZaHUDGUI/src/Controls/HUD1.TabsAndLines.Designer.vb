Namespace Controls
Partial Class HUD1
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents uce212Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce803Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txt1201Amt_S As System.Windows.Forms.TextBox
    Friend WithEvents txt1206Amt_B As System.Windows.Forms.TextBox
    Friend WithEvents txt1204Amt_B As System.Windows.Forms.TextBox
    Friend WithEvents txt1207Amt_B As System.Windows.Forms.TextBox
    Friend WithEvents txt1205Amt_S As System.Windows.Forms.TextBox
    Friend WithEvents txt1202Amt_B As System.Windows.Forms.TextBox
    Friend WithEvents txt1203Amt_S As System.Windows.Forms.TextBox
    Friend WithEvents txt1301Amt_S As System.Windows.Forms.TextBox
    Friend WithEvents uce803Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents uce402Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce901Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1001Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1007Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1206Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1207Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1001Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents tbLedger As System.Windows.Forms.TabPage
    Friend WithEvents uce412Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txt802Label As System.Windows.Forms.TextBox
    Friend WithEvents txt412Desc As System.Windows.Forms.TextBox
    Friend WithEvents uce1400Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce811Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce811Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce905Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce905Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1111Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1111Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1308Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1308Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents optBorrower As System.Windows.Forms.RadioButton
    Friend WithEvents cmdCopyPropAddress As System.Windows.Forms.Button
    Friend WithEvents optSeller As System.Windows.Forms.RadioButton
    Friend WithEvents tb1099s As System.Windows.Forms.TabPage
    Friend WithEvents tbGFE As System.Windows.Forms.TabPage
    Friend WithEvents pnlGFE_ As System.Windows.Forms.Panel
    Friend WithEvents grpLoanTerm_ As System.Windows.Forms.GroupBox
    Friend WithEvents lbl1102DollarSign As System.Windows.Forms.Label
    Friend WithEvents lbl1104DollarSign As System.Windows.Forms.Label
    Friend WithEvents lbl1111DollarSign As System.Windows.Forms.Label
    Friend WithEvents lbl1110DollarSign As System.Windows.Forms.Label
    Friend WithEvents lbl1109DollarSign As System.Windows.Forms.Label
    Friend WithEvents lbl1303DollarSign As System.Windows.Forms.Label
    Friend WithEvents lbl1302DollarSign As System.Windows.Forms.Label
    Friend WithEvents btnLenderList As System.Windows.Forms.Button
    Friend WithEvents btnSellerList As System.Windows.Forms.Button
    Friend WithEvents btnBorroList As System.Windows.Forms.Button
    Friend WithEvents ilTabs As System.Windows.Forms.ImageList
    Friend WithEvents optNone As System.Windows.Forms.RadioButton
End Class
End Namespace
