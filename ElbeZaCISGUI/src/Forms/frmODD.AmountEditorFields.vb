Imports ElbeZa.CIS.GUI.Controls

Imports ElbeZa.CIS.BO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Namespace Forms
Partial Public Class frmODD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This and the other Private editors cannot be reached from outside this class, so their
    ''' values leave the form only through its own code.
    ''' </summary>
    Private WithEvents uneGrossTaxableIncome_ORP As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    ''' <summary>
    ''' Only gross taxable income and the withholding-allowance count have an _OP editor alongside
    ''' the _ORP one; the remaining amounts below exist in the _ORP form alone.
    ''' </summary>
    Private WithEvents uneGrossTaxableIncome_OP As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumWitholdingAllowances_ORP As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumWitholdingAllowances_OP As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    ''' <summary>
    ''' Being WithEvents, any Handles clause naming one of these fields follows whichever editor
    ''' instance the field currently holds, detaching from the old one when the field is reassigned.
    ''' </summary>
    Private WithEvents uneMandatoryUnionDues_ORP As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents unePriorChildSupportOrders_ORP As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneIncometaxWithheld_ORP As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAlimonyRecd_ORP As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAlimonyPaid_ORP As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneMandatoryRetContributions_ORP As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    ''' <summary>
    ''' Each field stays Nothing until an editor is assigned to it, so members such as Value cannot
    ''' be read from it before then.
    ''' </summary>
    Private WithEvents uneManualCSObligations_ORP As Infragistics.Win.UltraWinEditors.UltraNumericEditor

#Region "Property & Fields"

#End Region

End Class
End Namespace
