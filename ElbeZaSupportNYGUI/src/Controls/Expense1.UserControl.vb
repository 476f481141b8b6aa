' Declares part of a Windows Forms user control, namely two numeric editor fields for clothing and
' food totals.
#Region " Imports "

Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.CalcAmountCtl.UserControl
Imports ElbeZa.SupportNY.NumericCtl.UserControl
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMaskedEdit
Imports ElbeZa.MailSender
Imports ElbeZa.Registrar

#End Region

Namespace Controls

    Partial Public Class Expense1
        Inherits System.Windows.Forms.UserControl

#Region " Controls "

        ''' <summary>
        ''' WithEvents lets any part of this partial class handle these editors' events through
        ''' Handles clauses.
        ''' </summary>
        Private WithEvents uneClothing_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneFood_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor

#End Region

    End Class

End Namespace
