' Declares the designer-managed controls and private state for a Windows Forms dialog whose paired
' inputs carry _OP and _ORP suffixes, such as names, tax method choices, marital filing status,
' alimony, retirement contributions and share of income. The partial class also holds the business
' objects the dialog works with: a case manager, a data provider, a worksheet and several party
' objects. Fields declared WithEvents let other parts of the class handle their events through
' Handles clauses. Teardown releases the designer component container before the base form
' disposes itself.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.GUI.Controls.Income
Imports ElbeZa.Utility

Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmODD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures the base form is always disposed, even if releasing the
        ' component container throws.
        Try
            ' Managed components are released only on an explicit Dispose call; when disposing is
            ' False, this step is skipped and only the base class runs. The container stays
            ' Nothing if the designer never created one, so the null check is required.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The original disposing flag is passed on, so the base Form follows the same
            ' explicit-versus-finalizer path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each tax method has one radio button per party suffix, giving six choices in total.
    ''' </summary>
    Friend WithEvents grpTaxMethod As System.Windows.Forms.GroupBox
    Friend WithEvents optTaxMethod_App9H_ORP As System.Windows.Forms.RadioButton
    Friend WithEvents optTaxMethod_Other_ORP As System.Windows.Forms.RadioButton
    Friend WithEvents optTaxMethod_App9H_OP As System.Windows.Forms.RadioButton
    Friend WithEvents optTaxMethod_Other_OP As System.Windows.Forms.RadioButton
    Friend WithEvents optTaxMethod_Circe_ORP As System.Windows.Forms.RadioButton
    Friend WithEvents optTaxMethod_Circe_OP As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Each party suffix has its own marital filing status combo box.
    ''' </summary>
    Friend WithEvents cboMaritalFilingStatus_OP As System.Windows.Forms.ComboBox
    Friend WithEvents lblNumWitholding As System.Windows.Forms.Label
    Friend WithEvents lblMaritalFilingStatus As System.Windows.Forms.Label
    Friend WithEvents lblGrossTaxableIncome As System.Windows.Forms.Label
    Friend WithEvents lbl1a As System.Windows.Forms.Label
    Friend WithEvents lbl1b As System.Windows.Forms.Label
    Friend WithEvents cboMaritalFilingStatus_ORP As System.Windows.Forms.ComboBox
    Friend WithEvents lbl1c As System.Windows.Forms.Label
    ''' <summary>
    ''' These ucCalcAmount fields exist only with the _OP suffix, unlike the paired per-party inputs
    ''' elsewhere.
    ''' </summary>
    Friend WithEvents uccMandatoryRetContributions_OP As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccAlimonyPaid_OP As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents uccAlimonyRecd_OP As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents btnN1 As System.Windows.Forms.Button
    Friend WithEvents pnlNames As System.Windows.Forms.Panel
    Friend WithEvents lblNumOfChildren As System.Windows.Forms.Label
    Friend WithEvents lblLast As System.Windows.Forms.Label
    Friend WithEvents lblMiddle As System.Windows.Forms.Label
    Friend WithEvents lblFirst As System.Windows.Forms.Label
    Friend WithEvents txt_ORP_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents txt_ORP_LastName As System.Windows.Forms.TextBox
    Friend WithEvents txt_OP_LastName As System.Windows.Forms.TextBox
    Friend WithEvents txt_ORP_MiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txt_OP_MiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txt_OP_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPlaintiff As System.Windows.Forms.Label
    Friend WithEvents lblVs As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNamesSep As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnHealthCare As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' Share of income uses currency editors, one per party suffix.
    ''' </summary>
    Friend WithEvents unePerShareOfIncome_ORP As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents unePerShareOfIncome_OP As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    ''' <summary>
    ''' Two combo boxes collect child counts: one for the total and one for those over twelve.
    ''' </summary>
    Friend WithEvents cboD_NumChildren As System.Windows.Forms.ComboBox
    Friend WithEvents cboD_Over12Children As System.Windows.Forms.ComboBox
    Friend WithEvents chkOverrideCSAmt As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Local Private memeber Variables
    ''' </summary>
    ''' <remarks></remarks>
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' The provider is typed by its interface, so any IDataProvider implementation can be supplied.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.CIS.Data.IDataProvider
    Private WorkSheetBO_ As Worksheet
    ''' <summary>
    ''' These party objects are declared WithEvents, so the form can react to their events.
    ''' OrgPartyNameBO_ is not declared WithEvents.
    ''' </summary>
    Private WithEvents OrgParentBO_ As MainParty
    Private WithEvents OtherParentBO_ As OtherParent
    Private WithEvents GrpPartyBO_ As GrpParty
    Private OrgPartyNameBO_ As CaseInfoParty
    Private WithEvents grpAttorney_ As grpAttorney
    ''' <summary>
    ''' These two DataTables are kept as fields so they outlive any single method call.
    ''' </summary>
    Private NumChildrenDT_ As DataTable
    Private NumChildrenOver12DT_ As DataTable

End Class

End Namespace
