' Designer-managed half of a partial UserControl that declares the on-screen fields for entering
' income amounts by category. Most categories get a pair of CISAmountCtl.ucAmount fields suffixed
' _Y and _S, some add a _J field, and ucaOrdinaryDiv_J stands alone. Numbered labels, one group
' box and two Infragistics currency editors complete the layout. Dispose releases the designer's
' component container before handing off to the base control.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucTaxAllocation
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base UserControl still releases its handle and child controls
        ' even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed components
            ' are left alone. The Nothing check covers a control that never created any non-visual
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run last, after the container is released, so base cleanup happens exactly
            ' once on both the normal and the exception path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every amount field is declared WithEvents so that Handles clauses in the non-designer half
    ''' of the class can wire its events. Friend scope lets other code in the same assembly read or
    ''' set these fields directly.
    ''' </summary>
    Friend WithEvents ucaTaxableSSBenefits_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaQualifiedDiv_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaSSBenefits_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaTaxableRefunds_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaUnEmpComp_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaCapGainOrLoss_J As CISAmountCtl.ucAmount
    Friend WithEvents ucaFarmIncLoss_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaTaxablePensions_J As CISAmountCtl.ucAmount
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ucaTaxableSSBenefits_S As CISAmountCtl.ucAmount
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ucaSSBenefits_S As CISAmountCtl.ucAmount
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ucaUnEmpComp_S As CISAmountCtl.ucAmount
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ucaFarmIncLoss_S As CISAmountCtl.ucAmount
    ''' <summary>
    ''' ucaOrdinaryDiv_J is the only category here with no _Y or _S counterpart. Code that loops
    ''' over categories by suffix must treat it separately.
    ''' </summary>
    Friend WithEvents ucaOrdinaryDiv_J As CISAmountCtl.ucAmount
    Friend WithEvents ucaPensions_J As CISAmountCtl.ucAmount
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ucaAlimonyRecd_J As CISAmountCtl.ucAmount
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ucaQualifiedDiv_J As CISAmountCtl.ucAmount
    Friend WithEvents ucaTaxableRefunds_J As CISAmountCtl.ucAmount
    Friend WithEvents ucaTaxableIRADistrib_J As CISAmountCtl.ucAmount
    Friend WithEvents ucaRentalIncome_Y As CISAmountCtl.ucAmount
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ucaAlimonyRecd_Y As CISAmountCtl.ucAmount
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ucaAlimonyRecd_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaCapGainOrLoss_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaTaxablePensions_Y As CISAmountCtl.ucAmount
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ucaOtherGainOrLoss_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaIRADistrib_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaPensions_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaCapGainOrLoss_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaOtherGainOrLoss_Y As CISAmountCtl.ucAmount
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ucaIRADistrib_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaRentalIncome_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaTaxableIRADistrib_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaTaxableIRADistrib_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaPensions_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaTaxablePensions_S As CISAmountCtl.ucAmount
    ''' <summary>
    ''' GroupBox1 is the single container field declared here. The labels and amount controls are
    ''' plain Friend fields, so renaming any of them breaks every reference from outside the
    ''' designer file.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ucaMedicareWages_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaMedicareWages_Y As CISAmountCtl.ucAmount
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ucaSelfEmpInc_S As CISAmountCtl.ucAmount
    Friend WithEvents ucaSelfEmpInc_Y As CISAmountCtl.ucAmount
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ucaOtherIncome_J As CISAmountCtl.ucAmount
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents ucaOtherIncome_Y As CISAmountCtl.ucAmount
    Friend WithEvents ucaOtherIncome_S As CISAmountCtl.ucAmount
    ''' <summary>
    ''' These two totals use Infragistics UltraCurrencyEditor rather than ucAmount, so their value
    ''' and formatting properties differ from the other amount fields. They come only in _S and _Y
    ''' forms, with no _J total.
    ''' </summary>
    Friend WithEvents unePerTotalTaxableInc_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents unePerTotalTaxableInc_Y As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor

End Class
