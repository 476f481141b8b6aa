' Holds six income amounts, each a CISCalcAmount tied to the case manager, and exposes their sum
' as Total. ImportData copies all six from another instance, and SaveData writes them as children
' of a federalTax element through the manager's TextWriter, which must be positioned where that
' element belongs. Every AmountChanged from the six amounts is routed to one handler that raises
' FedIncomeChanged, so listeners need only one subscription to follow any change.
Imports ElbeZa.CIS.Common
Imports System.Runtime.InteropServices.Marshal
Imports System.Xml

Public Class FedIncome
    Implements IWorkSheetsXML

#Region "Declarations"
    Private Manager_ As CaseManager
    Private WithEvents SocialSecRetirement_ As CISCalcAmount
    Private WithEvents SocialSecDisability_ As CISCalcAmount
    Private WithEvents RailroadBenefits_ As CISCalcAmount
    Private WithEvents UnEmploymentComp_ As CISCalcAmount
    Private WithEvents WorkersComp_ As CISCalcAmount
    Private WithEvents AllOtherNonTaxableIncome_ As CISCalcAmount
    ''' <summary>
    ''' Raised with no sender or arguments on every change of any of the six amounts; the handler
    ''' applies no loading check.
    ''' </summary>
    Friend Event FedIncomeChanged As System.EventHandler
#End Region

#Region "Constructors"
    Public Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        SocialSecRetirement_ = New CISCalcAmount(Manager_)
        SocialSecDisability_ = New CISCalcAmount(Manager_)
        RailroadBenefits_ = New CISCalcAmount(Manager_)
        UnEmploymentComp_ = New CISCalcAmount(Manager_)
        WorkersComp_ = New CISCalcAmount(Manager_)
        AllOtherNonTaxableIncome_ = New CISCalcAmount(Manager_)
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Skips the assignment when there is no manager, so setting it never fails for a missing
    ''' manager.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(value As Boolean)
            If Manager_ IsNot Nothing Then
                Manager_.MarkDirty = value
            End If
        End Set
    End Property
    Public ReadOnly Property SocialSecRetirement() As CISCalcAmount
        Get
            Return SocialSecRetirement_
        End Get

    End Property
    Public ReadOnly Property SocialSecDisability() As CISCalcAmount
        Get
            Return SocialSecDisability_
        End Get

    End Property
    Public ReadOnly Property RailroadBenefits() As CISCalcAmount
        Get
            Return RailroadBenefits_
        End Get

    End Property
    Public ReadOnly Property UnEmploymentComp() As CISCalcAmount
        Get
            Return UnEmploymentComp_
        End Get

    End Property
    Public ReadOnly Property AllOtherNonTaxableIncome() As CISCalcAmount
        Get
            Return AllOtherNonTaxableIncome_
        End Get
    End Property
    Public ReadOnly Property WorkersComp() As CISCalcAmount
        Get
            Return WorkersComp_
        End Get
    End Property
    ''' <summary>
    ''' Adds the GetAmount values of all six amounts, e.g. 800 + 0 + 0 + 150 + 0 + 50 gives 1000.
    ''' </summary>
    Public ReadOnly Property Total() As Integer
        Get
            Dim TotalAmount As Integer = 0
            TotalAmount = SocialSecRetirement_.GetAmount + _
            SocialSecDisability_.GetAmount + _
            RailroadBenefits_.GetAmount + _
            UnEmploymentComp_.GetAmount + _
            WorkersComp.GetAmount + _
            AllOtherNonTaxableIncome_.GetAmount
            Return TotalAmount
        End Get
    End Property
#End Region

#Region "Functions/Subroutine"
    ''' <summary>
    ''' The source is dereferenced through With, so it must not be Nothing; the six amounts are
    ''' copied one by one in the same order SaveData writes them.
    ''' </summary>
    Public Sub ImportData(ByVal FedIncomeBO As FedIncome)
        With FedIncomeBO
            SocialSecRetirement.ImportData(.SocialSecRetirement)
            SocialSecDisability.ImportData(.SocialSecDisability)
            RailroadBenefits.ImportData(.RailroadBenefits)
            UnEmploymentComp.ImportData(.UnEmploymentComp)
            WorkersComp.ImportData(.WorkersComp)
            AllOtherNonTaxableIncome.ImportData(.AllOtherNonTaxableIncome)
        End With
    End Sub

    ''' <summary>
    ''' The children appear in this fixed order, each written by its amount's SaveCompElement under
    ''' the given element name.
    ''' </summary>
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        With Manager_.TextWriter
            .WriteStartElement("federalTax")
            SocialSecRetirement.SaveCompElement("social_security_retirement")
            SocialSecDisability.SaveCompElement("social_security_disability")
            RailroadBenefits.SaveCompElement("railroad_ret_benefits")
            UnEmploymentComp.SaveCompElement("unemployment_comp")
            WorkersComp.SaveCompElement("workers_comp")
            AllOtherNonTaxableIncome.SaveCompElement("all_other_non_taxable_income")
            .WriteEndElement()
        End With
    End Sub '(Xml)TextWriter
#End Region

#Region "Events"
    ''' <summary>
    ''' One handler serves all six amounts, so the event carries no hint of which amount changed.
    ''' </summary>
    Private Sub OnIncomeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SocialSecRetirement_.AmountChanged, SocialSecDisability_.AmountChanged, RailroadBenefits_.AmountChanged, UnEmploymentComp_.AmountChanged, WorkersComp_.AmountChanged, AllOtherNonTaxableIncome_.AmountChanged
        RaiseEvent FedIncomeChanged(Nothing, Nothing)
    End Sub

#End Region


End Class
