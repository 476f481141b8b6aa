Namespace Controls
Partial Class HUD1A
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents grp900 As System.Windows.Forms.GroupBox
    Friend WithEvents uce905Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents dtp901To As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp901From As System.Windows.Forms.DateTimePicker
    Friend WithEvents uce904Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce903Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce902Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents btn900More As System.Windows.Forms.Button
    Friend WithEvents uce901Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents chk905Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt905Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt905Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents chk904Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt904Payor As System.Windows.Forms.TextBox
    Friend WithEvents txt904Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents chk903Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt903Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents num903months As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents chk902Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt902Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents num902Months As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents chk901Include As System.Windows.Forms.CheckBox
    Friend WithEvents chk901Net As System.Windows.Forms.CheckBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents num901Rate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents grp1000 As System.Windows.Forms.GroupBox
    Friend WithEvents uce1001Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1007Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1006Rate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1006Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1004Rate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1004Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1002Rate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1005Rate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1002Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1005Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1003Rate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents uce1003Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label

End Class
End Namespace
