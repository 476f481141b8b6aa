''' <summary>
''' Holds the case's collection of worksheets and writes them to XML as one "childSupportWorksheets"
''' element, using the case manager's shared text writer. The constructor builds the WorksheetsList
''' with this object and the manager, so the list is tied to its container from the start. Saving
''' wraps the list's own SaveData between a start and an end element, so the manager's writer must
''' already be open on a document. Dirty marking is passed on to the manager, and
''' CallUserNeedRefresh lets other code raise UserNeedRefresh.
''' </summary>
Public Class ChildSupportWorksheets
    Implements IWorkSheetsXML

#Region "Member Variables"

    Private Manager_ As CaseManager
    Private WorksheetsList_ As WorksheetsList

#End Region

#Region "Constructors"

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        WorksheetsList_ = New WorksheetsList(Me, Manager_)
    End Sub

#End Region

#Region "Public Event"

    Public Event UserNeedRefresh()

#End Region

#Region "Friend Properties"

    Friend WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

#End Region

#Region "Public Properties"

    Public ReadOnly Property WorksheetsList() As WorksheetsList
        Get
            Return WorksheetsList_
        End Get
    End Property

#End Region

#Region "Friend Method's"

    Friend Sub SaveData()
        Dim Writer As System.Xml.XmlTextWriter = Manager_.TextWriter
        Writer.WriteStartElement("childSupportWorksheets")
        CType(WorksheetsList, IWorkSheetsXML).SaveData()
        Writer.WriteEndElement()
        Writer = Nothing
    End Sub

#End Region

#Region "Interface Implementation"

    Private Sub SaveData_Interface() Implements IWorkSheetsXML.SaveData
        SaveData()
    End Sub

#End Region

    Public Sub CallUserNeedRefresh()
        RaiseEvent UserNeedRefresh()
    End Sub

End Class
