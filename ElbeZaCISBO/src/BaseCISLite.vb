' Copies the form-field values of a Word document into the business objects held by a CaseManager,
' and is the abstract base for concrete loaders that implement Load. LoadMain walks every form
' field once and splits each name on underscores into object, sub-object and field tags.
' SetFieldData then hands each field to a per-part loader, which writes the value or throws on an
' unknown tag. Repeating groups (children, unearned income, assets, liabilities, insurance) are
' only validated in that pass; afterwards dedicated loaders read them again from the stored
' document by built-up names and add table rows, discarding blank ones.
Option Explicit On

Imports ElbeZa.CIS.Common
Imports ElbeZa.CDF.Enum


''' <summary>
''' Subclasses supply Load. LoadMain, LoadInsurance, LoadAutoIns, LoadHomeIns and LoadMiscIns are
''' Protected Overridable, so a subclass can replace the whole pass or a single insurance row
''' builder while keeping the shared field routing below.
''' </summary>
Public MustInherit Class BaseCISLite


#Region " Members "
    Friend NewRow_ As DataRow
    ''' <summary>
    ''' Count read from the D_NumChildren_J tag. It is kept in a field rather than a local because
    ''' the J and C tags arrive in separate SetFieldData calls, and LoadPartD needs both to split
    ''' the children between the parties. LoadMain resets it to 0 so a previous document's count
    ''' cannot leak into the next load.
    ''' </summary>
    Friend NumChildren_Joint_ As Integer = 0
    ''' <summary>
    ''' Count read from the D_NumChildren_C tag, paired with NumChildren_Joint_. LoadPartD assigns
    ''' it to whichever party the attorney represents and gives the rest of the joint count to the
    ''' other party.
    ''' </summary>
    Friend NumChildren_Cur_ As Integer = 0
    ''' <summary>
    ''' Target of every write in this class. All part loaders reach their business objects through
    ''' this reference, so it must be set by the constructor before any Load call.
    ''' </summary>
    Friend CaseManager_ As ElbeZa.CIS.BO.CaseManager
    ''' <summary>
    ''' Late-bound Word document captured by LoadMain. GetChildValue, GetUnEarnedIncomeValue,
    ''' GetAssetValue, GetLiabilityValue, GetInsValue and the positional LoadPartyInfo overload all
    ''' look fields up in it by name. The Friend table loaders such as LoadChildren or LoadAssets
    ''' therefore only see data after LoadMain has assigned it.
    ''' </summary>
    Friend docWord_ As Object

#End Region

    ''' <summary>
    ''' Entry point each concrete loader provides. The document arrives as Object and is used
    ''' late-bound, so members such as FormFields, Name and Result are resolved at run time rather
    ''' than checked at compile time.
    ''' </summary>
    Friend MustOverride Sub Load(ByVal docWord As Object)


#Region " Constructors "

    ''' <summary>
    ''' Only stores the case manager; no document is read until Load runs.
    ''' </summary>
    Friend Sub New(ByVal CManager As ElbeZa.CIS.BO.CaseManager)

        CaseManager_ = CManager

    End Sub



#End Region

