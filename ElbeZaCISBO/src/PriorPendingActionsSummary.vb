' Groups a case's prior and pending actions with free-text comments and notes, marking the
' CaseManager dirty when either text changes. Save writes a summary element that holds both texts
' as attributes and nests the actions list inside it. The indexer maps field tags to output text.
Option Strict Off
Option Explicit On

Imports ElbeZa.CDF.Enum
Imports System.Xml

Public Class PriorPendingActionsSummary

    Public Event UserNeedRefresh()
    Private Manager_ As CaseManager
    Private PriorPendingActions_ As PriorPendingActions
    Private Comments_ As String = ""
    Private Notes_ As String = ""

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        ' The actions collection is given the same manager, so both write to one XML writer and
        ' one dirty flag.
        PriorPendingActions_ = New PriorPendingActions(Manager_)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public ReadOnly Property PriorPendingActions() As PriorPendingActions
        Get
            Return PriorPendingActions_
        End Get
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property
    Public Property Comments() As String
        Get
            Return Comments_
        End Get
        Set(ByVal Value As String)
            If Comments_ <> Value Then
                MarkDirty = True
                Comments_ = Value
            End If
        End Set
    End Property
    Public Sub Save()
        Dim w As XmlTextWriter = Manager_.TextWriter
        w.WriteStartElement("prior_pending_actions_summary")
        ' Attributes must be written before PriorPendingActions.Save starts child elements, since
        ' an XmlWriter cannot add attributes once element content has begun.
        w.WriteAttributeString("comments", Comments)
        w.WriteAttributeString("notes", Notes)
        Me.PriorPendingActions.Save()
        w.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Only FieldName decides the result; the two SubObjName arguments are not read.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim result As String = Nothing
            Select Case FieldName
                Case "Comments"
                    result = Comments
                Case "Notes_Label"
                    If Notes.Trim.Length > 0 Then
                        ' Puts a heading line before the trimmed notes; whitespace-only notes give
                        ' an empty string.
                        result = "CIS ATTACHMENT – Prior/Pending Family Action" + ControlChars.CrLf + Notes.Trim
                    Else
                        result = ""
                    End If

                Case "Notes"
                    result = Notes.Trim
            End Select
            If result Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
            Return result
        End Get
    End Property

    Public Function IsEmpty() As Boolean
        Dim retvalue As Boolean = False
        ' Any row, even a blank padding row, makes the summary non-empty; Notes is trimmed but
        ' Comments is not, so a Comments value of one space also counts.
        If PriorPendingActions_.DataTable.Rows.Count > 0 _
        Or Notes.Trim.Length > 0 _
        Or Comments.Length > 0 Then
            retvalue = False
        Else
            retvalue = True
        End If
        Return retvalue
    End Function

End Class
