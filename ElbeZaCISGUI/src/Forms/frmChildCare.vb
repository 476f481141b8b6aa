' Shows child-care cost figures for two parties side by side and binds its text boxes and user
' controls to properties of the business objects. A constructor stores the worksheet, the two
' parties and the worksheet's child count. On Load, MapScreenControls binds column 1 and then
' column 2, and it runs again whenever a bound child-care object or the column-2 party raises
' UserNeedRefresh. Column 2 binds either to its own ChildCareMain or to the party's "WithODD"
' properties, depending on whether the column-1 party is an OtherParent. After either child-count
' field is validated, the two counts are added and checked against the worksheet total.
Imports ElbeZa.CIS.BO
Namespace Forms
Public Class frmChildCare

#Region " Vars "

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can subscribe; reassigning any of these
    ''' fields moves the subscription to the new object.
    ''' </summary>
    Private WithEvents WorksheetBO_ As Worksheet
    Private WithEvents Col1PartyBO_ As Party
    Private WithEvents Col2PartyBO_ As MainParty
    Private WithEvents Col1ChildCareBO_ As ChildCare
    Private WithEvents Col2ChildCareBO_ As ChildCare

#End Region

#Region " Ctors "

    ''' <summary>
    ''' Column 1 holds the custodial party and column 2 the non-custodial party, and the column
    ''' labels keep their designer text.
    ''' </summary>
    Public Sub New(ByVal WorksheetBO As Worksheet, _
                    ByVal CustodialBO As MainParty, _
                    ByVal NonCustodialBO As MainParty, _
                    ByVal TotalNumOfChidren As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        WorksheetBO_ = WorksheetBO
        Col1PartyBO_ = CustodialBO
        Col2PartyBO_ = NonCustodialBO
        TotalNumOfChidren_ = TotalNumOfChidren

    End Sub

    ''' <summary>
    ''' Column 1 holds the original party's OtherDependent and column 2 the original party, so the
    ''' labels are renamed to match.
    ''' </summary>
    Public Sub New(ByVal WorksheetBO As Worksheet, _
                    ByVal OrignalPartyBO As MainParty, _
                    ByVal TotalNumOfChidren As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        WorksheetBO_ = WorksheetBO
        lblCustodial.Text = "Other Parent"
        lblNonCustodial.Text = "Original Parent"

        ' If OtherDependent is Nothing, MapCol1Controls throws a NullReferenceException at Load
        ' when it reads ChildCareMain.
        Col1PartyBO_ = OrignalPartyBO.OtherDependent
        Col2PartyBO_ = OrignalPartyBO
        TotalNumOfChidren_ = TotalNumOfChidren

    End Sub

#End Region

#Region " Events "

    ''' <summary>
    ''' Bindings are built here, not in the constructors, so the same routine can be rerun by the
    ''' refresh handler.
    ''' </summary>
    Private Sub frmChildCare_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MapScreenControls()
    End Sub

    Private Sub MapScreenControls()
        ' map column1 controls

        MapCol1Controls()
        ' map column2 controls

        MapCol2Controls()
    End Sub
#Region " Col1 Controls "
    Private Sub MapCol1Controls()
        ' ChildCareMain is read again on every mapping, so after a refresh the WithEvents field
        ' and the bindings follow whatever object the party currently returns.
        Col1ChildCareBO_ = Col1PartyBO_.ChildCareMain

        With Me.uneNumChildrenInChildCare_C
            ' Mapping runs repeatedly, and Windows Forms throws if a second binding is added for
            ' the same "Text" property, so each control's bindings are cleared first.
            .DataBindings.Clear()
            ' The binding goes to the Amount property of the count sub-object, not to the
            ' ChildCare object itself.
            .DataBindings.Add("Text", Col1ChildCareBO_.NumOfChildrenInChildCare, "Amount")
        End With

        With Me.uneGrossTaxableIncome_C
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "YearlyAdjustedGrossTaxableIncome")
        End With

        With Me.uneSelfEmploymentTax_C
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "YearlyHalfSelfEmploymentTax")
        End With

        With Me.uneAdjGrossInc_C
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1ChildCareBO_, "AGI")
        End With

        With Col1ChildCareBO_
            Me.uccMovingExp_C.MapScreenControls(.MovingExpense)
            Me.uccIRAContrib_C.MapScreenControls(.IRAContributions)
            Me.uccPenalty_C.MapScreenControls(.Penalty)
            Me.uccHealthInsCost_C.MapScreenControls(.SelfEmpInsCost)
            Me.uccChildCareCost_C.MapScreenControls(.ChildCareCost)
            ' Both controls map the same ChildCareCost object, so they always show the same
            ' figure.
            Me.uccCCC_C.MapScreenControls(.ChildCareCost)

        End With

        With Me.uneTaxCredit_C
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1ChildCareBO_, "TaxCredit")
        End With

        With Me.uneAnnualChildCareCost_C
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1ChildCareBO_, "NetAnnualCareCost")
        End With

        With Me.uneWeeklyChildCareCost_C
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1ChildCareBO_, "NetWeeklyCareCost")
        End With

        ' Only column 1 sets the total, and it takes the figure from the column-1 party's
        ' CombinedChildCareCost.
        With Me.uneTotal
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1PartyBO_, "CombinedChildCareCost")
        End With

    End Sub
