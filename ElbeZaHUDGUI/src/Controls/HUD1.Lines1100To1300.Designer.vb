Namespace Controls
    Partial Class HUD1
        Inherits System.Windows.Forms.UserControl

        Friend WithEvents lbl1304DollarSign As System.Windows.Forms.Label
        Friend WithEvents chk1304Include As System.Windows.Forms.CheckBox
        Friend WithEvents lbl1305DollarSign As System.Windows.Forms.Label
        Friend WithEvents chk1305Include As System.Windows.Forms.CheckBox
        Friend WithEvents chkManualCompare As System.Windows.Forms.CheckBox
        Friend WithEvents Label152 As System.Windows.Forms.Label
        Friend WithEvents opt1206To1203 As System.Windows.Forms.RadioButton
        Friend WithEvents opt1206To1201 As System.Windows.Forms.RadioButton
        Friend WithEvents opt1207To1203 As System.Windows.Forms.RadioButton
        Friend WithEvents opt1207To1201 As System.Windows.Forms.RadioButton
        Friend WithEvents pnl1206Opt As System.Windows.Forms.Panel
        Friend WithEvents Panel1 As System.Windows.Forms.Panel
        Friend WithEvents uce701Pct As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents Label128 As System.Windows.Forms.Label
        Friend WithEvents uce1100OtherCharges As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents Label156 As System.Windows.Forms.Label
        Friend WithEvents Label157 As System.Windows.Forms.Label
        Friend WithEvents Label158 As System.Windows.Forms.Label
        Friend WithEvents txt801Note As System.Windows.Forms.TextBox
        Friend WithEvents btnPOCFootNote As System.Windows.Forms.Button
        Friend WithEvents lbl1306DollarSign As System.Windows.Forms.Label
        Friend WithEvents chk1306Include As System.Windows.Forms.CheckBox
        Friend WithEvents uce1306Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce1306Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents chk1306Net As System.Windows.Forms.CheckBox
        Friend WithEvents txt1306Payor As System.Windows.Forms.TextBox
        Friend WithEvents txt1306Desc As System.Windows.Forms.TextBox
        Friend WithEvents Label174 As System.Windows.Forms.Label
        Friend WithEvents lbl1307DollarSign As System.Windows.Forms.Label
        Friend WithEvents chk1307Include As System.Windows.Forms.CheckBox
        Friend WithEvents uce1307Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce1307Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents chk1307Net As System.Windows.Forms.CheckBox
        Friend WithEvents txt1307Payor As System.Windows.Forms.TextBox
        Friend WithEvents txt1307Desc As System.Windows.Forms.TextBox
        Friend WithEvents Label179 As System.Windows.Forms.Label
        Friend WithEvents btn801BMIs As System.Windows.Forms.Button
        Friend WithEvents btn802BMIs As System.Windows.Forms.Button
        Friend WithEvents btn1102BMIs As System.Windows.Forms.Button
        Friend WithEvents btn1100ocMIs As System.Windows.Forms.Button
        Friend WithEvents lbl201 As System.Windows.Forms.Label
        Friend WithEvents btn1104BMIs As System.Windows.Forms.Button
        Friend WithEvents btn1103BMIs As System.Windows.Forms.Button
        Friend WithEvents btn1108BMIs As System.Windows.Forms.Button
        Friend WithEvents btn1107BMIs As System.Windows.Forms.Button
        Friend WithEvents btn1109BMIs As System.Windows.Forms.Button
        Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
        Friend WithEvents Label153 As System.Windows.Forms.Label
        Friend WithEvents tbDocs As System.Windows.Forms.TabPage
        Friend WithEvents tbCaseInfo As System.Windows.Forms.TabPage
        Friend WithEvents tbTasksDocs As System.Windows.Forms.TabPage
        Friend WithEvents txt1104Payor As System.Windows.Forms.TextBox
        Friend WithEvents chk1101Calculate As System.Windows.Forms.CheckBox
        Friend WithEvents Label159 As System.Windows.Forms.Label
        Friend WithEvents btn1200More As System.Windows.Forms.Button
    End Class
End Namespace
