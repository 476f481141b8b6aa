' Models the other parent on a child-support worksheet and combines its own income, child care and
' health care figures with those of the MainParty it was built with. Each combined amount adds
' this party's main figures to the main parent's "with ODD" figures, so this party's own "with
' ODD" properties are never needed and throw if read. Changes to income, health care, child care,
' tax settings and the group's withholding all lead to the same UserNeedRefresh event, in some
' cases only after a custodial withholding recalculation. Save and ImportData both handle base
' data first, then the name, then the group data, and GetFieldData answers three field names
' itself before falling back to the base lookup.
Option Explicit On
Option Strict On

Public Class OtherParent : Inherits Party
    Public Event UserNeedRefresh As EventHandler
    Const FullName As String = "FullName"
    Const NumChildren As String = "NumChildren"
    Const NonTaxDesc As String = "NonTaxDesc"

    Private ParentBO_ As MainParty
    Private OtherParentName_ As FirstMidAndLastName
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Declared WithEvents so that Grp__RecalcWitholding is wired to the group's RecalcWitholding
    ''' event as soon as the constructor assigns it.
    ''' </summary>
    WithEvents Grp_ As GrpParty

#Region "Constructors"
    Public Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet, ByVal Parent As Party)
        MyBase.New(Manager, WorksheetBO)
        ' CType throws InvalidCastException when Parent is not a MainParty, and every combined
        ' property below reads ParentBO_.
        ParentBO_ = CType(Parent, MainParty)
        Manager_ = Manager
        OtherParentName_ = New FirstMidAndLastName(Manager)
        Grp_ = New GrpParty(Manager, WorksheetBO)
    End Sub
#End Region

#Region "Overrides"
    Public Overrides ReadOnly Property NetTaxableIncome() As Integer
        Get
            Dim IncomeAmount As Integer = 0

            ' Adjusted gross taxable income less the total AGI adjustments; for example, 50,000
            ' with adjustments of 2,000 gives 48,000.
            IncomeAmount = AdjustedGrossTaxableIncome - AGIAdjustment.Total
            Return IncomeAmount
        End Get

    End Property

    Public Overrides ReadOnly Property NetCombinedIncome() As Integer
        Get
            Dim IncomeAmount As Integer = 0

            ' This party's net income plus the main parent's net income with other dependents; for
            ' example, 30,000 + 45,000 gives 75,000.
            IncomeAmount = MyBase.NetIncome + ParentBO_.NetIncomeWithODD
            Return IncomeAmount
        End Get
    End Property

    Public Overrides ReadOnly Property BasicChildSupportAmount() As Integer
        Get
            Dim SAmount As Integer = 0

            With Group
                ' The total number of children and the number over 12 both come from the group
                ' data.
                SAmount = BasicCSAmount(CType(.NumOfChildren.GetAmount, Integer), _
                            CType(.ChildrenOver12.GetAmount, Integer))

            End With
            Return SAmount
        End Get
    End Property

    Public Overrides ReadOnly Property CombinedChildCareCost() As Integer
        Get
            Dim ChildCareAmount As Integer = 0

            ChildCareAmount = ChildCareMain.NetWeeklyCareCost + ParentBO_.NetWeeklyCareCostWithODD
            Return ChildCareAmount
        End Get
    End Property

    Public Overrides ReadOnly Property CombinedHealthCarePremium() As Integer
        Get
            Dim InsAmount As Integer = 0

            ' Only this party's main health care is read, and the main parent's HealthCareWithODD
            ' supplies the other side, so this party's throwing HealthCareWithODD is never
            ' reached. The three properties below follow the same pattern.
            InsAmount = CType(HealthCareMain.ChildsShareInsPremium.GetAmount + _
                    ParentBO_.HealthCareWithODD.ChildsShareInsPremium.GetAmount, Integer)
            Return InsAmount
        End Get
    End Property

    Public Overrides ReadOnly Property UnreimbursedHealthCareExp() As Integer
        Get
            Dim InsAmount As Integer = 0

            InsAmount = CType(HealthCareMain.UnreimbursedHealthCareExp.GetAmount + _
                    ParentBO_.HealthCareWithODD.UnreimbursedHealthCareExp.GetAmount, Integer)
            Return InsAmount
        End Get
    End Property

    Public Overrides ReadOnly Property CourtHealthCareExp() As Integer
        Get
            Dim ExpAmount As Integer = 0

            ExpAmount = CType(HealthCareMain.CourtApprovedExp.GetAmount + _
                    ParentBO_.HealthCareWithODD.CourtApprovedExp.GetAmount, Integer)
            Return ExpAmount
        End Get
    End Property

    Public Overrides ReadOnly Property GovtHealthCareBenift() As Integer
        Get
            Dim GovtBenefitAmount As Integer = 0

            GovtBenefitAmount = CType(HealthCareMain.GovernmentBenefits.GetAmount + _
                    ParentBO_.HealthCareWithODD.GovernmentBenefits.GetAmount, Integer)
            Return GovtBenefitAmount
        End Get
    End Property

    Public ReadOnly Property Group() As GrpParty
        Get
            Return Grp_
        End Get
    End Property

    '-- because we use the main personal data in our calculations I only
    'need to use the MainParty properties and not the ODD properties
    Public overrides ReadOnly Property ChildCareCostWithODD() As CISCalcAmount
        get
            Dim Message As String = ""

            Message = "This property can not be used. Other Parent has no other Child Care." + vbNewLine + _
                    "Report this to Fabrikam."
            ' Reading this always throws; CombinedChildCareCost avoids it by using this party's
            ' ChildCareMain.
            Throw New Exception(Message)
        end get
    End Property

    '-- because we use the main personal data in our calculations I only
    'need to use the MainParty properties and not the ODD properties
    Public Overrides ReadOnly Property HealthCareWithODD() As HealthCare
        Get
            Dim Message As String = ""

            Message = "This property can not be used. Other Parent has no other dependent Health Care." + vbNewLine + _
                    "Report this to Fabrikam."
            ' Reading this always throws, so callers must use HealthCareMain for this party.
            Throw New Exception(Message)
        End Get
    End Property

