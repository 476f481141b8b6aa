''' <summary>
''' Stores corporate and fringe benefit text plus comments and notes for a case on behalf of a
''' CaseManager. Changed values mark the manager dirty, and Save serialises them as one
''' employment_benefits element through the manager's writer. The default property feeds template
''' field tags, and IsEmpty reports whether any of the four fields holds non-blank text.
''' </summary>
Public Class EmploymentBenefitsSummary


#Region " Class Member Declarations "
    Private Manager_ As CaseManager
    Private CorporateBenefits_ As String = ""
    Private FringeBenefits_ As String = ""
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

    Public Property CorporateBenefits() As String
        Get
            Return CorporateBenefits_
        End Get
        Set(ByVal Value As String)
            ' Compared before assigning, so re-entering the same text, or assigning Nothing while
            ' the field is still empty, leaves the case clean.
            If CorporateBenefits_ <> Value Then
                MarkDirty = True
                CorporateBenefits_ = Value
            End If
        End Set
    End Property

    Public Property FringeBenefits() As String
        Get
            Return FringeBenefits_
        End Get
        Set(ByVal Value As String)
            If FringeBenefits_ <> Value Then
                MarkDirty = True
                FringeBenefits_ = Value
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
        ' The element lands inside whichever parent the caller has open on the shared writer; the
        ' attribute order here only affects the output text.
        With Me.Manager_.TextWriter

            .WriteStartElement("employment_benefits")
            .WriteAttributeString("comments", Me.Comments)
            .WriteAttributeString("notes", Me.Notes)
            .WriteAttributeString("corporate_benefit", Me.CorporateBenefits)
            .WriteAttributeString("fringe_benefit", Me.FringeBenefits)
            .WriteEndElement()

        End With
    End Sub

    ''' <summary>
    ''' The sub-object name is not used; matching is on FieldName alone, and an unmatched tag keeps
    ''' Result at Nothing so the check after the Select throws.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing
            Select Case FieldName
                Case "CorporateBenefits"
                    Result = CorporateBenefits
                Case "FringeBenefits"
                    Result = FringeBenefits
                Case "Comments"
                    Result = Comments
                Case "Notes_Label"
                    ' Notes of "x" produce the heading line, a CR/LF and "x". Blank or
                    ' whitespace-only notes produce "", so the tag still resolves.
                    If Notes.Trim.Length > 0 Then
                        Result = "CIS ATTACHMENT – Employment Benefits" + ControlChars.CrLf + Notes.Trim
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

        ' The Microsoft.VisualBasic Trim function returns "" for Nothing, so a field holding
        ' Nothing counts as blank here. The result is True only when all four fields are blank.
        If (Trim(Me.FringeBenefits_).Length > 0) Or _
        (Trim(Me.Comments_).Length > 0) Or _
        (Trim(Me.CorporateBenefits_).Length > 0) Or _
        (Trim(Me.Notes_).Length > 0) Then
            bIsEmpty = False
        Else
            bIsEmpty = True
        End If

        Return bIsEmpty
    End Function

End Class
