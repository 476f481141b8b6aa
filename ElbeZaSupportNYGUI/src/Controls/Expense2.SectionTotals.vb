' Adds two Infragistics numeric editor fields to the partial Expense2 user control.
Namespace Controls

    Partial Public Class Expense2
        Inherits System.Windows.Forms.UserControl


#Region " Section Totals "


        ''' <summary>
        ''' WithEvents lets other parts of this partial class handle these editors' events through
        ''' Handles clauses.
        ''' </summary>
        Private WithEvents uneMisc_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneRec_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor


#End Region


    End Class

End Namespace
