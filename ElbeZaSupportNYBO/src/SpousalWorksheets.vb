''' <summary>
''' Owns the list of spousal worksheets for a case manager. It writes the list into the manager's
''' XML writer inside a SpousalWorksheets element, passes dirty marks up to the manager, and
''' re-raises sheet name changes as OnWSNameChanged.
''' </summary>
Public Class SpousalWorksheets
    Implements ISpousalWSXML

    Public Event OnWSNameChanged()

    Private Manager_ As CaseManager

    Private WorksheetsList_ As SpousalWSsList

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        WorksheetsList_ = New SpousalWSsList(Me, Manager)
    End Sub

    Friend WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public ReadOnly Property WorksheetsList() As SpousalWSsList
        Get
            Return WorksheetsList_
        End Get
    End Property

    Public Sub SaveData() Implements ISpousalWSXML.SaveData

        With Manager_.TextWriter
            .WriteStartElement("SpousalWorksheets")
            ' Each list writes its own elements to the same writer, between the start and end of
            ' this element.
            CType(WorksheetsList, ISpousalWSXML).SaveData()
            .WriteEndElement()
        End With

    End Sub

    Friend Sub OnSheetNameChanged()

        RaiseEvent OnWSNameChanged()

    End Sub

End Class
