' Declares the designer half of the GrossIncome user control: its Dispose override and the fields
' for its buttons, labels, combo boxes, notes box, ucCalcAmount amount controls and nested salary,
' dependents and other-employed-member controls. It also holds business-object, case-manager,
' data-provider and DataTable fields. Every control field is declared WithEvents, so any handler
' bound with a Handles clause follows whatever instance the field holds.
Option Strict On

Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GrossIncome
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures the base class still releases its own resources even if
        ' disposing the component container throws.
        Try
            ' Managed components are released only on an explicit Dispose call, when disposing is
            ' True. During finalization other managed objects may already be gone, so they are
            ' left alone. The Nothing check guards against a container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Fin_Inc_Depreciation_EN As System.Windows.Forms.Button
    Friend WithEvents uccStockOptions_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Fin_Inc_StockOptions_EN As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents uccSocialSecurity_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Fin_Inc_SocialSecIncome_EN As System.Windows.Forms.Button
    Friend WithEvents uccUnEmpComp_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Fin_Inc_UnEmpComp_EN As System.Windows.Forms.Button
    Friend WithEvents uccDisabilityIncome_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccWorkersComp_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Fin_Inc_DisabilityIncome_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Inc_WorkersComp_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Inc_DisabilityBenefits_EN As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents uccOther_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Fin_Inc_Other_EN As System.Windows.Forms.Button
    Friend WithEvents uccPublicAssistance_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Fin_Inc_PublicAssistance_EN As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlOtherEmployedMember As System.Windows.Forms.Panel
    Friend WithEvents uccOther3Tax_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents cboYesNoNA As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Fin_Inc_LessAnnualTotal_EN As System.Windows.Forms.Button
    Friend WithEvents cboDivAndInterests As System.Windows.Forms.ComboBox
    Friend WithEvents cboAwardsAndGifts As System.Windows.Forms.ComboBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Fin_Inc_TotalAnnualIncome_EN As System.Windows.Forms.Button
    Friend WithEvents uccMedicare_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Fin_Inc_Medicare_EN As System.Windows.Forms.Button
    Friend WithEvents Label50 As System.Windows.Forms.Label
    ''' <summary>
    ''' The nested user controls are WithEvents fields, so their events can be handled on this class
    ''' with Handles clauses instead of AddHandler calls.
    ''' </summary>
    Friend WithEvents SalaryOrWagesCtrl_ As ElbeZa.SupportNY.GUI.Controls.ucSalaryOrWages
    Friend WithEvents DependentsClaimedCtrl_ As ElbeZa.SupportNY.GUI.Controls.ucDependentsClaimed
    Friend WithEvents OtherEmployedMemberCtrl_ As ElbeZa.SupportNY.GUI.Controls.ucOtherEmployedMember

#Region " Private Members "
    ''' <summary>
    ''' SalaryOrWagesBO_ and IncomeBO_ are the only WithEvents fields in this region. Assigning a
    ''' new object to either one detaches Handles-bound handlers from the old object and attaches
    ''' them to the new one.
    ''' </summary>
    Friend WithEvents SalaryOrWagesBO_ As ElbeZa.SupportNY.BO.SalaryOrWage
    Private CaseManager_ As ElbeZa.SupportNY.BO.CaseManager
    ''' <summary>
    ''' The field is typed by the IDataProvider interface, so any implementation of it can be stored
    ''' here.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.SupportNY.Data.IDataProvider
    Friend WithEvents IncomeBO_ As ElbeZa.SupportNY.BO.FinancesIncome
    Private PayPeriodDT_ As DataTable
    Private YesNoNADT_ As DataTable
#End Region

#Region " Public Properties "


#End Region

#Region " Events "

#End Region
End Class
End Namespace
