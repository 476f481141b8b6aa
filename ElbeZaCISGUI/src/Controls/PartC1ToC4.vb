' Declares the field half of a Windows Forms user control that implements ICISControl. The class
' is marked as designer-generated, so the forms designer lays out its controls, and at compile
' time it is merged with the other partial declarations of the class. The fields fall into two
' groups: designer widgets (labels, text boxes, check boxes, date pickers, ucAmount editors and
' buttons) and private state. That state is a case manager, a data provider, objects of types
' PartC, PartC1, PartC2 and PartC3, two bindings, two data tables, and an unearned-income control
' with its data object. Any method of the class can handle events from a field declared WithEvents
' by naming it in a Handles clause.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data
Imports CISAmountCtl
Imports CISCalcAmountCtl
Imports ElbeZa.CIS.Print

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PartC1ToC4
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets other code in the same assembly reach these controls. With WithEvents,
    ''' assigning a new instance to a field moves every Handles clause bound to it onto that
    ''' instance, and setting the field to Nothing detaches them.
    ''' </summary>
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents grpYearToDateEarnedIncome As System.Windows.Forms.GroupBox
    Friend WithEvents txtC3OtherDed_J_TXT As System.Windows.Forms.TextBox
    Friend WithEvents txtC3TaxDed_H_TXT As System.Windows.Forms.TextBox
    Friend WithEvents chkC3OtherDed_J_Flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkC3OtherDed_I_Flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkC3OtherDed_H_Flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkC3OtherDed_G_Flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkC3OtherDed_F_Flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkC3OtherDed_E_Flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkC3OtherDed_D_Flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkC3OtherDed_C_Flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkC3OtherDed_B_Flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkC3OtherDed_A_Flag As System.Windows.Forms.CheckBox
    Friend WithEvents txtC3TaxDed_F_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3TaxDed_E_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3TaxDed_D_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3TaxDed_C_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3TaxDed_B_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtC3TaxDed_A_Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each DateTimePicker keeps its own value, and these declarations place no link or ordering
    ''' between the From and To pickers.
    ''' </summary>
    Friend WithEvents dtpC3_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents dtpC3_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' The amount editors use ucAmount from the imported CISAmountCtl namespace. The full
    ''' qualification makes the declaration independent of the Imports list.
    ''' </summary>
    Friend WithEvents ucaC3OtherDed_J_Amt As CISAmountCtl.ucAmount
    Friend WithEvents ucaC3OtherDed_I_Amt As CISAmountCtl.ucAmount
    Friend WithEvents ucaC3TaxDed_I_Amt As CISAmountCtl.ucAmount
    Friend WithEvents ucaC3OtherDed_H_Amt As CISAmountCtl.ucAmount
    Friend WithEvents ucaC3TaxDed_H_Amt As CISAmountCtl.ucAmount
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ucaC3OtherDed_G_Amt As CISAmountCtl.ucAmount
    Friend WithEvents ucaC3TaxDed_G_Amt As CISAmountCtl.ucAmount
    Friend WithEvents ucaC3OtherDed_F_Amt As CISAmountCtl.ucAmount
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ucaC3TaxDed_F_Amt As CISAmountCtl.ucAmount
    Friend WithEvents ucaC3OtherDed_E_Amt As CISAmountCtl.ucAmount
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ucaC3TaxDed_E_Amt As CISAmountCtl.ucAmount
    Friend WithEvents ucaC3OtherDed_D_Amt As CISAmountCtl.ucAmount
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ucaC3TaxDed_D_Amt As CISAmountCtl.ucAmount
    Friend WithEvents ucaC3OtherDed_C_Amt As CISAmountCtl.ucAmount
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ucaC3TaxDed_C_Amt As CISAmountCtl.ucAmount
    Friend WithEvents ucaC3OtherDed_B_Amt As CISAmountCtl.ucAmount
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ucaC3TaxDed_B_Amt As CISAmountCtl.ucAmount
    Friend WithEvents ucaC3OtherDed_A_Amt As CISAmountCtl.ucAmount
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' These buttons are WithEvents, so their Click events reach any method of the class that names
    ''' the field in a Handles clause.
    ''' </summary>
    Friend WithEvents PartC3_TaxDed_D_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_TaxDed_C_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_TaxDed_B_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_TaxDed_A_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_NumOfDep_EN As System.Windows.Forms.Button
    Friend WithEvents PartC3_GrossEarnedIncome_EN As System.Windows.Forms.Button
    Friend WithEvents PartC2_Net_EN As System.Windows.Forms.Button
    Friend WithEvents PartC2_Deduction_EN As System.Windows.Forms.Button
    Friend WithEvents PartC2_AttachStatement_EN As System.Windows.Forms.Button
    Friend WithEvents PartC2_AttachBasis_EN As System.Windows.Forms.Button
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents UnEarnedIncome_Total_EN As System.Windows.Forms.Button
    Friend WithEvents btnTaxAllocation As System.Windows.Forms.Button

#Region "Variables"

    ''' <summary>
    ''' These fields have no initializers, so they stay Nothing until assigned, and member access on
    ''' them before then throws a NullReferenceException.
    ''' </summary>
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' Because this field is typed by the IDataProvider interface, any implementation can be
    ''' assigned without changing this control.
    ''' </summary>
    Private moDataProvider_ As IDataProvider

    ''' <summary>
    ''' This field and the three part fields below are WithEvents. Replacing one with another
    ''' instance detaches its handlers from the old object and attaches them to the new one, so the
    ''' old object no longer raises events into this control.
    ''' </summary>
    Private WithEvents PartC_BO_ As PartC

    Private WithEvents PartC1_BO_ As PartC1
    Private WithEvents PartC2_BO_ As PartC2
    Private WithEvents PartC3_BO_ As PartC3

    ''' <summary>
    ''' These Binding fields are WithEvents so the class can handle their Format and Parse events.
    ''' Those events convert values between the bound data source and the control property in each
    ''' direction.
    ''' </summary>
    Private WithEvents dtFromDtCheckBinder As System.Windows.Forms.Binding
    Private WithEvents dtToDtCheckBinder As System.Windows.Forms.Binding

    ''' <summary>
    ''' Both tables start as Nothing, so reading their rows or columns requires that they be
    ''' assigned first.
    ''' </summary>
    Private YearDT_ As DataTable
    Private NumOfDepDT_ As DataTable
    ''' <summary>
    ''' ucUnearnedIncome is written unqualified, so it resolves through the enclosing Controls
    ''' namespace or the imports at the top. The nested control and UnEarnedIncomeBO_ are both
    ''' WithEvents, so events from each can be handled in this class.
    ''' </summary>
    Private WithEvents UnEarnedIncomeCtrl_ As ucUnearnedIncome
    Private WithEvents UnEarnedIncomeBO_ As UnEarnedIncome
#End Region

End Class
End Namespace