#End Region

#Region " Col2 Controls "
    Private Sub MapCol2Controls()
        Col2ChildCareBO_ = Col2PartyBO_.ChildCareMain

        With Me.uneGrossTaxableIncome_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "YearlyAdjustedGrossTaxableIncome")
        End With

        With Me.uneSelfEmploymentTax_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "YearlyHalfSelfEmploymentTax")
        End With

        With Me.uneAdjGrossInc_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2ChildCareBO_, "AGI")
        End With

        With Col2ChildCareBO_
            Me.uccMovingExp_NC.MapScreenControls(.MovingExpense)
            Me.uccIRAContrib_NC.MapScreenControls(.IRAContributions)
            Me.uccPenalty_NC.MapScreenControls(.Penalty)
            Me.uccHealthInsCost_NC.MapScreenControls(.SelfEmpInsCost)
        End With

        ' The same type test is used in ShowTotalNumOfChidrenWaring, so the warning adds the same
        ' column-2 count that is bound here.
        If TypeOf (Col1PartyBO_) Is OtherParent Then

            MapCol2WithODD()

        Else

            MapCol2WithMain()

        End If


    End Sub

    Private Sub MapCol2WithMain()
        Me.uccChildCareCost_NC.MapScreenControls(Col2ChildCareBO_.ChildCareCost)
        Me.uccCCC_NC.MapScreenControls(Col2ChildCareBO_.ChildCareCost)

        With Me.uneTaxCredit_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2ChildCareBO_, "TaxCredit")
        End With

        With Me.uneAnnualChildCareCost_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2ChildCareBO_, "NetAnnualCareCost")
        End With

        With Me.uneWeeklyChildCareCost_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2ChildCareBO_, "NetWeeklyCareCost")
        End With

        With Me.uneNumChildrenInChildCare_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2ChildCareBO_.NumOfChildrenInChildCare, "Amount")
        End With
    End Sub
    Private Sub MapCol2WithODD()
        ' In this mode the cost, credit, net costs and child count for column 2 come from the
        ' party's WithODD members instead of its ChildCareMain.
        Me.uccChildCareCost_NC.MapScreenControls(Col2PartyBO_.ChildCareCostWithODD)
        Me.uccCCC_NC.MapScreenControls(Col2PartyBO_.ChildCareCostWithODD)

        With Me.uneTaxCredit_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "TaxCreditWithODD")
        End With

        With Me.uneAnnualChildCareCost_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "NetAnnualCareCostWithODD")
        End With

        With Me.uneWeeklyChildCareCost_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "NetWeeklyCareCostWithODD")
        End With

        With Me.uneNumChildrenInChildCare_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_.NumOfChildrenInCCWithODD, "Amount")
        End With
    End Sub

#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler covers three events and rebuilds both columns. No event from Col1PartyBO_ is
    ''' handled here.
    ''' </summary>
    Private Sub Col1ChildCareBO__UserNeedRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Col1ChildCareBO_.UserNeedRefresh, Col2ChildCareBO_.UserNeedRefresh, Col2PartyBO_.UserNeedRefresh
        MapScreenControls()
    End Sub

    ''' <summary>
    ''' The check runs on Validated, after the new value has been pushed to the bound Amount.
    ''' </summary>
    Private Sub uneNumChildrenInChildCare_C_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneNumChildrenInChildCare_C.Validated
        ShowTotalNumOfChidrenWaring()
    End Sub

    Private Sub uneNumChildrenInChildCare_NC_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneNumChildrenInChildCare_NC.Validated
        ShowTotalNumOfChidrenWaring()
    End Sub

    'show total number of children waring
    Private Sub ShowTotalNumOfChidrenWaring()
        ' The column-1 count always comes from Col1ChildCareBO_, so MapCol1Controls must have run
        ' before this.
        Dim nTotalNumOfChildrenInChildCare As Integer = Col1ChildCareBO_.NumOfChildrenInChildCare.GetAmount

        If TypeOf (Col1PartyBO_) Is OtherParent Then

            nTotalNumOfChildrenInChildCare += Col2PartyBO_.NumOfChildrenInCCWithODD.GetAmount

        Else

            nTotalNumOfChildrenInChildCare += Col2ChildCareBO_.NumOfChildrenInChildCare.GetAmount

        End If

        ' Example: if the worksheet has 3 children and each column has 2 in child care, the sum is
        ' 4 and the warning is shown. A sum of 3 passes. The entered values stay in place either
        ' way.
        If nTotalNumOfChildrenInChildCare > TotalNumOfChidren_ Then
            MessageBox.Show("Invalid # of Children entered. # of Children in Child Care exceed # of Children in Worksheet.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Set once by the constructor and used only as the upper bound in the child-count warning.
    ''' </summary>
    Private TotalNumOfChidren_ As Integer

#End Region

#Region " Functions "


#End Region

#Region " Inner Classes "


#End Region

End Class
End Namespace
