''' <summary>
''' Groups a litigant's CaseInfo and LitigantInfo under one profile with its own notes, all built on
''' the same CaseManager. Save nests both children's elements inside a litigant_profile element. The
''' default property routes template tags to a child by the first sub-object name, or answers the
''' notes tags itself.
''' </summary>
Public Class LitigantProfile

#Region " Class Member Declarations "
    Private Manager_ As CaseManager
    Private Notes_ As String = ""
    Private CaseInfo_ As CaseInfo
    Private LitigantInfo_ As LitigantInfo
#End Region

#Region " Events Declarations "
    Public Event UserNeedRefresh()
#End Region

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        ' Both children are created here and exposed read-only, so callers edit them in place
        ' rather than replacing them.
        CaseInfo_ = New CaseInfo(Manager_)
        LitigantInfo_ = New LitigantInfo(Manager_)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Me.Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Notes = Me.Notes_
        End Get
        Set(ByVal Value As String)
            If (Me.Notes_ <> Value) Then
                MarkDirty = True
                Me.Notes_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property LitigantInfo() As LitigantInfo
        Get
            Return Me.LitigantInfo_
        End Get
    End Property

    Public ReadOnly Property CaseInfo() As CaseInfo
        Get
            Return Me.CaseInfo_
        End Get
    End Property

    Public Sub Save()
        With Me.Manager_.TextWriter
            .WriteStartElement("litigant_profile")
            ' The notes attribute must be written before the children's Save calls, because an XML
            ' writer rejects attributes once child content has started. The children then write
            ' inside this open element.
            .WriteAttributeString("notes", Me.Notes)
            Me.CaseInfo.Save()
            Me.LitigantInfo.Save()
            .WriteEndElement()
        End With
    End Sub

    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing
            ' Routes by the first name. "CaseInfo" forwards all three names, while "LitigantInfo"
            ' or "LitInfo" forwards only the last two. An exception from a child passes straight
            ' through, and an unknown first name throws here.
            Select Case SubObjName1
                Case "CaseInfo"
                    Result = CaseInfo(SubObjName1, SubObjName2, FieldName)
                Case "LitigantInfo", "LitInfo"
                    Result = LitigantInfo(SubObjName2, FieldName)
                Case ""
                    Select Case FieldName
                        Case "Notes_Label"
                            ' Blank notes give "", so the tag stays valid without a heading.
                            If Notes.Trim.Length > 0 Then
                                Result = "CIS ATTACHMENT – Confidential Litigant Info" + ControlChars.CrLf + Notes.Trim
                            Else
                                Result = ""
                            End If
                        Case "Notes"
                            Result = Notes.Trim
                    End Select
            End Select
            If Result Is Nothing Then
                Throw New System.Exception(FieldName + " Not a valid field tag.")
            End If
            Return Result
        End Get
    End Property


End Class
