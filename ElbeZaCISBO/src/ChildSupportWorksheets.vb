''' <summary>
''' Owns the case's WorksheetsList, built at construction against this object and the case manager.
''' SaveData writes a childSupportWorksheets element and leaves its contents to the list through
''' IWorkSheetsXML; the interface method only calls the Friend SaveData. MarkDirty forwards to the
''' manager's dirty flag, and CallUserNeedRefresh lets other code raise UserNeedRefresh with no
''' sender or arguments.
''' </summary>
Public Class ChildSupportWorksheets
    Implements IWorkSheetsXML

#Region "Declarations"
    Private Manager_ As CaseManager
    Private WorksheetsList_ As WorksheetsList
    Event UserNeedRefresh As System.EventHandler
#End Region

#Region "Constructors"
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        WorksheetsList_ = New WorksheetsList(Me, Manager)
    End Sub
#End Region

#Region "Properties"
    Friend WriteOnly Property MarkDirty() As Boolean
        Set(value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property

    Public ReadOnly Property WorksheetsList() As WorksheetsList
        Get
            Return WorksheetsList_
        End Get
    End Property
#End Region

#Region "Functions/Subroutines"
    Friend Sub SaveData()
        With Manager_.TextWriter 'TextWriter From CaseManager
            .WriteStartElement("childSupportWorksheets")
            CType(WorksheetsList, IWorkSheetsXML).SaveData()
            .WriteEndElement()
        End With
    End Sub
    Private Sub SaveData1() Implements IWorkSheetsXML.SaveData
        SaveData()
    End Sub

    Public Sub CallUserNeedRefresh()
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub
#End Region

End Class
