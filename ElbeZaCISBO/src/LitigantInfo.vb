' Holds a litigant's personal description for a CaseManager and serves it to document templates:
' birth date, birthplace, sex code, race, height, weight, eye and hair colour. Edits that change a
' value mark the manager dirty, and Save writes the values to a litigantInfo element on the
' manager's writer. The default property mixes these local values with phone, SSN and address from
' the plaintiff or defendant record, chosen by the group attorney's AttorneyFor. It also listens
' to the group attorney captured at construction, resets Sex when the preparer status changes, and
' then raises RefreshLitigantInfo.
Imports ElbeZa.CIS.Common

Public Class LitigantInfo

#Region " Class Member Declarations "
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Nothing for a Date is Date.MinValue, which the class treats as no birth date.
    ''' </summary>
    Private BirthDt_ As Date = Nothing
    Private BirthDtExists_ As Boolean = False
    Private PlaceOfBirth_ As String = ""
    ''' <summary>
    ''' -1 is the starting code before any Sex is set; the code is cast to Gender only when read
    ''' through the default property.
    ''' </summary>
    Private Sex_ As Integer = -1
    Private Race_ As String = ""
    Private Height_ As String = ""
    Private Weight_ As String = ""
    Private EyeColor_ As String = ""
    Private HairColor_ As String = ""
    ''' <summary>
    ''' WithEvents ties the PreparerStatusChanged handler below to the grpAttorney instance assigned
    ''' to this field.
    ''' </summary>
    Private WithEvents grpAttorneyBO_ As grpAttorney
#End Region

#Region " Events "
    Public Event RefreshLitigantInfo As EventHandler
    Public Event UserNeedRefresh()
#End Region

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        ' Captured once, so events keep coming from this instance even if the manager's
        ' GroupAttorney is replaced later.
        grpAttorneyBO_ = Manager_.GroupAttorney
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Me.Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property BirthDate() As String
        Get
            Return Me.BirthDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Compared at day level via short date strings, so a new time of day on the same date
            ' is not a change. CDate parses with the current culture and throws on text it cannot
            ' read. The stored value drops the time, for example "5/6/1990 14:30" stores 5/6/1990
            ' 00:00.
            If (Me.BirthDt_.ToShortDateString <> CDate(Value).ToShortDateString) Then
                MarkDirty = True
                Me.BirthDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property

    Public Property BirthDateExists() As Boolean
        Get
            ' Derived from the stored date rather than BirthDtExists_: True whenever the date's
            ' short string differs from Date.MinValue's.
            Return Me.BirthDt_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If Me.BirthDtExists_ <> Value Then
                MarkDirty = True
                Me.BirthDtExists_ = Value
            End If
            ' Setting False clears the date back to Date.MinValue through BirthDate, which marks
            ' dirty if a date was present. Setting True leaves the date alone, so the getter stays
            ' False until a real date is assigned.
            If Me.BirthDtExists_ = False Then
                Me.BirthDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property PlaceOfBirth() As String
        Get
            Return PlaceOfBirth_
        End Get
        Set(ByVal Value As String)
            If PlaceOfBirth_ <> Value Then
                MarkDirty = True
                PlaceOfBirth_ = Value
            End If
        End Set
    End Property

    Public Property Sex() As Integer
        Get
            Return Sex_
        End Get
        Set(ByVal Value As Integer)
            If Sex_ <> Value Then
                MarkDirty = True
                Sex_ = Value
            End If
        End Set
    End Property

    Public Property Race() As String
        Get
            Return Race_
        End Get
        Set(ByVal Value As String)
            If Race_ <> Value Then
                MarkDirty = True
                Race_ = Value
            End If
        End Set
    End Property

    Public Property Height() As String
        Get
            Return Height_
        End Get
        Set(ByVal Value As String)
            If Height_ <> Value Then
                MarkDirty = True
                Height_ = Value
            End If
        End Set
    End Property

    Public Property Weight() As String
        Get
            Return Weight_
        End Get
        Set(ByVal Value As String)
            If Weight_ <> Value Then
                MarkDirty = True
                Weight_ = Value
            End If
        End Set
    End Property

    Public Property EyeColor() As String
        Get
            Return EyeColor_
        End Get
        Set(ByVal Value As String)
            If EyeColor_ <> Value Then
                MarkDirty = True
                EyeColor_ = Value
            End If
        End Set
    End Property

    Public Property HairColor() As String
        Get
            Return HairColor_
        End Get
        Set(ByVal Value As String)
            If HairColor_ <> Value Then
                MarkDirty = True
                HairColor_ = Value
            End If
        End Set
    End Property

    Public Sub Save()
        ' BirthDate goes out as a short date string, which is Date.MinValue's text when no date
        ' was entered. The caller must have a parent element open on the writer.
        With Me.Manager_.TextWriter
            .WriteStartElement("litigantInfo")
            .WriteAttributeString("birthDate", BirthDate)
            .WriteAttributeString("placeOfBirth", PlaceOfBirth)
            .WriteAttributeString("race", Race)
            .WriteAttributeString("height", Height)
            .WriteAttributeString("weight", Weight)
            .WriteAttributeString("eyecolor", EyeColor)
            .WriteAttributeString("haircolor", HairColor)
            .WriteEndElement()
        End With
    End Sub

    Private Sub grpAttorneyBO__PreparerStatusChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpAttorneyBO_.PreparerStatusChanged
        ' On the PLAINTIFF/APPELLANT side, PlaintiffIs of PERSON gives MALE and anything else
        ' gives FEMALE. On the DEFENDANT/RESPONDENT side the mapping is reversed. Other
        ' AttorneyFor values leave Sex unchanged, and the setter marks dirty only when the code
        ' actually changes.
        Select Case Me.Manager_.GroupAttorney.AttorneyFor
            Case AttorneyCategory.PLAINTIFF, AttorneyCategory.APPELLANT
                If Me.Manager_.GroupAttorney.PlaintiffIs = CaseLiabilitiesStatusType.PERSON Then
                    Me.Sex = Gender.MALE
                Else
                    Me.Sex = Gender.FEMALE
                End If
            Case AttorneyCategory.DEFENDANT, AttorneyCategory.RESPONDENT
                If Me.Manager_.GroupAttorney.PlaintiffIs = CaseLiabilitiesStatusType.PERSON Then
                    Me.Sex = Gender.FEMALE
                Else
                    Me.Sex = Gender.MALE
                End If
        End Select

        ' Raised with no sender or arguments after every status change, whether or not Sex
        ' changed.
        RaiseEvent RefreshLitigantInfo(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Only an empty SubObjName2 resolves tags. Phone, SSN and LitigantAddress come from the
    ''' plaintiff or defendant record picked by AttorneyFor; for any other category they stay
    ''' Nothing and throw as invalid tags.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing
            Select Case SubObjName2
                Case ""
                    Select Case FieldName
                        Case "Phone"
                            Select Case Me.Manager_.GroupAttorney.AttorneyFor
                                Case AttorneyCategory.PLAINTIFF, AttorneyCategory.APPELLANT
                                    Result = Me.Manager_.PlaintiffInfoBO.Phone
                                Case AttorneyCategory.DEFENDANT, AttorneyCategory.RESPONDENT
                                    Result = Me.Manager_.DefendantInfoBO.Phone
                            End Select
                        Case "SSN"
                            Select Case Me.Manager_.GroupAttorney.AttorneyFor
                                Case AttorneyCategory.PLAINTIFF, AttorneyCategory.APPELLANT
                                    Result = Me.Manager_.PlaintiffInfoBO.SSN
                                Case AttorneyCategory.DEFENDANT, AttorneyCategory.RESPONDENT
                                    Result = Me.Manager_.DefendantInfoBO.SSN
                            End Select
                        Case "DOB"
                            ' A missing date gives "" instead of Date.MinValue's text.
                            If BirthDateExists() Then
                                Result = Me.BirthDate
                            Else
                                Result = ""
                            End If
                        Case "PlaceOfBirth"
                            Result = Me.PlaceOfBirth
                        Case "Sex"
                            ' Gives the enum member name of the stored code; a code with no
                            ' matching Gender member prints as its digits.
                            Result = CType(Sex, Gender).ToString
                        Case "Race"
                            Result = Me.Race
                        Case "Height"
                            Result = Me.Height
                        Case "Weight"
                            Result = Me.Weight
                        Case "EyeColor"
                            Result = Me.EyeColor
                        Case "HairColor"
                            Result = Me.HairColor
                        Case "LitigantAddress"
                            Select Case Me.Manager_.GroupAttorney.AttorneyFor
                                Case AttorneyCategory.PLAINTIFF, AttorneyCategory.APPELLANT
                                    Result = Me.Manager_.PlaintiffInfoBO.Address(AddressCombinedType.FORMAL)
                                Case AttorneyCategory.DEFENDANT, AttorneyCategory.RESPONDENT
                                    Result = Me.Manager_.DefendantInfoBO.Address(AddressCombinedType.FORMAL)
                            End Select
                    End Select
            End Select
            If Result Is Nothing Then
                Throw New System.Exception(FieldName + " Not a valid field tag.")
            End If
            Return Result
        End Get
    End Property

End Class