#Region " Load Fields from Word Docs "
    ''' <summary>
    ''' Runs one complete load in a fixed order: the per-field pass over all form fields, then the
    ''' table loaders that re-read the document by name, then the week calculation that depends on
    ''' part C3 dates set during the pass. An exception from any field stops the load at that point,
    ''' leaving the case manager holding whatever was written before it.
    ''' </summary>
    Protected Overridable Sub LoadMain(ByVal docWord As Object)
        Try

            ' Zeroing both counts before the field loop keeps LoadPartD's subtraction based only
            ' on this document. Without it, a document lacking one of the tags would reuse the
            ' count left over from an earlier load.
            NumChildren_Joint_ = 0
            NumChildren_Cur_ = 0

            ' Stored before the loop because SplitField itself does not read the document, but the
            ' helpers called after the loop do.
            docWord_ = docWord
            ' Each form field is visited once in document order, and its name and current Result
            ' text are passed on. Validation failures in SetFieldData throw here and end the whole
            ' load.
            For Each field As Object In docWord_.FormFields
                SplitField(field.Name, field.Result)
            Next

            ' Table sections are built only after the loop. Their tags were checked for validity
            ' during the loop, and these loaders fetch every slot by constructed name, so the
            ' result does not depend on field order in the document.
            LoadChildren()
            LoadPartC4()
            LoadAssets()
            LoadLiabilities()
            LoadInsurance()
            ' Called last because it uses the FromDate and ToDate values that LoadPartC3 set while
            ' the loop ran; calling it earlier would compute from dates not yet loaded.
            CaseManager_.PartC.PartC3.CalculateNumOfWeeks()
        Catch ex As Exception
            ' Rethrows the same exception unchanged, so callers see the original stack and
            ' message; the empty Finally adds no cleanup.
            Throw
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Splits a field name on underscores and maps the parts by count. Four parts give object, two
    ''' sub-objects and field. Three give object, one sub-object and field. Two give object and
    ''' field. For example, "DA_T_Rent_J" becomes object DA, sub-objects T and Rent, field J, and
    ''' ends in LoadDescCurAndJointLifeStyle for the tenant rent with tag J. Sub-objects that are
    ''' not present stay as empty strings, which the part loaders test with Case "".
    ''' </summary>
    Friend Sub SplitField(ByVal FieldName As String, ByVal FieldValue As String)
        Dim arrFieldName() As String
        Dim delimiter(0) As Char
        delimiter(0) = "_"
        Dim obj_Name As String = ""
        Dim SubObj_Name1 As String = ""
        Dim SubObj_Name2 As String = ""
        Dim field_Name As String = ""
        Dim arrLen As Integer = 0
        Dim strPrsA As String = ""
        arrFieldName = FieldName.Split(delimiter)
        arrLen = arrFieldName.Length
        If arrLen = 4 Then
            obj_Name = arrFieldName(0)
            SubObj_Name1 = arrFieldName(1)
            SubObj_Name2 = arrFieldName(2)
            field_Name = arrFieldName(3)
        ElseIf arrLen = 3 Then
            obj_Name = arrFieldName(0)
            SubObj_Name1 = arrFieldName(1)
            field_Name = arrFieldName(2)
        ElseIf arrLen = 2 Then
            obj_Name = arrFieldName(0)
            field_Name = arrFieldName(1)
        Else
            field_Name = FieldName
        End If

        SetFieldData(obj_Name, SubObj_Name1, SubObj_Name2, field_Name, FieldValue)
    End Sub
    Private Overloads Sub SetFieldData(ByVal ObjectName As String, ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)
        Dim strPrsA As String = Nothing
        With CaseManager_
            Select Case ObjectName
                Case "Att"
                    LoadAttorney(SubObjName1, FieldName, FieldValue)
                Case "A"
                    LoadPartA(SubObjName1, FieldName, FieldValue)
                Case "B"
                    LoadPartB(SubObjName1, FieldName, FieldValue)
                Case "C1"
                    LoadPartC1(SubObjName1, FieldName, FieldValue)
                Case "C2"
                    LoadPartC2(SubObjName1, FieldName, FieldValue)
                Case "C3"
                    LoadPartC3(SubObjName1, SubObjName2, FieldName, FieldValue)
                Case "C5"
                    LoadPartC5(SubObjName1, FieldName, FieldValue)
                Case "D"
                    LoadPartD(SubObjName1, FieldName, FieldValue)
                Case "DA"
                    LoadPartDA(SubObjName1, SubObjName2, FieldName, FieldValue)
                Case "DB"
                    LoadPartDB(SubObjName1, SubObjName2, FieldName, FieldValue)
                Case "DC"
                    LoadPartDC(SubObjName1, SubObjName2, FieldName, FieldValue)
                Case "F"
                    LoadPartF(SubObjName1, FieldName, FieldValue)
                ' Fields with no object part are deliberately accepted and dropped; see the
                ' SplitField fallback.
                Case Is = ""
                ' Unearned-income fields are only checked here; LoadPartC4 reads their values
                ' later by name. Only the field part is tested, so any source slot name passes
                ' this check.
                Case "C4"
                    Select Case FieldName
                        Case "Source"
                        Case "PayFreq"
                        Case "Amt"
                        Case Else
                            Throw New Exception(ObjectName & "_" & SubObjName1 & "_" & FieldName & " Not a valid field tag.")
                    End Select
                ' Asset and liability slots share the EA_A_ prefix. Asset codes accept Value,
                ' while liability codes accept Mopayment and Ownd instead; the rest of the field
                ' list is the same. The values themselves are read later by LoadAssets and
                ' LoadLiabilities.
                Case "EA"
                    Select Case SubObjName1
                        Case "A"
                            Select Case SubObjName2
                                Case "RP1", "RP2", "RP3", "RP4", "BA1", "BA2", "BA3", "BA4", "BA5", "BA6", "V1", "V2", "V3", "V4", "TPP1", "TPP2", "TPP3", "TPP4", "TPP5", "TPP6", "TPP7", "TPP8", "SB1", "SB2", "SB3", "SB4", "SB5", "SB6", "SB7", "SB8", "SB9", "SB10", "SB11", "SB12", "PRP1", "PRP2", "PRP3", "PRP4", "PRP5", "PRP6", "IRAS1", "IRAS2", "IRAS3", "IRAS4", "IRAS5", "BPPP1", "BPPP2", "BPPP3", "LI1", "LI2", "LI3", "LI4", "LR1", "LR2", "LR3", "LR4", "O1", "O2", "O3", "O4", "O5"
                                    Select Case FieldName
                                        Case "Desc", "Details", "Value", "Evadt", "Exempt", "Status", "Owner"
                                        Case Else
                                            Throw New Exception(ObjectName & "_" & SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
                                    End Select
                                Case "REM1", "REM2", "REM3", "REM4", "OLTD1", "OLTD2", "OLTD3", "OLTD4", "OLTD5", "RC1", "RC2", "RC3", "RC4", "RC5", "RC6", "RC7", "RC8", "OSTD1", "OSTD2", "OSTD3", "OSTD4", "OSTD5", "OSTD6", "CL1", "CL2", "CL3", "CL4", "CL5", "CL6", "CL7"
                                    Select Case FieldName
                                        Case "Desc", "Details", "Mopayment", "Ownd", "Evadt", "Exempt", "Status", "Owner"
                                        Case Else
                                            Throw New Exception(ObjectName & "_" & SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
                                    End Select
                                Case Else
                                    Throw New Exception(ObjectName & "_" & SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
                            End Select
                        Case Else
                            Throw New Exception(ObjectName & "_" & SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
                    End Select
                ' Insurance fields are validated per policy family (life, health, auto, home,
                ' misc), each with its own allowed field list. The rows are built later by the
                ' insurance loaders through GetInsValue.
                Case "I"
                    Select Case SubObjName1
                        Case "LI1", "LI2"
                            Select Case FieldName
                                Case "InsuredName", "CompanyName", "PolicyNumber", "Address", "City", "State", "Zip", "Beneficiary", "FaceAmount", "PolicyOwner", "SecBeneficiary", "PolicyTerm"
                                Case Else
                                    Throw New Exception(ObjectName & "_" & SubObjName1 & "_" & FieldName & " Not a valid field tag.")
                            End Select
                        Case "LI1", "LI2"
                            Select Case FieldName
                                Case "InsuredName", "CompanyName", "PolicyNumber", "Address", "City", "State", "Zip", "Beneficiary", "FaceAmount", "PolicyOwner", "SecBeneficiary", "PolicyTerm"
                                Case Else
                                    Throw New Exception(ObjectName & "_" & SubObjName1 & "_" & FieldName & " Not a valid field tag.")
                            End Select
                        Case "HEI1", "HEI2"
                            Select Case FieldName
                                Case "InsuredName", "CompanyName", "IDNumber", "GroupNumber", "Address", "City", "State", "Zip", "Single", "ParentChild", "Family", "Optical", "Hospital", "MajorMedical", "Dental", "Drug", "Diagnostics", "ThruEmployer", "ThruPersonal", "PersonalDesc"
                                Case Else
                                    Throw New Exception(ObjectName & "_" & SubObjName1 & "_" & FieldName & " Not a valid field tag.")
                            End Select
                        Case "AI1", "AI2"
                            Select Case FieldName
                                Case "PolicyNumber", "CompanyName", "PolicyExpDate", "Address", "City", "State", "Zip", "VehicleMake", "VehicleModel", "VehicleYear", "CoverageLimit", "Drivers", "LH", "LHAdd1", "LHCity", "LHState", "LHZip", "LSuitThreshold", "UseOfVehicle", "InsuredName", "UmbCoverage", "UmbCovFlag"
                                Case Else
                                    Throw New Exception(ObjectName & "_" & SubObjName1 & "_" & FieldName & " Not a valid field tag.")
                            End Select
                        Case "HOI1", "HOI2"
                            Select Case FieldName
                                Case "PolicyNumber", "CompanyName", "PolicyExpDate", "Address", "City", "State", "Zip", "CoveredAdd1", "CoveredCity", "CoveredState", "CoveredZip", "JewelryCov", "ContentsCov", "LiabilityCov", "UmbCoverage", "DwellingCov", "UmbCovFlag", "Mortgagee", "MortgageeAdd1", "MortgageeCity", "MortgageeSt", "MortgageeZip", "JewelryPolicy", "FursPolicy", "ArtWorkPolicy", "OtherPolicy"
                                Case Else
                                    Throw New Exception(ObjectName & "_" & SubObjName1 & "_" & FieldName & " Not a valid field tag.")
                            End Select
                        Case "MI1", "MI2"
                            Select Case FieldName
                                Case "TypeOfMiscIns", "InsuredName", "CompanyName", "Address", "City", "State", "Zip", "PolicyNumber", "PolicyExpDate", "CovLimit", "Details"
                                Case Else
                                    Throw New Exception(ObjectName & "_" & SubObjName1 & "_" & FieldName & " Not a valid field tag.")
                            End Select
                        Case Else
                            Throw New Exception(ObjectName & "_" & SubObjName1 & "_" & FieldName & " Not a valid field tag.")
                    End Select
                ' Reached for any object tag not listed above. The message joins the object and
                ' field with a period, not an underscore.
                Case Else
                    Throw New Exception(ObjectName & "." & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Sets which side prepared each section from the value's text. The text must equal the enum
    ''' member name exactly (Defendant or Plaintiff); any other value, including blank, leaves the
    ''' current setting unchanged. SubObjName is used only in the error message.
    ''' </summary>
    Private Sub LoadAttorney(ByVal SubObjName As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.GroupAttorney
            Select Case FieldName
                Case "PreparerA"
                    Select Case FieldValue
                        Case Preparer_A_Type.Defendant.ToString
                            .Preparer_A_Is = Preparer_A_Type.Defendant
                        Case Preparer_A_Type.Plaintiff.ToString
                            .Preparer_A_Is = Preparer_A_Type.Plaintiff
                    End Select
                Case "PreparerB"
                    Select Case FieldValue
                        Case Preparer_B_Type.Defendant.ToString
                            .Preparer_B_Is = Preparer_B_Type.Defendant
                        Case Preparer_B_Type.Plaintiff.ToString
                            .Preparer_B_Is = Preparer_B_Type.Plaintiff
                    End Select
                Case Else
                    Throw New Exception(SubObjName & "." & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Loads the part A identity fields. YP fields go to the party the attorney represents and OP
    ''' fields to the opposite party, chosen from GroupAttorney.AttorneyFor. For example, with
    ''' AttorneyFor set to Plaintiff, "A_OP_LName" ends up as DefendantInfoBO.Name2. AttorneyFor is
    ''' only read here, so it must already hold its value before loading. If it matches none of the
    ''' four listed values, the field is dropped.
    ''' </summary>
    Private Sub LoadPartA(ByVal SubObjName As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartA
            Select Case SubObjName
                Case "YP"
                    Select Case FieldName
                        ' Name parts and the remaining YP fields take the same route.
                        ' LoadMainPartyInfo silently ignores names it does not know, so a YP field
                        ' such as DOB passes through without effect instead of throwing.
                        Case "FName", "MName", "LName"
                            Dim AttorneyFor As Integer
                            AttorneyFor = CaseManager_.GroupAttorney.AttorneyFor
                            Select Case AttorneyFor
                                Case AttorneyFor_Type.Defendant, AttorneyFor_Type.DefendantSpouse
                                    LoadMainPartyInfo(CaseManager_.DefendantInfoBO, FieldName, FieldValue)
                                Case AttorneyFor_Type.Plaintiff, AttorneyFor_Type.PlaintiffSpouse
                                    LoadMainPartyInfo(CaseManager_.PlaintiffInfoBO, FieldName, FieldValue)
                            End Select
                        ' The combined Name field is accepted and discarded; only the separate
                        ' name parts are stored.
                        Case "Name"
                        Case Else
                            Dim iAttyFor As Integer = CaseManager_.GroupAttorney.AttorneyFor
                            Select Case iAttyFor
                                Case AttorneyFor_Type.Defendant, AttorneyFor_Type.DefendantSpouse
                                    LoadMainPartyInfo(CaseManager_.DefendantInfoBO, FieldName, FieldValue)
                                Case AttorneyFor_Type.Plaintiff, AttorneyFor_Type.PlaintiffSpouse
                                    LoadMainPartyInfo(CaseManager_.PlaintiffInfoBO, FieldName, FieldValue)
                            End Select
                    End Select
                ' Mirror of the YP branch with the parties swapped: a defendant-side attorney
                ' writes OP values to the plaintiff and the reverse.
                Case "OP"
                    Select Case FieldName
                        Case "FName", "MName", "LName"
                            Dim AttorneyFor As Integer
                            AttorneyFor = CaseManager_.GroupAttorney.AttorneyFor
                            Select Case AttorneyFor
                                Case AttorneyFor_Type.Defendant, AttorneyFor_Type.DefendantSpouse
                                    LoadMainPartyInfo(CaseManager_.PlaintiffInfoBO, FieldName, FieldValue)
                                Case AttorneyFor_Type.Plaintiff, AttorneyFor_Type.PlaintiffSpouse
                                    LoadMainPartyInfo(CaseManager_.DefendantInfoBO, FieldName, FieldValue)
                            End Select
                        Case Else
                            Dim AttorneyFor As Integer = CaseManager_.GroupAttorney.AttorneyFor
                            Select Case AttorneyFor
                                Case AttorneyFor_Type.Defendant, AttorneyFor_Type.DefendantSpouse
                                    LoadMainPartyInfo(CaseManager_.PlaintiffInfoBO, FieldName, FieldValue)
                                Case AttorneyFor_Type.Plaintiff, AttorneyFor_Type.PlaintiffSpouse
                                    LoadMainPartyInfo(CaseManager_.DefendantInfoBO, FieldName, FieldValue)
                            End Select
                    End Select
                Case "Dates"
                    LoadDates(.Dates, FieldName, FieldValue)
                Case "Issues"
                    LoadIssues(.IssuesInDispute, FieldName, FieldValue)
                Case "Agreement"
                    LoadYesNo(.IssuesInDispute.AgreementExists, FieldName, FieldValue)
                ' Child slots are validated only. LoadChildren reads them again after the field
                ' pass and builds the children table, so the values are not stored here.
                Case "C1", "C2", "C3", "C4", "C5", "C6", "OC1", "OC2", "OC3", "OC4", "OC5", "OC6"

                    Select Case FieldName
                        Case "FName"
                        Case "MName"
                        Case "LName"
                        Case "DOB"
                        Case "RWith"
                        Case "Address"
                        Case "City"
                        Case "State"
                        Case "Zip"
                        Case Else
                            Throw New Exception(SubObjName & "_" & FieldName & " Not a valid field tag.")
                    End Select
                Case Else
                    Throw New Exception(SubObjName & "_" & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the children table from scratch. It clears existing rows, then tries all six slots
    ''' for the attorney's own side and six for the other side, in a fixed order. Each slot adds a
    ''' row only if it holds data, so the final row count ranges from 0 to 12.
    ''' </summary>
    Friend Sub LoadChildren()
        With CaseManager_.PartA
            .Children.ClearDataTable()
            LoadChild("C1", ChildParty.Yours)
            LoadChild("C2", ChildParty.Yours)
            LoadChild("C3", ChildParty.Yours)
            LoadChild("C4", ChildParty.Yours)
            LoadChild("C5", ChildParty.Yours)
            LoadChild("C6", ChildParty.Yours)
            LoadChild("OC1", ChildParty.Other)
            LoadChild("OC2", ChildParty.Other)
            LoadChild("OC3", ChildParty.Other)
            LoadChild("OC4", ChildParty.Other)
            LoadChild("OC5", ChildParty.Other)
            LoadChild("OC6", ChildParty.Other)
        End With
    End Sub
    ''' <summary>
    ''' Adds a tentative row for one child slot, fills it from A_&lt;slot&gt;_&lt;field&gt; form
    ''' fields, then keeps it with Update or removes it again by its ChildID when IsBlankRow reports
    ''' no data. Missing fields read as empty strings through GetChildValue, so a slot absent from
    ''' the document produces a blank row that is deleted.
    ''' </summary>
    Private Sub LoadChild(ByVal ChildName As String, ByVal Party As ChildParty)
        With CaseManager_.PartA
            Dim NewRow As DataRow = CaseManager_.PartA.Children.AddNew(Party)
            NewRow("FName") = GetChildValue(ChildName, "FName")
            NewRow("MidInitials") = GetChildValue(ChildName, "MName")
            NewRow("LName") = GetChildValue(ChildName, "LName")
            ' DOB is converted only when text is present, because CDate on an empty string throws.
            ' A blank date leaves the column at its default instead.
            If GetChildValue(ChildName, "DOB").ToString.Length > 0 Then
                NewRow("DOB") = CDate(GetChildValue(ChildName, "DOB"))
            End If
            NewRow("ResideWith") = GetChildValue(ChildName, "RWith")
            NewRow("Address1") = GetChildValue(ChildName, "Address")
            NewRow("City") = GetChildValue(ChildName, "City")
            NewRow("State") = GetChildValue(ChildName, "State")
            NewRow("Zip") = GetChildValue(ChildName, "Zip")
            ' The form carries no sex field, so every loaded child starts with Gender.None.
            NewRow("Sex") = Common.Gender.None
            If Not .Children.IsBlankRow(NewRow) Then
                .Children.Update()
            Else
                Dim _ChildtID As Guid = CType(NewRow("ChildID"), Guid)
                .Children.Delete(_ChildtID)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Builds a name such as "A_C3_City" and returns that field's Result. Any exception during the
    ''' late-bound lookup, such as a name missing from the document, is swallowed and turned into an
    ''' empty string, which the callers treat as a blank value.
    ''' </summary>
    Private Function GetChildValue(ByVal ChildName As String, ByVal FieldName As String) As Object
        Dim ChildField As String = "A_"
        ChildField = ChildField + ChildName + "_" + FieldName
        Try
            Return docWord_.FormFields(ChildField).Result
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Stores part A dates and the two birth dates. The birth-date fields are routed by AttorneyFor
    ''' in the same way as YP and OP: BirthDate belongs to the represented party and OtherBDate to
    ''' the other one. Values are assigned as text, and any conversion happens in the target
    ''' properties.
    ''' </summary>
    Private Sub LoadDates(ByVal DatesBO As Dates, ByVal FieldName As String, ByVal FieldValue As String)

        ' Blank values leave the existing dates untouched. Because this check comes before the
        ' Select, a blank value under an unknown field name returns quietly instead of throwing.
        If FieldValue.Trim.Length = 0 Then Exit Sub
        With DatesBO
            Select Case FieldName
                Case "Marriage"
                    .MarriageDate = FieldValue
                Case "Statement"
                    .SettlementDate = FieldValue
                Case "Divorce"
                    .DivorceDate = FieldValue
                Case "PriorDates"
                    .PriorStatementDates = FieldValue
                Case "BirthDate"
                    Dim AttorneyFor As Integer = CaseManager_.GroupAttorney.AttorneyFor
                    Select Case AttorneyFor
                        Case AttorneyFor_Type.Plaintiff, AttorneyFor_Type.PlaintiffSpouse
                            CaseManager_.PlaintiffInfoBO.BirthDate = FieldValue
                        Case AttorneyFor_Type.Defendant, AttorneyFor_Type.DefendantSpouse
                            CaseManager_.DefendantInfoBO.BirthDate = FieldValue
                    End Select

                Case "OtherBDate"
                    Dim AttorneyFor As Integer = CaseManager_.GroupAttorney.AttorneyFor
                    Select Case AttorneyFor
                        Case AttorneyFor_Type.Plaintiff, AttorneyFor_Type.PlaintiffSpouse
                            CaseManager_.DefendantInfoBO.BirthDate = FieldValue
                        Case AttorneyFor_Type.Defendant, AttorneyFor_Type.DefendantSpouse
                            CaseManager_.PlaintiffInfoBO.BirthDate = FieldValue
                    End Select
                Case "Separation"
                    .SeparationDate = FieldValue
                Case "Complaint"
                    .ComplaintDate = FieldValue
                Case Else
                    Throw New Exception(FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Every flag except OtherDesc goes through VB's Boolean conversion. That accepts "True" or
    ''' "False" and numeric text (nonzero is True, "0" is False); any other text, including an empty
    ''' string, throws InvalidCastException and aborts the load.
    ''' </summary>
    Private Sub LoadIssues(ByVal IssuesBO As IssuesInDispute, ByVal FieldName As String, ByVal FieldValue As String)
        With IssuesBO
            Select Case FieldName
                Case "Cause"
                    .CauseOfAction = CType(FieldValue, Boolean)
                Case "Custody"
                    .Custody = CType(FieldValue, Boolean)
                Case "ParentTime"
                    .ParentingTime = CType(FieldValue, Boolean)
                Case "Alimony"
                    .Alimony = CType(FieldValue, Boolean)
                Case "ChildSup"
                    .ChildSupport = CType(FieldValue, Boolean)
                Case "Distrib"
                    .EquitableDistribution = CType(FieldValue, Boolean)
                Case "CounselFees"
                    .CounselFees = CType(FieldValue, Boolean)
                Case "Other"
                    .Other = CType(FieldValue, Boolean)
                Case "OtherDesc"
                    .OtherDesc = FieldValue
                Case Else
                    Throw New Exception(FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Emp1 and Emp2 fill the employer records of the party the attorney represents, using
    ''' AttorneyFor as part A does. Fields with no sub-object hold insurance descriptions and yes/no
    ''' groups. Unknown sub-objects throw, but the message names only the field.
    ''' </summary>
    Private Sub LoadPartB(ByVal SubObjName As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartB
            Select Case SubObjName
                Case "Emp1"
                    Dim AttorneyFor As Integer = CaseManager_.GroupAttorney.AttorneyFor
                    Select Case AttorneyFor
                        Case AttorneyFor_Type.Plaintiff, AttorneyFor_Type.PlaintiffSpouse
                            LoadBasePartyInfo(CaseManager_.PlaintiffInfoBO.Employer1, FieldName, FieldValue)
                        Case AttorneyFor_Type.Defendant, AttorneyFor_Type.DefendantSpouse
                            LoadBasePartyInfo(CaseManager_.DefendantInfoBO.Employer1, FieldName, FieldValue)
                    End Select

                Case "Emp2"
                    Dim AttorneyFor As Integer = CaseManager_.GroupAttorney.AttorneyFor
                    Select Case AttorneyFor
                        Case AttorneyFor_Type.Plaintiff, AttorneyFor_Type.PlaintiffSpouse
                            LoadBasePartyInfo(CaseManager_.PlaintiffInfoBO.Employer2, FieldName, FieldValue)
                        Case AttorneyFor_Type.Defendant, AttorneyFor_Type.DefendantSpouse
                            LoadBasePartyInfo(CaseManager_.DefendantInfoBO.Employer2, FieldName, FieldValue)
                    End Select
                ' Yes/no fields pass through LoadYesNo, which only reacts to exact "Yes" or "No".
                ' Any other value keeps the previous state of both flags.
                Case ""
                    Select Case FieldName
                        Case "InsAvailDesc"
                            .InsAvailDesc = FieldValue
                        Case "OtherInsDesc"
                            .InsObtainedDesc = FieldValue
                        Case "Medical"
                            LoadYesNo(.Medical, FieldName, FieldValue)
                        Case "Dental"
                            LoadYesNo(.Dental, FieldName, FieldValue)
                        Case "PresDrug"
                            LoadYesNo(.PrescriptionDrug, FieldName, FieldValue)
                        Case "Life"
                            LoadYesNo(.Life, FieldName, FieldValue)
                        Case "Disability"
                            LoadYesNo(.Disability, FieldName, FieldValue)
                        Case "InsAvail"
                            LoadYesNo(.InsAvailable, FieldName, FieldValue)
                        Case "InsThrough"
                            LoadYesNo(.InsObtained, FieldName, FieldValue)
                        Case Else
                            Throw New Exception(FieldName & " Not a valid field tag.")
                    End Select
                Case Else
                    Throw New Exception(FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Income totals are split three ways by the field part (Yours, Joint, Spouse) and each amount
    ''' goes through ParseAmountValue. For example, "C1_EarnInc_Joint" with "12,000" stores 12000 in
    ''' EarnedIncome.Joint.
    ''' </summary>
    Private Sub LoadPartC1(ByVal SubObjName As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartC.PartC1
            Select Case SubObjName
                Case "EarnInc"
                    LoadYoursJointAndSpouse(.EarnedIncome, FieldName, FieldValue)
                Case "UnEarnInc"
                    LoadYoursJointAndSpouse(.UnEarnedIncome, FieldName, FieldValue)
                Case "TotalInc"
                    LoadYoursJointAndSpouse(.TotalIncome, FieldName, FieldValue)
                Case ""
                    Select Case FieldName
                        ' The Year field is accepted and discarded.
                        Case "Year"
                        Case Else
                            Throw New Exception(FieldName & " Not a valid field tag.")
                    End Select
                Case Else
                    Throw New Exception(SubObjName & "_" & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Fills the pay-stub calculation. Each deduction line has three check columns (chk1 to chk3),
    ''' and the scalar fields set flags, the pay period and the bonus treatment. ApplyChanges runs
    ''' after every field, including accepted-but-ignored ones, so the calculation stays current as
    ''' values arrive one at a time.
    ''' </summary>
    Private Sub LoadPartC2(ByVal SubObjName As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartC.PartC2
            Select Case SubObjName
                Case "GrossPay"
                    LoadChk1Chk2AndChk3(.YourIncomeCalc.GrossPay, FieldName, FieldValue)
                Case "Fed"
                    LoadChk1Chk2AndChk3(.YourIncomeCalc.FedIncTaxes, FieldName, FieldValue)
                Case "State"
                    LoadChk1Chk2AndChk3(.YourIncomeCalc.NJIncTaxes, FieldName, FieldValue)
                Case "FICA"
                    LoadChk1Chk2AndChk3(.YourIncomeCalc.FICA, FieldName, FieldValue)
                Case "Medicare"
                    LoadChk1Chk2AndChk3(.YourIncomeCalc.Medicare, FieldName, FieldValue)
                Case "SUI"
                    LoadChk1Chk2AndChk3(.YourIncomeCalc.SUISDI, FieldName, FieldValue)
                Case "OState"
                    LoadChk1Chk2AndChk3(.YourIncomeCalc.OtherStIncTaxes, FieldName, FieldValue)
                Case "Other1"
                    LoadChk1Chk2AndChk3(.YourIncomeCalc.OtherTax1, FieldName, FieldValue)
                Case "Other2"
                    LoadChk1Chk2AndChk3(.YourIncomeCalc.OtherTax2, FieldName, FieldValue)
                Case ""
                    Select Case FieldName
                        Case "FedFlag"
                            .FederalFlag = CType(FieldValue, Boolean)
                        Case "StateFlag"
                            .StateFlag = CType(FieldValue, Boolean)
                        Case "FICAFlag"
                            .FicaFlag = CType(FieldValue, Boolean)
                        Case "SUIFlag"
                            .SUIFlag = CType(FieldValue, Boolean)
                        ' The Medicare flag is accepted and has no effect.
                        Case "MedicareFlag"

                        ' The three other-tax flags share one OtherFlag, which can only be set
                        ' here. "1" on any of them sets it; "0" on a later one does not clear it
                        ' again.
                        Case "OtherStateFlag", "Other1Flag", "Other2Flag"
                            If FieldValue = "1" Then
                                .OtherFlag = True
                            End If
                        Case "PayCheckDate"
                            If FieldValue.Trim.Length > 0 Then
                                .YourIncomeCalc.CheckDate = FieldValue
                            End If
                        ' Values must match the listed texts exactly, including "Every Two Week".
                        ' Anything else leaves the current pay period unchanged.
                        Case "PayPeriod"
                            Select Case FieldValue
                                Case "Weekly"
                                    .YourIncomeCalc.CurrentPayPeriod = Pay_Period.Weekly
                                Case "Every Two Week"
                                    .YourIncomeCalc.CurrentPayPeriod = Pay_Period.EveryTwoWeeks
                                Case "Twice Per Month"
                                    .YourIncomeCalc.CurrentPayPeriod = Pay_Period.TwicePerMonth
                                Case "Monthly"
                                    .YourIncomeCalc.CurrentPayPeriod = Pay_Period.Monthly

                            End Select
                        ' Only the three listed phrases change BonusType; other text keeps the
                        ' current value.
                        Case "BonusComm"
                            Select Case FieldValue
                                Case "Included"
                                    .BonusType = BonusType.Included
                                Case "Not included"
                                    .BonusType = BonusType.NotIncluded
                                Case "Not paid to you"
                                    .BonusType = BonusType.NotPaidtoyou
                            End Select
                        Case Else
                            Throw New Exception(FieldName & " Not a valid field tag.")
                    End Select
                Case Else
                    Throw New Exception(SubObjName & "_" & FieldName & " Not a valid field tag.")
            End Select
            .YourIncomeCalc.ApplyChanges()
        End With
    End Sub
    ''' <summary>
    ''' Scalar part C3 fields sit directly under C3, and deduction lines are passed on with both
    ''' sub-object names. Blank dates and dependants are skipped, so earlier values survive.
    ''' NumOfDep must convert to Int32, so non-numeric text throws.
    ''' </summary>
    Private Sub LoadPartC3(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartC.PartC3
            Select Case SubObjName1
                Case ""
                    Select Case FieldName
                        Case "FromDate"
                            If FieldValue.Trim.Length > 0 Then
                                .FromDate = FieldValue
                            End If
                        Case "ToDate"
                            If FieldValue.Trim.Length > 0 Then
                                .ToDate = FieldValue
                            End If
                        Case "NumOfDep"
                            If FieldValue.Trim.Length > 0 Then
                                .NumOfDependents = CType(FieldValue, Int32)
                            End If
                        Case "GrossEarnedIncome"
                            LoadCISAmount(.GrossEarnedIncome, FieldValue)
                        Case Else
                            Throw New Exception(FieldName & " Not a valid field tag.")
                    End Select
                Case "TaxDed"
                    LoadTaxDeductions(SubObjName1, SubObjName2, FieldName, FieldValue)
                Case "OtherDed"
                    LoadOtherDeductions(SubObjName1, SubObjName2, FieldName, FieldValue)
                Case Else
                    Throw New Exception(SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
            End Select
        End With

    End Sub
    ''' <summary>
    ''' SubObjName2 selects one of nine deduction slots by matching letter. SubObjName1 only appears
    ''' in the error message.
    ''' </summary>
    Private Sub LoadTaxDeductions(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartC.PartC3.TaxDeductions
            Select Case SubObjName2
                Case "A"
                    LoadAmtTxtAndDesc(.A, FieldName, FieldValue)
                Case "B"
                    LoadAmtTxtAndDesc(.B, FieldName, FieldValue)
                Case "C"
                    LoadAmtTxtAndDesc(.C, FieldName, FieldValue)
                Case "D"
                    LoadAmtTxtAndDesc(.D, FieldName, FieldValue)
                Case "E"
                    LoadAmtTxtAndDesc(.E, FieldName, FieldValue)
                Case "F"
                    LoadAmtTxtAndDesc(.F, FieldName, FieldValue)
                Case "G"
                    LoadAmtTxtAndDesc(.G, FieldName, FieldValue)
                Case "H"
                    LoadAmtTxtAndDesc(.H, FieldName, FieldValue)
                Case "I"
                    LoadAmtTxtAndDesc(.I, FieldName, FieldValue)
                Case Else
                    Throw New Exception(SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Like LoadTaxDeductions, but with ten slots, and each slot also carries a Mand flag through
    ''' LoadAmtTxtDescAndMandatory.
    ''' </summary>
    Private Sub LoadOtherDeductions(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartC.PartC3.OtherDeductions
            Select Case SubObjName2
                Case "A"
                    LoadAmtTxtDescAndMandatory(.A, FieldName, FieldValue)
                Case "B"
                    LoadAmtTxtDescAndMandatory(.B, FieldName, FieldValue)
                Case "C"
                    LoadAmtTxtDescAndMandatory(.C, FieldName, FieldValue)
                Case "D"
                    LoadAmtTxtDescAndMandatory(.D, FieldName, FieldValue)
                Case "E"
                    LoadAmtTxtDescAndMandatory(.E, FieldName, FieldValue)
                Case "F"
                    LoadAmtTxtDescAndMandatory(.F, FieldName, FieldValue)
                Case "G"
                    LoadAmtTxtDescAndMandatory(.G, FieldName, FieldValue)
                Case "H"
                    LoadAmtTxtDescAndMandatory(.H, FieldName, FieldValue)
                Case "I"
                    LoadAmtTxtDescAndMandatory(.I, FieldName, FieldValue)
                Case "J"
                    LoadAmtTxtDescAndMandatory(.J, FieldName, FieldValue)
                Case Else
                    Throw New Exception(SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Clears the unearned-income table and refills the minimum row set first, so the loader can
    ''' write into existing rows by position. The shared index is passed ByRef to each source so
    ''' that filled sources take consecutive rows. For example, if S1 is blank and S2 is filled,
    ''' S2's data goes into row 0.
    ''' </summary>
    Friend Sub LoadPartC4()
        With CaseManager_.PartC.UnEarnedIncome
            Dim index As Integer = 0
            .ClearDataTable()
            .FillMinReqdRows()
            LoadUnEarnedIncome("S1", index)
            LoadUnEarnedIncome("S2", index)
            LoadUnEarnedIncome("S3", index)
            LoadUnEarnedIncome("S4", index)
            LoadUnEarnedIncome("S5", index)
            LoadUnEarnedIncome("S6", index)
        End With
    End Sub
    ''' <summary>
    ''' Reads the three values for one source slot and writes them only when the slot holds
    ''' something: a source, a frequency or a nonzero amount as judged by GetAmount. It depends on
    ''' the data view holding a row at every index it reaches. With six source slots the index never
    ''' passes 6.
    ''' </summary>
    Private Sub LoadUnEarnedIncome(ByVal FieldName As String, ByRef index As Integer)
        With CaseManager_.PartC.UnEarnedIncome
            Dim Source As String = ""
            Dim PayFreq As String = ""
            Dim Amt As Object
            Source = CType(GetUnEarnedIncomeValue(FieldName, "Source"), String)
            PayFreq = CType(GetUnEarnedIncomeValue(FieldName, "PayFreq"), String)
            ' The amount is parsed before the blank test, so text that cannot be converted throws
            ' here even when the other two fields are empty.
            Amt = ParseAmountValue(CType(GetUnEarnedIncomeValue(FieldName, "Amt"), String))


            If Source.Trim.Length > 0 Or PayFreq.Trim.Length > 0 Or .GetAmount(Amt) <> 0 Then
                Dim row As DataRow = CType(.GetDataView()(index), DataRowView).Row
                row("Source") = Source
                row("PaymentFrequency") = PayFreq
                row("Amount") = Amt
                .Update()
                ' The index advances only after a write, which keeps skipped slots from leaving
                ' gaps in the table.
                index += 1
            End If
        End With

    End Sub
    ''' <summary>
    ''' Builds a name such as "C4_S2_Amt" and returns its Result, or an empty string if the lookup
    ''' throws. The parameter called ChildName is the source slot here.
    ''' </summary>
    Private Function GetUnEarnedIncomeValue(ByVal ChildName As String, ByVal FieldName As String) As Object
        Dim ChildField As String = "C4_"
        ChildField = ChildField + ChildName + "_" + FieldName
        Try
            Return docWord_.FormFields(ChildField).Result
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Each named slot holds a yes/no choice plus a description and goes through LoadYesNoDesc. The
    ''' four standalone fields with no sub-object are either a description or an amount. Only the
    ''' slot names listed here are accepted; any other throws.
    ''' </summary>
    Private Sub LoadPartC5(ByVal SubObjName As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartC.PartC5
            Select Case SubObjName
                Case "N3"
                    LoadYesNoDesc(.N3, FieldName, FieldValue)
                Case "N4"
                    LoadYesNoDesc(.N4, FieldName, FieldValue)
                Case "N5"
                    LoadYesNoDesc(.N5, FieldName, FieldValue)
                Case "N6"
                    LoadYesNoDesc(.N6, FieldName, FieldValue)
                Case "N7"
                    LoadYesNoDesc(.N7, FieldName, FieldValue)
                Case "N8"
                    LoadYesNoDesc(.N8, FieldName, FieldValue)
                Case "N9"
                    LoadYesNoDesc(.N9, FieldName, FieldValue)
                Case "N10"
                    LoadYesNoDesc(.N10, FieldName, FieldValue)
                Case "N12"
                    LoadYesNoDesc(.N12, FieldName, FieldValue)
                Case "N13"
                    LoadYesNoDesc(.N13, FieldName, FieldValue)
                Case "N14"
                    LoadYesNoDesc(.N14, FieldName, FieldValue)
                Case "N15"
                    LoadYesNoDesc(.N15, FieldName, FieldValue)
                Case ""
                    Select Case FieldName
                        Case "N1Desc"
                            .N1Desc = FieldValue
                        Case "N2Amt"
                            LoadCISAmount(.N2Amt, FieldValue)
                        Case "N11Desc"
                            .N11Desc = FieldValue
                        Case "N16Desc"
                            .N16Desc = FieldValue
                        Case Else
                            Throw New Exception(FieldName & " Not a valid field tag.")
                    End Select
                Case Else
                    Throw New Exception(SubObjName & "_" & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Records the J and C child counts, then recomputes the split on every call, whether the tag
    ''' is J, C or another part D field. The represented party gets the C count and the other party
    ''' gets J minus C. For example, with J=3, C=1 and AttorneyFor Plaintiff, the result is
    ''' ChildrenWithPlaintiff 1 and ChildrenWithDefendant 2.
    ''' </summary>
    Private Sub LoadPartD(ByVal SubObjName1 As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartD
            Select Case SubObjName1
                ' Only NumChildren is recognised, and any other sub-object falls through without
                ' an error. A blank count keeps the previous value, which LoadMain set to 0.
                Case "NumChildren"
                    Select Case FieldName
                        Case "J"
                            If FieldValue.Trim.Length > 0 Then
                                NumChildren_Joint_ = CType(FieldValue, Int32)
                            End If
                        Case "C"
                            If FieldValue.Trim.Length > 0 Then
                                NumChildren_Cur_ = CType(FieldValue, Int32)
                            End If
                        Case Else
                            Throw New Exception(FieldName & " Not a valid field tag.")
                    End Select
            End Select
            ' If C arrives before J, the other party briefly gets a negative count (0 - C). It is
            ' corrected when J is processed, because this block runs again on every part D field.
            Dim AttorneyFor As Integer = CaseManager_.GroupAttorney.AttorneyFor
            Select Case AttorneyFor
                Case AttorneyFor_Type.Plaintiff, AttorneyFor_Type.PlaintiffSpouse
                    .ChildrenWithPlaintiff = NumChildren_Cur_
                    .ChildrenWithDefendant = NumChildren_Joint_ - NumChildren_Cur_
                Case AttorneyFor_Type.Defendant, AttorneyFor_Type.DefendantSpouse
                    .ChildrenWithDefendant = NumChildren_Cur_
                    .ChildrenWithPlaintiff = NumChildren_Joint_ - NumChildren_Cur_
            End Select

        End With
    End Sub
    ''' <summary>
    ''' Dispatches the housing expenses to one of three groups by SubObjName1. Each group then picks
    ''' the expense line by SubObjName2, and the field part (Desc, J or C) is applied by
    ''' LoadDescCurAndJointLifeStyle.
    ''' </summary>
    Private Sub LoadPartDA(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartD.PartDA
            Select Case SubObjName1
                Case "T"
                    LoadTenant(SubObjName1, SubObjName2, FieldName, FieldValue)
                Case "HO"
                    LoadHomeOwner(SubObjName1, SubObjName2, FieldName, FieldValue)
                Case "TOrHO"
                    LoadTenantOrHomeOwner(SubObjName1, SubObjName2, FieldName, FieldValue)
                Case Else
                    Throw New Exception(SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Maps tenant expense tags to their lines. Unknown tags throw with the full three-part name.
    ''' </summary>
    Private Sub LoadTenant(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartD.PartDA.Tenant
            Select Case SubObjName2
                Case "Rent"
                    LoadDescCurAndJointLifeStyle(.Rent, FieldName, FieldValue)
                Case "Heat"
                    LoadDescCurAndJointLifeStyle(.Heat, FieldName, FieldValue)
                Case "Gas"
                    LoadDescCurAndJointLifeStyle(.Gas, FieldName, FieldValue)
                Case "Ins"
                    LoadDescCurAndJointLifeStyle(.Insurance, FieldName, FieldValue)
                Case "Park"
                    LoadDescCurAndJointLifeStyle(.Parking, FieldName, FieldValue)
                Case "Other"
                    LoadDescCurAndJointLifeStyle(.Other, FieldName, FieldValue)
                Case "Other1"
                    LoadDescCurAndJointLifeStyle(.Other1, FieldName, FieldValue)
                Case "Other2"
                    LoadDescCurAndJointLifeStyle(.Other2, FieldName, FieldValue)
                Case "Other3"
                    LoadDescCurAndJointLifeStyle(.Other3, FieldName, FieldValue)
                Case "Other4"
                    LoadDescCurAndJointLifeStyle(.Other4, FieldName, FieldValue)
                Case Else
                    Throw New Exception(SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Same pattern for homeowner expenses; the three OMort tags fill separate mortgage or loan
    ''' lines.
    ''' </summary>
    Private Sub LoadHomeOwner(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartD.PartDA.HomeOwner
            Select Case SubObjName2
                Case "Mort"
                    LoadDescCurAndJointLifeStyle(.Mortgage, FieldName, FieldValue)
                Case "RealEstTax"
                    LoadDescCurAndJointLifeStyle(.RealEstateTaxes, FieldName, FieldValue)
                Case "Ins"
                    LoadDescCurAndJointLifeStyle(.HomeOwnerIns, FieldName, FieldValue)
                Case "OMort1"
                    LoadDescCurAndJointLifeStyle(.OtherMortLoan1, FieldName, FieldValue)
                Case "OMort2"
                    LoadDescCurAndJointLifeStyle(.OtherMortLoan2, FieldName, FieldValue)
                Case "OMort3"
                    LoadDescCurAndJointLifeStyle(.OtherMortLoan3, FieldName, FieldValue)
                Case "Heat"
                    LoadDescCurAndJointLifeStyle(.Heat, FieldName, FieldValue)
                Case "Gas"
                    LoadDescCurAndJointLifeStyle(.Gas, FieldName, FieldValue)
                Case "Water"
                    LoadDescCurAndJointLifeStyle(.Water, FieldName, FieldValue)
                Case "Garbage"
                    LoadDescCurAndJointLifeStyle(.GarbageRemoval, FieldName, FieldValue)
                Case "SnowRemo"
                    LoadDescCurAndJointLifeStyle(.SnowRemoval, FieldName, FieldValue)
                Case "LawnCare"
                    LoadDescCurAndJointLifeStyle(.LawnCare, FieldName, FieldValue)
                Case "Maint"
                    LoadDescCurAndJointLifeStyle(.Maintenance, FieldName, FieldValue)
                Case "Repairs"
                    LoadDescCurAndJointLifeStyle(.Repairs, FieldName, FieldValue)
                Case "Other"
                    LoadDescCurAndJointLifeStyle(.Other, FieldName, FieldValue)
                Case "Other1"
                    LoadDescCurAndJointLifeStyle(.Other1, FieldName, FieldValue)
                Case "Other2"
                    LoadDescCurAndJointLifeStyle(.Other2, FieldName, FieldValue)
                Case "Other3"
                    LoadDescCurAndJointLifeStyle(.Other3, FieldName, FieldValue)
                Case "Other4"
                    LoadDescCurAndJointLifeStyle(.Other4, FieldName, FieldValue)
                Case Else
                    Throw New Exception(SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Expense lines that apply to either housing type; the dispatch is the same as for the tenant
    ''' and homeowner groups.
    ''' </summary>
    Private Sub LoadTenantOrHomeOwner(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartD.PartDA.TenantOrHomeOwner
            Select Case SubObjName2
                Case "Tel"
                    LoadDescCurAndJointLifeStyle(.Telephone, FieldName, FieldValue)
                Case "Mobile"
                    LoadDescCurAndJointLifeStyle(.Mobile, FieldName, FieldValue)
                Case "Svc"
                    LoadDescCurAndJointLifeStyle(.ServiceContracts, FieldName, FieldValue)
                Case "Cable"
                    LoadDescCurAndJointLifeStyle(.CableTV, FieldName, FieldValue)
                Case "Plum"
                    LoadDescCurAndJointLifeStyle(.Plumber, FieldName, FieldValue)
                Case "Equ"
                    LoadDescCurAndJointLifeStyle(.Equipment, FieldName, FieldValue)
                Case "IChgs"
                    LoadDescCurAndJointLifeStyle(.InternetCharges, FieldName, FieldValue)
                Case "Other"
                    LoadDescCurAndJointLifeStyle(.Other, FieldName, FieldValue)
                Case "Other1"
                    LoadDescCurAndJointLifeStyle(.Other1, FieldName, FieldValue)
                Case "Other2"
                    LoadDescCurAndJointLifeStyle(.Other2, FieldName, FieldValue)
                Case "Other3"
                    LoadDescCurAndJointLifeStyle(.Other3, FieldName, FieldValue)
                Case "Other4"
                    LoadDescCurAndJointLifeStyle(.Other4, FieldName, FieldValue)
                Case Else
                    Throw New Exception(SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Only the T group exists under DB; any other sub-object throws.
    ''' </summary>
    Private Sub LoadPartDB(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)
        Select Case SubObjName1
            Case "T"
                LoadTransportation(SubObjName1, SubObjName2, FieldName, FieldValue)
            Case Else
                Throw New Exception(SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
        End Select
    End Sub
    ''' <summary>
    ''' Transportation lines follow the usual Desc/J/C pattern. The vehicle count sits under an
    ''' empty second sub-object.
    ''' </summary>
    Private Sub LoadTransportation(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.PartD.PartDB.Transportation

            Select Case SubObjName2
                ' Under an empty sub-object, only NumOfVehicles is read, and only when it is not
                ' blank; other field names here are ignored rather than rejected. Non-numeric text
                ' throws during the Int32 conversion.
                Case ""
                    Select Case FieldName
                        Case "NumOfVehicles"
                            If FieldValue.Trim.Length > 0 Then
                                .NumVehicles = CType(FieldValue, Int32)
                            End If
                    End Select
                Case "Auto"
                    LoadDescCurAndJointLifeStyle(.AutoPayment, FieldName, FieldValue)
                Case "AutoIns"
                    LoadDescCurAndJointLifeStyle(.AutoIns, FieldName, FieldValue)
                Case "Reg"
                    LoadDescCurAndJointLifeStyle(.Registration, FieldName, FieldValue)
                Case "Maint"
                    LoadDescCurAndJointLifeStyle(.Maintenance, FieldName, FieldValue)
                Case "Fuel"
                    LoadDescCurAndJointLifeStyle(.Fuel, FieldName, FieldValue)
                Case "CExp"
                    LoadDescCurAndJointLifeStyle(.CommutingExpenses, FieldName, FieldValue)
                Case "Other"
                    LoadDescCurAndJointLifeStyle(.Other, FieldName, FieldValue)
                Case "Other1"
                    LoadDescCurAndJointLifeStyle(.Other1, FieldName, FieldValue)
                Case "Other2"
                    LoadDescCurAndJointLifeStyle(.Other2, FieldName, FieldValue)
                Case "Other3"
                    LoadDescCurAndJointLifeStyle(.Other3, FieldName, FieldValue)
                Case "Other4"
                    LoadDescCurAndJointLifeStyle(.Other4, FieldName, FieldValue)
                Case Else
                    Throw New Exception(SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Only the P group exists under DC; any other sub-object throws.
    ''' </summary>
    Private Sub LoadPartDC(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)
        Select Case SubObjName1
            Case "P"
                LoadPersonal(SubObjName1, SubObjName2, FieldName, FieldValue)
            Case Else
                Throw New Exception(SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
        End Select
    End Sub
    ''' <summary>
    ''' Maps each personal-expense tag to its line and passes the field part to
    ''' LoadDescCurAndJointLifeStyle. Debt service is the one exception and is handled inline below.
    ''' </summary>
    Private Sub LoadPersonal(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartD.PartDC.Personal
            Select Case SubObjName2
                Case "Food"
                    LoadDescCurAndJointLifeStyle(.FoodSupplies, FieldName, FieldValue)
                Case "PDrugs"
                    LoadDescCurAndJointLifeStyle(.PrescriptionDrugs, FieldName, FieldValue)
                Case "NPDrugs"
                    LoadDescCurAndJointLifeStyle(.NonPrescriptionDrugs, FieldName, FieldValue)
                Case "SLunch"
                    LoadDescCurAndJointLifeStyle(.SchoolLunch, FieldName, FieldValue)
                Case "Rest"
                    LoadDescCurAndJointLifeStyle(.Restaurants, FieldName, FieldValue)
                Case "Cloth"
                    LoadDescCurAndJointLifeStyle(.Clothing, FieldName, FieldValue)
                Case "DryClean"
                    LoadDescCurAndJointLifeStyle(.DryCleaning, FieldName, FieldValue)
                Case "HairCare"
                    LoadDescCurAndJointLifeStyle(.HairCare, FieldName, FieldValue)
                Case "Help"
                    LoadDescCurAndJointLifeStyle(.DomesticHelp, FieldName, FieldValue)
                Case "Medical"
                    LoadDescCurAndJointLifeStyle(.Medical, FieldName, FieldValue)
                Case "EyeCare"
                    LoadDescCurAndJointLifeStyle(.EyeCare, FieldName, FieldValue)
                Case "Psy"
                    LoadDescCurAndJointLifeStyle(.Psychiatric, FieldName, FieldValue)
                Case "Dental"
                    LoadDescCurAndJointLifeStyle(.Dental, FieldName, FieldValue)
                Case "Ortho"
                    LoadDescCurAndJointLifeStyle(.Orthodontic, FieldName, FieldValue)
                Case "MedIns"
                    LoadDescCurAndJointLifeStyle(.MedicalIns, FieldName, FieldValue)
                Case "ClubDues"
                    LoadDescCurAndJointLifeStyle(.ClubMembership, FieldName, FieldValue)
                Case "Sports"
                    LoadDescCurAndJointLifeStyle(.SportsHobbies, FieldName, FieldValue)
                Case "Camps"
                    LoadDescCurAndJointLifeStyle(.Camps, FieldName, FieldValue)
                Case "Vacations"
                    LoadDescCurAndJointLifeStyle(.Vacation, FieldName, FieldValue)
                Case "PSchool"
                    LoadDescCurAndJointLifeStyle(.Children_PrivateSchoolCost, FieldName, FieldValue)
                Case "ParentEdu"
                    LoadDescCurAndJointLifeStyle(.Parent_EducationalCost, FieldName, FieldValue)
                Case "CLessons"
                    LoadDescCurAndJointLifeStyle(.Children_Lessons, FieldName, FieldValue)
                Case "BabySitt"
                    LoadDescCurAndJointLifeStyle(.Babysitting, FieldName, FieldValue)
                Case "DayCare"
                    LoadDescCurAndJointLifeStyle(.Daycare_Expenses, FieldName, FieldValue)
                Case "Entertain"
                    LoadDescCurAndJointLifeStyle(.Entertainment, FieldName, FieldValue)
                Case "Alcohol"
                    LoadDescCurAndJointLifeStyle(.Alcohol_Tobacco, FieldName, FieldValue)
                Case "NewsPaper"
                    LoadDescCurAndJointLifeStyle(.NewsPapers, FieldName, FieldValue)
                Case "Gifts"
                    LoadDescCurAndJointLifeStyle(.Gifts, FieldName, FieldValue)
                Case "Contrib"
                    LoadDescCurAndJointLifeStyle(.Contributions, FieldName, FieldValue)
                Case "NChildDep"
                    LoadDescCurAndJointLifeStyle(.NonChild_Dependants, FieldName, FieldValue)
                Case "FlyOblig"
                    LoadDescCurAndJointLifeStyle(.ThisFamilyPriorObligations, FieldName, FieldValue)
                Case "OFlyOblig"
                    LoadDescCurAndJointLifeStyle(.OtherFamilyPriorObligations, FieldName, FieldValue)
                Case "TaxReserve"
                    LoadDescCurAndJointLifeStyle(.TaxReserve, FieldName, FieldValue)
                Case "LifeIns"
                    LoadDescCurAndJointLifeStyle(.LifeInsurance, FieldName, FieldValue)
                Case "Savings"
                    LoadDescCurAndJointLifeStyle(.SavingsInvestment, FieldName, FieldValue)
                ' Debt service has no comment-and-amount object. J and C are assigned as raw text
                ' to DebtService_J and DebtService_C without ParseAmountValue, blank values are
                ' skipped, and Desc is accepted and dropped.
                Case "DService"
                    Select Case FieldName
                        Case "J"
                            If FieldValue.Trim.Length > 0 Then
                                .DebtService_J = FieldValue
                            End If
                        Case "C"
                            If FieldValue.Trim.Length > 0 Then
                                .DebtService_C = FieldValue
                            End If
                        Case "Desc"
                        Case Else
                            Throw New Exception(SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
                    End Select
                Case "ParentExp"
                    LoadDescCurAndJointLifeStyle(.ParentingTimeExp, FieldName, FieldValue)
                Case "ProfExp1"
                    LoadDescCurAndJointLifeStyle(.ProfessionalExp1, FieldName, FieldValue)
                Case "ProfExp2"
                    LoadDescCurAndJointLifeStyle(.ProfessionalExp2, FieldName, FieldValue)
                Case "Other"
                    LoadDescCurAndJointLifeStyle(.Other, FieldName, FieldValue)
                Case "Other1"
                    LoadDescCurAndJointLifeStyle(.Other1, FieldName, FieldValue)
                Case "Other2"
                    LoadDescCurAndJointLifeStyle(.Other2, FieldName, FieldValue)
                Case "Other3"
                    LoadDescCurAndJointLifeStyle(.Other3, FieldName, FieldValue)
                Case "Other4"
                    LoadDescCurAndJointLifeStyle(.Other4, FieldName, FieldValue)
                Case Else
                    Throw New Exception(SubObjName1 & "_" & SubObjName2 & "_" & FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Clears the assets table and then tries every slot in each asset group in a fixed order. The
    ''' slot names must match those SetFieldData accepts under EA_A, or GetAssetValue returns blanks
    ''' for them. Each group has its own slot count, so adding a slot means changing both places.
    ''' </summary>
    Friend Sub LoadAssets()
        With CaseManager_.PartE.Assets
            .ClearDataTable()
            LoadAsset("RP1", AssetGroup.RealProperty)
            LoadAsset("RP2", AssetGroup.RealProperty)
            LoadAsset("RP3", AssetGroup.RealProperty)
            LoadAsset("RP4", AssetGroup.RealProperty)

            LoadAsset("BA1", AssetGroup.BankAccounts)
            LoadAsset("BA2", AssetGroup.BankAccounts)
            LoadAsset("BA3", AssetGroup.BankAccounts)
            LoadAsset("BA4", AssetGroup.BankAccounts)
            LoadAsset("BA5", AssetGroup.BankAccounts)
            LoadAsset("BA6", AssetGroup.BankAccounts)

            LoadAsset("V1", AssetGroup.Vehicles)
            LoadAsset("V2", AssetGroup.Vehicles)
            LoadAsset("V3", AssetGroup.Vehicles)
            LoadAsset("V4", AssetGroup.Vehicles)

            LoadAsset("TPP1", AssetGroup.TangiblePersonalProperty)
            LoadAsset("TPP2", AssetGroup.TangiblePersonalProperty)
            LoadAsset("TPP3", AssetGroup.TangiblePersonalProperty)
            LoadAsset("TPP4", AssetGroup.TangiblePersonalProperty)
            LoadAsset("TPP5", AssetGroup.TangiblePersonalProperty)
            LoadAsset("TPP6", AssetGroup.TangiblePersonalProperty)
            LoadAsset("TPP7", AssetGroup.TangiblePersonalProperty)
            LoadAsset("TPP8", AssetGroup.TangiblePersonalProperty)

            LoadAsset("SB1", AssetGroup.SalesBusiness)
            LoadAsset("SB2", AssetGroup.SalesBusiness)
            LoadAsset("SB3", AssetGroup.SalesBusiness)
            LoadAsset("SB4", AssetGroup.SalesBusiness)
            LoadAsset("SB5", AssetGroup.SalesBusiness)
            LoadAsset("SB6", AssetGroup.SalesBusiness)
            LoadAsset("SB7", AssetGroup.SalesBusiness)
            LoadAsset("SB8", AssetGroup.SalesBusiness)
            LoadAsset("SB9", AssetGroup.SalesBusiness)
            LoadAsset("SB10", AssetGroup.SalesBusiness)
            LoadAsset("SB11", AssetGroup.SalesBusiness)
            LoadAsset("SB12", AssetGroup.SalesBusiness)

            LoadAsset("PRP1", AssetGroup.PensionRetirementPlans)
            LoadAsset("PRP2", AssetGroup.PensionRetirementPlans)
            LoadAsset("PRP3", AssetGroup.PensionRetirementPlans)
            LoadAsset("PRP4", AssetGroup.PensionRetirementPlans)
            LoadAsset("PRP5", AssetGroup.PensionRetirementPlans)
            LoadAsset("PRP6", AssetGroup.PensionRetirementPlans)

            LoadAsset("IRAS1", AssetGroup.IRAS)
            LoadAsset("IRAS2", AssetGroup.IRAS)
            LoadAsset("IRAS3", AssetGroup.IRAS)
            LoadAsset("IRAS4", AssetGroup.IRAS)
            LoadAsset("IRAS5", AssetGroup.IRAS)

            LoadAsset("BPPP1", AssetGroup.BondsPaperandPartialPaper)
            LoadAsset("BPPP2", AssetGroup.BondsPaperandPartialPaper)
            LoadAsset("BPPP3", AssetGroup.BondsPaperandPartialPaper)


            LoadAsset("LI1", AssetGroup.LifeInsurance)
            LoadAsset("LI2", AssetGroup.LifeInsurance)
            LoadAsset("LI3", AssetGroup.LifeInsurance)
            LoadAsset("LI4", AssetGroup.LifeInsurance)

            LoadAsset("LR1", AssetGroup.LifeRights)
            LoadAsset("LR2", AssetGroup.LifeRights)
            LoadAsset("LR3", AssetGroup.LifeRights)
            LoadAsset("LR4", AssetGroup.LifeRights)

            LoadAsset("O1", AssetGroup.Other)
            LoadAsset("O2", AssetGroup.Other)
            LoadAsset("O3", AssetGroup.Other)
            LoadAsset("O4", AssetGroup.Other)
            LoadAsset("O5", AssetGroup.Other)

        End With
    End Sub
    ''' <summary>
    ''' Builds one asset row from the EA_A_&lt;slot&gt;_&lt;field&gt; form fields. The amount is
    ''' parsed, the exempt flag converted, the status mapped to an ALStatusType, and the owner
    ''' letter mapped to a party. The row is then removed again if IsBlankRow finds it empty;
    ''' otherwise it is kept.
    ''' </summary>
    Private Sub LoadAsset(ByVal AssetName As String, ByVal type As AssetGroup)
        With CaseManager_.PartE.Assets
            Dim NewRow As DataRow = CaseManager_.PartE.Assets.AddNew(type)
            NewRow("Description") = GetAssetValue(AssetName, "Desc")
            NewRow("Details") = GetAssetValue(AssetName, "Details")
            ' ParseAmountValue returns DBNull for empty text, so a slot without a value leaves
            ' CurrentValue null rather than 0.
            NewRow("CurrentValue") = ParseAmountValue(CType(GetAssetValue(AssetName, "Value"), String))
            NewRow("EvalDate") = GetAssetValue(AssetName, "Evadt")
            Dim ExempVal As String = CType(GetAssetValue(AssetName, "Exempt"), String)
            ' The exempt text goes through VB's Boolean conversion, so it must be "True", "False"
            ' or numeric for this line to succeed.
            NewRow("Exempt") = CType(ExempVal, Boolean)
            Dim StatusVal As String = CType(GetAssetValue(AssetName, "Status"), String)
            ' Empty text gives None, the enum names Disputed and NotAvailable match their members,
            ' and the literal "Estimated" gives Estimated. Any other text leaves StatusID at
            ' whatever AddNew put there.
            Select Case StatusVal
                Case Is = ""
                    NewRow("StatusID") = ALStatusType.None
                Case ALStatusType.Disputed.ToString
                    NewRow("StatusID") = ALStatusType.Disputed
                Case ALStatusType.NotAvailable.ToString
                    NewRow("StatusID") = ALStatusType.NotAvailable
                Case Is = "Estimated"
                    NewRow("StatusID") = ALStatusType.Estimated
            End Select

            ' The StatusVal variable is reused to hold the owner letter passed to
            ' ConverHWPartyTypeToPD.
            StatusVal = CType(GetAssetValue(AssetName, "Owner"), String)


            Dim PartyType As Common.ALPartyType = ConverHWPartyTypeToPD(CaseManager_.GroupAttorney.PlaintiffIs, StatusVal)
            NewRow("TitleID") = PartyType
            ' Blank rows are deleted by AssetLiabilityID. Kept rows are committed with
            ' AcceptChanges on the whole DataTable, whereas the child and insurance loaders call
            ' Update instead.
            If .IsBlankRow(NewRow) Then
                Dim _AssetLiabilityID As Guid = CType(NewRow("AssetLiabilityID"), Guid)
                .Delete(_AssetLiabilityID, False)
            Else
                .DataTable.AcceptChanges()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Turns an owner letter into a party type relative to which spouse is plaintiff. Traced
    ''' through the code: with PlaintiffIs Wife, "W" gives Wife and "H" gives Husband; with
    ''' PlaintiffIs Husband, "W" gives Husband and "H" gives Wife. "J" gives Joint regardless. Any
    ''' other letter, or W or H when PlaintiffIs is neither value, stays at None.
    ''' </summary>
    Private Function ConverHWPartyTypeToPD(ByVal PlaintiffIs As Common.PlaintiffIs, ByVal value As String) As Common.ALPartyType
        Dim PartyType As Common.ALPartyType = ALPartyType.None
        Select Case value
            Case "W"
                If PlaintiffIs = Common.PlaintiffIs.Wife Then
                    PartyType = Common.ALPartyType.Wife
                ElseIf PlaintiffIs = Common.PlaintiffIs.Husband Then
                    PartyType = Common.ALPartyType.Husband
                End If
            Case "H"
                If PlaintiffIs = Common.PlaintiffIs.Wife Then
                    PartyType = Common.ALPartyType.Husband
                ElseIf PlaintiffIs = Common.PlaintiffIs.Husband Then
                    PartyType = Common.ALPartyType.Wife
                End If
            Case "J"
                PartyType = Common.ALPartyType.Joint
            Case Is = ""
                PartyType = Common.ALPartyType.None
        End Select
        Return PartyType
    End Function
    ''' <summary>
    ''' Builds a name such as "EA_A_BA2_Value" and returns its Result. A lookup that yields Nothing
    ''' is turned into an exception so that it takes the same path as a failing lookup. Both are
    ''' caught, so callers always get either the field's text or an empty string.
    ''' </summary>
    Private Function GetAssetValue(ByVal AssetName As String, ByVal FieldName As String) As Object
        Dim AssetField As String = "EA_A_"
        AssetField = AssetField + AssetName + "_" + FieldName
        Try
            If docWord_.FormFields(AssetField) Is Nothing Then
                Throw New Exception(AssetField & " Not a valid field tag.")
            End If
            Return docWord_.FormFields(AssetField).Result
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Same scheme as LoadAssets, applied to the liability groups and their slot counts. The slot
    ''' names must stay in step with the liability list SetFieldData accepts under EA_A.
    ''' </summary>
    Friend Sub LoadLiabilities()
        With CaseManager_.PartE.Liabilities
            .ClearDataTable()
            LoadLiability("REM1", LibilityGroup.RealEstateMortgage)
            LoadLiability("REM2", LibilityGroup.RealEstateMortgage)
            LoadLiability("REM3", LibilityGroup.RealEstateMortgage)
            LoadLiability("REM4", LibilityGroup.RealEstateMortgage)

            LoadLiability("OLTD1", LibilityGroup.OtherLongTermDebts)
            LoadLiability("OLTD2", LibilityGroup.OtherLongTermDebts)
            LoadLiability("OLTD3", LibilityGroup.OtherLongTermDebts)
            LoadLiability("OLTD4", LibilityGroup.OtherLongTermDebts)
            LoadLiability("OLTD5", LibilityGroup.OtherLongTermDebts)

            LoadLiability("RC1", LibilityGroup.RevolvingCredit)
            LoadLiability("RC2", LibilityGroup.RevolvingCredit)
            LoadLiability("RC3", LibilityGroup.RevolvingCredit)
            LoadLiability("RC4", LibilityGroup.RevolvingCredit)
            LoadLiability("RC5", LibilityGroup.RevolvingCredit)
            LoadLiability("RC6", LibilityGroup.RevolvingCredit)
            LoadLiability("RC7", LibilityGroup.RevolvingCredit)
            LoadLiability("RC8", LibilityGroup.RevolvingCredit)

            LoadLiability("OSTD1", LibilityGroup.OtherShortTermDebts)
            LoadLiability("OSTD2", LibilityGroup.OtherShortTermDebts)
            LoadLiability("OSTD3", LibilityGroup.OtherShortTermDebts)
            LoadLiability("OSTD4", LibilityGroup.OtherShortTermDebts)
            LoadLiability("OSTD5", LibilityGroup.OtherShortTermDebts)
            LoadLiability("OSTD6", LibilityGroup.OtherShortTermDebts)

            LoadLiability("CL1", LibilityGroup.ContingentLiabilities)
            LoadLiability("CL2", LibilityGroup.ContingentLiabilities)
            LoadLiability("CL3", LibilityGroup.ContingentLiabilities)
            LoadLiability("CL4", LibilityGroup.ContingentLiabilities)
            LoadLiability("CL5", LibilityGroup.ContingentLiabilities)
            LoadLiability("CL6", LibilityGroup.ContingentLiabilities)
            LoadLiability("CL7", LibilityGroup.ContingentLiabilities)

        End With
    End Sub
    ''' <summary>
    ''' Builds one liability row. The monthly payment (Mopayment) goes to CurrentValue and the
    ''' amount owed (Ownd) to TotalOwed, both parsed as whole amounts. Status, owner, blank-row
    ''' removal and AcceptChanges work as in LoadAsset.
    ''' </summary>
    Private Sub LoadLiability(ByVal LiabilityName As String, ByVal type As LibilityGroup)
        With CaseManager_.PartE.Liabilities
            Dim NewRow As DataRow = CaseManager_.PartE.Liabilities.AddNew(type)
            NewRow("Description") = GetLiabilityValue(LiabilityName, "Desc")
            NewRow("Details") = GetLiabilityValue(LiabilityName, "Details")
            NewRow("CurrentValue") = ParseAmountValue(CType(GetLiabilityValue(LiabilityName, "Mopayment"), String))
            NewRow("TotalOwed") = ParseAmountValue(CType(GetLiabilityValue(LiabilityName, "Ownd"), String))
            NewRow("EvalDate") = GetLiabilityValue(LiabilityName, "Evadt")
            Dim ExempVal As String = CType(GetLiabilityValue(LiabilityName, "Exempt"), String)
            NewRow("Exempt") = CType(ExempVal, Boolean)
            Dim StatusVal As String = CType(GetLiabilityValue(LiabilityName, "Status"), String)
            Select Case StatusVal
                Case Is = ""
                    NewRow("StatusID") = Common.ALStatusType.None
                Case Common.ALStatusType.Disputed.ToString
                    NewRow("StatusID") = Common.ALStatusType.Disputed
                Case Common.ALStatusType.NotAvailable.ToString
                    NewRow("StatusID") = Common.ALStatusType.NotAvailable
                Case Is = "Estimated"
                    NewRow("StatusID") = Common.ALStatusType.Estimated
            End Select

            StatusVal = CType(GetLiabilityValue(LiabilityName, "Owner"), String)


            Dim PartyType As Common.ALPartyType = ConverHWPartyTypeToPD(CaseManager_.GroupAttorney.PlaintiffIs, StatusVal)
            NewRow("TitleID") = PartyType
            If .IsBlankRow(NewRow) Then
                Dim _AssetLiabilityID As Guid = CType(NewRow("AssetLiabilityID"), Guid)
                .Delete(_AssetLiabilityID, False)
            Else
                .DataTable.AcceptChanges()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Liability fields use the same EA_A_ prefix as assets, matching the single EA/A validation
    ''' branch in SetFieldData. A missing or failing lookup returns an empty string.
    ''' </summary>
    Private Function GetLiabilityValue(ByVal LiabilityName As String, ByVal FieldName As String) As Object
        Dim LiabilityField As String = "EA_A_"
        LiabilityField = LiabilityField + LiabilityName + "_" + FieldName
        Try
            If docWord_.FormFields(LiabilityField) Is Nothing Then
                Throw New Exception(LiabilityField & " Not a valid field tag.")
            End If
            Return docWord_.FormFields(LiabilityField).Result
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Part F has one field, SpecialProb, with no sub-object; anything else throws.
    ''' </summary>
    Private Sub LoadPartF(ByVal SubObjName1 As String, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.PartF
            Select Case SubObjName1
                Case ""
                    Select Case FieldName
                        Case "SpecialProb"
                            .Description = FieldValue
                        Case Else
                            Throw New Exception(SubObjName1 & "_" & FieldName & " Not a valid field tag.")
                    End Select
                Case Else
                    Throw New Exception(SubObjName1 & "_" & FieldName & " Not a valid field tag.")

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the life, health, auto and home insurance tables in that order. Each loader clears
    ''' its table before adding rows, so running this twice does not duplicate entries.
    ''' </summary>
    Protected Overridable Sub LoadInsurance()
        LoadLifeInsurance()
        LoadHealthInsurance()
        LoadAutoInsurance()
        LoadHomeInsurance()
    End Sub
    ''' <summary>
    ''' Clears the life insurance table and tries the two policy slots.
    ''' </summary>
    Friend Sub LoadLifeInsurance()
        With CaseManager_.InsuranceCertification.InsCoverage.LifeIns
            .ClearDataTable()
            LoadLifeIns("LI1")
            LoadLifeIns("LI2")
        End With
    End Sub
    ''' <summary>
    ''' Fills one life policy row from I_&lt;slot&gt;_&lt;field&gt; fields. Only FaceAmount is
    ''' parsed as a number; every other field is stored as text. The row is kept with Update unless
    ''' IsBlankRow reports it empty, in which case it is deleted by LifeInsID.
    ''' </summary>
    Private Sub LoadLifeIns(ByVal LifeInsName As String)
        With CaseManager_.InsuranceCertification.InsCoverage.LifeIns
            Dim NewRow As DataRow = .AddNew()
            NewRow("InsuredName") = GetInsValue(LifeInsName, "InsuredName")
            NewRow("CompanyName") = GetInsValue(LifeInsName, "CompanyName")
            NewRow("PolicyNumber") = GetInsValue(LifeInsName, "PolicyNumber")
            NewRow("Address1") = GetInsValue(LifeInsName, "Address")
            NewRow("City") = GetInsValue(LifeInsName, "City")
            NewRow("State") = GetInsValue(LifeInsName, "State")
            NewRow("Zip") = GetInsValue(LifeInsName, "Zip")
            NewRow("Beneficiary") = GetInsValue(LifeInsName, "Beneficiary")
            NewRow("FaceAmount") = ParseAmountValue(CType(GetInsValue(LifeInsName, "FaceAmount"), String))
            NewRow("PolicyOwner") = GetInsValue(LifeInsName, "PolicyOwner")
            NewRow("SecBeneficiary") = GetInsValue(LifeInsName, "SecBeneficiary")
            NewRow("PolicyTerm") = GetInsValue(LifeInsName, "PolicyTerm")
            If .IsBlankRow(NewRow) = False Then
                .Update()
            Else
                Dim _LifeInsID As Guid = CType(NewRow("LifeInsID"), Guid)
                .Delete(_LifeInsID)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Builds a name such as "I_HEI1_Dental" and returns its Result, or an empty string when the
    ''' lookup throws. It is Friend so that subclasses overriding the auto, home or misc row
    ''' builders can read fields the same way.
    ''' </summary>
    Friend Function GetInsValue(ByVal InsName As String, ByVal FieldName As String) As Object
        Dim InsField As String = "I_"
        InsField = InsField + InsName + "_" + FieldName
        Try
            Return docWord_.FormFields(InsField).Result

        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Clears the health insurance table and tries the two policy slots.
    ''' </summary>
    Friend Sub LoadHealthInsurance()
        With CaseManager_.InsuranceCertification.InsCoverage.HealthIns
            .ClearDataTable()
            LoadHealthIns("HEI1")
            LoadHealthIns("HEI2")
        End With
    End Sub
    ''' <summary>
    ''' Fills one health policy row. The coverage-type checkboxes each go through VB's Boolean
    ''' conversion, so a slot whose fields are missing (read as empty strings) fails at the first
    ''' such line rather than being dropped as blank.
    ''' </summary>
    Private Sub LoadHealthIns(ByVal HealthInsName As String)
        With CaseManager_.InsuranceCertification.InsCoverage.HealthIns
            Dim NewRow As DataRow = .AddNew
            NewRow("InsuredName") = GetInsValue(HealthInsName, "InsuredName")
            NewRow("CompanyName") = GetInsValue(HealthInsName, "CompanyName")
            NewRow("IDNumber") = GetInsValue(HealthInsName, "IDNumber")
            NewRow("GroupNumber") = GetInsValue(HealthInsName, "GroupNumber")
            NewRow("Address1") = GetInsValue(HealthInsName, "Address")
            NewRow("City") = GetInsValue(HealthInsName, "City")
            NewRow("State") = GetInsValue(HealthInsName, "State")
            NewRow("Zip") = GetInsValue(HealthInsName, "Zip")
            NewRow("Single") = CType(GetInsValue(HealthInsName, "Single"), Boolean)
            NewRow("ParentChild") = CType(GetInsValue(HealthInsName, "ParentChild"), Boolean)
            NewRow("Family") = CType(GetInsValue(HealthInsName, "Family"), Boolean)
            NewRow("Optical") = CType(GetInsValue(HealthInsName, "Optical"), Boolean)
            NewRow("Hospital") = CType(GetInsValue(HealthInsName, "Hospital"), Boolean)
            NewRow("MajorMedical") = CType(GetInsValue(HealthInsName, "MajorMedical"), Boolean)
            NewRow("Dental") = CType(GetInsValue(HealthInsName, "Dental"), Boolean)
            NewRow("Drug") = CType(GetInsValue(HealthInsName, "Drug"), Boolean)
            NewRow("Diagnostics") = CType(GetInsValue(HealthInsName, "Diagnostics"), Boolean)
            NewRow("ThruEmployment") = CType(GetInsValue(HealthInsName, "ThruEmployer"), Boolean)
            NewRow("ThruPersonal") = CType(GetInsValue(HealthInsName, "ThruPersonal"), Boolean)
            NewRow("PersonalInsDesc") = GetInsValue(HealthInsName, "PersonalDesc")
            If .IsBlankRow(NewRow) Then
                Dim _HealthInsID As Guid = CType(NewRow("HealthInsID"), Guid)
                .Delete(_HealthInsID)
            Else
                .Update()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Clears the auto insurance table and tries the two policy slots.
    ''' </summary>
    Friend Sub LoadAutoInsurance()
        With CaseManager_.InsuranceCertification.InsCoverage.AutoIns
            .ClearDataTable()
            LoadAutoIns("AI1")
            LoadAutoIns("AI2")
        End With
    End Sub
    ''' <summary>
    ''' Fills one auto policy row. Most fields are copied as text. The two yes/no fields become
    ''' integers through GetYesNoBlankValue, and the use of the vehicle is mapped to
    ''' UseOfVehicleType.
    ''' </summary>
    Protected Overridable Sub LoadAutoIns(ByVal AutoInsName As String)
        With CaseManager_.InsuranceCertification.InsCoverage.AutoIns
            Dim strDate As String = ""
            Dim NewRow As DataRow = .AddNew()
            NewRow("CompanyName") = GetInsValue(AutoInsName, "CompanyName")
            NewRow("PolicyNumber") = GetInsValue(AutoInsName, "PolicyNumber")
            strDate = CType(GetInsValue(AutoInsName, "PolicyExpDate"), String)
            ' A blank expiry date is not written, so the column keeps its default value instead of
            ' receiving an empty string.
            If strDate.Trim.Length > 0 Then
                NewRow("PolicyExpDate") = strDate
            End If
            NewRow("Address1") = GetInsValue(AutoInsName, "Address")
            NewRow("City") = GetInsValue(AutoInsName, "City")
            NewRow("State") = GetInsValue(AutoInsName, "State")
            NewRow("Zip") = GetInsValue(AutoInsName, "Zip")
            NewRow("VehicleMake") = GetInsValue(AutoInsName, "VehicleMake")
            NewRow("VehicleModel") = GetInsValue(AutoInsName, "VehicleModel")
            NewRow("VehicleYear") = GetInsValue(AutoInsName, "VehicleYear")
            NewRow("CoverageLimit") = GetInsValue(AutoInsName, "CoverageLimit")
            NewRow("Drivers") = GetInsValue(AutoInsName, "Drivers")
            NewRow("LienHolder") = GetInsValue(AutoInsName, "LH")
            NewRow("LienHolderAdd1") = GetInsValue(AutoInsName, "LHAdd1")
            NewRow("LienHolderCity") = GetInsValue(AutoInsName, "LHCity")
            NewRow("LienHolderState") = GetInsValue(AutoInsName, "LHState")
            NewRow("LienHoldeZip") = GetInsValue(AutoInsName, "LHZip")

            ' "Yes" becomes 1, "No" becomes 2, and any other text becomes 3.
            NewRow("UmbrellaCoverageFlag") = GetYesNoBlankValue(CType(GetInsValue(AutoInsName, "UmbCovFlag"), String))
            NewRow("LawsuitThreshold") = GetYesNoBlankValue(CType(GetInsValue(AutoInsName, "LSuitThreshold"), String))

            strDate = ""
            strDate = CType(GetInsValue(AutoInsName, "UseOfVehicle"), String)
            ' Business and Personal must match the enum member names exactly. The combined choice
            ' is matched by its form text "Personal and Business", and anything else, including
            ' blank, gives None.
            Select Case strDate
                Case UseOfVehicleType.Business.ToString
                    NewRow("UseOfVehicle") = UseOfVehicleType.Business
                Case UseOfVehicleType.Personal.ToString
                    NewRow("UseOfVehicle") = UseOfVehicleType.Personal
                Case Is = "Personal and Business"
                    NewRow("UseOfVehicle") = UseOfVehicleType.PersonalBusiness
                Case Else
                    NewRow("UseOfVehicle") = UseOfVehicleType.None
            End Select
            If .IsBlankRow(NewRow) = True Then
                Dim _AutoInsID As Guid = CType(NewRow("AutoInsID"), Guid)
                .Delete(_AutoInsID)
            Else
                .Update()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Clears the home insurance table and tries the two policy slots.
    ''' </summary>
    Friend Sub LoadHomeInsurance()
        With CaseManager_.InsuranceCertification.InsCoverage.HomeIns
            .ClearDataTable()
            LoadHomeIns("HOI1")
            LoadHomeIns("HOI2")
        End With
    End Sub
    ''' <summary>
    ''' Fills one home policy row. The coverage limits are parsed into whole amounts, the umbrella
    ''' flag uses the 1/2/3 yes/no/other mapping, and the four special-policy checkboxes go through
    ''' Boolean conversion. The row is kept or deleted as in the other insurance loaders.
    ''' </summary>
    Protected Overridable Sub LoadHomeIns(ByVal HomeInsName As String)
        With CaseManager_.InsuranceCertification.InsCoverage.HomeIns
            Dim strDate As String = ""
            Dim NewRow As DataRow = .AddNew()
            NewRow("CompanyName") = GetInsValue(HomeInsName, "CompanyName")
            NewRow("PolicyNumber") = GetInsValue(HomeInsName, "PolicyNumber")
            strDate = CType(GetInsValue(HomeInsName, "PolicyExpDate"), String)
            If strDate.Trim.Length > 0 Then
                NewRow("PolicyExpDate") = strDate
            End If
            NewRow("Address1") = GetInsValue(HomeInsName, "Address")
            NewRow("City") = GetInsValue(HomeInsName, "City")
            NewRow("State") = GetInsValue(HomeInsName, "State")
            NewRow("Zip") = GetInsValue(HomeInsName, "Zip")
            NewRow("CoveredResAdd1") = GetInsValue(HomeInsName, "CoveredAdd1")
            NewRow("CoveredResCity") = GetInsValue(HomeInsName, "CoveredCity")
            NewRow("CoveredResState") = GetInsValue(HomeInsName, "CoveredState")
            NewRow("CoveredResZip") = GetInsValue(HomeInsName, "CoveredZip")
            ' Each limit is parsed separately, so "$50,000.00" is stored as 50000 and a blank
            ' limit as DBNull.
            NewRow("JewelryCovLimit") = ParseAmountValue(CType(GetInsValue(HomeInsName, "JewelryCov"), String))
            NewRow("ContentsCovLimit") = ParseAmountValue(CType(GetInsValue(HomeInsName, "ContentsCov"), String))
            NewRow("LiabilityCovLimit") = ParseAmountValue(CType(GetInsValue(HomeInsName, "LiabilityCov"), String))
            NewRow("UmbrellaCoverage") = ParseAmountValue(CType(GetInsValue(HomeInsName, "UmbCoverage"), String))
            NewRow("UmbrellaCoverageFlag") = GetYesNoBlankValue(CType(GetInsValue(HomeInsName, "UmbCovFlag"), String))
            NewRow("Mortgagee") = GetInsValue(HomeInsName, "Mortgagee")
            NewRow("MortgageeAdd1") = GetInsValue(HomeInsName, "MortgageeAdd1")
            NewRow("MortgageeCity") = GetInsValue(HomeInsName, "MortgageeCity")
            NewRow("MortgageeState") = GetInsValue(HomeInsName, "MortgageeSt")
            NewRow("MortgageeZip") = GetInsValue(HomeInsName, "MortgageeZip")
            NewRow("JewelryPolicy") = CType(GetInsValue(HomeInsName, "JewelryPolicy"), Boolean)
            NewRow("FursPolicy") = CType(GetInsValue(HomeInsName, "FursPolicy"), Boolean)
            NewRow("ArtWorkPolicy") = CType(GetInsValue(HomeInsName, "ArtWorkPolicy"), Boolean)
            NewRow("OtherPolicy") = CType(GetInsValue(HomeInsName, "OtherPolicy"), Boolean)
            If .IsBlankRow(NewRow) = True Then
                Dim _HomeInsID As Guid = CType(NewRow("HomeInsID"), Guid)
                .Delete(_HomeInsID)
            Else
                .Update()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Clears the misc insurance table and tries the two policy slots in the same way as the other
    ''' insurance loaders.
    ''' </summary>
    Friend Sub LoadMiscInsurance()
        With CaseManager_.InsuranceCertification.InsCoverage.MiscIns
            .ClearDataTable()
            LoadMiscIns("MI1")
            LoadMiscIns("MI2")
        End With
    End Sub
    ''' <summary>
    ''' Fills one misc policy row. Unlike the home loader, CovLimit is stored as raw text without
    ''' ParseAmountValue. The expiry date is written only when present.
    ''' </summary>
    Protected Overridable Sub LoadMiscIns(ByVal MiscInsName As String)
        With CaseManager_.InsuranceCertification.InsCoverage.MiscIns
            Dim strDate As String = ""
            Dim NewRow As DataRow = .AddNew()
            NewRow("TypeOfMiscIns") = GetInsValue(MiscInsName, "TypeOfMiscIns")
            NewRow("InsuredName") = GetInsValue(MiscInsName, "InsuredName")
            NewRow("CompanyName") = GetInsValue(MiscInsName, "CompanyName")
            NewRow("Address1") = GetInsValue(MiscInsName, "Address")
            NewRow("City") = GetInsValue(MiscInsName, "City")
            NewRow("State") = GetInsValue(MiscInsName, "State")
            NewRow("Zip") = GetInsValue(MiscInsName, "Zip")
            NewRow("PolicyNumber") = GetInsValue(MiscInsName, "PolicyNumber")
            strDate = CType(GetInsValue(MiscInsName, "PolicyExpDate"), String)
            If strDate.Trim.Length > 0 Then
                NewRow("PolicyExpDate") = strDate
            End If
            NewRow("CovLimit") = GetInsValue(MiscInsName, "CovLimit")
            NewRow("Details") = GetInsValue(MiscInsName, "Details")

            If .IsBlankRow(NewRow) = True Then
                Dim _MiscInsID As Guid = CType(NewRow("MiscInsID"), Guid)
                .Delete(_MiscInsID)
            Else
                .Update()
            End If
        End With
    End Sub
#End Region

#Region " Methods related to Loading Field values into BO "

    ''' <summary>
    ''' Sets one name part from FName, MName or LName and throws on any other field name.
    ''' </summary>
    Private Sub LoadFirstMidAndLastName(ByVal BO As FirstMidAndLastName, ByVal FieldName As String, ByVal FieldValue As String)
        With BO
            Select Case FieldName
                Case "FName"
                    .FirstName = FieldValue
                Case "MName"
                    .MiddleName = FieldValue
                Case "LName"
                    .LastName = FieldValue
                Case Else
                    Throw New Exception(FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Based on the FieldName and FieldValue it loads the values into the BO
    ''' </summary>
    ''' <param name="PartyBO">PartyInfo BO into loading values</param>
    ''' <param name="FieldName">Name of the Field to load</param>
    ''' <param name="FieldValue">Value of the field to load</param>
    Private Sub LoadPartyInfo(ByVal PartyBO As PartyInfo, ByVal FieldName As String, ByVal FieldValue As String)
        With PartyBO
            ' Unlike LoadMainPartyInfo, an unrecognised field name here throws.
            Select Case FieldName
                Case "Name"
                    .Name = FieldValue
                Case "Address"
                    .Address.Address1 = FieldValue
                Case "City"
                    .Address.City = FieldValue
                Case "State"
                    .Address.State = FieldValue
                Case "Zip"
                    .Address.Zip = FieldValue
                Case Else
                    Throw New Exception(FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Reads five named form fields straight from the stored document instead of taking a split
    ''' value. There is no exception handling, so a failing lookup propagates to the caller.
    ''' </summary>
    Private Sub LoadPartyInfo(ByVal PartyBO As PartyInfo, ByVal Name As String, ByVal Add As String, ByVal City As String, ByVal State As String, ByVal Zip As String)
        With PartyBO
            .Name = docWord_.FormFields(Name).Result
            .Address.Address1 = docWord_.FormFields(Add).Result
            .Address.City = docWord_.FormFields(City).Result
            .Address.State = docWord_.FormFields(State).Result
            .Address.Zip = docWord_.FormFields(Zip).Result
        End With
    End Sub
    ''' <summary>
    ''' Writes employer-style records, where the single Name field goes to Name1. Any field outside
    ''' the five listed throws.
    ''' </summary>
    Private Sub LoadBasePartyInfo(ByVal PartyBO As PartyBase, ByVal FieldName As String, ByVal FieldValue As String)
        With PartyBO
            Select Case FieldName
                Case "Name"
                    .Name1 = FieldValue
                Case "Address"
                    .Address.Address1 = FieldValue
                Case "City"
                    .Address.City = FieldValue
                Case "State"
                    .Address.State = FieldValue
                Case "Zip"
                    .Address.Zip = FieldValue
                Case Else
                    Throw New Exception(FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Maps first and last name to Name1 and Name2 and the middle part to MiddleInitial. There is
    ''' no Case Else, so other field names are ignored silently; LoadPartA depends on this when it
    ''' passes every remaining YP and OP field through here.
    ''' </summary>
    Private Sub LoadMainPartyInfo(ByVal CaseInfo_Party_BO As CaseInfoParty, ByVal FieldName As String, ByVal FieldValue As String)
        With CaseInfo_Party_BO
            Select Case FieldName
                Case "FName"
                    .Name1 = FieldValue
                Case "LName"
                    .Name2 = FieldValue
                Case "MName"
                    .MiddleInitial = FieldValue
                Case "Address"
                    .Address.Address1 = FieldValue
                Case "City"
                    .Address.City = FieldValue
                Case "State"
                    .Address.State = FieldValue
                Case "Zip"
                    .Address.Zip = FieldValue
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Sets both flags together from exact "Yes" or "No" text. Any other value, including blank,
    ''' leaves both flags as they were. FieldName is not consulted.
    ''' </summary>
    Private Sub LoadYesNo(ByVal YesNoBO As YesNo, ByVal FieldName As String, ByVal FieldValue As String)
        With YesNoBO
            Select Case FieldValue
                Case "Yes"
                    .Yes = True
                    .No = False
                Case "No"
                    .Yes = False
                    .No = True
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Whole-number parsing for amounts that feed the current and joint lifestyle columns; it
    ''' shares ParseAmountValue's DBNull result for blanks.
    ''' </summary>
    Private Sub LoadCISCalcAmount(ByVal CISCalcBO As CISCalcAmount, ByVal Amt As String)
        CISCalcBO.Amount = ParseAmountValue(Amt)
    End Sub
    ''' <summary>
    ''' Same parsing for plain CISAmount holders, used by the income, deduction and check-column
    ''' loaders.
    ''' </summary>
    Private Sub LoadCISAmount(ByVal CISAmountBO As CISAmount, ByVal Amt As String)
        CISAmountBO.Amount = ParseAmountValue(Amt)
    End Sub
    ''' <summary>
    ''' Turns form amount text into an Int32, or DBNull when nothing is left. Cents are dropped
    ''' and commas and dollar signs removed before conversion, so "$1,250.75" becomes 1250 and
    ''' "" gives DBNull. Text that Convert.ToInt32 cannot parse throws FormatException. A number
    ''' outside the Int32 range throws OverflowException.
    ''' </summary>
    Friend Function ParseAmountValue(ByVal Number As String) As Object


        Dim Num As Object = DBNull.Value
        ' Only the text before the first period is kept, so ".50" leaves an empty string and
        ' yields DBNull rather than 0, and "-45.9" yields -45.
        Number = Number.Split("."c)(0)
        Number = Number.Replace(",", "")
        Number = Number.Replace("$", "")
        If Number.Length > 0 Then
            Num = Convert.ToInt32(Number)
        End If
        Return Num

    End Function
    ''' <summary>
    ''' The field part chooses the check column by its lowercase tag (chk1, chk2 or chk3), and the
    ''' value is parsed into a whole amount.
    ''' </summary>
    Private Sub LoadChk1Chk2AndChk3(ByVal BO As Chk1Chk2AndChk3, ByVal FieldName As String, ByVal FieldValue As String)
        With BO
            Select Case FieldName
                Case "chk1"
                    LoadCISAmount(.Check1, FieldValue)
                Case "chk2"
                    LoadCISAmount(.Check2, FieldValue)
                Case "chk3"
                    LoadCISAmount(.Check3, FieldValue)
                Case Else
                    Throw New Exception(FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' The field part picks the Yours, Joint or Spouse amount; other names throw.
    ''' </summary>
    Private Sub LoadYoursJointAndSpouse(ByVal BO As YoursJointAndSpouseAmt, ByVal FieldName As String, ByVal FieldValue As String)
        With BO
            Select Case FieldName
                Case "Yours"
                    LoadCISAmount(.Yours, FieldValue)
                Case "Joint"
                    LoadCISAmount(.Joint, FieldValue)
                Case "Spouse"
                    LoadCISAmount(.Spouse, FieldValue)
                Case Else
                    Throw New Exception(FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Amt is parsed as a whole number, while Desc and Txt are stored unchanged. Any other field
    ''' name throws.
    ''' </summary>
    Private Sub LoadAmtTxtAndDesc(ByVal BO As AmtTXTAndDesc, ByVal FieldName As String, ByVal FieldValue As String)
        With BO
            Select Case FieldName
                Case "Amt"
                    LoadCISAmount(.Amount, FieldValue)
                Case "Desc"
                    .Description = FieldValue
                Case "Txt"
                    .TXT = FieldValue
                Case Else
                    Throw New Exception(FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Same mapping as LoadAmtTxtAndDesc, applied to the nested AmtTxtAndDesc object. Mand goes
    ''' through VB's Boolean conversion, so it must be "True", "False" or numeric text.
    ''' </summary>
    Private Sub LoadAmtTxtDescAndMandatory(ByVal BO As AmtTXTDescAndMandatory, ByVal FieldName As String, ByVal FieldValue As String)
        With BO
            Select Case FieldName
                Case "Amt"
                    LoadCISAmount(.AmtTxtAndDesc.Amount, FieldValue)
                Case "Desc"
                    .AmtTxtAndDesc.Description = FieldValue
                Case "Txt"
                    .AmtTxtAndDesc.TXT = FieldValue
                Case "Mand"
                    .Mandatory = CType(FieldValue, Boolean)
                Case Else
                    Throw New Exception(FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' "Yes" sets the Yes flag and "No" the No flag; YesNo clears the other flag itself. Any
    ''' other text clears both.
    ''' </summary>
    Private Sub LoadYesNoDesc(ByVal BO As YesNoAndDesc, ByVal FieldName As String, ByVal FieldValue As String)
        With BO
            Select Case FieldName
                Case "Desc"
                    .Description = FieldValue
                Case "YesNo"
                    ' Only "Yes" and "No" set a flag; every other value, blank included, clears
                    ' both.
                    Select Case FieldValue
                        Case "Yes"
                            .YesNo.Yes = True
                        Case "No"
                            .YesNo.No = True
                        Case Else
                            .YesNo.Yes = False
                            .YesNo.No = False
                    End Select
                Case Else
                    Throw New Exception(FieldName & " Not a valid field tag.")
            End Select
        End With

    End Sub
    ''' <summary>
    ''' Desc sets the comments, J sets the joint amount and C the current amount, the last two
    ''' through ParseAmountValue. For example, "DC_P_Food_C" with "450" stores 450 in
    ''' FoodSupplies.Current.
    ''' </summary>
    Private Sub LoadDescCurAndJointLifeStyle(ByVal BO As CommentsCurAndJointLifeStyle, ByVal FieldName As String, ByVal FieldValue As String)
        With BO
            Select Case FieldName
                Case "Desc"
                    .Comments = FieldValue
                Case "J"
                    LoadCISCalcAmount(.Joint, FieldValue)
                Case "C"
                    LoadCISCalcAmount(.Current, FieldValue)
                Case Else
                    Throw New Exception(FieldName & " Not a valid field tag.")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Maps form text to a three-way integer for integer-typed flag columns. The match is exact, so
    ''' a value such as "yes" falls into the third case and returns 3.
    ''' </summary>
    Friend Function GetYesNoBlankValue(ByVal value As String) As Integer
        Select Case value
            Case "Yes"
                Return 1
            Case "No"
                Return 2
            Case Else
                Return 3
        End Select
    End Function
#End Region

End Class
