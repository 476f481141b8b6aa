''' <summary>
''' Keeps four health care amounts for a case, each an amount object created with the shared case
''' manager. ImportData copies them from another instance and SaveData writes them as child elements
''' of one caller-named XML element. Any AmountChanged from the four is relayed as DataChanged,
''' except while the manager is loading data.
''' </summary>
Public Class HealthCare
    Private Manager_ As CaseManager

#Region " Constructors "

    Public Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        ' The four amount objects are created once here, and the read-only properties only expose
        ' them, so callers change values through the objects themselves.
        ChildsShareInsPremium_ = New CISCalcAmount(Manager_)
        UnreimbursedHealthCareExp_ = New CISCalcAmount(Manager_)
        CourtApprovedExp_ = New CISCalcAmount(Manager_)
        GovernmentBenefits_ = New CISCalcAmount(Manager_)
    End Sub

#End Region

#Region " Member Variables "

    Friend Event DataChanged()
    Private WithEvents ChildsShareInsPremium_ As CISCalcAmount
    Private WithEvents UnreimbursedHealthCareExp_ As CISCalcAmount
    Private WithEvents CourtApprovedExp_ As CISCalcAmount
    Private WithEvents GovernmentBenefits_ As CISCalcAmount

#End Region

#Region " Public Properties "

    Public ReadOnly Property ChildsShareInsPremium() As CISCalcAmount
        Get
            Return ChildsShareInsPremium_
        End Get
    End Property

    Public ReadOnly Property UnreimbursedHealthCareExp() As CISCalcAmount
        Get
            Return UnreimbursedHealthCareExp_
        End Get
    End Property

    Public ReadOnly Property CourtApprovedExp() As CISCalcAmount
        Get
            Return CourtApprovedExp_
        End Get
    End Property

    Public ReadOnly Property GovernmentBenefits() As CISCalcAmount
        Get
            Return GovernmentBenefits_
        End Get
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Each amount copies itself from the matching amount of the source through its own ImportData.
    ''' </summary>
    Public Sub ImportData(ByVal HealthCareBO As BO.HealthCare)
        With HealthCareBO
            ChildsShareInsPremium.ImportData(.ChildsShareInsPremium)
            UnreimbursedHealthCareExp.ImportData(.UnreimbursedHealthCareExp)
            CourtApprovedExp.ImportData(.CourtApprovedExp)
            GovernmentBenefits.ImportData(.GovernmentBenefits)
        End With
    End Sub

    ''' <summary>
    ''' Writes the element named by the caller with one child element per amount, in the order they
    ''' are declared.
    ''' </summary>
    Public Sub SaveData(ByVal CompName As String)
        With Manager_.TextWriter
            .WriteStartElement(CompName)
            ChildsShareInsPremium_.SaveCompElement("num_children")
            UnreimbursedHealthCareExp_.SaveCompElement("gross_taxable")
            CourtApprovedExp_.SaveCompElement("moving_Expense")
            GovernmentBenefits_.SaveCompElement("self_employment_tax")
            .WriteEndElement()
        End With
    End Sub

#End Region

#Region " Private Functions "

    ''' <summary>
    ''' One handler for all four amounts. The LoadingData check keeps imports and file loading from
    ''' reporting user edits.
    ''' </summary>
    Private Sub ChildsShareInsPremium__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles ChildsShareInsPremium_.AmountChanged, UnreimbursedHealthCareExp_.AmountChanged, _
        CourtApprovedExp_.AmountChanged, GovernmentBenefits_.AmountChanged

        If Not Manager_.LoadingData Then
            RaiseEvent DataChanged()
        End If
    End Sub

#End Region

End Class
