''' <summary>
''' Holds the free-text commission and bonus details, comments and notes for a case, keeping them
''' for the CaseManager passed in. A property change that alters a value flags the manager as dirty.
''' Save emits the values as one XML element through the manager's shared writer, and the default
''' property answers template field tags with the same values.
''' </summary>
Public Class CommissionSummary

#Region " Class Member Declarations "
    Private Manager_ As CaseManager
    Private CommissionAndBonus_ As String = ""
    Private Comments_ As String = ""
    Private Notes_ As String = ""
#End Region

#Region " Events Declarations "
    Public Event UserNeedRefresh()
#End Region

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub


    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Me.Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property CommissionAndBonus() As String
        Get
            Return CommissionAndBonus_
        End Get
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing and "" as equal, so assigning Nothing to a
            ' still-empty field neither marks the case dirty nor stores it. An unchanged value
            ' also leaves the dirty flag alone.
            If CommissionAndBonus_ <> Value Then
                MarkDirty = True
                CommissionAndBonus_ = Value
            End If
        End Set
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
        ' Writes into whatever element the manager's writer currently has open, so the caller must
        ' open that parent first; the start and end calls here stay balanced.
        With Me.Manager_.TextWriter
            .WriteStartElement("commission_summary")
            .WriteAttributeString("comments", Me.Comments)
            .WriteAttributeString("notes", Me.Notes)
            .WriteAttributeString("commision_bonus", Me.CommissionAndBonus)
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' The first argument is not consulted. Result starts as Nothing, so any tag not matched below
    ''' falls through to the exception.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing
            Select Case FieldName
                Case "Details"
                    Result = CommissionAndBonus
                Case "Comments"
                    Result = Comments
                Case "Notes_Label"
                    ' Blank notes give "" rather than Nothing, so the tag still resolves. Notes of
                    ' "  see A  " become the heading, a CR/LF, then "see A".
                    If Notes.Trim.Length > 0 Then
                        Result = "CIS ATTACHMENT – Commissions/Bonuses" + ControlChars.CrLf + Notes.Trim
                    Else
                        Result = ""
                    End If
                Case "Notes"
                    Result = Notes.Trim
            End Select
            If Result Is Nothing Then
                Throw New System.Exception(FieldName + " Not a valid field tag.")
            End If
            Return Result
        End Get
    End Property

    Public Function IsEmpty() As Boolean
        Dim bIsEmpty As Boolean = False
        ' True only when all three fields trim to zero length, so whitespace-only values count as
        ' empty.
        If (Me.Notes_.Trim.Length > 0) Or (CommissionAndBonus_.Trim.Length > 0) Or (Me.Comments_.Trim.Length > 0) Then
            bIsEmpty = False
        Else
            bIsEmpty = True
        End If
        Return bIsEmpty
    End Function
End Class
