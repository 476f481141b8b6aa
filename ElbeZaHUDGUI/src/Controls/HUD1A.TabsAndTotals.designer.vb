Namespace Controls
Partial Class HUD1A
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents btn1500More As System.Windows.Forms.Button
    Friend WithEvents grp1600 As System.Windows.Forms.GroupBox
    Friend WithEvents uceChkCashFromBorro As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents uceLoanAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents uce1602Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents uceAmtTo_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents uce1603Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents uce1516To19Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents uce1520Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents uce1515Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents grpLoanTerm_ As System.Windows.Forms.GroupBox
    Friend WithEvents tbLedger As System.Windows.Forms.TabPage
    Friend WithEvents pnlGFE_ As System.Windows.Forms.Panel
    Friend WithEvents ilTabs As System.Windows.Forms.ImageList
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents chkManualCompare As System.Windows.Forms.CheckBox
    Friend WithEvents chk1305Include As System.Windows.Forms.CheckBox
    Friend WithEvents chk1304Include As System.Windows.Forms.CheckBox
    Friend WithEvents lbl1305DollarSign As System.Windows.Forms.Label
    Friend WithEvents lbl1304DollarSign As System.Windows.Forms.Label
    Friend WithEvents chkUnlimitedChar As System.Windows.Forms.CheckBox
    Friend WithEvents pnl1206Opt As System.Windows.Forms.Panel
    Friend WithEvents opt1206To1201 As System.Windows.Forms.RadioButton
    Friend WithEvents opt1206To1203 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents opt1207To1203 As System.Windows.Forms.RadioButton
    Friend WithEvents opt1207To1201 As System.Windows.Forms.RadioButton
    Friend WithEvents uce1100OtherCharges As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents btnPOCFootNote As System.Windows.Forms.Button
    Friend WithEvents btn801BMIs As System.Windows.Forms.Button
    Friend WithEvents btn802BMIs As System.Windows.Forms.Button
    Friend WithEvents btn1100ocMIs As System.Windows.Forms.Button
    Friend WithEvents btn1102BMIs As System.Windows.Forms.Button
    Friend WithEvents btn1103BMIs As System.Windows.Forms.Button
    Friend WithEvents btn1104BMIs As System.Windows.Forms.Button
    Friend WithEvents btn1107BMIs As System.Windows.Forms.Button
    Friend WithEvents btn1108BMIs As System.Windows.Forms.Button
    Friend WithEvents btn1109BMIs As System.Windows.Forms.Button
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents txt1101Payor As System.Windows.Forms.TextBox
    Friend WithEvents tbTasksDocs As System.Windows.Forms.TabPage
    Friend WithEvents tbCaseInfo As System.Windows.Forms.TabPage
    Friend WithEvents tbDocs As System.Windows.Forms.TabPage
    Friend WithEvents txt1104Payor As System.Windows.Forms.TextBox
    Friend WithEvents chk1101Calculate As System.Windows.Forms.CheckBox
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents btn1200More As System.Windows.Forms.Button
End Class
End Namespace
