' Models a pair of yes/no check boxes where at most one can be set at a time. Each setter acts
' only on a real change: it marks the case dirty, stores the value, clears the opposite flag when
' the new value is True, and then raises UserNeedRefresh. Save writes both flags as attributes,
' and GetFieldData returns them by check-box tag.
Imports System.Xml

Public Class YesNo
    Private Yes_ As Boolean = False
    Private No_ As Boolean = False
    Private Manager_ As CaseManager
    Public Event UserNeedRefresh As EventHandler

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property Yes() As Boolean
        Get
            Return Yes_
        End Get
        Set(ByVal Value As Boolean)
            ' Example: with No True, setting Yes to True clears No and raises one refresh. Setting
            ' Yes back to False then leaves both flags False, which is the unanswered state.
            If Yes_ <> Value Then
                MarkDirty = True
                Yes_ = Value
                If Yes_ = True Then
                    No_ = False
                End If
                ' The event is raised after both flags are consistent, so a refreshing listener
                ' never sees Yes and No both True.
                RaiseEvent UserNeedRefresh(Nothing, Nothing)
            End If
        End Set
    End Property
    Public Property No() As Boolean
        Get
            Return No_
        End Get
        Set(ByVal Value As Boolean)
            If No_ <> Value Then
                MarkDirty = True
                No_ = Value
                If No_ = True Then
                    Yes_ = False
                End If
                RaiseEvent UserNeedRefresh(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Sub Save(ByVal CompName As String)
        'write compName xml element
        Dim TextWriter As XmlTextWriter = Manager_.TextWriter
        TextWriter.WriteStartElement(CompName)

        'write attributes
        TextWriter.WriteAttributeString("yes", CStr(Yes))
        ' CStr on a Boolean gives "True" or "False", so both attributes hold those words rather
        ' than 1 or 0.
        TextWriter.WriteAttributeString("no", CStr(No))

        TextWriter.WriteEndElement()
        TextWriter = Nothing

    End Sub

    ''' <summary>
    ''' Only chkYes and chkNo are accepted; any other tag throws.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            GetFieldData = Nothing

            Select Case FieldName
                Case "chkYes"
                    GetFieldData = CStr(Yes)
                Case "chkNo"
                    GetFieldData = CStr(No)

            End Select

            If GetFieldData Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
        End Get
    End Property
End Class
