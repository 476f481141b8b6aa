' Declares part of a partial user control that implements ICISControl: fifteen private numeric
' editor fields, each declared WithEvents so that event handlers in the class can attach to them
' with Handles clauses. The fields form groups that share a name stem and differ only by the
' suffixes _Comb, _NC and _C.
#Region "Imports"

Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.CIS.BO
Imports ElbeZa
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.Data

#End Region

Namespace Controls

#Region "Designer Code"
    Partial Public Class Share
        Inherits System.Windows.Forms.UserControl
        Implements ICISControl

        ''' <summary>
        ''' Being private, these editors can be read or set from outside only through members of
        ''' this class.
        ''' </summary>
        Private WithEvents uneNetIncome_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneNetIncome_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneNetIncome_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneNetTaxableIncome_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneNetTaxableIncome_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents unePerShareOfIncome_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneTotalSupplementalExp_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents unePARSharedParentingFixedExp_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        ''' <summary>
        ''' This stem is one of two, with net income, that has all three suffixes.
        ''' </summary>
        Private WithEvents uneNumOvernights_Comb As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneNumOvernights_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneNumOvernights_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        ''' <summary>
        ''' This stem has only the _NC and _C editors and no _Comb one.
        ''' </summary>
        Private WithEvents uneSelfSupportReserveTest_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneSelfSupportReserveTest_C As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        ''' <summary>
        ''' The last two editors exist only in the _NC form.
        ''' </summary>
        Private WithEvents uneMaxChildSupportObligation_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneChildSupportOrder_NC As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    End Class
#End Region

End Namespace
