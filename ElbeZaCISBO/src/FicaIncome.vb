' Groups five FICA income amounts as CISCalcAmount components that share one case manager. Total
' sums them, ImportData copies another instance's components into these, and SaveData writes them
' inside one "fica" element through the manager's text writer. Any component's AmountChanged is
' forwarded as a single FICAIncomeChanged event, so listeners learn that something changed but not
' which part.
Imports System
Imports ElbeZa.CIS.Common

Public Class FicaIncome
    Implements IWorkSheetsXML

#Region " Private variables "
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Declared WithEvents so that OnIncomeChanged receives AmountChanged from all five components
    ''' created in New.
    ''' </summary>
    Private WithEvents Salaries_ As CISCalcAmount
    Private WithEvents Business_ As CISCalcAmount
    Private WithEvents Bonuses_ As CISCalcAmount
    Private WithEvents Overtime_ As CISCalcAmount
    Private WithEvents ImputedIncome_ As CISCalcAmount
#End Region

#Region " Events "
    ''' <summary>
    ''' Raised with Nothing as both sender and arguments, so handlers must reread Total or the
    ''' components to see what changed.
    ''' </summary>
    Friend Event FICAIncomeChanged As System.EventHandler
#End Region

#Region " Public Properties "
    Public Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Salaries_ = New CISCalcAmount(Manager_)
        Business_ = New CISCalcAmount(Manager_)
        Bonuses_ = New CISCalcAmount(Manager_)
        Overtime_ = New CISCalcAmount(Manager_)
        ImputedIncome_ = New CISCalcAmount(Manager_)
    End Sub

    ''' <summary>
    ''' Passes the dirty flag on to the case manager, and does nothing when there is no manager.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Not (Manager_ Is Nothing) Then Manager_.MarkDirty = Value
        End Set
    End Property

    Public ReadOnly Property Salaries() As CISCalcAmount
        Get
            Return Salaries_
        End Get
    End Property

    Public ReadOnly Property Business() As CISCalcAmount
        Get
            Return Business_
        End Get
    End Property

    Public ReadOnly Property Bonuses() As CISCalcAmount
        Get
            Return Bonuses_
        End Get
    End Property

    Public ReadOnly Property ImputedIncome() As CISCalcAmount
        Get
            Return ImputedIncome_
        End Get
    End Property

    Public ReadOnly Property Overtime() As CISCalcAmount
        Get
            Return Overtime_
        End Get
    End Property
#End Region

#Region " Public Methods "
    Public ReadOnly Property Total() As Integer
        Get
            Dim nResult As Integer = 0

            ' For example, 50000 in salaries, 2000 in bonuses, 1000 in overtime and nothing
            ' elsewhere give 53000.
            nResult = Salaries.GetAmount + Business.GetAmount + _
                        Bonuses.GetAmount + _
                        ImputedIncome.GetAmount + Overtime.GetAmount

            Return nResult
        End Get
    End Property

    ''' <summary>
    ''' Copies each component from the matching one on the source; a Nothing source fails on the
    ''' first access.
    ''' </summary>
    Public Sub ImportData(ByVal FicaIncomeBO As FicaIncome)
        With FicaIncomeBO
            Salaries.ImportData(.Salaries)
            Business.ImportData(.Business)
            Bonuses.ImportData(.Bonuses)
            Overtime.ImportData(.Overtime)
            ImputedIncome.ImportData(.ImputedIncome)
        End With
    End Sub
#End Region

#Region " IWorksheetsXML Methods "
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        ' Unlike MarkDirty, this does not check for a missing manager, so the manager and its
        ' writer must exist when saving.
        With Manager_.TextWriter
            .WriteStartElement("fica")

            ' These calls run between the start and end tags, so each component's element falls
            ' inside fica in this order.
            Salaries.SaveCompElement("salaries")
            Business.SaveCompElement("business")
            Bonuses.SaveCompElement("bonuses_royalties")
            Overtime.SaveCompElement("overtime_parttimepay")
            ImputedIncome.SaveCompElement("imputed_income")

            .WriteEndElement()
        End With
    End Sub

    Private Sub OnIncomeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salaries_.AmountChanged, Business_.AmountChanged, Bonuses_.AmountChanged, Overtime_.AmountChanged, ImputedIncome_.AmountChanged
        RaiseEvent FICAIncomeChanged(Nothing, Nothing)
    End Sub
#End Region

End Class
