' Holds the general details of one case: court, county, file and docket numbers, party roles, key
' dates, marriage place, divorce grounds and notes. Each setter compares the new value with the
' stored one and marks the shared CaseManager dirty only on a real change. Dates are stored as
' DateTime, read and written as short date strings, and DateTime.MinValue means not set.
' AttorneyFor and PlaintiffIs drive derived state: the petitioner party object, the AttParty role
' and, on user edits, a reset of child support parties in every spousal worksheet. Save writes
' everything to the manager's XmlTextWriter, and the default property GetFieldData turns section
' and field tags into display text.
Imports System.Xml
Imports ElbeZa.SupportNY.Common

Public Class GeneralInfo
    ''' <summary>
    ''' Heading placed before the notes text by the Notes_Label field tag; it is left out entirely
    ''' when the notes are blank.
    ''' </summary>
    Private Const GenNotesLblValue As String = "General Info"
#Region " Data Members "
#Region " Form Level Data "

#End Region

#Region " BO Level Data "
    ''' <summary>
    ''' Set once in the constructor and never replaced. Every setter reports changes to it, and it
    ''' supplies the party, attorney and print objects, the XML writer, the worksheet list and the
    ''' loading state used below.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Party object for the plaintiff side, chosen from PlaintiffIs by SetPetitionerBO. It stays
    ''' Nothing until that method runs, and GetPlaintiffName reads its members directly, so
    ''' SetPetitionerBO must have run before the Plaintiff or PlaintiffOrDefendantName field tags
    ''' are requested.
    ''' </summary>
    Private PetitionerIs_ As MainParty = Nothing
#End Region

#End Region

#Region " Constructors "
    ''' <summary>
    ''' Only stores the manager and resolves no party object, so PetitionerIs_ is still Nothing when
    ''' construction finishes.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub
#End Region

#Region " Properties "
#Region " Form Level Properties "
    ''' <summary>
    ''' Write-only bridge to the manager's dirty flag. The setters here only ever pass True; nothing
    ''' in this class clears the flag.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property
#End Region

