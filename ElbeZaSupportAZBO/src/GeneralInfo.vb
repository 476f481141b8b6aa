''' <summary>
''' Holds the general facts of one case: court identifiers, which spouse petitions, whom the
''' attorney acts for, key dates, place of marriage and notes. Every real change is recorded on the
''' owning CaseManager's dirty flag, and Save writes the values as one "GI" XML element. Dates are
''' kept as Date values and exposed as short-date strings, with Date.MinValue standing for "no
''' date"; each date has an Exists companion that reads from the date and clears it when set False.
''' Changing PetitionerIs runs PetitionerChanges, which copies the spouses' names into petitioner
''' and respondent slots, raises PetitionerChanged and has the support order and modification
''' objects update their obligors. GetFieldData, the default property, turns a group tag and a field
''' tag into display text by combining these values with the manager's worksheet, spouse, attorney
''' and print objects, and it throws for any tag pair it does not produce.
''' </summary>
Public Class GeneralInfo
    Implements System.ComponentModel.INotifyPropertyChanged

#Region "***Object Field Members***"
    ''' <summary>
    ''' Heading placed before the trimmed Notes text when the "Notes_Label" field is requested;
    ''' blank notes get no heading.
    ''' </summary>
    Private Const GenNotesLblValue As String = "General Info"
    ''' <summary>
    ''' Heading placed before the trimmed MiscNotes text when the "MiscNotes" field is requested,
    ''' under the same blank rule.
    ''' </summary>
    Private Const MiscNotesLblValue As String = "Misc Parties"
    ''' <summary>
    ''' Owning manager, which supplies the dirty flag, XML writer, spouse, attorney, worksheet,
    ''' print and support objects used below. The constructor reads from it at once, so it must not
    ''' be Nothing.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Cached at construction and read again from the manager on each PetitionerChanges call, so a
    ''' spouse object replaced on the manager is picked up there.
    ''' </summary>
    Private HusbandInfoBO_ As HusbandInfo
    Private WifeInfoBO_ As WifeInfo


    ''' <summary>
    ''' Date.MinValue means no prepared date; the Exists getter compares short-date text against
    ''' MinValue's to decide.
    ''' </summary>
    Private PreparedDate_ As Date = Date.MinValue
    ''' <summary>
    ''' Written only by the PrepareDateExists setter; that property's getter reads PreparedDate_
    ''' instead.
    ''' </summary>
    Private PrepareDateExists_ As Boolean = False
    Private County_ As String = ""
    Private InternalFileNoOrCaseName_ As String = ""
    Private CaseNo_ As String = ""
    Private ATLASNo_ As String = ""
    ''' <summary>
    ''' Starts at 1. GetFieldData treats 1 and 2 as opposite sides and groups 3 with 1 for the
    ''' husband/wife tags.
    ''' </summary>
    Private AttorneyFor_ As Integer = 1
    ''' <summary>
    ''' Starts at 1, which makes the husband the petitioner in PetitionerChanges; 2 makes the wife
    ''' the petitioner, and 3 makes GetFieldData use OtherName as the petitioner name.
    ''' </summary>
    Private PetitionerIs_ As Integer = 1
    Private OtherName_ As String = ""
    ''' <summary>
    ''' Starts at 0, which matches no case in the ResiVAdd/ResiHAdd lookup, so those fields read ""
    ''' until this is set to 1, 2 or 3.
    ''' </summary>
    Private ResidenceOccupiedBy_ As Integer = 0
    Private MarriageDate_ As Date = Date.MinValue
    Private MarriageDateExists_ As Boolean = False
    Private SeparationDate_ As Date = Date.MinValue
    Private SeparationDateExists_ As Boolean = False
    Private ComplaintDate_ As Date = Date.MinValue
    Private ComplaintDateExists_ As Boolean = False
    Private SummonDate_ As Date = Date.MinValue
    Private SummonDateExists_ As Boolean = False
    Private DivorceDate_ As Date = Date.MinValue
    Private DivorceDateExists_ As Boolean = False
    ''' <summary>
    ''' These six name slots are filled only by PetitionerChanges; until it first runs they stay "".
    ''' </summary>
    Private PetitionerFN_ As String = ""
    Private PetitionerMN_ As String = ""
    Private PetitionerLN_ As String = ""
    Private RespondentFN_ As String = ""
    Private RespondentMN_ As String = ""
    Private RespondentLN_ As String = ""
    ''' <summary>
    ''' PetitionerChanges raises this with Nothing as both sender and arguments, after the name
    ''' slots are refreshed, so handlers cannot use the arguments.
    ''' </summary>
    Public Event PetitionerChanged As EventHandler
    ''' <summary>
    ''' Raised for County, CaseNo, ATLASNo, PetitionerIs and OtherName with each change, so a
    ''' screen bound to one of them can read it again.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private MarriageCity_ As String = ""
    Private MarriageZip_ As String = ""
    Private MarriageCounty_ As String = ""
    Private MarriageState_ As String = ""
    Private Notes_ As String = ""
    Private MiscNotes_ As String = ""
