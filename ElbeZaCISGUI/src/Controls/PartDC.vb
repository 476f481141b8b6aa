' Declares the fields of a Windows Forms user control that implements ICISControl and keeps a case
' manager and a data provider alongside a set of amount-entry and currency-display controls. The
' amount controls form a grid: each category row has one control for each of the column suffixes
' M, F and Child. Further currency editors hold totals, grand totals and DA, DB and DC summaries,
' using the same three suffixes. Option Strict Off allows late binding and implicit narrowing
' conversions throughout the file.
Option Strict Off
Option Explicit On

Imports ElbeZa.CIS.BO

Namespace Controls
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Partial Public Class PartDC
        Inherits System.Windows.Forms.UserControl
        Implements ICISControl

        ''' <summary>
        ''' Held at instance level so every member of the control works against the same case
        ''' manager.
        ''' </summary>
        Private CaseManager_ As CaseManager
        ''' <summary>
        ''' Typed by the IDataProvider interface, so any implementation of it can back the control.
        ''' </summary>
        Private moDataProvider_ As ElbeZa.CIS.Data.IDataProvider

#Region " Windows Form Designer generated code "

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        ''' <summary>
        ''' Names follow uccDC_&lt;category&gt;_&lt;suffix&gt;, and each category has exactly one
        ''' control for each of M, F and Child. WithEvents lets handler methods attach through
        ''' Handles clauses.
        ''' </summary>
        Friend WithEvents uccDC_ProfessionalExp1_M As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_Other3_F As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_Other1_Child As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_Other1_F As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_ProfessionalExp1_Child As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_ProfessionalExp1_F As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_Other_M As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_ParentingTime_M As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_Other_Child As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_Other_F As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_ParentingTime_Child As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_ParentingTime_F As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_Other4_M As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_ProfessionalExp2_M As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_Other2_M As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_Other4_Child As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_ProfessionalExp2_Child As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_Other2_Child As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_Other4_F As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_ProfessionalExp2_F As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccDC_Other2_F As CISCalcAmountCtl.ucCalcAmount
        ''' <summary>
        ''' Hold the totals of the DC amount rows, one editor for each of the same three suffixes.
        ''' </summary>
        Friend WithEvents uneDC_Total_Child As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneDC_Total_F As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneDC_Total_M As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        ''' <summary>
        ''' These labels have only numbered names, so their purpose is fixed by where they are
        ''' placed on the control.
        ''' </summary>
        Friend WithEvents Label66 As System.Windows.Forms.Label
        Friend WithEvents Label67 As System.Windows.Forms.Label
        Friend WithEvents Label68 As System.Windows.Forms.Label
        Friend WithEvents Label69 As System.Windows.Forms.Label
        Friend WithEvents Label70 As System.Windows.Forms.Label
        ''' <summary>
        ''' Hold one grand total for each suffix.
        ''' </summary>
        Friend WithEvents uneGrandTotal_Child As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneGrandTotal_F As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneGrandTotal_M As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        ''' <summary>
        ''' Summary editors come in DA, DB and DC groups, each with M, F and Child. The DC group
        ''' shares its prefix with the amount controls above.
        ''' </summary>
        Friend WithEvents uneSummary_DC_Child As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneSummary_DC_F As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneSummary_DC_M As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneSummary_DB_Child As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneSummary_DB_F As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneSummary_DB_M As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneSummary_DA_Child As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneSummary_DA_F As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneSummary_DA_M As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor

#End Region

    End Class
End Namespace
