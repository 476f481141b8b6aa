''' <summary>
''' Case-wide general details. Each setter marks the owning CaseManager dirty only when the
''' value actually changes.
''' </summary>
Public Class GeneralInfo
    ''' <summary>
    ''' The owning case manager, set once by the constructor. The setters mark it dirty, Save writes
    ''' through its TextWriter, and GetFieldData reads its attorney, party and worksheet objects.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Friend, so only code in this assembly can build one. A Nothing manager would make the first
    ''' changing setter, Save and most GetFieldData tags throw a NullReferenceException.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub
    ''' <summary>
    ''' Forwards straight to the manager's flag. Every setter in this class assigns True and none
    ''' assigns False, so clearing the dirty state is left to the manager.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property
#Region " Private Variables"
    ''' <summary>
    ''' The string fields start empty rather than Nothing, so Save on an untouched object writes
    ''' empty attributes and GetFieldData returns empty strings for these tags.
    ''' </summary>
    Private MarriageCity_ As String = ""
    Private MarriageZip_ As String = ""
    Private MarriageCounty_ As String = ""
    Private MarriageState_ As String = ""
    ''' <summary>
    ''' MarriageType_ and ResidenceOccupiedBy_ start at 0. A ResidenceOccupiedBy_ of 0 matches no
    ''' residence case, so the ResiVAdd and ResiHAdd tags return an empty string until it is set.
    ''' </summary>
    Private MarriageType_ As Integer = 0
    Private ResidenceOccupiedBy_ As Integer = 0

    ''' <summary>
    ''' A DateTime set to Nothing is Date.MinValue, which the Exists getters treat as meaning no
    ''' date.
    ''' </summary>
    Private TrialDt_ As DateTime = Nothing
    ''' <summary>
    ''' Read only by the TrialDtExists setter, to detect a change. The getter and GetFieldData go by
    ''' TrialDt_ alone.
    ''' </summary>
    Private TrialDtExists_ As Boolean = False

    ''' <summary>
    ''' Handled exactly like TrialDt_ and TrialDtExists_: Date.MinValue means no settlement
    ''' agreement date, and the flag only drives the setter.
    ''' </summary>
    Private SettlementAgreementDt_ As DateTime = Nothing
    Private SettlementAgreementDtExists_ As Boolean = False

    ''' <summary>
    ''' Saved under the attribute name damagerequested and returned by the ReliefRequested tag.
    ''' </summary>
    Private ReliefRequested_ As String = ""

    Private Notes_ As String = ""
    Private MiscNotes_ As String = ""
    Private ChildrenInfoNotes_ As String = ""
    ''' <summary>
    ''' CaseName_ is saved as InternalFileNo_CaseName and InternalCaseName_ as Interal_CaseNumber,
    ''' so the attribute names do not follow the field names.
    ''' </summary>
    Private CaseName_ As String = ""
    Private InternalCaseName_ As String = ""


#End Region

