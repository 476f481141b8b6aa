' Shows the health care expenses of two parties side by side, each column bound to one HealthCare
' business object. One constructor takes the custodial and non-custodial parties' main health care
' data. The other takes a single party and pairs the other dependent's main data with the party's
' own figures for that case, and it relabels the column headings to match. On Load, each column's
' four user controls are mapped to the matching expense values of its object.
Namespace Forms
''' -----------------------------------------------------------------------------
''' <summary>
''' form for Health Care Expense
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class frmHealthCare

    Private HealthCareBO_ As ElbeZa.CIS.BO.HealthCare

#Region "    Class specific variable/object declartion"

    ''' <summary>
    ''' Column 1 source; in the single-party constructor it holds the other dependent's data, not a
    ''' custodial party's.
    ''' </summary>
    Private WithEvents Col1HealthCareBO_ As ElbeZa.CIS.BO.HealthCare
    Private WithEvents Col2HealthCareBO_ As ElbeZa.CIS.BO.HealthCare

#End Region

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Creates new instance of form with current state expense 
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub New(ByVal CustodialBO As ElbeZa.CIS.BO.MainParty, ByVal NonCustodialBO As ElbeZa.CIS.BO.MainParty)
        InitializeComponent()

        Col1HealthCareBO_ = CustodialBO.HealthCareMain
        Col2HealthCareBO_ = NonCustodialBO.HealthCareMain

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Creates new instance of form for ODD
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub New(ByVal OrignalPartyBO As ElbeZa.CIS.BO.MainParty)
        InitializeComponent()

        ' The headings are relabelled because here column 1 holds the other parent and column 2
        ' the original party.
        lblCustodial.Text = "Other Parent"
        lblNonCustodial.Text = "Original Parent"
        With OrignalPartyBO

            Col1HealthCareBO_ = .OtherDependent.HealthCareMain
            Col2HealthCareBO_ = .HealthCareWithODD
        End With

    End Sub

    Private Sub MapScreenControls()
        MapCol1Controls()
        MapCol2Controls()
    End Sub

    Private Sub MapCol1Controls()
        With Col1HealthCareBO_
            uccChildShareOfHealthIns_C.MapScreenControls(.ChildsShareInsPremium)
            uccCourtApprovedExp_C.MapScreenControls(.CourtApprovedExp)
            uccGovtBenefits_C.MapScreenControls(.GovernmentBenefits)
            uccUnreimbursedExp_C.MapScreenControls(.UnreimbursedHealthCareExp)
        End With
    End Sub
    ''' <summary>
    ''' Mirrors MapCol1Controls with the "_NC" controls, so the same four expense kinds line up row
    ''' by row across both columns.
    ''' </summary>
    Private Sub MapCol2Controls()
        With Col2HealthCareBO_
            uccChildShareOfHealthIns_NC.MapScreenControls(.ChildsShareInsPremium)
            uccCourtApprovedExp_NC.MapScreenControls(.CourtApprovedExp)
            uccGovtBenefits_NC.MapScreenControls(.GovernmentBenefits)
            uccUnreimbursedExp_NC.MapScreenControls(.UnreimbursedHealthCareExp)
        End With
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmHealthCare_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mapping waits for Load, which runs after either constructor has set both column objects.
        MapScreenControls()
    End Sub


End Class
End Namespace
