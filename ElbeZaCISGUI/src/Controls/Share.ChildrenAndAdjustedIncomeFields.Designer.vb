Namespace Controls
Partial Class Share
    Inherits System.Windows.Forms.UserControl

    Private WithEvents uneNumOfChildren As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAdjGrossTaxableInc_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAdjGrossTaxableInc_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
End Namespace