#Region " BO Level Properties "
#Region " BO Level Private Instance Variables "
    ''' <summary>
    ''' Each date below uses DateTime.MinValue as its not-set value. The paired Exists_ flag is
    ''' stored by its setter, but the Exists getters derive their answer from the date alone.
    ''' </summary>
    Private PreparedDate_ As Date = DateTime.MinValue
    Private PrepareDateExists_ As Boolean = False
    Private Court_ As Integer = 0
    Private County_ As String = ""
    Private InternalFileNoOrCaseName_ As String = ""
    Private IndexNo_ As String = ""
    Private DocketNo_ As String = ""
    ''' <summary>
    ''' The defaults AttorneyFor 1 and PlaintiffIs 1 match the AttParty_ default of Plaintiff under
    ''' the mapping in SetAttoryParty, so a new object starts consistent without calling it.
    ''' </summary>
    Private AttorneyFor_ As Integer = 1
    Private PlaintiffIs_ As Integer = 1
    Private OtherDefendantFlag_ As Boolean = False
    ''' <summary>
    ''' Codes read by GetFieldData: 1 selects chkResOccupied_W and the wife's address, 2 selects
    ''' chkResOccupied_H and the husband's address, and 3 selects chkResOccupied_B and the wife's
    ''' address. Any other value yields False for the checks and an empty address.
    ''' </summary>
    Private ResidenceOccupiedBy_ As Integer = 0
    Private MarriageDate_ As DateTime = DateTime.MinValue
    Private MarriageDateExists_ As Boolean = False
    Private SeparationDate_ As DateTime = DateTime.MinValue
    Private SeparationDateExists_ As Boolean = False
    Private ComplaintDate_ As DateTime = DateTime.MinValue
    Private ComplaintDateExists_ As Boolean = False
    Private SummonFiledDate_ As DateTime = DateTime.MinValue
    Private SummonFiledDateExists_ As Boolean = False
    Private SummonSrvDate_ As DateTime = DateTime.MinValue
    Private SummonSrvDateExists_ As Boolean = False
    Private DivorceDate_ As DateTime = DateTime.MinValue
    Private DivorceDateExists_ As Boolean = False
    Private MarriagePerformedBy_ As Boolean = False
    Private MarriageCity_ As String = ""
    Private MarriageZip_ As String = ""
    Private MarriageCounty_ As String = ""
    Private MarriageState_ As String = ""
    Private CruelAndInhumanTreatmentFlag_ As Boolean = False
    Private AbandonmentFlag_ As Boolean = False
    Private ConfinementInPrisonFlag_ As Boolean = False
    Private AdulteryFlag_ As Boolean = False
    Private JudgmentOfSeparationFlag_ As Boolean = False
    Private SeparationAgreementFlag_ As Boolean = False
    Private BreakdownInRelationshipFlag_ As Boolean = False
    Private BasisOfVenue_ As String = ""
    Private AddGroundNotes_ As String = ""
    Private OtherReliefNotes_ As String = ""
    Private Notes_ As String = ""
    Private AttParty_ As AttorneyParty = AttorneyParty.Plaintiff

#End Region

    ''' <summary>
    ''' Formats with the current culture's short date pattern, so a date that is not set reads as
    ''' the short form of DateTime.MinValue instead of an empty string.
    ''' </summary>
    Public Property PreparedDate() As String
        Get
            Return PreparedDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Comparing short strings ignores the time of day, so re-entering the same date does
            ' not mark the case dirty. CDate throws on text that is not a date, and it does so
            ' before any state changes.
            If Me.PreparedDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                ' Round-tripping through ToShortDateString drops the time. For example, 3/5/2010
                ' 14:30 is stored as 3/5/2010 00:00, so later comparisons and saved values carry
                ' only the date.
                PreparedDate_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads True whenever the date differs from DateTime.MinValue, whatever the stored flag says.
    ''' Setting True alone therefore leaves it False until a date is assigned.
    ''' </summary>
    Public Property PrepareDateExists() As Boolean
        Get
            Return (Not Me.PreparedDate_.ToShortDateString = DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If (Me.PrepareDateExists_ <> Value) Then
                MarkDirty = True
                Me.PrepareDateExists_ = Value
            End If
            ' Clearing the flag resets the date through the PreparedDate setter, which marks the
            ' case dirty only if a date was actually set. This runs on every False assignment,
            ' even when the flag was already False.
            If Me.PrepareDateExists_ = False Then
                Me.PreparedDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property

    ''' <summary>
    ''' The court code also selects captions: 0 or 1 gives Plaintiff and Defendant wording, while
    ''' any other code gives Petitioner and Respondent. GetFieldData names only codes 1 and 2.
    ''' </summary>
    Public Property Court() As Integer
        Get
            Return Court_
        End Get
        Set(ByVal Value As Integer)
            If Court_ <> Value Then
                MarkDirty = True
                Court_ = Value
            End If
        End Set
    End Property

    Public Property County() As String
        Get
            Return County_
        End Get
        Set(ByVal Value As String)
            If County_ <> Value Then
                MarkDirty = True
                County_ = Value
            End If
        End Set
    End Property

    Public Property InternalFileNoOrCaseName() As String
        Get
            Return Me.InternalFileNoOrCaseName_
        End Get
        Set(ByVal Value As String)
            If Me.InternalFileNoOrCaseName_ <> Value Then
                MarkDirty = True
                InternalFileNoOrCaseName_ = Value
            End If
        End Set
    End Property

    Public Property IndexNo() As String
        Get
            Return Me.IndexNo_
        End Get
        Set(ByVal Value As String)
            If Me.IndexNo_ <> Value Then
                MarkDirty = True
                Me.IndexNo_ = Value
            End If
        End Set
    End Property

    Public Property DocketNo() As String
        Get
            Return DocketNo_
        End Get
        Set(ByVal Value As String)
            If Me.DocketNo_ <> Value Then
                MarkDirty = True
                Me.DocketNo_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' A change here immediately recomputes AttParty, so the role always follows the side the
    ''' attorney represents. Values 1 and 2 are the only ones SetAttoryParty and the attorney
    ''' lookups act on.
    ''' </summary>
    Public Property AttorneyFor() As Integer
        Get
            Return Me.AttorneyFor_
        End Get
        Set(ByVal Value As Integer)
            If Me.AttorneyFor_ <> Value Then
                MarkDirty = True
                Me.AttorneyFor_ = Value
                SetAttoryParty()
            End If
        End Set
    End Property

    ''' <summary>
    ''' When AttorneyFor is 1 or 2, SetAttoryParty overwrites any assigned value with the derived
    ''' role, so a direct assignment only sticks for other AttorneyFor values. The recursion ends
    ''' because the nested call finds the value already equal and does nothing.
    ''' </summary>
    Public Property AttParty() As AttorneyParty
        Get
            Return Me.AttParty_
        End Get
        Set(ByVal Value As AttorneyParty)
            If Me.AttParty_ <> Value Then
                MarkDirty = True
                Me.AttParty_ = Value
                SetAttoryParty()
            End If
        End Set
    End Property

    Public Property PlaintiffIs() As Integer
        Get
            Return Me.PlaintiffIs_
        End Get
        Set(ByVal Value As Integer)
            ' Order matters here. First the petitioner object is refreshed from the new value.
            ' Next the worksheet child support parties are reset, except while
            ' Manager_.LoadingData is True. Last the attorney role is recomputed against the new
            ' plaintiff. Assigning the current value runs none of these steps.
            If Me.PlaintiffIs_ <> Value Then
                MarkDirty = True
                Me.PlaintiffIs_ = Value
                SetPetitionerBO()
                If Not Manager_.LoadingData Then
                    ResetAllWS_CSParties()
                End If
                SetAttoryParty()
            End If
        End Set
    End Property

    Public Property OtherDefendantFlag() As Boolean
        Get
            Return Me.OtherDefendantFlag_
        End Get
        Set(ByVal Value As Boolean)
            If Me.OtherDefendantFlag_ <> Value Then
                MarkDirty = True
                Me.OtherDefendantFlag_ = Value
            End If
        End Set
    End Property

    Public Property ResidenceOccupiedBy() As Integer
        Get
            Return Me.ResidenceOccupiedBy_
        End Get
        Set(ByVal Value As Integer)
            If Me.ResidenceOccupiedBy_ <> Value Then
                MarkDirty = True
                Me.ResidenceOccupiedBy_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same short-date handling as PreparedDate. The MarriageDate field tag returns this
    ''' text only while MarriageDateExists is True.
    ''' </summary>
    Public Property MarriageDate() As String
        Get
            Return Me.MarriageDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Me.MarriageDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Me.MarriageDate_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property

    Public Property MarriageDateExists() As Boolean
        Get
            Return (Not Me.MarriageDate_.ToShortDateString = DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If (Me.MarriageDateExists_ <> Value) Then
                MarkDirty = True
                Me.MarriageDateExists_ = Value
            End If
            ' Clearing resets the marriage date to MinValue. The MarriageDate field tag then
            ' yields an empty string instead of the MinValue text.
            If Me.MarriageDateExists_ = False Then
                Me.MarriageDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property SeparationDate() As String
        Get
            Return Me.SeparationDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Me.SeparationDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Me.SeparationDate_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property SeparationDateExists() As Boolean
        Get
            Return (Not Me.SeparationDate_.ToShortDateString = DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If (Me.SeparationDateExists_ <> Value) Then
                MarkDirty = True
                Me.SeparationDateExists_ = Value
            End If
            If Me.SeparationDateExists_ = False Then
                ' As with the other dates, the SepDate field tag reports an empty string after
                ' this reset.
                Me.SeparationDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property ComplaintDate() As String
        Get
            Return Me.ComplaintDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Me.ComplaintDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Me.ComplaintDate_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property ComplaintDateExists() As Boolean
        Get
            Return (Not Me.ComplaintDate_.ToShortDateString = DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If (Me.ComplaintDateExists_ <> Value) Then
                MarkDirty = True
                Me.ComplaintDateExists_ = Value
            End If
            If Me.ComplaintDateExists_ = False Then
                ' After this reset the ComplaintDate field tag yields an empty string.
                Me.ComplaintDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property SummonFiledDate() As String
        Get
            Return Me.SummonFiledDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Me.SummonFiledDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Me.SummonFiledDate_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property SummonFiledDateExists() As Boolean
        Get
            Return (Not Me.SummonFiledDate_.ToShortDateString = DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If (Me.SummonFiledDateExists_ <> Value) Then
                MarkDirty = True
                Me.SummonFiledDateExists_ = Value
            End If
            If Me.SummonFiledDateExists_ = False Then
                ' After this reset the SummonFiledDate field tag yields an empty string.
                Me.SummonFiledDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property SummonSrvDate() As String
        Get
            Return Me.SummonSrvDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Me.SummonSrvDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Me.SummonSrvDate_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property SummonSrvDateExists() As Boolean
        Get
            Return (Not Me.SummonSrvDate_.ToShortDateString = DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If (Me.SummonSrvDateExists_ <> Value) Then
                MarkDirty = True
                Me.SummonSrvDateExists_ = Value
            End If
            If Me.SummonSrvDateExists_ = False Then
                ' After this reset the SummonSrvDate field tag yields an empty string.
                Me.SummonSrvDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property DivorceDate() As String
        Get
            Return Me.DivorceDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Me.DivorceDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Me.DivorceDate_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property DivorceDateExists() As Boolean
        Get
            Return (Not Me.DivorceDate_.ToShortDateString = DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If (Me.DivorceDateExists_ <> Value) Then
                MarkDirty = True
                Me.DivorceDateExists_ = Value
            End If
            If Me.DivorceDateExists_ = False Then
                ' After this reset the DivorceDate field tag yields an empty string.
                Me.DivorceDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property

    ''' <summary>
    ''' Boolean reported by the chkMarriagePerformedBy field tag as the text "True" or "False".
    ''' </summary>
    Public Property MarriagePerformedBy() As Boolean
        Get
            Return Me.MarriagePerformedBy_
        End Get
        Set(ByVal Value As Boolean)
            If Me.MarriagePerformedBy_ <> Value Then
                MarkDirty = True
                Me.MarriagePerformedBy_ = Value
            End If
        End Set
    End Property

    Public Property MarriageCity() As String
        Get
            Return Me.MarriageCity_
        End Get
        Set(ByVal Value As String)
            If Me.MarriageCity_ <> Value Then
                MarkDirty = True
                Me.MarriageCity_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as entered. Formatting is applied only on output, through GetFormattedZip for the
    ''' MarriageZip tag and getFullAddress for MarriagePlace.
    ''' </summary>
    Public Property MarriageZip() As String
        Get
            Return Me.MarriageZip_
        End Get
        Set(ByVal Value As String)
            If Me.MarriageZip_ <> Value Then
                MarkDirty = True
                Me.MarriageZip_ = Value
            End If
        End Set
    End Property

    Public Property MarriageCounty() As String
        Get
            Return Me.MarriageCounty_
        End Get
        Set(ByVal Value As String)
            If Me.MarriageCounty_ <> Value Then
                MarkDirty = True
                Me.MarriageCounty_ = Value
            End If
        End Set
    End Property

    Public Property MarriageState() As String
        Get
            Return Me.MarriageState_
        End Get
        Set(ByVal Value As String)
            If Me.MarriageState_ <> Value Then
                MarkDirty = True
                Me.MarriageState_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Free text appended after all flagged grounds by GetDivorceGround, and only when it is not
    ''' blank after trimming. The stored value itself is kept untrimmed.
    ''' </summary>
    Public Property AddGroundNotes() As String
        Get
            Return Me.AddGroundNotes_
        End Get
        Set(ByVal Value As String)
            If Me.AddGroundNotes_ <> Value Then
                MarkDirty = True
                Me.AddGroundNotes_ = Value
            End If
        End Set
    End Property
    Public Property OtherReliefNotes() As String
        Get
            Return Me.OtherReliefNotes_
        End Get
        Set(ByVal Value As String)
            If Me.OtherReliefNotes_ <> Value Then
                MarkDirty = True
                Me.OtherReliefNotes_ = Value
            End If
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return Me.Notes_
        End Get
        Set(ByVal Value As String)
            If Me.Notes_ <> Value Then
                MarkDirty = True
                Me.Notes_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Each ground flag from here through BreakdownInRelationshipFlag adds one fixed text in
    ''' GetDivorceGround, in the order these properties are declared.
    ''' </summary>
    Public Property CruelAndInhumanTreatmentFlag() As Boolean
        Get
            Return CruelAndInhumanTreatmentFlag_
        End Get
        Set(ByVal Value As Boolean)
            If CruelAndInhumanTreatmentFlag_ <> Value Then
                MarkDirty = True
                CruelAndInhumanTreatmentFlag_ = Value
            End If
        End Set
    End Property

    Public Property AbandonmentFlag() As Boolean
        Get
            Return AbandonmentFlag_
        End Get
        Set(ByVal Value As Boolean)
            If AbandonmentFlag_ <> Value Then
                MarkDirty = True
                AbandonmentFlag_ = Value
            End If
        End Set
    End Property

    Public Property ConfinementInPrisonFlag() As Boolean
        Get
            Return ConfinementInPrisonFlag_
        End Get
        Set(ByVal Value As Boolean)
            If ConfinementInPrisonFlag_ <> Value Then
                MarkDirty = True
                ConfinementInPrisonFlag_ = Value
            End If
        End Set
    End Property

    Public Property AdulteryFlag() As Boolean
        Get
            Return AdulteryFlag_
        End Get
        Set(ByVal Value As Boolean)
            If AdulteryFlag_ <> Value Then
                MarkDirty = True
                AdulteryFlag_ = Value
            End If
        End Set
    End Property

    Public Property JudgmentOfSeparationFlag() As Boolean
        Get
            Return JudgmentOfSeparationFlag_
        End Get
        Set(ByVal Value As Boolean)
            If JudgmentOfSeparationFlag_ <> Value Then
                MarkDirty = True
                JudgmentOfSeparationFlag_ = Value
            End If
        End Set
    End Property

    Public Property SeparationAgreementFlag() As Boolean
        Get
            Return SeparationAgreementFlag_
        End Get
        Set(ByVal Value As Boolean)
            If SeparationAgreementFlag_ <> Value Then
                MarkDirty = True
                SeparationAgreementFlag_ = Value
            End If
        End Set
    End Property

    Public Property BreakdownInRelationshipFlag() As Boolean
        Get
            Return BreakdownInRelationshipFlag_
        End Get
        Set(ByVal Value As Boolean)
            If BreakdownInRelationshipFlag_ <> Value Then
                MarkDirty = True
                BreakdownInRelationshipFlag_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Returned unchanged by the BasisVenue field tag and saved as the BasisVenue attribute.
    ''' </summary>
    Public Property BasisOfVenue() As String
        Get
            Return BasisOfVenue_
        End Get
        Set(ByVal Value As String)
            If BasisOfVenue_ <> Value Then
                MarkDirty = True
                BasisOfVenue_ = Value
            End If
        End Set
    End Property
#End Region

#End Region

#Region " Methods "
    ''' <summary>
    ''' Maps PlaintiffIs to a party object: 1 gives the husband, 2 gives the wife, and any other
    ''' value gives the other-plaintiff object. The PlaintiffIs setter calls this only on a change,
    ''' so keeping the default 1 leaves PetitionerIs_ Nothing unless this is called directly.
    ''' </summary>
    Friend Sub SetPetitionerBO()
        If PlaintiffIs = 1 Then
            PetitionerIs_ = Manager_.HusbandInfoBO
        ElseIf PlaintiffIs = 2 Then
            PetitionerIs_ = Manager_.WifeInfoBO
        Else
            PetitionerIs_ = Manager_.PlaintiffOtherInfoBO
        End If
    End Sub

    ''' <summary>
    ''' Asks the child support object of each spousal worksheet held by the manager to reset its
    ''' parties. An empty worksheet list does nothing.
    ''' </summary>
    Private Sub ResetAllWS_CSParties()
        Dim CurrentSpousalWS As SpousalWS = Nothing
        For Each CurrentSpousalWS In Manager_.SpousalWorksheets.WorksheetsList
            CurrentSpousalWS.ChildSupportBO.ResetCSParties()
        Next
    End Sub

    ''' <summary>
    ''' The manager's writer must be open and positioned where a child element is allowed. This
    ''' writes one GI element with every value as an attribute. Integers and Booleans are converted
    ''' to text implicitly, so Court 2 becomes "2" and a flag becomes "True". AttParty is not
    ''' written because it is derived from AttorneyFor and PlaintiffIs.
    ''' </summary>
    Friend Sub Save()
        Dim theWriter As XmlTextWriter = Manager_.TextWriter

        theWriter.WriteStartElement("GI")
        ' Some attribute names differ from the property names, such as PrepareDate, Petitioner_Es,
        ' IsDefOther and SeperationDate. Renaming any of them changes the saved format. Dates that
        ' are not set are written as the MinValue short date.
        theWriter.WriteAttributeString("PrepareDate", Me.PreparedDate)
        theWriter.WriteAttributeString("Court", Court)
        theWriter.WriteAttributeString("County", County)
        theWriter.WriteAttributeString("InternalFileNo_CaseName", InternalFileNoOrCaseName)
        theWriter.WriteAttributeString("IndexNo", Me.IndexNo)
        theWriter.WriteAttributeString("DocketNo", Me.DocketNo)
        theWriter.WriteAttributeString("AttFor", Me.AttorneyFor)
        theWriter.WriteAttributeString("Petitioner_Es", Me.PlaintiffIs)
        theWriter.WriteAttributeString("IsDefOther", Me.OtherDefendantFlag)
        theWriter.WriteAttributeString("ResidenceOccupiedBy", Me.ResidenceOccupiedBy)
        theWriter.WriteAttributeString("MarriageDate", Me.MarriageDate())
        theWriter.WriteAttributeString("SeperationDate", Me.SeparationDate())
        theWriter.WriteAttributeString("ComplaintDate", Me.ComplaintDate())
        theWriter.WriteAttributeString("SummonFiledDate", Me.SummonFiledDate())
        theWriter.WriteAttributeString("SummonSrvDate", Me.SummonSrvDate())
        theWriter.WriteAttributeString("DivorceDate", Me.DivorceDate())
        theWriter.WriteAttributeString("MarriagePerformedBy", Me.MarriagePerformedBy)
        theWriter.WriteAttributeString("MarriageCity", Me.MarriageCity)
        theWriter.WriteAttributeString("MarriageZip", Me.MarriageZip)
        theWriter.WriteAttributeString("MarriageCounty", Me.MarriageCounty)
        theWriter.WriteAttributeString("MarriageState", Me.MarriageState)
        theWriter.WriteAttributeString("CruelTreatment", Me.CruelAndInhumanTreatmentFlag)
        theWriter.WriteAttributeString("Abandonment", Me.AbandonmentFlag)
        theWriter.WriteAttributeString("Confinement", Me.ConfinementInPrisonFlag)
        theWriter.WriteAttributeString("Adultery", Me.AdulteryFlag)
        theWriter.WriteAttributeString("SeparationJudgment", Me.JudgmentOfSeparationFlag)
        theWriter.WriteAttributeString("SeparationAgreement", Me.SeparationAgreementFlag)
        theWriter.WriteAttributeString("BreakDown", Me.BreakdownInRelationshipFlag)
        theWriter.WriteAttributeString("BasisVenue", Me.BasisOfVenue)
        theWriter.WriteAttributeString("AddGroundNotes", Me.AddGroundNotes)
        theWriter.WriteAttributeString("OtherReliefNotes", Me.OtherReliefNotes)
        theWriter.WriteAttributeString("GeneralInfoNotes", Me.Notes)
        theWriter.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Worked cases: AttorneyFor 1 with PlaintiffIs 1 gives Plaintiff, and with PlaintiffIs 2 gives
    ''' Defendent. AttorneyFor 2 with PlaintiffIs 1 gives Defendent, and with PlaintiffIs 2 gives
    ''' Plaintiff. Any PlaintiffIs other than 1 falls into the Else branch, and any other
    ''' AttorneyFor leaves AttParty unchanged.
    ''' </summary>
    Private Sub SetAttoryParty()
        Select Case Me.AttorneyFor
            Case 1 'Plaintiff
                If Me.PlaintiffIs = 1 Then
                    AttParty = AttorneyParty.Plaintiff
                Else
                    AttParty = AttorneyParty.Defendent
                End If
            Case 2 'Defendant
                If Me.PlaintiffIs = 1 Then
                    AttParty = AttorneyParty.Defendent
                Else
                    AttParty = AttorneyParty.Plaintiff
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Default indexed property that turns a section tag and a field tag into text. "YP" and "OP"
    ''' answer party questions relative to AttorneyFor, "PLAtt" and "DEAtt" delegate to an attorney
    ''' object, and any other section reads case-wide fields. A pair that matches no case leaves
    ''' ReturnValue Nothing and throws, so branches that can legitimately have no value assign ""
    ''' first.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim ReturnValue As String = Nothing
            Select Case SubObjName1
                Case "YP"
                    Select Case FieldName
                        Case "PorD"
                            ' Gives the caption for the side chosen by AttorneyFor, with the court
                            ' deciding the wording. AttorneyFor other than 1 or 2 gives "".
                            ReturnValue = GetClientPorDStatus()
                        Case "chkPlaintiff"
                            'True if attorney for Plaintiff
                            ReturnValue = CStr(AttorneyFor = 1)
                        Case "chkDefendant"
                            'True if attorney for Defendant
                            ReturnValue = CStr(AttorneyFor = 2)
                        Case "chkHusband"
                            'True if attorney for Husband
                            ReturnValue = CStr(False)
                            ' AttorneyFor 3 is treated like 1 here. For example, AttorneyFor 2
                            ' with PlaintiffIs 2 gives "True", and AttorneyFor 0 keeps "False".
                            If AttorneyFor = 1 Or AttorneyFor = 3 Then
                                ReturnValue = CStr(PlaintiffIs = 1)
                            ElseIf AttorneyFor = 2 Then
                                ReturnValue = CStr(PlaintiffIs = 2)
                            End If
                        Case "HorW"
                            ReturnValue = ""
                            ' For example, AttorneyFor 1 with PlaintiffIs 2 gives "Wife", and
                            ' AttorneyFor 2 with PlaintiffIs 2 gives "Husband". PlaintiffIs 3, or
                            ' AttorneyFor 0, gives "".
                            If AttorneyFor = 1 Or AttorneyFor = 3 Then
                                If PlaintiffIs = 2 Then
                                    ReturnValue = "Wife"
                                ElseIf PlaintiffIs = 1 Then
                                    ReturnValue = "Husband"
                                End If
                            ElseIf AttorneyFor = 2 Then
                                If PlaintiffIs = 2 Then
                                    ReturnValue = "Husband"
                                ElseIf PlaintiffIs = 1 Then
                                    ReturnValue = "Wife"
                                End If
                            End If
                    End Select
                ' Relative to "YP", this section swaps the plaintiff and defendant checks and
                ' names the other spouse for chkHusband and HorW when PlaintiffIs is 1 or 2. With
                ' AttorneyFor 3, both sections give "False" for chkPlaintiff and chkDefendant.
                Case "OP"
                    Select Case FieldName
                        Case "PorD"
                            ReturnValue = GetOtherPartyPorDStatus()
                        Case "chkPlaintiff"
                            'True if attorney for Plaintiff
                            ReturnValue = CStr(AttorneyFor = 2)
                        Case "chkDefendant"
                            'True if attorney for Defendant
                            ReturnValue = CStr(AttorneyFor = 1)
                        Case "chkHusband"
                            'True if attorney for Husband
                            ReturnValue = CStr(False)
                            If AttorneyFor = 1 Or AttorneyFor = 3 Then
                                ReturnValue = CStr(PlaintiffIs = 2)
                            ElseIf AttorneyFor = 2 Then
                                ReturnValue = CStr(PlaintiffIs = 1)
                            End If
                        Case "HorW" 'Use in Representation Agreement in place of Attorney H/W; since the Attorney's H/W field
                            'may or may not be entered by user.But General Info contain H/W field that is always available.
                            ReturnValue = ""
                            If AttorneyFor = 1 Or AttorneyFor = 3 Then
                                If PlaintiffIs = 2 Then
                                    ReturnValue = "Husband"
                                ElseIf PlaintiffIs = 1 Then
                                    ReturnValue = "Wife"
                                End If
                            ElseIf AttorneyFor = 2 Then 'Attorney for defendant
                                If PlaintiffIs = 2 Then
                                    ReturnValue = "Wife"
                                ElseIf PlaintiffIs = 1 Then
                                    ReturnValue = "Husband"
                                End If
                            End If
                    End Select
                ' Uses the plaintiff-side attorney chosen by GetPlaintiffAttorney and passes an
                ' empty section tag. With AttorneyFor outside 1 and 2 there is no attorney, and
                ' the result stays "".
                Case "PLAtt"
                    ReturnValue = ""
                    Dim CurrentAttorneyInfo As AttorneyInfo = GetPlaintiffAttorney
                    If Not CurrentAttorneyInfo Is Nothing Then
                        ReturnValue = CurrentAttorneyInfo("", FieldName)
                    End If

                Case "DEAtt"
                    ReturnValue = ""
                    Dim CurrentAttorneyInfo As AttorneyInfo = GetDefendantAttorney
                    If Not CurrentAttorneyInfo Is Nothing Then
                        ' Here the section tag "DEAtt" itself is passed on together with the field
                        ' tag. The attorney object's own indexer decides the result.
                        ReturnValue = CurrentAttorneyInfo(SubObjName1, FieldName)
                    End If
                Case Else
                    Select Case FieldName
                        Case "chkPL_H"
                            ReturnValue = CStr(PlaintiffIs = 1)
                        ' Gives False whenever another party is flagged as defendant. Otherwise it
                        ' is True only when the wife is plaintiff, that is, PlaintiffIs 2.
                        Case "chkDE_H"
                            ReturnValue = CStr(False)
                            If OtherDefendantFlag = False Then
                                ReturnValue = CStr(PlaintiffIs = 2)
                            End If
                        Case "County"
                            ' Upper-cased for display only; the stored county keeps its original
                            ' case.
                            ReturnValue = Me.County.ToUpper()
                        Case "Court"
                            ' Court 1 gives "SUPREME COURT OF NEW YORK" and 2 gives the family
                            ' court name in upper case. Any other code gives "", and that value
                            ' survives ToUpper unchanged.
                            Select Case Court
                                Case 2
                                    ReturnValue = "Family Court of the State of New York"
                                Case 1
                                    ReturnValue = "Supreme Court of New York"
                                Case Else
                                    ReturnValue = ""
                            End Select
                            ReturnValue = ReturnValue.ToUpper()
                        Case "FileNum"
                            ReturnValue = InternalFileNoOrCaseName
                        Case "DocketNo"
                            ReturnValue = DocketNo
                        Case "IndexNo"
                            ReturnValue = IndexNo
                        Case "Plaintiff"
                            ReturnValue = GetPlaintiffName()
                        Case "Defendant"
                            ReturnValue = GetDefendantName()
                        Case "SubByPOrD" 'Subject By Petitioner Or Defendant
                            ReturnValue = ""
                            ' Gives the enum member name as text for AttorneyFor 1 or 2, and ""
                            ' otherwise.
                            Select Case AttorneyFor
                                Case 1
                                    ReturnValue = AttForType.Plaintiff.ToString
                                Case 2
                                    ReturnValue = AttForType.Defendant.ToString
                            End Select
                        Case "chkSubByPlaintiff" 'True if Subject is Plaintiff
                            ' The Boolean assigned here and in the similar cases below is
                            ' converted to the string "True" or "False".
                            Select Case AttorneyFor
                                Case 1
                                    ReturnValue = True
                                Case Else
                                    ReturnValue = False
                            End Select

                        Case "chkSubByDefendant" 'True if Subject is Defendant
                            Select Case AttorneyFor
                                Case 2
                                    ReturnValue = True
                                Case Else
                                    ReturnValue = False
                            End Select

                        Case "chkResOccupied_H"
                            Select Case ResidenceOccupiedBy
                                Case 2
                                    ReturnValue = True
                                Case Else
                                    ReturnValue = False
                            End Select
                        Case "chkResOccupied_W"
                            Select Case ResidenceOccupiedBy
                                Case 1
                                    ReturnValue = True
                                Case Else
                                    ReturnValue = False
                            End Select
                        Case "chkResOccupied_B"
                            Select Case ResidenceOccupiedBy
                                Case 3
                                    ReturnValue = True
                                Case Else
                                    ReturnValue = False
                            End Select

                        Case "PlaintiffOrDefendantName"
                            Select Case AttorneyFor
                                Case 1
                                    ReturnValue = GetPlaintiffName()
                                Case 2
                                    ReturnValue = GetDefendantName()
                                Case Else
                                    ReturnValue = ""
                            End Select

                        Case "ComplaintDate"
                            ReturnValue = ""
                            If ComplaintDateExists Then
                                ReturnValue = ComplaintDate
                            End If
                        Case "MarriageDate"
                            ReturnValue = ""
                            If MarriageDateExists Then
                                ReturnValue = MarriageDate
                            End If
                        Case "SepDate"
                            ReturnValue = ""
                            If SeparationDateExists Then
                                ReturnValue = SeparationDate
                            End If
                        Case "SummonFiledDate"
                            ReturnValue = ""
                            If SummonFiledDateExists Then
                                ReturnValue = SummonFiledDate
                            End If

                        Case "SummonSrvDate"
                            ReturnValue = ""
                            If SummonSrvDateExists Then
                                ReturnValue = SummonSrvDate
                            End If
                        Case "DivorceDate"
                            ReturnValue = ""
                            If DivorceDateExists Then
                                ReturnValue = DivorceDate
                            End If
                        Case "chkMarriagePerformedBy"
                            ReturnValue = MarriagePerformedBy
                        Case "MarriageCity"
                            ReturnValue = MarriageCity
                        Case "MarriageZip"
                            ReturnValue = GetFormattedZip(MarriageZip)
                        Case "MarriageCounty"
                            ReturnValue = MarriageCounty
                        Case "MarriageState"
                            ReturnValue = MarriageState
                        Case "MarriagePlace"
                            ReturnValue = getFullAddress("", "", MarriageCity, MarriageState, MarriageZip)
                        Case "ResiVAdd", "ResiHAdd"
                            ReturnValue = ""
                            ' The field tag picks which address key, "VAddress" or "HAddress", is
                            ' requested from the party object, using an empty section tag. Codes 1
                            ' and 3 both read the wife's record.
                            Dim VHSelection As String = "VAddress"
                            If FieldName = "ResiHAdd" Then
                                VHSelection = "HAddress"
                            End If
                            Select Case ResidenceOccupiedBy
                                Case 1, 3
                                    ReturnValue = Me.Manager_.WifeInfoBO("", VHSelection)
                                Case 2
                                    ReturnValue = Me.Manager_.HusbandInfoBO("", VHSelection)
                                Case Else
                                    ReturnValue = ""
                            End Select
                        Case "DivorceGroundH", "DivorceGroundV"
                            ' DivorceGroundV lists the grounds one per line, while DivorceGroundH
                            ' joins them with a comma and a space.
                            ReturnValue = GetDivorceGround(FieldName = "DivorceGroundV")
                        Case "BasisVenue"
                            ReturnValue = BasisOfVenue
                        Case "OtherReliefNotes"
                            ReturnValue = OtherReliefNotes
                        Case "Notes_Label"
                            ' For example, Notes of "  call back  " gives "General Info", a
                            ' newline, then "call back". Notes that are only whitespace give "".
                            If Notes.Trim.Length > 0 Then
                                ReturnValue = GenNotesLblValue + ControlChars.NewLine + Notes.Trim
                            Else
                                ReturnValue = ""
                            End If
                        Case "ClientPLorDE"
                            ReturnValue = GetClientPorDStatus()
                        Case "PlaintiffLabel"
                            ReturnValue = GetPlaintiffCaption()
                        Case "DefendantLabel"
                            ReturnValue = GetDefendantCaption()
                        Case "PL_HorW"
                            ReturnValue = ""
                            ' Names the plaintiff's spouse role from PlaintiffIs. DE_HorW below
                            ' gives the opposite role, and any value other than 1 or 2 gives "" in
                            ' both.
                            If PlaintiffIs = 2 Then
                                ReturnValue = "Wife"
                            ElseIf PlaintiffIs = 1 Then
                                ReturnValue = "Husband"
                            End If
                        Case "DE_HorW"
                            ReturnValue = ""
                            If PlaintiffIs = 2 Then
                                ReturnValue = "Husband"
                            ElseIf PlaintiffIs = 1 Then
                                ReturnValue = "Wife"
                            End If
                        Case "PlaintiffIsMF"
                            ReturnValue = ""
                            ' PlaintiffIsMF and DefendantIsMF always give opposite letters for
                            ' PlaintiffIs 1 or 2, and "" for any other value.
                            If PlaintiffIs = 1 Then
                                ReturnValue = "F"
                            ElseIf PlaintiffIs = 2 Then
                                ReturnValue = "M"
                            End If
                        Case "DefendantIsMF"
                            ReturnValue = ""
                            If PlaintiffIs = 1 Then
                                ReturnValue = "M"
                            ElseIf PlaintiffIs = 2 Then
                                ReturnValue = "F"
                            End If
                        Case "PLYr"
                            ' These three tags return fixed values that do not depend on case
                            ' data. Under the currency pattern, 10890 formats as "$10,890".
                            ReturnValue = CStr(2011)
                        Case "PLAmt"
                            ReturnValue = Format(10890, "$#,##0;($-#,##0)")
                        Case "SSRAmt"
                            ReturnValue = Format(14702, "$#,##0;($-#,##0)")
                    End Select

            End Select

            ' Reached when the section or field tag matched no case. The message names only the
            ' field tag.
            If ReturnValue Is Nothing Then
                Throw New Exception(FieldName + " Not a valid field tag.")
            End If
            Return ReturnValue
        End Get
    End Property
    ''' <summary>
    ''' Court 0, which is the default, or 1 gives the Plaintiff wording; any other court code gives
    ''' Petitioner. GetClientPorDStatus and GetOtherPartyPorDStatus build on this and the defendant
    ''' caption below.
    ''' </summary>
    Friend ReadOnly Property GetPlaintiffCaption() As String
        Get
            Dim ReturnValue As String = ""
            If Court = 0 Or Court = 1 Then
                ReturnValue = "Plaintiff"
            Else
                ReturnValue = "Petitioner"
            End If
            Return ReturnValue
        End Get
    End Property

    ''' <summary>
    ''' Mirrors GetPlaintiffCaption with the same court test, so the two captions always come in the
    ''' pairs Plaintiff/Defendant or Petitioner/Respondent.
    ''' </summary>
    Friend ReadOnly Property GetDefendantCaption() As String
        Get
            Dim ReturnValue As String = ""
            If Court = 0 Or Court = 1 Then
                ReturnValue = "Defendant"
            Else
                ReturnValue = "Respondent"
            End If
            Return ReturnValue
        End Get
    End Property


    ''' <summary>
    ''' AttorneyFor 1 treats the case's own attorney as the plaintiff's and the other attorney as
    ''' opposing. AttorneyFor 2 reverses this. Any other value returns Nothing, which callers turn
    ''' into "".
    ''' </summary>
    Private ReadOnly Property GetPlaintiffAttorney() As AttorneyInfo
        Get
            Dim ReturnValue As AttorneyInfo = Nothing
            If AttorneyFor = 1 Then
                ReturnValue = Manager_.AttorneyInfoBO
            ElseIf AttorneyFor = 2 Then
                ReturnValue = Manager_.OtherAttorneyBO
            End If
            Return ReturnValue
        End Get
    End Property

    ''' <summary>
    ''' Reverse of GetPlaintiffAttorney for the same AttorneyFor value, so the two never return the
    ''' same attorney object.
    ''' </summary>
    Private ReadOnly Property GetDefendantAttorney() As AttorneyInfo
        Get
            Dim ReturnValue As AttorneyInfo = Nothing
            If AttorneyFor = 1 Then
                ReturnValue = Manager_.OtherAttorneyBO
            ElseIf AttorneyFor = 2 Then
                ReturnValue = Manager_.AttorneyInfoBO
            End If
            Return ReturnValue
        End Get
    End Property

    ''' <summary>
    ''' Gives the caption of the side named by AttorneyFor. Example: AttorneyFor 2 in Court 2 gives
    ''' "Respondent".
    ''' </summary>
    Private Function GetClientPorDStatus() As String
        Dim ReturnValue As String = ""
        Select Case AttorneyFor
            Case 1
                ReturnValue = GetPlaintiffCaption()
            Case 2
                ReturnValue = GetDefendantCaption()
        End Select
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Gives the caption of the side opposite AttorneyFor. Example: AttorneyFor 1 in Court 1 gives
    ''' "Defendant".
    ''' </summary>
    Private Function GetOtherPartyPorDStatus() As String
        Dim ReturnValue As String = ""
        Select Case AttorneyFor
            Case 1
                ReturnValue = GetDefendantCaption()
            Case 2
                ReturnValue = GetPlaintiffCaption()
        End Select
        Return ReturnValue
    End Function

    ''' <summary>
    ''' A flagged other defendant takes precedence. Otherwise the defendant is the spouse opposite
    ''' PlaintiffIs: 1 gives the wife and 2 gives the husband. Any other PlaintiffIs without the
    ''' flag gives "".
    ''' </summary>
    Private Function GetDefendantName() As String
        Dim ReturnValue As String = ""
        If OtherDefendantFlag = True Then
            With Manager_.DefendantOtherInfoBO
                ReturnValue = Manager_.PrintBO.GetFullName(.Name1, .MiddleInitial, .Name2)
            End With
        Else
            Select Case PlaintiffIs
                Case 1
                    With Manager_.WifeInfoBO
                        ReturnValue = Manager_.PrintBO.GetFullName(.Name1, .MiddleInitial, .Name2)
                    End With
                Case 2
                    With Manager_.HusbandInfoBO
                        ReturnValue = Manager_.PrintBO.GetFullName(.Name1, .MiddleInitial, .Name2)
                    End With
            End Select
        End If
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Reads the party cached by SetPetitionerBO rather than re-deriving it from PlaintiffIs. It is
    ''' therefore only current after that method has run for the present PlaintiffIs value.
    ''' </summary>
    Private Function GetPlaintiffName() As String
        Dim ReturnValue As String = ""
        With Me.PetitionerIs_
            ReturnValue = Manager_.PrintBO.GetFullName(.Name1, .MiddleInitial, .Name2)
        End With
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Builds the grounds text in fixed order, with custom notes last. Example: abandonment plus
    ''' adultery, with no notes and EachOnSeperateLine False, gives "DRL §170(2) - abandonment, DRL
    ''' §170(4) - adultery". No flags and blank notes give "".
    ''' </summary>
    Private Function GetDivorceGround(ByVal EachOnSeperateLine As Boolean) As String
        Dim ReturnValue As String = ""
        Dim SeperationText As String = ", "
        If EachOnSeperateLine = True Then
            SeperationText = ControlChars.NewLine
        End If
        If CruelAndInhumanTreatmentFlag = True Then
            ' The separator goes only between items. The result is empty before the first ground,
            ' and every ground text appended is non-blank, so this test acts as "not first".
            If ReturnValue.Trim.Length > 0 Then
                ReturnValue += SeperationText
            End If
            ReturnValue += "DRL §170(1) - cruel and inhuman treatment"
        End If
        If AbandonmentFlag = True Then
            If ReturnValue.Trim.Length > 0 Then
                ReturnValue += SeperationText
            End If
            ReturnValue += "DRL §170(2) - abandonment"
        End If
        If ConfinementInPrisonFlag = True Then
            If ReturnValue.Trim.Length > 0 Then
                ReturnValue += SeperationText
            End If
            ReturnValue += "DRL §170(3) - confinement in prison"
        End If
        If AdulteryFlag = True Then
            If ReturnValue.Trim.Length > 0 Then
                ReturnValue += SeperationText
            End If
            ReturnValue += "DRL §170(4) - adultery"
        End If
        If JudgmentOfSeparationFlag = True Then
            If ReturnValue.Trim.Length > 0 Then
                ReturnValue += SeperationText
            End If
            ReturnValue += "DRL §170(5) - living apart one year after separation decree or  judgment of separation"
        End If
        If SeparationAgreementFlag = True Then
            If ReturnValue.Trim.Length > 0 Then
                ReturnValue += SeperationText
            End If
            ReturnValue += "DRL §170(6) - living apart one year after execution of a separation agreement"
        End If
        If BreakdownInRelationshipFlag = True Then
            If ReturnValue.Trim.Length > 0 Then
                ReturnValue += SeperationText
            End If
            ReturnValue += "DRL §170(7) - irretrievable breakdown in relationship"
        End If
        ' Notes are tested trimmed but appended as stored, so surrounding spaces or line breaks in
        ' AddGroundNotes appear in the output.
        If AddGroundNotes.Trim.Length > 0 Then
            If ReturnValue.Trim.Length > 0 Then
                ReturnValue += SeperationText
            End If
            ReturnValue += AddGroundNotes
        End If

        Return ReturnValue
    End Function

    Public Event UserNeedRefresh()

#End Region

End Class
