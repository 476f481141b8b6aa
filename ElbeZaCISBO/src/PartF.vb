' Holds the single description of a case part and connects it to a shared CaseManager. The
' CaseManager is supplied at construction and never replaced. Changing the description sets the
' manager's MarkDirty flag. Save writes the description into the manager's XML writer. The
' internal default property lets callers read the value by tag name.
Imports System.Xml
Public Class PartF

#Region "Member Variables"
    Private Manager_ As CaseManager
    Private Description_ As String = ""
#End Region

#Region "Constructor and Destructor"
    ''' <summary>
    ''' Friend, so only code in this assembly can create a part and bind it to its manager.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub
#End Region

#Region "Helper Properties"
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property
#End Region

#Region "Functional Properties"

#Region "Header"
    Public Property Description() As String
        Get
            Return Description_
        End Get
        Set(ByVal value As String)
            ' Only a real change marks the manager dirty, so assigning the current value again
            ' does not flag unsaved changes.
            If Description_ <> value Then
                MarkDirty = True
                Description_ = value
            End If
        End Set
    End Property
#End Region

#End Region

#Region "To XML"
    Public Sub Save()
        ' Borrows the manager's writer, so the manager must already have started the document and
        ' positioned it where this element belongs.
        Dim A As XmlTextWriter = Manager_.TextWriter
        A.WriteStartElement("part_f")
        A.WriteAttributeString("description", Description)
        A.WriteEndElement()
        ' Clears only the local reference; the writer stays open and owned by the manager.
        A = Nothing
    End Sub
#End Region

#Region "Access Data By Tag Name - Internal"
    ''' <summary>
    ''' Only an empty first name with FieldName "Description" is recognised; any other combination
    ''' falls through to the exception below.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Select Case SubObjName1
                Case ""
                    Select Case FieldName
                        Case "Description" : Return Description()
                    End Select
            End Select
            Throw New Exception(FieldName + " Not a valid field tag.")
        End Get
    End Property
#End Region

#Region "Events"

#End Region

#Region "Events Reponse"

#End Region

#Region "Event"
    Public Event UserNeedRefresh()
#End Region

End Class
