' Holds two adjustments to gross taxable income, mandatory retirement contributions and alimony
' paid, as CISCalcAmount components that share the case manager. Total adds them, ImportData
' copies another instance's values in, and SaveData writes both inside a
' "gross_taxable_adjustments" element through the manager's text writer. A change to either amount
' raises DataChanged, and an alimony change also raises AlimonyPaidChanged.
Imports System
Imports ElbeZa.CIS.Common

Public Class GrossTaxableAdjustments
    Implements IWorkSheetsXML


#Region " Private variables "
    Private Manager_ As CaseManager
    Private ParentBO_ As Worksheet
    Private WithEvents MandatoryRetContributions_ As CISCalcAmount
    Private WithEvents AlimonyPaid_ As CISCalcAmount
#End Region

#Region " Events "
    Friend Event DataChanged As System.EventHandler
    ''' <summary>
    ''' Lets listeners react only to alimony changes, while DataChanged covers both amounts.
    ''' </summary>
    Friend Event AlimonyPaidChanged As System.EventHandler
#End Region

#Region " Public Properties "
    Public Sub New(ByVal Manager As CaseManager, ByVal Parent As Worksheet)
        Manager_ = Manager
        ParentBO_ = Parent

        MandatoryRetContributions_ = New CISCalcAmount(Manager_)
        AlimonyPaid_ = New CISCalcAmount(Manager_)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Not (Manager_ Is Nothing) Then Manager_.MarkDirty = Value
        End Set
    End Property

    Public ReadOnly Property MandatoryRetContributions() As CISCalcAmount
        Get
            Return MandatoryRetContributions_
        End Get
    End Property

    Public ReadOnly Property AlimonyPaid() As CISCalcAmount
        Get
            Return AlimonyPaid_
        End Get
    End Property

    ''' <summary>
    ''' For example, 3000 in contributions and 1200 in alimony give 4200.
    ''' </summary>
    Public ReadOnly Property Total() As Integer
        Get
            Dim nResult As Integer = 0

            nResult = MandatoryRetContributions_.GetAmount + AlimonyPaid_.GetAmount

            Return nResult
        End Get
    End Property
#End Region

#Region " IWorksheetsXML Methods "
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        ' There is no null check here, so the manager and its writer must exist when SaveData is
        ' called.
        With Manager_.TextWriter
            .WriteStartElement("gross_taxable_adjustments")

            MandatoryRetContributions.SaveCompElement("mandatory_ret_contributions")
            AlimonyPaid.SaveCompElement("alimony_paid")

            .WriteEndElement()
        End With
    End Sub

    Public Sub ImportData(ByVal GrossTaxableAdjBO As GrossTaxableAdjustments)
        With GrossTaxableAdjBO
            MandatoryRetContributions.ImportData(.MandatoryRetContributions)
            AlimonyPaid.ImportData(.AlimonyPaid)
        End With
    End Sub

    ''' <summary>
    ''' Alimony's AmountChanged is handled both here and in OnAlimonyPaidChanged, so a single
    ''' alimony change raises both events, each with Nothing as sender and arguments.
    ''' </summary>
    Private Sub OnIncomeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MandatoryRetContributions_.AmountChanged, AlimonyPaid_.AmountChanged
        RaiseEvent DataChanged(Nothing, Nothing)
    End Sub

    Private Sub OnAlimonyPaidChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlimonyPaid_.AmountChanged
        RaiseEvent AlimonyPaidChanged(Nothing, Nothing)
    End Sub

#End Region

End Class
