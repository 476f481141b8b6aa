' Declares a user control for entering finance and income details, with the fields that hold its
' child controls and its working state. Its Dispose override releases the component container
' before the base control cleans up. The child controls are text boxes, buttons, labels, a group
' box, a date picker, a currency editor and two custom amount control types. Private fields hold a
' case manager, a data provider, four business objects and three DataTables, and each starts as
' Nothing until assigned elsewhere.
#Region " Imports "

Imports ElbeZa.SupportAZ.Data
Imports ElbeZa.SupportAZ.BO

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucFinancesIncome
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Dispose still runs if releasing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose call, where disposing is True.
            ' When disposing is False, or no container was ever created, this step is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call comes last so the UserControl tears down its own handle and child
            ' controls after this class's components are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls' events. Friend exposes
    ''' the fields to other code in the same assembly.
    ''' </summary>
    Friend WithEvents uccOI_Other3 As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtBusinessEntity As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents State_EN As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents IncorpDt_EN As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents NatureOfInte_EN As System.Windows.Forms.Button
    Friend WithEvents txtNatureOfInte As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents NatureOfBusiness_EN As System.Windows.Forms.Button
    Friend WithEvents txtNatureOfBusiness As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents PercentOwn_EN As System.Windows.Forms.Button
    Friend WithEvents GrossBussRevenue_EN As System.Windows.Forms.Button
    Friend WithEvents OutStandingShares_EN As System.Windows.Forms.Button
    Friend WithEvents NuberOfShares_EN As System.Windows.Forms.Button
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents ucaRateOfPay As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents TotalGrossMoIncome_EN As System.Windows.Forms.Button
    Friend WithEvents dtBusinIncorporation As System.Windows.Forms.DateTimePicker
    Friend WithEvents uneGrossBussRevenue As ElbeZa.SupportAZ.AmountCtl.ucAmount
    ''' <summary>
    ''' Unlike the other amount fields, which use ucAmount, the ownership percentage is held in an
    ''' UltraCurrencyEditor.
    ''' </summary>
    Friend WithEvents unePercentOwn As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uccOtherEmployerExpPaid As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccAutoMobile_Misc As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccLodging As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccAutoMob_Allowance As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents OtherEmployerExpPaid_EN As System.Windows.Forms.Button
    Friend WithEvents Lodging_EN As System.Windows.Forms.Button
    Friend WithEvents AutoMobileMisc_EN As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents AutoMobAllowance_EN As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ExpenssPaidByEmployer_EN As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtEPBE_Other As System.Windows.Forms.TextBox

    ''' <summary>
    ''' None of these private fields gets a value in this declaration, so code must assign them
    ''' before reading them.
    ''' </summary>
    Private CaseManager_ As BO.CaseManager
    ''' <summary>
    ''' The qualifier Data resolves through the enclosing ElbeZa.SupportAZ namespace. A namespace
    ''' named Data nearer to this one would take precedence and change the meaning.
    ''' </summary>
    Private moDataProvider_ As Data.IDataProvider
    ''' <summary>
    ''' There is one business object per income area: finances, payroll and deductions, other
    ''' income, and business income.
    ''' </summary>
    Private FinancesIncomeBO_ As FinancesIncome
    Private PayrollAndDedBO_ As PayrollIncomeAndDed
    Private OtherIncomeBO_ As OtherIncome
    Private BusinessInfoBO_ As BusinessIncome
    ''' <summary>
    ''' A single Dim declares three separate DataTable fields, and each is Nothing until assigned.
    ''' </summary>
    Private PayPeriodDT_, PayRateDT_, StateDT_ As DataTable

End Class