#End Region

#Region "***Constructor***"
    ''' <summary>
    ''' Reads the spouse objects from Manager immediately, so the manager must already hold
    ''' HusbandInfoBO and WifeInfoBO when this object is built.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        HusbandInfoBO_ = Manager.HusbandInfoBO
        WifeInfoBO_ = Manager.WifeInfoBO
    End Sub
#End Region

#Region "***Properties***"
    ''' <summary>
    ''' Forwards to the manager's flag. Every setter here passes only True and only on a real
    ''' change, so nothing in this class clears the flag.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property
#Region "PreparedDate"
    ''' <summary>
    ''' Exposed as short-date text in the current culture; an unset date reads as Date.MinValue's
    ''' short form, not "".
    ''' </summary>
    Public Property PreparedDate() As String
        Get
            Return PreparedDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)

            ' CDate throws on text that is not a date. Comparing short forms ignores the time of
            ' day, and re-parsing the short form stores the date at midnight. A value whose time
            ' falls on the stored day therefore changes nothing and does not mark the case dirty.
            If PreparedDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                PreparedDate_ = CDate(CDate(Value).ToShortDateString())
            End If
        End Set
    End Property
#End Region


#Region "PrepareDateExists"
    ''' <summary>
    ''' Derived from the stored date rather than PrepareDateExists_: it is True exactly when
    ''' PreparedDate_ falls on a day other than Date.MinValue's.
    ''' </summary>
    Public Property PrepareDateExists() As Boolean
        Get
            Return PreparedDate_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            ' Marks dirty when the flag flips. Setting True leaves the date alone, so the getter
            ' stays False until a date is assigned.
            If PrepareDateExists_ <> Value Then
                MarkDirty = True
                PrepareDateExists_ = Value
            End If
            ' Setting False goes through the PreparedDate setter, which resets the date to
            ' Date.MinValue and marks dirty only if a date was there.
            If PrepareDateExists_ = False Then
                PreparedDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property
#End Region
#Region "County"
    Public Property County() As String
        Get
            Return County_
        End Get
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing and "" alike, so assigning Nothing over an empty
            ' county neither marks dirty nor raises PropertyChanged.
            If County_ <> Value Then
                MarkDirty = True
                County_ = Value
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("County"))
            End If
        End Set
    End Property
#End Region
#Region "InternalFileNoOrCaseName"
    Public Property InternalFileNoOrCaseName() As String
        Get
            Return InternalFileNoOrCaseName_
        End Get
        Set(ByVal Value As String)
            ' Marks dirty only on a real change; the text is stored as given, with no trimming or
            ' checks.
            If InternalFileNoOrCaseName_ <> Value Then
                MarkDirty = True
                InternalFileNoOrCaseName_ = Value
            End If
        End Set
    End Property
#End Region
#Region "CaseNo"
    Public Property CaseNo() As String
        Get
            Return CaseNo_
        End Get
        Set(ByVal Value As String)
            If CaseNo_ <> Value Then
                MarkDirty = True
                CaseNo_ = Value
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("CaseNo"))
            End If
        End Set
    End Property
#End Region
#Region "ATLASNo"
    Public Property ATLASNo() As String
        Get
            Return ATLASNo_
        End Get
        Set(ByVal Value As String)
            If ATLASNo_ <> Value Then
                MarkDirty = True
                ATLASNo_ = Value
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("ATLASNo"))
            End If
        End Set
    End Property
#End Region
#Region "AttorneyFor"
    ''' <summary>
    ''' Only 1, 2 and 3 drive any branch in GetFieldData; other values are accepted here and mostly
    ''' produce "" or "False" there.
    ''' </summary>
    Public Property AttorneyFor() As Integer
        Get
            Return AttorneyFor_
        End Get
        Set(ByVal Value As Integer)
            If AttorneyFor_ <> Value Then
                MarkDirty = True
                AttorneyFor_ = Value
            End If
        End Set
    End Property
#End Region
#Region "PetitionerIs"
    Public Property PetitionerIs() As Integer
        Get
            Return PetitionerIs_
        End Get
        Set(ByVal Value As Integer)
            ' Assigning the current value again does nothing, so the name slots are refreshed only
            ' by a real change here or by a direct PetitionerChanges call.
            If PetitionerIs_ <> Value Then
                MarkDirty = True
                PetitionerIs_ = Value
                ' Runs before PropertyChanged, so listeners reading PetitionerFN and the other
                ' name properties already see the new assignment.
                PetitionerChanges()
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("PetitionerIs"))
            End If
        End Set
    End Property
