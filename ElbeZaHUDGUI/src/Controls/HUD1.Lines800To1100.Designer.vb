Namespace Controls
Partial Public Class HUD1
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents uce809Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce805Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce808Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce806Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce809Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce805Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce806Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1006Rate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1006Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1004Rate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1004Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1002Rate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1005Rate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1002Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1005Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1003Rate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1003Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce904Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce903Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce904Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce902Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce903Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce902Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1108Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1107Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1110Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1104Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1106Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1109Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1103Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1102Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1101Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1110Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1104Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1102Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1109Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1103Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
End Class
End Namespace
