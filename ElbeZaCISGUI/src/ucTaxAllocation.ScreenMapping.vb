' Connects a tax allocation business object to this control's editors, so that each income, tax
' and deduction row shows and edits its yours, joint and spouse amounts. The constructor stores
' the object. MapScreenControls then wires every row, and SetControlColor styles the income rows.
' Cells that take a sub-amount through their own MapScreenControls get it handed over. Numeric
' editors get a WinForms binding of Value to an Amount property, and total editors bind to named
' properties of the object itself. When the object raises UserNeedRefresh, every binding is
' rebuilt, while colors are set only once.
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common
Imports CISAmountCtl

Partial Public Class ucTaxAllocation
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Joint-column editors for self-employment income and Medicare wages. They are bound directly
    ''' to the Joint sub-amount's Amount property, while the yours and spouse cells of those rows
    ''' are mapped through their own MapScreenControls.
    ''' </summary>
    Private WithEvents uneSelfEmpInc_J As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneMedicareWages_J As Infragistics.Win.UltraWinEditors.UltraNumericEditor

    ''' <summary>
    ''' The object every binding on this screen reads from and writes to. It is declared WithEvents
    ''' so the Handles clause below reacts to its UserNeedRefresh event, and the handler is attached
    ''' when the constructor assigns it.
    ''' </summary>
    Private WithEvents TaxAllocationBO_ As ElbeZa.CIS.BO.TaxAllocation