#End Region
#Region "OtherName"
    Public Property OtherName() As String
        Get
            Return OtherName_
        End Get
        Set(ByVal Value As String)
            If OtherName_ <> Value Then
                MarkDirty = True
                OtherName_ = Value
                RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("OtherName"))
            End If
        End Set
    End Property
#End Region
#Region "ResidenceOccupiedBy"
    Public Property ResidenceOccupiedBy() As Integer
        Get
            Return ResidenceOccupiedBy_
        End Get
        Set(ByVal Value As Integer)
            ' Chooses whose address the ResiVAdd/ResiHAdd fields print; see the lookup in
            ' GetFieldData.
            If ResidenceOccupiedBy_ <> Value Then
                MarkDirty = True
                ResidenceOccupiedBy_ = Value
            End If
        End Set
    End Property
#End Region
#Region "MarriageDate"
    Public Property MarriageDate() As String
        Get
            Return MarriageDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Follows the same rule as PreparedDate: compared and stored by short date, with CDate
            ' throwing on non-date text.
            If MarriageDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                MarriageDate_ = CDate(CDate(Value).ToShortDateString())
            End If
        End Set
    End Property
#End Region
#Region "MarriageDateExists"
    Public Property MarriageDateExists() As Boolean
        Get
            ' True only when MarriageDate_ falls on a day other than Date.MinValue's;
            ' MarriageDateExists_ is not read.
            Return MarriageDate_.ToShortDateString <> Date.MinValue.ToShortDateString

        End Get
        Set(ByVal Value As Boolean)
            If MarriageDateExists_ <> Value Then
                MarkDirty = True
                MarriageDateExists_ = Value
            End If
            ' A False flag clears the date through the setter, so the next Save writes MinValue's
            ' short form for MarriageDate.
            If MarriageDateExists_ = False Then
                MarriageDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property
#End Region
#Region "SeparationDate"
    Public Property SeparationDate() As String
        Get
            Return SeparationDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)

            ' Any time part of the input is dropped before storing, so two inputs on the same day
            ' count as no change.
            If SeparationDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                SeparationDate_ = CDate(CDate(Value).ToShortDateString())
            End If
        End Set
    End Property
#End Region
#Region "SeparationDateExists"
    Public Property SeparationDateExists() As Boolean
        Get
            ' GetFieldData uses this check to print "" for an unset separation date.
            Return SeparationDate_.ToShortDateString <> Date.MinValue.ToShortDateString

        End Get
        Set(ByVal Value As Boolean)
            If SeparationDateExists_ <> Value Then
                MarkDirty = True
                SeparationDateExists_ = Value
            End If
            ' Clearing happens on every False assignment, even when the flag was already False; it
            ' marks dirty only if a date was present.
            If SeparationDateExists_ = False Then
                SeparationDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property
#End Region
#Region "ComplaintDate"
    Public Property ComplaintDate() As String
        Get
            Return ComplaintDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' CDate raises an exception for text that is not a date, so callers must pass a
            ' parseable date or MinValue's short form.
            If ComplaintDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                ComplaintDate_ = CDate(CDate(Value).ToShortDateString())
            End If
        End Set
    End Property
#End Region
#Region "ComplaintDateExists"
    Public Property ComplaintDateExists() As Boolean
        Get
            ' Decides whether the "ComplaintDate" field prints the date or "".
            Return ComplaintDate_.ToShortDateString() <> Date.MinValue.ToShortDateString

        End Get
        Set(ByVal Value As Boolean)
            If ComplaintDateExists_ <> Value Then
                MarkDirty = True
                ComplaintDateExists_ = Value
            End If
            ' Resets the complaint date to Date.MinValue, which makes the getter above return
            ' False.
            If ComplaintDateExists_ = False Then
                ComplaintDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property
#End Region
#Region "SummonDate"
    Public Property SummonDate() As String
        Get
            Return SummonDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)

            ' Stored at midnight of the given day; the comparison is done on culture-formatted
            ' short dates.
            If SummonDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                SummonDate_ = CDate(CDate(Value).ToShortDateString())
            End If
        End Set
    End Property
#End Region
#Region "SummonDateExists"
    Public Property SummonDateExists() As Boolean
        Get
            ' Reads the date only; the stored SummonDateExists_ flag does not affect the result.
            Return SummonDate_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If SummonDateExists_ <> Value Then
                MarkDirty = True
                SummonDateExists_ = Value
            End If
            If SummonDateExists_ = False Then
                ' Assigning MinValue's short form through the setter keeps the dirty tracking in
                ' one place.
                SummonDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property
