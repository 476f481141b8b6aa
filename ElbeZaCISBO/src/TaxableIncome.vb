' Groups the FICA, state and federal income parts of a worksheet, all built with the same case
' manager. GrossIncome adds the three totals, and SaveData nests each part's XML inside one
' taxable_income element. A change event from any part is passed on as DataChanged and then as
' UserNeedRefresh.
Imports ElbeZa.CIS.Common.Utility.PublicClasses
Imports ElbeZa.CIS.Common.Utility.Enumerations

Public Class TaxableIncome
    Implements IWorkSheetsXML


#Region "Member and constructors"
    Private Manager_ As CaseManager
    Private ParentBO_ As Worksheet
    Private WithEvents FicaIncome_ As FicaIncome
    Private WithEvents StateIncome_ As StateIncome
    Private WithEvents FedIncome_ As FedIncome

    Public Event UserNeedRefresh As EventHandler
    Friend Event DataChanged As EventHandler

    Public Sub New(ByVal Manager As CaseManager, ByVal Parent As Worksheet)
        Manager_ = Manager
        ParentBO_ = Parent
        FicaIncome_ = New FicaIncome(Manager_)
        StateIncome_ = New StateIncome(Manager_)
        FedIncome_ = New FedIncome(Manager_)
    End Sub


    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Manager_ IsNot Nothing Then Manager_.MarkDirty = Value
        End Set
    End Property
#End Region

#Region "Propertiess"
    Public ReadOnly Property FicaIncome() As FicaIncome
        Get
            Return FicaIncome_
        End Get
    End Property
    Public ReadOnly Property StateIncome() As StateIncome
        Get
            Return StateIncome_
        End Get
    End Property
    Public ReadOnly Property FedIncome() As FedIncome
        Get
            Return FedIncome_
        End Get
    End Property

    Public ReadOnly Property GrossIncome() As Integer
        Get
            Dim Amount As Integer = 0
            ' Example: FICA 30000, state 1250 and federal 500 give 31750; each total is recomputed
            ' on every read.
            Amount = FicaIncome_.Total + StateIncome_.Total + FedIncome_.Total
            Return Amount
        End Get
    End Property
#End Region

#Region "Methods"
    Public Sub ImportData(ByVal TaxableIncome As TaxableIncome)
        ' Import runs FICA, federal, then state, while SaveData writes FICA, state, then federal;
        ' each call touches only its own part.
        FicaIncome.ImportData(TaxableIncome.FicaIncome)
        FedIncome.ImportData(TaxableIncome.FedIncome)
        StateIncome.ImportData(TaxableIncome.StateIncome)
    End Sub
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        With Manager_.TextWriter
            .WriteStartElement("taxable_income")

            FicaIncome.SaveData()
            StateIncome.SaveData()
            FedIncome.SaveData()

            .WriteEndElement()
        End With
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' The original sender and arguments go out with DataChanged, which for state changes are
    ''' Nothing. UserNeedRefresh is raised second, so DataChanged listeners have already run before
    ''' the refresh request.
    ''' </summary>
    Private Sub OnIncomeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FicaIncome_.FICAIncomeChanged, _
                                                                                             StateIncome_.StateIncomeChanged, _
                                                                                             FedIncome_.FedIncomeChanged
        RaiseEvent DataChanged(sender, e)
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

#End Region

End Class