#Region "Methods"

    ''' <summary>
    ''' Overload for rows whose three cells take a sub-amount each. For the TaxableInt row,
    ''' ucaTaxableInt_J receives BO.TaxableInt.Joint, and how it binds is left to that control's
    ''' MapScreenControls.
    ''' </summary>
    Private Sub MapYJSControls(ByVal YoursCtrl As CISAmountCtl.ucAmount _
          , ByVal JointCtrl As CISAmountCtl.ucAmount _
          , ByVal SpouseCtrl As CISAmountCtl.ucAmount _
          , ByVal BO As YoursJointAndSpouseAmt)

        YoursCtrl.MapScreenControls(BO.Yours)
        JointCtrl.MapScreenControls(BO.Joint)
        SpouseCtrl.MapScreenControls(BO.Spouse)

    End Sub

    ''' <summary>
    ''' Overload for rows shown as three numeric editors: each editor's Value is bound to the Amount
    ''' property of its matching sub-amount.
    ''' </summary>
    Private Sub MapYJSControls(ByVal YoursCtrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor _
          , ByVal JointCtrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor _
          , ByVal SpouseCtrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor _
          , ByVal BO As YoursJointAndSpouseAmt)

        With YoursCtrl
            ' Clear runs first because WinForms rejects a second binding to the same Value
            ' property, which would throw when this mapping is repeated on refresh.
            .DataBindings.Clear()
            .DataBindings.Add("Value", BO.Yours, "Amount")
        End With

        ' The joint editor may be passed as Nothing, and that row then has no joint binding. The
        ' yours and spouse editors are not checked and must exist.
        If JointCtrl IsNot Nothing Then
            With JointCtrl
                .DataBindings.Clear()
                .DataBindings.Add("Value", BO.Joint, "Amount")
            End With
        End If

        With SpouseCtrl
            .DataBindings.Clear()
            .DataBindings.Add("Value", BO.Spouse, "Amount")
        End With

    End Sub


    ''' <summary>
    ''' Binds three total editors to properties of TaxAllocationBO_ itself, looked up by the given
    ''' names. For example, the gross earned income call binds uneGrossEarnedInc_J.Value to
    ''' GrossEarnedIncome_J. The names are plain strings, so a wrong name surfaces only when the
    ''' binding resolves, not at compile time.
    ''' </summary>
    Private Sub MapTotalControls(ByVal YoursCtrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor _
                    , ByVal JointCtrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor _
                    , ByVal SpouseCtrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor _
                    , ByVal YourValueName As String _
                    , ByVal JointValueName As String _
                    , ByVal SpouseValueName As String)

        With YoursCtrl
            .DataBindings.Clear()
            .DataBindings.Add("Value", TaxAllocationBO_, YourValueName)
        End With
        With JointCtrl
            .DataBindings.Clear()
            .DataBindings.Add("Value", TaxAllocationBO_, JointValueName)
        End With
        With SpouseCtrl
            .DataBindings.Clear()
            .DataBindings.Add("Value", TaxAllocationBO_, SpouseValueName)
        End With

    End Sub

#End Region

#Region "Control Map"

    ''' <summary>
    ''' Wires every row to TaxAllocationBO_ and replaces any earlier bindings. It runs from the
    ''' constructor and again on each UserNeedRefresh, so sub-amounts are re-read from the object
    ''' each time. A binding keeps the object it was created with, so a sub-amount the object
    ''' replaced would otherwise stay tied to the old one.
    ''' </summary>
    Private Sub MapScreenControls()

        With TaxAllocationBO_

            ' Medicare wages, self-employment income and the three deduction rows further down
            ' share one layout: yours and spouse go through their own MapScreenControls, and joint
            ' is a plain numeric editor.
            ucaMedicareWages_Y.MapScreenControls(.MedicareWages.Yours)
            ucaMedicareWages_S.MapScreenControls(.MedicareWages.Spouse)
            ' Inside this nested With, a leading dot means the editor rather than the business
            ' object. That is why the Joint sub-amount is reached through TaxAllocationBO_ by name
            ' here and in the similar blocks below.
            With uneMedicareWages_J
                .DataBindings.Clear()
                .DataBindings.Add("Value", TaxAllocationBO_.MedicareWages.Joint, "Amount")
            End With

            ucaSelfEmpInc_Y.MapScreenControls(.SelfEmpInc.Yours)
            ucaSelfEmpInc_S.MapScreenControls(.SelfEmpInc.Spouse)
            With uneSelfEmpInc_J
                .DataBindings.Clear()
                .DataBindings.Add("Value", TaxAllocationBO_.SelfEmpInc.Joint, "Amount")
            End With

            MapTotalControls(uneGrossEarnedInc_Y, uneGrossEarnedInc_J, uneGrossEarnedInc_S _
                        , "GrossEarnedIncome_Y", "GrossEarnedIncome_J", "GrossEarnedIncome_S")

            ' Every income row from taxable interest to other income uses the overload that hands
            ' a sub-amount to each of its three cells.
            MapYJSControls(ucaTaxableInt_Y, ucaTaxableInt_J, ucaTaxableInt_S, .TaxableInt)
            MapYJSControls(ucaTaxExemptInt_Y, ucaTaxExemptInt_J, ucaTaxExemptInt_S, .TaxExemptInt)
            MapYJSControls(ucaOrdinaryDiv_Y, ucaOrdinaryDiv_J, ucaOrdinaryDiv_S, .OrdinaryDiv)
            MapYJSControls(ucaQualifiedDiv_Y, ucaQualifiedDiv_J, ucaQualifiedDiv_S, .QualifiedDiv)
            MapYJSControls(ucaTaxableRefunds_Y, ucaTaxableRefunds_J, ucaTaxableRefunds_S, .TaxableRefunds)
            MapYJSControls(ucaAlimonyRecd_Y, ucaAlimonyRecd_J, ucaAlimonyRecd_S, .AlimonyRecd)
            MapYJSControls(ucaCapGainOrLoss_Y, ucaCapGainOrLoss_J, ucaCapGainOrLoss_S, .CapGainOrLoss)
            MapYJSControls(ucaOtherGainOrLoss_Y, ucaOtherGainOrLoss_J, ucaOtherGainOrLoss_S, .OtherGainOrLoss)
            MapYJSControls(ucaIRADistrib_Y, ucaIRADistrib_J, ucaIRADistrib_S, .IRADistrib)
            MapYJSControls(ucaTaxableIRADistrib_Y, ucaTaxableIRADistrib_J, ucaTaxableIRADistrib_S, .TaxableIRADistrib)

            MapYJSControls(ucaPensions_Y, ucaPensions_J, ucaPensions_S, .Pensions)
            MapYJSControls(ucaTaxablePensions_Y, ucaTaxablePensions_J, ucaTaxablePensions_S, .TaxablePensions)


            MapYJSControls(ucaRentalIncome_Y, ucaRentalIncome_J, ucaRentalIncome_S, .RentalIncome)
            MapYJSControls(ucaFarmIncLoss_Y, ucaFarmIncLoss_J, ucaFarmIncLoss_S, .FarmIncLoss)
            MapYJSControls(ucaUnEmpComp_Y, ucaUnEmpComp_J, ucaUnEmpComp_S, .UnEmpComp)
            MapYJSControls(ucaSSBenefits_Y, ucaSSBenefits_J, ucaSSBenefits_S, .SSBenefits)
            MapYJSControls(ucaTaxableSSBenefits_Y, ucaTaxableSSBenefits_J, ucaTaxableSSBenefits_S, .TaxableSSBenefits)
            MapYJSControls(ucaOtherIncome_Y, ucaOtherIncome_J, ucaOtherIncome_S, .OtherIncome)

            MapTotalControls(uneTotalTaxableInc_Y, uneTotalTaxableInc_J, uneTotalTaxableInc_S _
                        , "TotalTaxableIncome_Y", "TotalTaxableIncome_J", "TotalTaxableIncome_S")

            ' The taxable income percentage has only yours and spouse editors. MapTotalControls
            ' needs all three editors, so these two are bound here one by one.
            With unePerTotalTaxableInc_Y
                .DataBindings.Clear()
                .DataBindings.Add("Value", TaxAllocationBO_, "PerTotalTaxableIncome_Y")
            End With
            With unePerTotalTaxableInc_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", TaxAllocationBO_, "PerTotalTaxableIncome_S")
            End With

            MapTotalControls(uneTotalIncome_Y, uneTotalIncome_J, uneTotalIncome_S _
                        , "TotalIncome_Y", "TotalIncome_J", "TotalIncome_S")

            ' Federal and state income tax reverse the usual layout: yours and spouse are numeric
            ' editors bound to Amount, and the joint cell is mapped through its own
            ' MapScreenControls.
            With uneFedIncTax_Y
                .DataBindings.Clear()
                .DataBindings.Add("Value", TaxAllocationBO_.FedIncTax.Yours, "Amount")
            End With
            With uneFedIncTax_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", TaxAllocationBO_.FedIncTax.Spouse, "Amount")
            End With
            ucaFedIncTax_J.MapScreenControls(.FedIncTax.Joint)

            With uneStateIncTax_Y
                .DataBindings.Clear()
                .DataBindings.Add("Value", TaxAllocationBO_.StateIncTax.Yours, "Amount")
            End With
            With uneStateIncTax_S
                .DataBindings.Clear()
                .DataBindings.Add("Value", TaxAllocationBO_.StateIncTax.Spouse, "Amount")
            End With
            ucaStateIncTax_J.MapScreenControls(.StateIncTax.Joint)

            MapTotalControls(uneTotalIncTaxAllocation_Y, uneTotalIncTaxAllocation_J, uneTotalIncTaxAllocation_S _
                        , "TotalIncomeTaxAllocation_Y", "TotalIncomeTaxAllocation_J", "TotalIncomeTaxAllocation_S")

            ucaSSDeduction_Y.MapScreenControls(.SSDeduction.Yours)
            ucaSSDeduction_S.MapScreenControls(.SSDeduction.Spouse)
            With uneSSDeduction_J
                .DataBindings.Clear()
                .DataBindings.Add("Value", TaxAllocationBO_.SSDeduction.Joint, "Amount")
            End With

            ucaMedicareDeduction_Y.MapScreenControls(.MedicareDeduction.Yours)
            ucaMedicareDeduction_S.MapScreenControls(.MedicareDeduction.Spouse)
            With uneMedicareDeduction_J
                .DataBindings.Clear()
                .DataBindings.Add("Value", TaxAllocationBO_.MedicareDeduction.Joint, "Amount")
            End With

            ucaOtherStWithdrawal_Y.MapScreenControls(.OtherStWithdrawal.Yours)
            ucaOtherStWithdrawal_S.MapScreenControls(.OtherStWithdrawal.Spouse)
            With uneOtherStWithdrawal_J
                .DataBindings.Clear()
                .DataBindings.Add("Value", TaxAllocationBO_.OtherStWithdrawal.Joint, "Amount")
            End With

            MapTotalControls(uneTotalDirectTaxDed_Y, uneTotalDirectTaxDed_J, uneTotalDirectTaxDed_S _
                        , "TotalDirectTaxDed_Y", "TotalDirectTaxDed_J", "TotalDirectTaxDed_S")

            MapTotalControls(uneTotaIncTax_Y, uneTotaIncTax_J, uneTotaIncTax_S _
                        , "TotalIncomeTax_Y", "TotalIncomeTax_J", "TotalIncomeTax_S")

        End With

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Passes blue and white to all three cells of each income row from taxable interest through
    ''' other income. The wage, self-employment, tax and deduction rows are left unchanged. A
    ''' refresh keeps the same control instances and only rebuilds bindings, so these colors persist
    ''' after it.
    ''' </summary>
    Private Sub SetControlColor()

        ucaTaxableInt_Y.SetControlColor(Color.Blue, Color.White)
        ucaTaxableInt_S.SetControlColor(Color.Blue, Color.White)
        ucaTaxableInt_J.SetControlColor(Color.Blue, Color.White)

        ucaTaxExemptInt_Y.SetControlColor(Color.Blue, Color.White)
        ucaTaxExemptInt_S.SetControlColor(Color.Blue, Color.White)
        ucaTaxExemptInt_J.SetControlColor(Color.Blue, Color.White)

        ucaOrdinaryDiv_Y.SetControlColor(Color.Blue, Color.White)
        ucaOrdinaryDiv_J.SetControlColor(Color.Blue, Color.White)
        ucaOrdinaryDiv_S.SetControlColor(Color.Blue, Color.White)

        ucaQualifiedDiv_Y.SetControlColor(Color.Blue, Color.White)
        ucaQualifiedDiv_J.SetControlColor(Color.Blue, Color.White)
        ucaQualifiedDiv_S.SetControlColor(Color.Blue, Color.White)

        ucaTaxableRefunds_Y.SetControlColor(Color.Blue, Color.White)
        ucaTaxableRefunds_J.SetControlColor(Color.Blue, Color.White)
        ucaTaxableRefunds_S.SetControlColor(Color.Blue, Color.White)


        ucaAlimonyRecd_Y.SetControlColor(Color.Blue, Color.White)
        ucaAlimonyRecd_J.SetControlColor(Color.Blue, Color.White)
        ucaAlimonyRecd_S.SetControlColor(Color.Blue, Color.White)


        ucaCapGainOrLoss_Y.SetControlColor(Color.Blue, Color.White)
        ucaCapGainOrLoss_J.SetControlColor(Color.Blue, Color.White)
        ucaCapGainOrLoss_S.SetControlColor(Color.Blue, Color.White)

        ucaOtherGainOrLoss_Y.SetControlColor(Color.Blue, Color.White)
        ucaOtherGainOrLoss_J.SetControlColor(Color.Blue, Color.White)
        ucaOtherGainOrLoss_S.SetControlColor(Color.Blue, Color.White)

        ucaIRADistrib_Y.SetControlColor(Color.Blue, Color.White)
        ucaIRADistrib_J.SetControlColor(Color.Blue, Color.White)
        ucaIRADistrib_S.SetControlColor(Color.Blue, Color.White)

        ucaTaxableIRADistrib_Y.SetControlColor(Color.Blue, Color.White)
        ucaTaxableIRADistrib_J.SetControlColor(Color.Blue, Color.White)
        ucaTaxableIRADistrib_S.SetControlColor(Color.Blue, Color.White)

        ucaPensions_Y.SetControlColor(Color.Blue, Color.White)
        ucaPensions_J.SetControlColor(Color.Blue, Color.White)
        ucaPensions_S.SetControlColor(Color.Blue, Color.White)

        ucaTaxablePensions_Y.SetControlColor(Color.Blue, Color.White)
        ucaTaxablePensions_J.SetControlColor(Color.Blue, Color.White)
        ucaTaxablePensions_S.SetControlColor(Color.Blue, Color.White)

        ucaRentalIncome_Y.SetControlColor(Color.Blue, Color.White)
        ucaRentalIncome_J.SetControlColor(Color.Blue, Color.White)
        ucaRentalIncome_S.SetControlColor(Color.Blue, Color.White)

        ucaFarmIncLoss_Y.SetControlColor(Color.Blue, Color.White)
        ucaFarmIncLoss_J.SetControlColor(Color.Blue, Color.White)
        ucaFarmIncLoss_S.SetControlColor(Color.Blue, Color.White)

        ucaUnEmpComp_Y.SetControlColor(Color.Blue, Color.White)
        ucaUnEmpComp_J.SetControlColor(Color.Blue, Color.White)
        ucaUnEmpComp_S.SetControlColor(Color.Blue, Color.White)

        ucaSSBenefits_Y.SetControlColor(Color.Blue, Color.White)
        ucaSSBenefits_J.SetControlColor(Color.Blue, Color.White)
        ucaSSBenefits_S.SetControlColor(Color.Blue, Color.White)

        ucaTaxableSSBenefits_Y.SetControlColor(Color.Blue, Color.White)
        ucaTaxableSSBenefits_J.SetControlColor(Color.Blue, Color.White)
        ucaTaxableSSBenefits_S.SetControlColor(Color.Blue, Color.White)

        ucaOtherIncome_Y.SetControlColor(Color.Blue, Color.White)
        ucaOtherIncome_J.SetControlColor(Color.Blue, Color.White)
        ucaOtherIncome_S.SetControlColor(Color.Blue, Color.White)


    End Sub

#End Region

''' <summary>Shows and edits one tax allocation (Part C1's).</summary>
    Public Sub New(ByVal TaxAllocationBO As ElbeZa.CIS.BO.TaxAllocation)
        InitializeComponent()
        ' The object must be stored before MapScreenControls, which reads every row from it, so a
        ' Nothing object fails there at the first sub-amount. Assigning the WithEvents field also
        ' attaches the refresh handler. Mapping follows InitializeComponent so that the editors it
        ' touches are in place.
        TaxAllocationBO_ = TaxAllocationBO
        MapScreenControls()
        SetControlColor()
    End Sub

#Region "BO Events"

    ''' <summary>
    ''' Rebuilds all bindings when the business object asks for it. Each mapping clears the old
    ''' bindings first, so repeated refreshes do not stack duplicates.
    ''' </summary>
    Private Sub TaxAllocationBO__UserNeedRefresh(ByVal sender As Object, ByVal e As EventArgs) Handles TaxAllocationBO_.UserNeedRefresh
        MapScreenControls()
    End Sub

#End Region

End Class
