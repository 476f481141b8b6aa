Namespace Controls
Partial Class HUD1A
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents txtSettleAgentState As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAgentCity As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAgentAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAgentTin As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAgentName As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents grp1500 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grp800 As System.Windows.Forms.GroupBox
    Friend WithEvents uce811Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce803Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce807Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents chk807Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt807Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents uce810Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce808Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce809Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce805Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce806Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce804Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents chk803Calculate As System.Windows.Forms.CheckBox
    Friend WithEvents Label237 As System.Windows.Forms.Label
    Friend WithEvents uce802Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce801Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents btn800More As System.Windows.Forms.Button
    Friend WithEvents chk811Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt811Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt811Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents chk810Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt810Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt810Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents chk809Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt809Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt809Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents chk808Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt808Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt808Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents chk806Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt806Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents chk805Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt805Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents chk803Net As System.Windows.Forms.CheckBox
    Friend WithEvents chk804Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt804Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents txt802Label As System.Windows.Forms.TextBox
    Friend WithEvents txt803Payor As System.Windows.Forms.TextBox
End Class
End Namespace