#Region " Public Properties"
    ''' <summary>
    ''' Each string setter relies on VB string comparison, where Nothing equals an empty string.
    ''' Assigning Nothing to an empty field therefore neither marks the case dirty nor stores
    ''' Nothing.
    ''' </summary>
    Public Property MarriageCity() As String
        Get
            Return MarriageCity_
        End Get
        Set(ByVal Value As String)
            ' Assigning the same text again leaves both the value and the dirty flag untouched. No
            ' event is raised on a change; only the manager's flag is set.
            If MarriageCity_ <> Value Then
                MarkDirty = True
                MarriageCity_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Like the other text fields, the zip is stored exactly as entered, with no validation or
    ''' formatting here.
    ''' </summary>
    Public Property MarriageZip() As String
        Get
            Return MarriageZip_
        End Get
        Set(ByVal Value As String)
            If MarriageZip_ <> Value Then
                MarkDirty = True
                MarriageZip_ = Value
            End If
        End Set
    End Property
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
    ''' <summary>
    ''' Holds a Common.MarriageType value as an integer. Save writes the number, while the
    ''' MARRIAGE_TYPE tag in GetFieldData returns the enum member name.
    ''' </summary>
    Public Property MarriageType() As Integer
        Get
            Return MarriageType_
        End Get
        Set(ByVal Value As Integer)
            If MarriageType_ <> Value Then
                MarkDirty = True
                MarriageType_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Checked by the ResiVAdd and ResiHAdd tags: 1 or 3 selects the plaintiff's address, 2 the
    ''' defendant's, and any other number gives an empty string.
    ''' </summary>
    Public Property ResidenceOccupiedBy() As Integer
        Get
            Return ResidenceOccupiedBy_
        End Get
        Set(ByVal Value As Integer)
            If ResidenceOccupiedBy_ <> Value Then
                MarkDirty = True
                ResidenceOccupiedBy_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The date is stored and compared as a short date in the current culture, so the time of
    ''' day is dropped and a value with a time is kept as midnight of that day. CDate throws on
    ''' text that is not a date, including an empty string.
    ''' </summary>
    Public Property TrialdDate() As String
        Get
            Return TrialDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Both sides are reduced to short date strings before comparing. Assigning the same
            ' day with a different time of day is therefore no change and does not mark the case
            ' dirty.
            If TrialDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                ' Round-tripping through ToShortDateString drops the time. Parsing it back with
                ' CDate relies on the current culture reading its own short date format.
                TrialDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter reads the date itself, not TrialDtExists_. Setting True alone still reports
    ''' False until a date is assigned, and setting False clears the date to Date.MinValue.
    ''' </summary>
    Public Property TrialDtExists() As Boolean
        Get
            ' Compared as strings, so any date whose short date text equals that of Date.MinValue
            ' counts as no date.
            Return TrialDt_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            ' Setting True when the flag is already True does nothing. Setting True never creates
            ' a date, so the getter keeps reporting False until TrialdDate is assigned.
            If TrialDtExists_ <> Value Then
                MarkDirty = True
                TrialDtExists_ = Value
            End If
            ' This runs even when the flag did not change, so setting False always clears the
            ' date.
            If Not TrialDtExists_ Then TrialdDate = Date.MinValue.ToShortDateString
        End Set
    End Property

    ''' <summary>
    ''' Follows the same short-date rules as TrialdDate: the time of day is dropped, the same day is
    ''' not a change, and text that CDate cannot parse throws.
    ''' </summary>
    Public Property SettlementAgreementDate() As String
        Get
            Return SettlementAgreementDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If SettlementAgreementDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                ' Stored at midnight of the given day, so the getter, Save and the
                ' settlementagrmentdate tag all produce a date without a time.
                SettlementAgreementDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The same rules as TrialDtExists apply: the getter depends only on the stored date.
    ''' </summary>
    Public Property SettlementAgreementDtExists() As Boolean
        Get
            Return SettlementAgreementDt_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            ' The flag change alone marks the case dirty, even when no date was ever set.
            If SettlementAgreementDtExists_ <> Value Then
                MarkDirty = True
                SettlementAgreementDtExists_ = Value
            End If
            ' Clearing goes through the SettlementAgreementDate setter. It marks the case dirty
            ' again only when a real date was stored, and it leaves Date.MinValue behind so the
            ' getter reports False.
            If Not SettlementAgreementDtExists_ Then SettlementAgreementDate = Date.MinValue.ToShortDateString
        End Set
    End Property

    Public Property ReliefRequested() As String
        Get
            Return ReliefRequested_
        End Get
        Set(ByVal Value As String)
            If ReliefRequested_ <> Value Then
                MarkDirty = True
                ReliefRequested_ = Value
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
    Public Property ChildrenInfoNotes() As String
        Get
            Return ChildrenInfoNotes_
        End Get
        Set(ByVal Value As String)
            If ChildrenInfoNotes_ <> Value Then
                MarkDirty = True
                ChildrenInfoNotes_ = Value
            End If
        End Set
    End Property
    Public Property CaseName() As String
        Get
            Return CaseName_
        End Get
        Set(ByVal Value As String)
            If CaseName_ <> Value Then
                MarkDirty = True
                CaseName_ = Value
            End If
        End Set
    End Property
    Public Property InternalCaseName() As String
        Get
            Return InternalCaseName_
        End Get
        Set(ByVal Value As String)
            If InternalCaseName_ <> Value Then
                MarkDirty = True
                InternalCaseName_ = Value
            End If
        End Set
    End Property


#End Region

#Region "Public methods"
    ''' <summary>
    ''' Attribute names, including their spelling, are the saved layout of the GI element. Dates
    ''' are written as short date strings in the current culture, and as the Date.MinValue
    ''' string when no date is set.
    ''' </summary>
    Friend Sub Save()
        ' The manager's TextWriter must already be at a point where a GI element may start. This
        ' method opens and closes that element itself.
        With Manager_.TextWriter

            ' All data goes into attributes of one GI element with no children, in the fixed order
            ' of these calls.
            .WriteStartElement("GI")
            .WriteAttributeString("MarriageCity", MarriageCity)
            .WriteAttributeString("MarriageZip", MarriageZip)
            .WriteAttributeString("MarriageCounty", MarriageCounty)
            .WriteAttributeString("MarriageState", MarriageState)
            ' Both integers are written as digits, not enum names; for example, a MarriageType of
            ' 2 is saved as "2".
            .WriteAttributeString("MARRIAGE_TYPE", MarriageType.ToString)
            .WriteAttributeString("ResidenceOccupiedBy", ResidenceOccupiedBy.ToString)
            ' Dates are read through the getters, so a missing date is saved as the Date.MinValue
            ' short date string rather than as an empty attribute.
            .WriteAttributeString("trialdate", TrialdDate)
            .WriteAttributeString("settlementagrmentdate", SettlementAgreementDate)
            .WriteAttributeString("damagerequested", ReliefRequested)
            .WriteAttributeString("InternalFileNo_CaseName", CaseName)
            .WriteAttributeString("Interal_CaseNumber", InternalCaseName)
            .WriteAttributeString("notes", Notes)
            .WriteAttributeString("MISCNOTES", MiscNotes)
            .WriteAttributeString("children_info_notes", ChildrenInfoNotes)
            ' With no content written after the attributes, XmlTextWriter closes GI as an empty,
            ' self-closing element.
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' SubObjName1 picks the branch. "YP" and "OP" answer the same tags from opposite sides,
    ''' "PEAtt" and "REAtt" delegate to an attorney object, and anything else uses the general
    ''' tags. A tag unknown to its branch leaves FieldData as Nothing and throws below.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            ' Every recognised tag assigns FieldData, sometimes to an empty string. A tag that no
            ' branch recognises leaves it Nothing, and the check after the Select turns that into
            ' an exception.
            Dim FieldData As String = Nothing
            ' YP and OP read only GroupAttorney.AttorneyFor and PlaintiffIs. PEAtt and REAtt
            ' choose an attorney object, and every other sub-object name, including an empty one,
            ' falls to the general tags.
            Select Case SubObjName1
                Case "YP"
                    Select Case FieldName
                        Case "PorD"
                            FieldData = ""
                            ' AttorneyFor 1 gives Plaintiff and 2 gives Defendant; any other
                            ' value returns an empty string.
                            If Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Defendant Then
                                FieldData = Common.AttForType.Defendant.ToString
                            ElseIf Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Plaintiff Then
                                FieldData = Common.AttForType.Plaintiff.ToString
                            End If
                        ' CStr of a Boolean gives "True" or "False". For example, AttorneyFor
                        ' Plaintiff returns "True" here and "False" for chkDefendant.
                        Case "chkPlaintiff"
                            FieldData = CStr(Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Plaintiff)
                        Case "chkDefendant"
                            FieldData = CStr(Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Defendant)
                        Case "chkHusband"
                            FieldData = CStr(False)
                            ' PlaintiffIs 1 reads as husband and 2 as wife, and the test is
                            ' mirrored when AttorneyFor is 2. Any other AttorneyFor value
                            ' gives False.
                            If (Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Plaintiff Or Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Petitioner) Then
                                ' For example, AttorneyFor Petitioner with PlaintiffIs Husband
                                ' gives "True", and with PlaintiffIs Wife it gives "False".
                                FieldData = CStr(Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Husband)
                            ElseIf Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Defendant Then
                                ' For example, AttorneyFor Defendant with PlaintiffIs Wife gives
                                ' "True", since the defendant is then the husband.
                                FieldData = CStr(Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Wife)
                            End If
                        Case "HorW"
                            FieldData = ""
                            ' AttorneyFor 1 or 3 takes the plaintiff's side and 2 or 4 the
                            ' other side. An unset PlaintiffIs gives an empty string.
                            If Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Plaintiff Or Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Petitioner Then
                                If Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Wife Then
                                    FieldData = "Wife"
                                ElseIf Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
                                    FieldData = "Husband"
                                End If

                            ElseIf Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Defendant Or Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Respondent Then
                                ' For example, AttorneyFor Respondent with PlaintiffIs Wife gives
                                ' "Husband".
                                If Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Wife Then
                                    FieldData = "Husband"
                                ElseIf Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
                                    FieldData = "Wife"
                                End If
                            End If


                    End Select
                ' This mirrors "YP": every plaintiff/defendant and husband/wife result is
                ' swapped.
                Case "OP"
                    Select Case FieldName
                        Case "PorD"
                            FieldData = ""
                            ' Only AttorneyFor Plaintiff or Defendant gives a value. Petitioner,
                            ' Respondent or an unset value returns an empty string, as in YP.
                            If Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Plaintiff Then
                                FieldData = Common.AttForType.Defendant.ToString
                            ElseIf Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Defendant Then
                                FieldData = Common.AttForType.Plaintiff.ToString
                            End If
                        Case "chkPlaintiff"
                            ' Each check box is the opposite of its YP counterpart. For example,
                            ' AttorneyFor Defendant gives "True" here and "False" for YP's
                            ' chkPlaintiff.
                            FieldData = CStr(Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Defendant)
                        Case "chkDefendant"
                            FieldData = CStr(Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Plaintiff)
                        Case "chkHusband"
                            FieldData = CStr(False)
                            If (Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Plaintiff Or Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Petitioner) Then
                                ' For example, AttorneyFor Plaintiff with PlaintiffIs Wife gives
                                ' "True", because the other side is then the husband.
                                FieldData = CStr(Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Wife)
                            ElseIf Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Defendant Then
                                FieldData = CStr(Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Husband)
                            End If

                        Case "HorW"
                            FieldData = ""
                            If Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Plaintiff Or Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Petitioner Then
                                If Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Wife Then
                                    FieldData = "Husband"
                                ElseIf Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
                                    FieldData = "Wife"
                                End If

                            ElseIf Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Defendant Or Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Respondent Then
                                ' For example, AttorneyFor Defendant with PlaintiffIs Wife gives
                                ' "Wife", the plaintiff's side.
                                If Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Wife Then
                                    FieldData = "Wife"
                                ElseIf Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
                                    FieldData = "Husband"
                                End If
                            End If


                    End Select

                Case "PEAtt"
                    ' The result is empty when AttorneyFor is neither 1 nor 2, since no
                    ' attorney object maps to this side then.
                    FieldData = ""
                    Dim AttInfoBO As AttorneyInfo = GetPetitonerAttorney
                    ' The petitioner's attorney object is asked with an empty sub-object name,
                    ' while the REAtt branch passes "REAtt" along. A Nothing answer from it is
                    ' then reported as an unknown tag below.
                    If Not AttInfoBO Is Nothing Then FieldData = AttInfoBO("", FieldName)
                Case "REAtt"
                    FieldData = ""
                    ' With AttorneyFor Plaintiff this is OtherAttorneyBO, and with Defendant it is
                    ' AttorneyInfoBO. Otherwise it is Nothing, which leaves an empty result.
                    Dim AttInfoBO As AttorneyInfo = GetRespondentAttorney
                    If Not AttInfoBO Is Nothing Then FieldData = AttInfoBO(SubObjName1, FieldName)

                Case Else
                    ' These general tags read this object, the group attorney, the default
                    ' worksheet's case info and the attorney info, and never depend on
                    ' AttorneyFor.
                    Select Case FieldName
                        Case "chkPE_H"
                            ' Any PlaintiffIs other than 1, including an unset one, checks the
                            ' respondent box instead.
                            If Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
                                FieldData = CStr(True)
                            Else
                                FieldData = CStr(False)
                            End If
                        ' Always the opposite of chkPE_H, so exactly one of the two boxes reads
                        ' "True".
                        Case "chkRE_H"
                            If Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
                                FieldData = CStr(False)
                            Else
                                FieldData = CStr(True)
                            End If


                        Case "chkPE_C"
                            ' CustodialParentIs 1 makes the plaintiff custodial. Any other
                            ' value, including an unset one, makes the respondent custodial in
                            ' these tags.
                            FieldData = CStr(Manager_.DefaultWorkSheet.CaseInfo.CustodialParentIs = Common.CustodialParentIs.Plaintiff)
                        ' The opposite of chkPE_C for every CustodialParentIs value, so exactly
                        ' one custody box is checked.
                        Case "chkRE_C"
                            If Manager_.DefaultWorkSheet.CaseInfo.CustodialParentIs = Common.CustodialParentIs.Plaintiff Then
                                FieldData = CStr(False)
                            Else
                                FieldData = CStr(True)
                            End If
                        ' pe_c_nc and da_c_nc always return opposite words. For example, a
                        ' custodial plaintiff gives "Custodial" here and "Non-Custodial" for
                        ' da_c_nc.
                        Case "pe_c_nc"
                            If Manager_.DefaultWorkSheet.CaseInfo.CustodialParentIs = Common.CustodialParentIs.Plaintiff Then
                                FieldData = "Custodial"
                            Else : FieldData = "Non-Custodial"
                            End If
                        Case "da_c_nc"
                            If Manager_.DefaultWorkSheet.CaseInfo.CustodialParentIs = Common.CustodialParentIs.Plaintiff Then
                                FieldData = "Non-Custodial"
                            Else : FieldData = "Custodial"
                            End If

                        ' Depends only on PlaintiffIs, not on AttorneyFor. DE_HorW gives the other
                        ' word, and an unset PlaintiffIs makes both empty.
                        Case "PL_HorW"
                            FieldData = ""
                            If Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Wife Then
                                FieldData = "Wife"
                            ElseIf Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
                                FieldData = "Husband"
                            End If
                        Case "DE_HorW"
                            FieldData = ""
                            If Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Wife Then
                                FieldData = "Husband"
                            ElseIf Manager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
                                FieldData = "Wife"
                            End If
                        Case "County"
                            ' Casting to the enum gives its member name, and a number with no
                            ' matching member prints as its digits.
                            FieldData = CType(Manager_.AttorneyInfoBO.CaseCounty, Common.County).ToString
                        ' Empty unless the group attorney reports a prepared date. The text comes
                        ' from CStr, so its format follows the current culture.
                        Case "CaseOpenDate"
                            FieldData = ""
                            If Manager_.GroupAttorney.DatePreparedExists Then FieldData = CStr(Manager_.GroupAttorney.DatePrepared)
                        Case "CaseName"
                            FieldData = CaseName.ToString
                        Case "InternalCaseName"
                            FieldData = InternalCaseName.ToString
                        Case "trialdate"
                            FieldData = ""
                            ' The result is empty when there is no date, unlike Save, which
                            ' writes the MinValue date string.
                            If TrialDtExists Then FieldData = TrialdDate.ToString
                        Case "settlementagrmentdate"
                            FieldData = ""
                            If SettlementAgreementDtExists Then FieldData = SettlementAgreementDate.ToString
                        ' The enum member name is returned here, while Save writes the number. An
                        ' integer with no matching member prints as its digits.
                        Case "MARRIAGE_TYPE"
                            FieldData = CType(MarriageType, Common.MarriageType).ToString
                        Case "MarriageCity"
                            FieldData = MarriageCity
                        Case "MarriageZip"
                            ' Only this tag formats the zip through Common.GetFormattedZip;
                            ' MarriagePlace and Save use the text as entered.
                            FieldData = CStr(Common.GetFormattedZip(MarriageZip))
                        Case "MarriageCounty"
                            FieldData = MarriageCounty
                        Case "MarriageState"
                            FieldData = MarriageState
                        Case "MarriagePlace"
                            ' The street parts are passed empty, so only city, state and zip are
                            ' combined, in the CityStateZip_C layout.
                            FieldData = Common.GetFullAddress("", "", _
                            MarriageCity, MarriageState, MarriageZip, _
                            Common.AddressCombinedType.CityStateZip_C)

                        ' Both tags share this lookup and differ only in the address tag
                        ' passed on. ResidenceOccupiedBy 1 or 3 reads the plaintiff and 2 the
                        ' defendant; anything else gives an empty string.
                        Case "ResiVAdd", "ResiHAdd"
                            FieldData = ""
                            ' VAddress is the default and only ResiHAdd switches to HAddress, so
                            ' both tags share the party lookup below.
                            Dim AddressTypeStr As String = "VAddress"
                            If FieldName = "ResiHAdd" Then AddressTypeStr = "HAddress"
                            Select Case ResidenceOccupiedBy
                                Case 1, 3
                                    ' The party objects are read with an empty sub-object name and
                                    ' the address tag as the field name.
                                    FieldData = Manager_.PlaintiffInfoBO("", AddressTypeStr)
                                Case 2
                                    FieldData = Manager_.DefendantInfoBO("", AddressTypeStr)
                            End Select
                        Case "ReliefRequested"
                            FieldData = ReliefRequested

                        Case "chkVenue_P"
                            ' Only CaseVenue 1 checks the box.
                            Select Case Manager_.AttorneyInfoBO.CaseVenue
                                ' Any other CaseVenue value, including 0, returns "False".
                                Case 1
                                    FieldData = CStr(True)
                                Case Else
                                    FieldData = CStr(False)
                            End Select

                        Case "VenueVadd"
                            ' Both venue address tags ask the attorney info for a combined address
                            ' and differ only in the layout requested.
                            FieldData = Manager_.AttorneyInfoBO.CaseVenueAddress(Common.AddressCombinedType.VenueAddressCombined)
                        Case "VenueHadd"
                            FieldData = Manager_.AttorneyInfoBO.CaseVenueAddress(Common.AddressCombinedType.VenueResidenceAddressCombined)
                        Case "VenueCounty"
                            ' Cast like County, so a county number with no enum member prints as
                            ' its digits.
                            FieldData = CType(Manager_.AttorneyInfoBO.CaseVenueCounty, Common.County).ToString

                    End Select
            End Select

            ' Only Nothing marks an unknown tag; empty strings are valid answers.
            If FieldData Is Nothing Then
                ' A plain System.Exception whose message starts with the field tag, so callers
                ' cannot tell it apart from other failures by its type.
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
            Return FieldData
        End Get
    End Property
    ''' <summary>
    ''' AttorneyFor 1 maps the petitioner to AttorneyInfoBO and 2 maps it to OtherAttorneyBO;
    ''' other values give Nothing. GetRespondentAttorney is the mirror of this.
    ''' </summary>
    Private ReadOnly Property GetPetitonerAttorney() As AttorneyInfo
        Get
            ' Starts as Nothing, so Petitioner, Respondent or an unset AttorneyFor returns
            ' Nothing, which the PEAtt branch turns into an empty result.
            Dim AttorneyInfoBO As AttorneyInfo = Nothing
            If Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Plaintiff Then
                AttorneyInfoBO = Manager_.AttorneyInfoBO
            ElseIf Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Defendant Then
                AttorneyInfoBO = Manager_.OtherAttorneyBO
            End If
            Return AttorneyInfoBO
        End Get
    End Property
    ''' <summary>
    ''' Used only by the REAtt branch. Together with GetPetitonerAttorney, it maps each attorney
    ''' object to exactly one side whenever AttorneyFor is 1 or 2.
    ''' </summary>
    Private ReadOnly Property GetRespondentAttorney() As AttorneyInfo
        Get
            Dim AttorneyInfoBO As AttorneyInfo = Nothing
            If Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Plaintiff Then
                AttorneyInfoBO = Manager_.OtherAttorneyBO
            ElseIf Manager_.GroupAttorney.AttorneyFor = Common.GroupAttorneyParty.Defendant Then
                AttorneyInfoBO = Manager_.AttorneyInfoBO
            End If
            Return AttorneyInfoBO
        End Get
    End Property
#End Region

End Class