#End Region
#Region "DivorceDate"
    Public Property DivorceDate() As String
        Get
            Return DivorceDate_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' As with the other dates, a time-of-day difference alone is ignored.
            If DivorceDate_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                DivorceDate_ = CDate(CDate(Value).ToShortDateString())
            End If
        End Set
    End Property
#End Region
#Region "DivorceDateExists"
    Public Property DivorceDateExists() As Boolean
        Get
            ' Used by GetFieldData to print "" instead of MinValue's text for an unset divorce
            ' date.
            Return DivorceDate_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If DivorceDateExists_ <> Value Then
                MarkDirty = True
                DivorceDateExists_ = Value
            End If
            If DivorceDateExists_ = False Then
                ' After this the date reads as Date.MinValue's short form and the getter returns
                ' False.
                DivorceDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property
#End Region
#Region "MarriageCity"
    Public Property MarriageCity() As String
        Get
            Return MarriageCity_
        End Get
        Set(ByVal Value As String)
            If MarriageCity_ <> Value Then
                MarkDirty = True
                MarriageCity_ = Value
            End If
        End Set
    End Property
#End Region
#Region "MarriageZip"
    Public Property MarriageZip() As String
        Get
            Return MarriageZip_
        End Get
        Set(ByVal Value As String)
            ' Stored raw; formatting is applied only when GetFieldData returns MarriageZip or
            ' MarriagePlace.
            If MarriageZip_ <> Value Then
                MarkDirty = True
                MarriageZip_ = Value
            End If
        End Set
    End Property
#End Region
#Region "MarriageCounty"
    Public Property MarriageCounty() As String
        Get
            Return MarriageCounty_
        End Get
        Set(ByVal Value As String)
            If MarriageCounty_ <> Value Then
                MarkDirty = True
                MarriageCounty_ = Value
            End If
        End Set
    End Property
#End Region
#Region "MarriageState"
    Public Property MarriageState() As String
        Get
            Return MarriageState_
        End Get
        Set(ByVal Value As String)
            If MarriageState_ <> Value Then
                MarkDirty = True
                MarriageState_ = Value
            End If
        End Set
    End Property