#End Region

    Public ReadOnly Property OtherParentName() As FirstMidAndLastName
        Get
            Return OtherParentName_
        End Get
    End Property

#Region " Event Handling  "
    Protected Overrides Sub OnIncomeChanged()
        ' Both the sender and the event args are Nothing, so handlers cannot rely on either one.
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

    Protected Overrides Sub OnHealthCareDataChanged()
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

    Protected Overrides Sub OnChildCareDataChanged()
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

    Protected Overrides Sub OnTaxableIncomeChanged()
        Dim NeedRefresh As Boolean

        ' The withholding is recalculated from the group's child count, and the refresh event is
        ' raised only when that call returns False; when it returns True, nothing is raised here.
        NeedRefresh = CalculateWitholdingAsCustodial(CType(Group.NumOfChildren.GetAmount, Integer))

        If NeedRefresh = False Then RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

    Protected Overrides Sub OnMaritalStatusChanged()
        Dim NeedRefresh As Boolean

        NeedRefresh = CalculateWitholdingAsCustodial(CType(Group.NumOfChildren.GetAmount, Integer))
        If NeedRefresh = False Then RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

    Protected Overrides Sub OnAutoCalcFlagChanged()
        Dim NeedRefresh As Boolean

        NeedRefresh = CalculateWitholdingAsCustodial(CType(Group.NumOfChildren.GetAmount, Integer))
        If NeedRefresh = False Then RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

    Protected Overrides Sub TaxMethodChanged()
        Dim NeedRefresh As Boolean

        NeedRefresh = CalculateWitholdingAsCustodial(CType(Group.NumOfChildren.GetAmount, Integer))
        If NeedRefresh = False Then RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

#Region "Group Events"
    ''' <summary>
    ''' Group-triggered withholding changes take the same path as the tax-setting handlers above:
    ''' recalculate first, then raise a refresh only on False.
    ''' </summary>
    Private Sub Grp__RecalcWitholding() Handles Grp_.RecalcWitholding
        Dim NeedRefresh As Boolean

        NeedRefresh = CalculateWitholdingAsCustodial(CType(Group.NumOfChildren.GetAmount, Integer))
        If NeedRefresh = False Then RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
#End Region
#End Region

#Region "Save Data"
    Public Overloads Sub Save(ByVal CompName As String)
        With Manager_.TextWriter
            ' The base data, the name and the group data all nest inside this CompName element, so
            ' WriteEndElement must come last to close it.
            .WriteStartElement(CompName)
            MyBase.Save(CompName)
            OtherParentName_.Save("other_parent_name")
            Grp_.SaveData("group_data")
            .WriteEndElement()
        End With
    End Sub

#End Region

    Public Overloads Sub ImportData(ByVal OtherParentBO As OtherParent)
        With OtherParentBO
            ' The base data is imported first. Inside the With block, dotted members read the
            ' source object, while the undotted OtherParentName and Group belong to this instance.
            MyBase.ImportData(OtherParentBO)
            OtherParentName.ImportData(.OtherParentName)
            Group.ImportData(.Group)
        End With
    End Sub

    Friend Overloads Overrides ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim Answer As String = Nothing

            ' Only the three constant names are answered here; any other field name, including an
            ' unknown one, goes to GetPartyFieldData.
            Select Case FieldName
                Case FullName
                    Answer = OtherParentName.GetFullName
                Case NumChildren
                    ' The child count is returned as its saved string form rather than as a
                    ' number.
                    Answer = Group.NumOfChildren.GetSaveAmount
                Case NonTaxDesc
                    Answer = Group.NonIncomeDescription
                Case Else
                    Answer = GetPartyFieldData(FieldName)
            End Select
            Return Answer
        End Get
    End Property
End Class
