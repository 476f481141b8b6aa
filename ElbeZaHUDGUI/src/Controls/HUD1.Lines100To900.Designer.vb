Imports Infragistics.Win.UltraWinEditors

Namespace Controls
    Partial Public Class HUD1
        Inherits System.Windows.Forms.UserControl

        Friend WithEvents uce514Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce513Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce519Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce518Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce517Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce516Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce301Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce303Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce302Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce603Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce602Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce601Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents dtp106From As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp108To As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp108From As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label44 As System.Windows.Forms.Label
        Friend WithEvents dtp107To As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp107From As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp106To As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp408To As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp408From As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label82 As System.Windows.Forms.Label
        Friend WithEvents dtp407To As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp407From As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp406To As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp406From As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label84 As System.Windows.Forms.Label
        Friend WithEvents Label86 As System.Windows.Forms.Label
        Friend WithEvents dtp512To As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp512From As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label109 As System.Windows.Forms.Label
        Friend WithEvents dtp511To As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp511From As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp510To As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp510From As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label111 As System.Windows.Forms.Label
        Friend WithEvents Label113 As System.Windows.Forms.Label
        Friend WithEvents dtp212To As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp212From As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label35 As System.Windows.Forms.Label
        Friend WithEvents dtp211To As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp211From As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp210To As System.Windows.Forms.DateTimePicker
        Friend WithEvents dtp210From As System.Windows.Forms.DateTimePicker
        Friend WithEvents Label52 As System.Windows.Forms.Label
        Friend WithEvents Label54 As System.Windows.Forms.Label
        Friend WithEvents uce804Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce804Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce802Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce801Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce704Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce704Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce703Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce703Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce901Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce810Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce810Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uce808Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    End Class
End Namespace