#End Region
#Region " Notes"
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            ' Stored untrimmed; GetFieldData trims the text when it builds the labelled output.
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property
#End Region
#Region " MiscNotes"
    Public Property MiscNotes() As String
        Get
            Return MiscNotes_
        End Get
        Set(ByVal Value As String)
            If MiscNotes_ <> Value Then
                MarkDirty = True
                MiscNotes_ = Value
            End If
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Read-only views of the slots filled by PetitionerChanges; later edits to the spouse names
    ''' appear here only after it runs again.
    ''' </summary>
    Public ReadOnly Property PetitionerFN() As String
        Get
            Return PetitionerFN_
        End Get
    End Property
    Public ReadOnly Property PetitionerMN() As String
        Get
            Return PetitionerMN_
        End Get
    End Property

    Public ReadOnly Property PetitionerLN() As String
        Get
            Return PetitionerLN_
        End Get
    End Property
    Public ReadOnly Property RespondentFN() As String
        Get
            Return RespondentFN_
        End Get
    End Property
    Public ReadOnly Property RespondentMN() As String
        Get
            Return RespondentMN_
        End Get
    End Property
    Public ReadOnly Property RespondentLN() As String
        Get
            Return RespondentLN_
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Copies each spouse's Name1, MiddleInitial and Name2 into the petitioner and respondent slots
    ''' according to PetitionerIs. For example, PetitionerIs 2 puts the wife's names in the
    ''' petitioner slots and the husband's in the respondent slots. Any other value, 3 included,
    ''' empties all six, so OtherName never reaches these slots.
    ''' </summary>
    Friend Sub PetitionerChanges()
        ' Re-reads the spouse references first, so the names come from the manager's current
        ' objects.
        HusbandInfoBO_ = Manager_.HusbandInfoBO
        WifeInfoBO_ = Manager_.WifeInfoBO

        If PetitionerIs = 1 Then
            PetitionerFN_ = HusbandInfoBO_.Name1
            PetitionerMN_ = HusbandInfoBO_.MiddleInitial
            PetitionerLN_ = HusbandInfoBO_.Name2
            RespondentFN_ = WifeInfoBO_.Name1
            RespondentMN_ = WifeInfoBO_.MiddleInitial
            RespondentLN_ = WifeInfoBO_.Name2
        ElseIf PetitionerIs = 2 Then
            PetitionerFN_ = WifeInfoBO_.Name1
            PetitionerMN_ = WifeInfoBO_.MiddleInitial
            PetitionerLN_ = WifeInfoBO_.Name2
            RespondentFN_ = HusbandInfoBO_.Name1
            RespondentMN_ = HusbandInfoBO_.MiddleInitial
            RespondentLN_ = HusbandInfoBO_.Name2

        Else
            PetitionerFN_ = ""
            PetitionerMN_ = ""
            PetitionerLN_ = ""

            RespondentFN_ = ""
            RespondentMN_ = ""
            RespondentLN_ = ""
        End If
        ' Raised only after every slot is set, so handlers read consistent petitioner and
        ' respondent names.
        RaiseEvent PetitionerChanged(Nothing, Nothing)
        ' Both support objects are called unconditionally, even when the names were emptied, so
        ' each must already exist on the manager.
        Manager_.SupportOrderBO.UpdateAllObligors()
        Manager_.SupportModificationBO.UpdateAllObligors()

    End Sub

    ''' <summary>
    ''' Writes one GI element through the manager's shared XML writer. The caller must have the
    ''' writer open and positioned where a child element may go; the element is closed before
    ''' returning.
    ''' </summary>
    Friend Sub Save()


        With Manager_.TextWriter
            .WriteStartElement("GI")
            ' Dates are written as short-date text in the current culture, and unset ones as
            ' Date.MinValue's short form; the Exists flags are not written because their getters
            ' derive them from the dates.
            .WriteAttributeString("PrepareDate", PreparedDate)
            .WriteAttributeString("County", County)
            .WriteAttributeString("InternalFileNo_CaseName", InternalFileNoOrCaseName)
            .WriteAttributeString("CaseNo", CaseNo)
            .WriteAttributeString("AtlasNo", ATLASNo)
            ' Integer choices are written as decimal text; for example, PetitionerIs 2 becomes
            ' "2".
            .WriteAttributeString("AttFor", CStr(AttorneyFor))
            .WriteAttributeString("Petitioner_Es", CStr(PetitionerIs))

            .WriteAttributeString("OtherName", OtherName)
            .WriteAttributeString("ResidenceOccupiedBy", CStr(ResidenceOccupiedBy))
            .WriteAttributeString("MarriageDate", MarriageDate)
            ' The attribute is spelled SeperationDate, the same spelling GetFieldData accepts as a
            ' field tag; files already written by this method use it.
            .WriteAttributeString("SeperationDate", SeparationDate)
            .WriteAttributeString("ComplaintDate", ComplaintDate)
            .WriteAttributeString("SummonDate", SummonDate)
            .WriteAttributeString("DivorceDate", DivorceDate)
            .WriteAttributeString("MarriageCity", MarriageCity)
            .WriteAttributeString("MarriageZip", MarriageZip)
            .WriteAttributeString("MarriageCounty", MarriageCounty)
            .WriteAttributeString("MarriageState", MarriageState)
            .WriteAttributeString("GeneralInfoNotes", Notes)
            .WriteAttributeString("miscnotes", MiscNotes)
            .WriteEndElement()

        End With


    End Sub

#Region "Get field value base on FieldName_  "
    ''' <summary>
    ''' Default property, so callers write obj(SubObjName1, FieldName). "YP" and "OP" give mirrored
    ''' views of the two sides, "PEAtt" and "REAtt" forward to an attorney object, and any other
    ''' SubObjName1 selects the general fields. Booleans assigned to the String result become "True"
    ''' or "False". Any pair that leaves ReturnValue as Nothing throws at the end.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String

        Get
            ' Nothing marks a tag as not handled; each recognised tag sets at least "", so the
            ' final check can tell the two cases apart.
            Dim ReturnValue As String = Nothing
            Dim TmpAtt As AttorneyInfo
            Dim TmpStr As String
            Select Case SubObjName1
                Case "YP"
                    Select Case FieldName
                        Case "PorD"
                            ReturnValue = ""
                            ' AttorneyFor 3 or any other value leaves "".
                            If AttorneyFor = 2 Then
                                ReturnValue = AttForType.Defendant.ToString
                            ElseIf AttorneyFor = 1 Then
                                ReturnValue = AttForType.Petitioner.ToString
                            End If
                        Case "chkPetitioner"
                            ' The comparison result is stored as "True" or "False" text.
                            ReturnValue = AttorneyFor = 1
                        Case "chkRespondent"
                            ReturnValue = AttorneyFor = 2
                        Case "chkHusband"
                            ReturnValue = False
                            ' With AttorneyFor 1 or 3 this is True when the husband petitions;
                            ' with 2 it is True when the wife petitions; any other AttorneyFor
                            ' gives "False".
                            If AttorneyFor = 1 Or AttorneyFor = 3 Then
                                ReturnValue = (PetitionerIs = 1)
                            ElseIf AttorneyFor = 2 Then
                                ReturnValue = (PetitionerIs = 2)
                            End If
                        Case "HorW"

                            ReturnValue = ""
                            ' Example: AttorneyFor 2 and PetitionerIs 1 give "Wife" here, while
                            ' "OP" gives "Husband"; unmatched combinations give "". These values
                            ' are read through Manager_.GeneralInfoBO.
                            If Manager_.GeneralInfoBO.AttorneyFor = 1 Or Manager_.GeneralInfoBO.AttorneyFor = 3 Then

                                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                    ReturnValue = "Wife"
                                ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                    ReturnValue = "Husband"
                                End If
                            Else
                                If Manager_.GeneralInfoBO.AttorneyFor = 2 Then
                                    If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                        ReturnValue = "Husband"
                                    ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                        ReturnValue = "Wife"
                                    End If
                                End If
                            End If

                    End Select
                Case "OP"
                    ' Mirror of "YP": every answer swaps side, so AttorneyFor 1 gives PorD
                    ' "Defendant" and chkRespondent "True".
                    Select Case FieldName
                        Case "PorD"
                            ReturnValue = ""
                            If AttorneyFor = 1 Then
                                ReturnValue = AttForType.Defendant.ToString
                            ElseIf AttorneyFor = 2 Then
                                ReturnValue = AttForType.Petitioner.ToString
                            End If

                        Case "chkPetitioner"
                            ReturnValue = AttorneyFor = 2
                        Case "chkRespondent"
                            ReturnValue = AttorneyFor = 1
                        Case "chkHusband"
                            ReturnValue = False
                            If AttorneyFor = 1 Or AttorneyFor = 3 Then

                                ReturnValue = PetitionerIs = 2
                            ElseIf AttorneyFor = 2 Then
                                ReturnValue = PetitionerIs = 1
                            End If

                        Case "HorW"
                            ReturnValue = ""
                            If Manager_.GeneralInfoBO.AttorneyFor = 1 Or Manager_.GeneralInfoBO.AttorneyFor = 3 Then
                                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then

                                    ReturnValue = "Husband"
                                ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                    ReturnValue = "Wife"
                                End If
                            Else
                                If Manager_.GeneralInfoBO.AttorneyFor = 2 Then
                                    If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                        ReturnValue = "Wife"
                                    ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                        ReturnValue = "Husband"
                                    End If
                                End If

                            End If

                    End Select
                Case "PEAtt"

                    ' The attorney comes from GetPetitonerAttorney; when AttorneyFor is neither 1
                    ' nor 2 there is no attorney and the result is "".
                    ReturnValue = ""
                    TmpAtt = GetPetitonerAttorney
                    If Not TmpAtt Is Nothing Then
                        ' Forwards FieldName to the attorney's default property with an empty
                        ' first argument.
                        ReturnValue = TmpAtt("", FieldName)
                    End If
                Case "REAtt"
                    ReturnValue = ""
                    TmpAtt = GetRespondentAttorney
                    If Not TmpAtt Is Nothing Then
                        ' Here the first argument passed on is "REAtt" itself rather than "".
                        ReturnValue = TmpAtt(SubObjName1, FieldName)
                    End If

                Case Else
                    ' General fields; any SubObjName1 other than the four above lands here, ""
                    ' included.
                    Select Case FieldName
                        Case "chkPE_H"
                            ' chkPE_H is True only for PetitionerIs 1, and chkRE_H is its exact
                            ' opposite, so PetitionerIs 3 makes chkRE_H True.
                            If PetitionerIs = 1 Then
                                ReturnValue = True
                            Else
                                ReturnValue = False
                            End If
                        Case "chkRE_H"
                            If PetitionerIs = 1 Then
                                ReturnValue = False
                            Else
                                ReturnValue = True
                            End If
                        Case "chkPE_C"  'Petitioner custodial
                            ' Equal parenting forces False before the custodial parent is checked.
                            ' Otherwise PetitionerIs 1 gives True when the custodial parent is the
                            ' wife, PetitionerIs 2 gives True when it is the husband, and anything
                            ' else gives False.
                            If Manager_.DefaultWorkSheet.BasicInfo.ISEqualParenting Then
                                ReturnValue = False
                            Else
                                Select Case PetitionerIs
                                    Case 1
                                        If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = CustodialParent.Wife Then
                                            ReturnValue = True
                                        Else
                                            ReturnValue = False
                                        End If
                                    Case 2
                                        If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = CustodialParent.Husband Then
                                            ReturnValue = True
                                        Else
                                            ReturnValue = False
                                        End If
                                    Case Else
                                        ReturnValue = False
                                End Select
                            End If

                        Case "chkRE_C" 'respondent custodial
                            ' chkRE_C mirrors chkPE_C: PetitionerIs 2 with a custodial wife, or 1
                            ' with a custodial husband, gives True, and equal parenting again
                            ' forces False.
                            If Manager_.DefaultWorkSheet.BasicInfo.ISEqualParenting Then
                                ReturnValue = False
                            Else
                                Select Case PetitionerIs
                                    Case 2

                                        If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = CustodialParent.Wife Then
                                            ReturnValue = True
                                        Else
                                            ReturnValue = False
                                        End If
                                    Case 1
                                        If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = CustodialParent.Husband Then
                                            ReturnValue = True
                                        Else
                                            ReturnValue = False
                                        End If
                                    Case Else
                                        ReturnValue = False
                                End Select


                            End If
                        Case "PL_HorW"
                            ' Gives the petitioner's role; PetitionerIs 3 or any other value gives
                            ' "". DE_HorW is the exact reverse.
                            ReturnValue = ""
                            If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                ReturnValue = "Wife"
                            ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                ReturnValue = "Husband"
                            End If
                        Case "DE_HorW"
                            ReturnValue = ""
                            If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                ReturnValue = "Husband"
                            ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                ReturnValue = "Wife"
                            End If
                        Case "C_HorW"
                            ' Equal parenting is not checked here. PetitionerIs 2 with a custodial
                            ' husband gives "Custodial", as does 1 with a custodial wife. Any
                            ' other PetitionerIs leaves ReturnValue as Nothing, so the call
                            ' throws.
                            If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = CustodialParent.Husband Then
                                    ReturnValue = "Custodial"
                                Else
                                    ReturnValue = "Noncustodial"
                                End If
                            End If
                            If Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = CustodialParent.Wife Then
                                    ReturnValue = "Custodial"
                                Else
                                    ReturnValue = "Noncustodial"
                                End If
                            End If
                        Case "NC_HorW"

                            ' Exact inverse of C_HorW for PetitionerIs 1 and 2, with the same
                            ' throw for other values.
                            If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = CustodialParent.Husband Then
                                    ReturnValue = "Noncustodial"
                                Else
                                    ReturnValue = "Custodial"
                                End If
                            End If
                            If Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = CustodialParent.Wife Then
                                    ReturnValue = "Noncustodial"
                                Else
                                    ReturnValue = "Custodial"
                                End If
                            End If

                        Case "County"
                            ' Upper-cased for output only; the stored County keeps its case.
                            ReturnValue = County.ToUpper
                        Case "CaseNo"
                            ReturnValue = CaseNo
                        Case "FileNum"
                            ReturnValue = InternalFileNoOrCaseName
                        Case "ATLASNo"
                            ReturnValue = ATLASNo
                        Case "chkPetitioner"
                            ReturnValue = False
                            If AttorneyFor = 1 Then
                                ReturnValue = True
                            Else
                                ReturnValue = False
                            End If
                        Case "SummonDate"
                            ' An unset date prints as "" rather than Date.MinValue's text, because
                            ' the Exists getter is False for MinValue.
                            ReturnValue = ""
                            If SummonDateExists Then
                                ReturnValue = SummonDate
                            End If
                        Case "DivorceDate"
                            ReturnValue = ""
                            If DivorceDateExists Then
                                ReturnValue = DivorceDate
                            End If

                        Case "chkRespondent"
                            ReturnValue = False
                            If AttorneyFor = 2 Then
                                ReturnValue = True
                            Else
                                ReturnValue = False
                            End If
                        Case "PIName" 'Petitioner Name
                            ' PetitionerIs 1 or 2 builds the full name from that spouse's current
                            ' fields through PrintBO.GetFullName rather than from the PetitionerFN
                            ' slots; 3 returns OtherName.
                            Select Case PetitionerIs
                                Case 1
                                    With Manager_.HusbandInfoBO
                                        ReturnValue = Manager_.PrintBO.GetFullName(.Name1, .MiddleInitial, .Name2)
                                    End With
                                Case 2
                                    With Manager_.WifeInfoBO
                                        ReturnValue = Manager_.PrintBO.GetFullName(.Name1, .MiddleInitial, .Name2)
                                    End With
                                Case 3
                                    ReturnValue = OtherName
                                Case Else
                                    ReturnValue = ""

                            End Select


                        Case "DEName"


                            ' The respondent is the other spouse for PetitionerIs 1 or 2; 3 gives
                            ' "", since OtherName names only the petitioner.
                            Select Case PetitionerIs
                                Case 1
                                    With Manager_.WifeInfoBO
                                        ReturnValue = Manager_.PrintBO.GetFullName(.Name1, .MiddleInitial, .Name2)
                                    End With
                                Case 2
                                    With Manager_.HusbandInfoBO
                                        ReturnValue = Manager_.PrintBO.GetFullName(.Name1, .MiddleInitial, .Name2)
                                    End With
                                Case Else
                                    ReturnValue = ""

                            End Select


                        Case "MarriageCity"
                            ReturnValue = MarriageCity
                        Case "MarriageZip"
                            ' The zip text goes through a new Address object's formatter; the
                            ' stored MarriageZip is not changed.
                            ReturnValue = (New Address).GetFormattedZip(MarriageZip)
                        Case "MarriageCounty"
                            ReturnValue = MarriageCounty
                        Case "MarriageState"
                            ReturnValue = MarriageState
                        Case "MarriagePlace"

                            ' Builds one city, state and zip line, with the two leading address
                            ' parts left empty.
                            ReturnValue = GetFullAddress("", "", MarriageCity, MarriageState, MarriageZip, AddressCombinedType.CityStateZip)
                        Case "MarriageDate"
                            ReturnValue = ""
                            If MarriageDateExists Then
                                ReturnValue = MarriageDate
                            End If

                        Case "SeperationDate"
                            ReturnValue = ""
                            If SeparationDateExists Then
                                ReturnValue = SeparationDate
                            End If

                        Case "ComplaintDate"
                            ReturnValue = ""
                            If ComplaintDateExists Then
                                ReturnValue = ComplaintDate
                            End If

                        Case "SummonDate"
                            ReturnValue = ""
                            If SummonDateExists Then
                                ReturnValue = SummonDate
                            End If

                        Case "DivorceDate"
                            ReturnValue = ""
                            If DivorceDateExists Then
                                ReturnValue = DivorceDate
                            End If
                        Case "Notes_Label"

                            ' Blank or whitespace-only notes give "", so no heading is printed;
                            ' otherwise the result is the heading, a CRLF and the trimmed notes.
                            If Notes.Trim.Length > 0 Then
                                ReturnValue = GenNotesLblValue & vbCrLf & Notes.Trim
                            Else
                                ReturnValue = ""
                            End If

                        Case "MiscNotes"
                            If MiscNotes.Trim.Length > 0 Then
                                ReturnValue = MiscNotesLblValue & vbCrLf & MiscNotes.Trim

                            Else
                                ReturnValue = ""
                            End If

                        Case "ResiVAdd", "ResiHAdd"
                            ReturnValue = ""
                            ' Both tags use the same occupant choice and differ only in the
                            ' sub-field name passed on: "VAddress" for ResiVAdd and "HAddress" for
                            ' ResiHAdd.
                            TmpStr = "VAddress"
                            If FieldName = "ResiHAdd" Then
                                TmpStr = "HAddress"
                            End If
                            ' ResidenceOccupiedBy 1 or 3 reads the wife's address and 2 the
                            ' husband's; 0 or any other value gives "".
                            Select Case ResidenceOccupiedBy

                                Case 1, 3
                                    ReturnValue = Manager_.WifeInfoBO("", TmpStr)

                                Case 2
                                    ReturnValue = Manager_.HusbandInfoBO("", TmpStr)

                            End Select

                    End Select

            End Select


            ' Reached for a pair no branch handles, for example ("YP", "County"), since "YP" knows
            ' only four field tags; the message names only FieldName.
            If ReturnValue Is Nothing Then
                Throw New System.Exception(FieldName & " Not a valid field tag.")
            End If
            Return ReturnValue
        End Get
    End Property
#End Region

#Region "Private FUNCTION"
    Private ReadOnly Property GetPetitonerAttorney() As AttorneyInfo
        Get
            Dim ReturnValue As AttorneyInfo = Nothing
            ' AttorneyFor 1 gives the manager's AttorneyInfoBO, 2 gives its OtherAttorneyBO, and
            ' anything else gives Nothing, which the "PEAtt" branch turns into "".
            If AttorneyFor = 1 Then
                ReturnValue = Manager_.AttorneyInfoBO
            ElseIf AttorneyFor = 2 Then
                ReturnValue = Manager_.OtherAttorneyBO
            End If
            Return ReturnValue
        End Get
    End Property
    Private ReadOnly Property GetRespondentAttorney() As AttorneyInfo
        Get
            Dim ReturnValue As AttorneyInfo = Nothing
            ' Inverse of GetPetitonerAttorney: with AttorneyFor 1 the respondent's attorney is
            ' OtherAttorneyBO, and with 2 it is AttorneyInfoBO.
            If AttorneyFor = 1 Then
                ReturnValue = Manager_.OtherAttorneyBO

            ElseIf AttorneyFor = 2 Then
                ReturnValue = Manager_.AttorneyInfoBO
            End If
            Return ReturnValue
        End Get
    End Property

    Public Event UserNeedRefresh()
#End Region

End Class
