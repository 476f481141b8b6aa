''' <summary>
''' Imports the form fields of a filled-in document into the business objects held by a CaseManager.
''' LoadMain first walks every form field, splits each name on underscores into object, sub-object
''' and field parts, and sends it through SetFieldData to the case-info, expense and income loaders,
''' which write single values and throw on tags they don't know. It then rebuilds the repeating
''' sections (children, other expenses, employers, dependents, other employed members, assets, debts
''' and asset transfers). For each one it clears the table, looks up fixed slot names directly in
''' the document, and keeps only the rows that aren't blank. The document is held in docWord_
''' between these steps, so the lookup helpers work only after LoadMain has stored it. The
''' party-specific fields depend on GeneralInfoBO.AttParty already holding its value, because no
''' field handled here sets it.
''' </summary>
Public MustInherit Class BaseSupportNYLite

#Region " Variable Declaration "
    ''' <summary>
    ''' Every loader writes into the business objects reached through this manager. It is set once
    ''' by the constructor and never replaced, so all loads made by one instance go to the same
    ''' case.
    ''' </summary>
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' Late-bound document whose FormFields collection supplies every value. LoadMain assigns it
    ''' before anything else, and each Get...Value helper reads it by field name, so those helpers
    ''' only return real values during or after a LoadMain call.
    ''' </summary>
    Private docWord_ As Object
    Private NewRow_ As DataRow
    Private NumChildren_Joint_ As Integer = 0   ' Keeps track of number of Children that are Joint
    Private NumChildren_Cur_ As Integer = 0     ' Keeps track of number of Children
#End Region

    ''' <summary>
    ''' Each derived class supplies its own entry point for a document. The shared field import it
    ''' can reuse is the overridable LoadMain below, which takes the same late-bound document
    ''' argument.
    ''' </summary>
    Friend MustOverride Sub Load(ByVal docWord As Object)

#Region "Constructors"

    ''' <summary>
    ''' Stores the manager without checking it. A Nothing manager is only noticed later, when the
    ''' first loader dereferences it during LoadMain.
    ''' </summary>
    Friend Sub New(ByVal CManager As CaseManager)

        CaseManager_ = CManager

    End Sub
#End Region

#Region " Fields in ScreenList "

    ''' <summary>
    ''' Runs in two passes. The loop hands every form field to SplitField, which writes single
    ''' values and rejects unknown tags with an exception. The table sections are then rebuilt by
    ''' direct name lookups. The child, other-expense, salary, dependent and employed-member tags
    ''' are only accepted in the first pass, and their values are actually read in the second.
    ''' </summary>
    Protected Overridable Sub LoadMain(ByVal docWord As Object)

        Dim field As Object

        Try
            ' Set the variables that store the current no. of children to zero.
            NumChildren_Joint_ = 0
            NumChildren_Cur_ = 0

            ' The field is stored before the loop and before the Load... calls because
            ' GetChildValue, GetExpValue, GetAssetValue and the other lookup helpers read docWord_
            ' rather than taking the document as a parameter.
            docWord_ = docWord

            ' Fields are processed in the document's own order, so when two fields write the same
            ' property, such as two InsProv flags, the later one wins.
            For Each field In docWord_.FormFields
                ' Name and Result are resolved at run time on the late-bound field. Result is the
                ' text the user entered, or the checkbox state, and goes through as a string.
                SplitField(field.Name, field.Result)
            Next

            ' These run only after the whole loop has finished, so an invalid tag anywhere in the
            ' document stops the import before any table is cleared or rebuilt. Each call clears
            ' its own table first, so their order among themselves doesn't matter for correctness.
            LoadChildren()
            LoadOtherExpense()
            LoadEmpNames()
            LoadDependents()
            LoadOtherEmployedMembers()
            LoadAssets()
            LoadDebts()
            LoadAssetTransfers()

        Catch ex As Exception

            ' A bare Throw passes the original exception up with its stack trace intact. The Catch
            ' only re-raises, so failures inside LoadMain reach the caller of Load unchanged.
            Throw

        Finally
        End Try

    End Sub


    ''' <summary>
    ''' Turns one underscore-delimited field name into up to four parts and forwards them with the
    ''' value. Only names of two, three or four parts are split. For any other count the object name
    ''' stays "" and the whole name becomes the field name.
    ''' </summary>
    Private Sub SplitField(ByVal FieldName As String, ByVal FieldValue As String)

        Dim ObjName, SubObjName1, SubObjName2, FldName As String

        ' Assigning the string "_" to a Char array gives a one-element array holding the
        ' underscore, which is the separator that Split uses below.
        Dim UnderScore As Char() = "_"

        Dim FieldNameArr, ObjNames As String()
        ObjName = ""
        SubObjName1 = ""
        SubObjName2 = ""
        FldName = ""

        ' For example, "Exp_Home_Rent_Amt" splits into four parts and "CI_YP_FName" into three. A
        ' name such as "Total" with no underscore gives a single part.
        FieldNameArr = FieldName.Split(UnderScore)

        ' A four-part name such as "Exp_Util_Elec_Notes" fills ObjName "Exp", SubObjName1 "Util",
        ' SubObjName2 "Elec" and FldName "Notes". Four parts is the most this method splits.
        If FieldNameArr.Length() = 4 Then
            ' Has three sub-objects

            ObjName = FieldNameArr.GetValue(0)
            SubObjName1 = FieldNameArr.GetValue(1)
            SubObjName2 = FieldNameArr.GetValue(2)
            FldName = FieldNameArr.GetValue(3)

        ElseIf FieldNameArr.Length() = 3 Then
            ' Has two sub-objects

            ObjName = FieldNameArr.GetValue(0)
            ' With three parts, SubObjName2 stays "". For example, "Exp_Veh1_Make" reaches
            ' LoadVehicleExpense with an empty second sub-object, which that method handles as the
            ' vehicle's own fields.
            SubObjName1 = FieldNameArr.GetValue(1)
            FldName = FieldNameArr.GetValue(2)

        ElseIf FieldNameArr.Length() = 2 Then
            ' Has one sub-object

            ObjName = FieldNameArr.GetValue(0)
            ' With two parts, both sub-object names stay "", so only object names whose handlers
            ' ignore sub-objects can use this shape.
            FldName = FieldNameArr.GetValue(1)

        Else
            ' A one-part or five-or-more-part name leaves ObjName "", which matches no Case in
            ' SetFieldData, so such fields are skipped without an error. "A_B_C_D_E" is ignored
            ' this way.
            FldName = FieldName

        End If

        ' Each call sets at most one property, so the order of fields in the document only matters
        ' when two fields target the same property.
        SetFieldData(ObjName, SubObjName1, SubObjName2, FldName, FieldValue)

    End Sub


    ''' <summary>
    ''' Sends a parsed field to the case-info, expense or income loader according to its first part.
    ''' Any failure below, whether an unknown tag or a bad conversion such as CBool on text, is
    ''' replaced by one uniform "is not valid" message built from the parts.
    ''' </summary>
    Private Sub SetFieldData(ByVal ObjectName As String, ByVal SubObjName1 As String, ByVal SubObjName2 As String, _
                             ByVal FieldName As String, ByVal FieldValue As String)

        Dim UserDefinedBO As String

        Try
            UserDefinedBO = Nothing

            With CaseManager_
                ' Only "CI", "Exp" and "Inc" lead to loaders. Other first parts, such as "Debt"
                ' and "AssetTrans", match no Case and pass through with no action and no
                ' exception. Their values are read later by the table loaders.
                Select Case ObjectName
                    Case "CI"   ' Case Info
                        LoadCaseInfo(SubObjName1, FieldName, FieldValue)

                    Case "Exp"
                        LoadExpense(SubObjName1, SubObjName2, FieldName, FieldValue)

                    Case "Inc"
                        LoadIncome(SubObjName1, FieldName, FieldValue)

                    ' Asset fields are accepted here without action. LoadAssets reads them after
                    ' the loop by building each "Asset_" name itself.
                    Case "Asset"

                End Select

            End With

        Catch ex As Exception

            ' The original exception's message and stack are dropped. For a three-part name,
            ' SubObjName2 is "", so "CI_YP_Foo" is reported as "CI_YP__Foo is not valid." with a
            ' doubled underscore.
            Throw New Exception(ObjectName + "_" + SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " is not valid.")

        End Try

    End Sub

#End Region

#Region " Case Info "

    ''' <summary>
    ''' Handles every "CI_" field. YP and OP fields go to the husband or wife object depending on
    ''' AttParty. Dates and Issues go to the general-info object, InsProv sets the children's
    ''' insurance provider, and child slots are only checked for known field names. An unknown
    ''' sub-object or field throws.
    ''' </summary>
    Private Sub LoadCaseInfo(ByVal SubObjName As String, ByVal FieldName As String, ByVal FieldValue As String)

        Select Case SubObjName
            ' YP fields belong to the party given by AttParty. When AttParty is Husband they fill
            ' HusbandInfoBO, otherwise WifeInfoBO. So AttParty must be settled before the import
            ' loop runs.
            Case "YP"
                Select Case FieldName
                    ' These names go to LoadMainPartyInfo, which has cases for every one of them.
                    ' Address, City, State, Zip, Work and Email are not listed, so they fall to
                    ' the Case Else and LoadBasePartyInfo.
                    Case "FName", "MName", "LName", "County", "Home", "Cell", "DOB", "BPlaceAdd", "BPlaceCity", "BPlaceState", "BPlaceZip", _
                         "EmpName", "EmpAdd", "EmpCity", "EmpSt", "EmpZip", "EmpPhone"

                        ' Any AttParty value other than Husband, including an unset one, sends YP
                        ' data to the wife object.
                        If CaseManager_.GeneralInfoBO.AttParty = Common.AttorneyParty.Husband Then
                            LoadMainPartyInfo(CaseManager_.HusbandInfoBO, FieldName, FieldValue)
                        Else
                            LoadMainPartyInfo(CaseManager_.WifeInfoBO, FieldName, FieldValue)
                        End If

                    Case "Name"
                        ' Do nothing here... Just a name block field which contains
                        ' Parties name if they exists.

                    Case "MaidenName"
                        ' The maiden name is stored only on the wife object. A YP maiden name is
                        ' therefore kept only when AttParty isn't Husband, and when it is, the
                        ' value is dropped.
                        If CaseManager_.GeneralInfoBO.AttParty <> Common.AttorneyParty.Husband Then
                            CaseManager_.WifeInfoBO.MaidenName = FieldValue
                        End If

                    ' The group-insurance tags go to the same party object as the other YP fields,
                    ' through LoadInsuranceInfo.
                    Case "Plan", "Admin", "AdminAdd", "ID", "CovType"

                        If CaseManager_.GeneralInfoBO.AttParty = Common.AttorneyParty.Husband Then
                            LoadInsuranceInfo(CaseManager_.HusbandInfoBO, FieldName, FieldValue)
                        Else
                            LoadInsuranceInfo(CaseManager_.WifeInfoBO, FieldName, FieldValue)
                        End If

                    ' Remaining YP names go to LoadBasePartyInfo, which throws for anything it
                    ' doesn't know. SetFieldData then turns that into the "is not valid" error.
                    Case Else
                        If CaseManager_.GeneralInfoBO.AttParty = Common.AttorneyParty.Husband Then
                            LoadBasePartyInfo(CaseManager_.HusbandInfoBO, FieldName, FieldValue)
                        Else
                            LoadBasePartyInfo(CaseManager_.WifeInfoBO, FieldName, FieldValue)
                        End If

                End Select

            ' OP mirrors YP with the parties swapped. When AttParty is Husband, OP fields fill
            ' WifeInfoBO, otherwise HusbandInfoBO.
            Case "OP"
                Select Case FieldName
                    Case "FName", "MName", "LName", "County", "Home", "Cell", "DOB", "BPlaceAdd", "BPlaceCity", "BPlaceState", "BPlaceZip", _
                         "EmpName", "EmpAdd", "EmpCity", "EmpSt", "EmpZip", "EmpPhone"
                        If CaseManager_.GeneralInfoBO.AttParty = Common.AttorneyParty.Husband Then
                            LoadMainPartyInfo(CaseManager_.WifeInfoBO, FieldName, FieldValue)
                        Else
                            LoadMainPartyInfo(CaseManager_.HusbandInfoBO, FieldName, FieldValue)
                        End If

                    Case "Plan", "Admin", "AdminAdd", "ID", "CovType"

                        If CaseManager_.GeneralInfoBO.AttParty = Common.AttorneyParty.Husband Then
                            LoadInsuranceInfo(CaseManager_.WifeInfoBO, FieldName, FieldValue)
                        Else
                            LoadInsuranceInfo(CaseManager_.HusbandInfoBO, FieldName, FieldValue)
                        End If

                    Case "Name"
                        ' Do nothing here... Just a name block field which contains
                        ' Parties name if they exists.

                    Case "MaidenName"
                        ' The mirror of the YP rule: an OP maiden name is stored on the wife only
                        ' when AttParty is Husband, that is, when OP refers to the wife.
                        If CaseManager_.GeneralInfoBO.AttParty = Common.AttorneyParty.Husband Then
                            CaseManager_.WifeInfoBO.MaidenName = FieldValue
                        End If

                    Case Else
                        If CaseManager_.GeneralInfoBO.AttParty = Common.AttorneyParty.Husband Then
                            LoadBasePartyInfo(CaseManager_.WifeInfoBO, FieldName, FieldValue)
                        Else
                            LoadBasePartyInfo(CaseManager_.HusbandInfoBO, FieldName, FieldValue)
                        End If
                End Select

            ' Dates fields, together with the marriage place and OccupiedBy, all land on the
            ' general-info object. Blank values are skipped there.
            Case "Dates"
                LoadDates(CaseManager_.GeneralInfoBO, FieldName, FieldValue)

            ' Issues fields are checkbox flags converted with CBool. A value CBool rejects raises
            ' an exception that SetFieldData rewraps.
            Case "Issues"
                LoadIssues(CaseManager_.GeneralInfoBO, FieldName, FieldValue)

            ' The provider is chosen from Yes flags relative to AttParty. With AttParty Husband, a
            ' checked YPYes gives Husband and a checked OPYes gives Wife. An unchecked Yes flag
            ' leaves the current value alone.
            Case "InsProv"
                Select Case FieldName

                    Case "YPYes"
                        ' CBool must accept the field's result text. A checkbox result that
                        ' converts to False skips the assignment rather than clearing it.
                        If CBool(FieldValue) = True Then
                            If CaseManager_.GeneralInfoBO.AttParty = Common.AttorneyParty.Husband Then
                                CaseManager_.ChildrenBO.InsProvidedBy = Common.ChildInsProvidedBy.Husband
                            Else
                                CaseManager_.ChildrenBO.InsProvidedBy = Common.ChildInsProvidedBy.Wife
                            End If
                        End If

                    Case "OPYes"
                        If CBool(FieldValue) = True Then
                            If CaseManager_.GeneralInfoBO.AttParty = Common.AttorneyParty.Husband Then
                                CaseManager_.ChildrenBO.InsProvidedBy = Common.ChildInsProvidedBy.Wife
                            Else
                                CaseManager_.ChildrenBO.InsProvidedBy = Common.ChildInsProvidedBy.Husband
                            End If
                        End If

                    Case "YPNo"
                        ' Do nothing here

                    Case "OPNo"
                        ' Do nothing here - The value is set to "No Ins" when None is selected from the radio button
                        ' on the Children Screen  

                    Case Else
                        ' Any InsProv field name other than the four listed resets the provider to
                        ' None. Because fields are read in document order, such a field appearing
                        ' after a checked Yes flag overrides it.
                        CaseManager_.ChildrenBO.InsProvidedBy = Common.ChildInsProvidedBy.None
                End Select

            ' Child slot fields are only validated here. LoadChildren reads their values by name
            ' after the loop, so an unknown child field name still stops the import, as the next
            ' lines show.
            Case "C1", "C2", "C3", "C4", "C5", "C6", "OC1", "OC2", "OC3", "OC4", "OC5", "OC6"

                Select Case FieldName
                    Case "FName", "MName", "LName", "DOB", "RWith", "Address", "City", "State", "Zip", "County", "Race", "PlaceOfBirth", _
                    "Male", "Female"
                        ' Child has already been loaded into data table without these values so
                        ' do nothing here. Assure valid field names.

                    Case Else
                        ' A misspelled child field, for example "CI_C2_Fname" with the wrong case,
                        ' is rejected because Select Case compares strings exactly.
                        Throw New Exception(SubObjName + "_" + FieldName + " Not a valid field tag.")

                End Select

            Case Else
                ' Any CI sub-object not listed, such as "CI_C7_FName", is rejected and the import
                ' stops.
                Throw New Exception(SubObjName + "_" + FieldName + " Not a valid field tag.")

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the children table from twelve fixed slots. C1 to C6 are added as Current children
    ''' and OC1 to OC6 as Joint children, each read straight from the document and dropped if blank.
    ''' </summary>
    Private Sub LoadChildren()

        With CaseManager_.ChildrenBO

            ' The table is cleared before the slots are added, so a repeated load rebuilds the
            ' rows instead of appending a second copy of each child.
            .ClearDataTable()

            ' Slots are added in a fixed order, C1 to C6 and then OC1 to OC6, which fixes the
            ' order the kept rows are added in.
            LoadChild("C1", Common.ChildParty.Current)
            LoadChild("C2", Common.ChildParty.Current)
            LoadChild("C3", Common.ChildParty.Current)
            LoadChild("C4", Common.ChildParty.Current)
            LoadChild("C5", Common.ChildParty.Current)
            LoadChild("C6", Common.ChildParty.Current)

            LoadChild("OC1", Common.ChildParty.Joint)
            LoadChild("OC2", Common.ChildParty.Joint)
            LoadChild("OC3", Common.ChildParty.Joint)
            LoadChild("OC4", Common.ChildParty.Joint)
            LoadChild("OC5", Common.ChildParty.Joint)
            LoadChild("OC6", Common.ChildParty.Joint)

        End With

    End Sub

    ''' <summary>
    ''' Adds one row for the given party, fills it from the "CI_&lt;slot&gt;_..." fields, and then
    ''' keeps or deletes it. Missing document fields come back as "" from GetChildValue, so a slot
    ''' absent from the document produces a row that may then be removed as blank.
    ''' </summary>
    Private Sub LoadChild(ByVal ChildName As String, ByVal Party As Common.ChildParty)

        Dim NewRow As DataRow
        Dim ChildID As Guid

        With CaseManager_
            ' AddNew receives the party type, so the Current or Joint grouping is fixed by the
            ' row's creation rather than by any field.
            NewRow = .ChildrenBO.AddNew(Party)

            ' Form tag MName is stored in column MidInitials, RWith in ResideWith, and Address in
            ' Address1. Tags and column names differ, so both sides must change together.
            NewRow.Item("FName") = GetChildValue(ChildName, "FName")
            NewRow.Item("MidInitials") = GetChildValue(ChildName, "MName")
            NewRow.Item("LName") = GetChildValue(ChildName, "LName")
            ' DOB is converted only when non-empty, leaving the column at its default for blanks.
            ' Text that CDate can't parse throws out of LoadMain. It isn't rewrapped, because this
            ' runs outside SetFieldData.
            If GetChildValue(ChildName, "DOB").ToString.Length > 0 Then
                NewRow.Item("DOB") = CDate(GetChildValue(ChildName, "DOB"))
            End If
            NewRow.Item("ResideWith") = GetChildValue(ChildName, "RWith")
            NewRow.Item("Address1") = GetChildValue(ChildName, "Address")
            NewRow.Item("City") = GetChildValue(ChildName, "City")
            NewRow.Item("State") = GetChildValue(ChildName, "State")
            NewRow.Item("Zip") = GetChildValue(ChildName, "Zip")
            ' Sex starts as Unknown and only a result of exactly "1" changes it. When both Male
            ' and Female are "1", the Female check runs last and wins.
            NewRow.Item("Sex") = Common.Gender.Unknown
            If GetChildValue(ChildName, "Male") = "1" Then
                NewRow.Item("Sex") = Common.Gender.Male
            End If
            If GetChildValue(ChildName, "Female") = "1" Then
                NewRow.Item("Sex") = Common.Gender.Female
            End If
            NewRow.Item("Race") = GetChildValue(ChildName, "Race")
            NewRow.Item("PlaceOfBirth") = GetChildValue(ChildName, "PlaceOfBirth")

            ' Delete Child if it is empty; or add child if it contains data

            If .ChildrenBO.IsBlankRow(NewRow) = False Then
                ' Non-blank rows are committed through Update. The decision uses whatever
                ' IsBlankRow considers empty after all columns have been filled.
                .ChildrenBO.Update()
            Else
                ' A blank slot is removed again by its ChildID, read back from the row AddNew
                ' created, so empty slots leave no rows behind.
                ChildID = CType(NewRow.Item("ChildID"), Guid)
                .ChildrenBO.Delete(ChildID)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Reads one child field by building its full tag. Any failure during lookup or read, including
    ''' a field that doesn't exist in the document, is swallowed and returns "".
    ''' </summary>
    Private Function GetChildValue(ByVal ChildName As String, ByVal FieldName As String) As Object

        Const ScreenName As String = "CI_"
        Dim FieldElement As String = ScreenName
        Dim ObjectValue As Object
        Dim FieldValue As Object

        ' For example, ChildName "OC3" and FieldName "DOB" build "CI_OC3_DOB", the same tag that
        ' the first pass validated in LoadCaseInfo.
        FieldElement = FieldElement + ChildName + "_" + FieldName

        Try
            ObjectValue = docWord_.FormFields(FieldElement)
            FieldValue = ObjectValue.Result

        Catch ex As Exception
            ' Because every error maps to "", a missing field and a field left empty look the same
            ' to LoadChild.
            FieldValue = ""
        End Try

        Return FieldValue

    End Function

    ''' <summary>
    ''' Copies date and marriage-place fields onto the general-info object and passes OccupiedBy on.
    ''' Unknown names throw, but only when the value is non-blank, because of the early exit.
    ''' </summary>
    Private Sub LoadDates(ByVal BO As GeneralInfo, ByVal FieldName As String, ByVal FieldValue As String)

        With BO
            ' Blank or whitespace-only values exit before the Select, so an empty field leaves the
            ' stored value unchanged and a misspelled tag with an empty value isn't reported.
            If FieldValue.Trim.Length = 0 Then Exit Sub
            Select Case FieldName
                Case "Marriage"
                    ' Date values are assigned as the raw text from the form. Any conversion
                    ' depends on the property's type in GeneralInfo.
                    .MarriageDate = FieldValue
                Case "Statement"
                    .PreparedDate = FieldValue
                Case "Separation"
                    .SeparationDate = FieldValue
                Case "Complaint"
                    .ComplaintDate = FieldValue
                Case "SummonsFile"
                    .SummonFiledDate = FieldValue
                Case "SummonsSrvd"
                    .SummonSrvDate = FieldValue
                Case "Divorce"
                    .DivorceDate = FieldValue
                Case "MarCity"
                    .MarriageCity = FieldValue
                Case "MarSt"
                    .MarriageState = FieldValue
                Case "MarZip"
                    .MarriageZip = FieldValue
                Case "MarCounty"
                    .MarriageCounty = FieldValue
                Case "OccupiedBy"
                    ' OccupiedBy reaches LoadOccupiedBy only with non-blank text, because of the
                    ' exit above.
                    LoadOccupiedBy(BO, FieldName, FieldValue)
                Case Else
                    ' A non-blank value under an unknown Dates tag stops the import with the tag
                    ' in the message.
                    Throw New Exception(FieldName + " Not a valid field tag.")
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Sets the general-info flags from checkbox results. Each value goes through CBool, so text
    ''' CBool can't convert raises an exception that SetFieldData rewraps. Unknown tags throw.
    ''' </summary>
    Private Sub LoadIssues(ByVal BO As GeneralInfo, ByVal FieldName As String, ByVal FieldValue As String)

        With BO
            Select Case FieldName
                Case "Cruel"
                    ' Form tags and flag names differ, for example B4Sep sets
                    ' SeparationAgreementFlag and AfterSep sets JudgmentOfSeparationFlag, so the
                    ' two must be kept as pairs.
                    .CruelAndInhumanTreatmentFlag = CBool(FieldValue)
                Case "Abandon"
                    .AbandonmentFlag = CBool(FieldValue)
                Case "Prison"
                    .ConfinementInPrisonFlag = CBool(FieldValue)
                Case "Adultery"
                    .AdulteryFlag = CBool(FieldValue)
                Case "B4Sep"
                    .SeparationAgreementFlag = CBool(FieldValue)
                Case "AfterSep"
                    .JudgmentOfSeparationFlag = CBool(FieldValue)
                Case "Breakdown"
                    .BreakdownInRelationshipFlag = CBool(FieldValue)
                Case Else
                    Throw New Exception(FieldName + " Not a valid field tag.")
            End Select
        End With

    End Sub

#End Region

#Region " Load Expenses "


    ''' <summary>
    ''' Sends an "Exp_" field to the loader for its category, named by the first sub-object. Each
    ''' category loader then picks one expense line by the second sub-object and hands Notes or Amt
    ''' to LoadNotesAndAmount.
    ''' </summary>
    Private Sub LoadExpense(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense

            Select Case SubObjName1
                Case "Home"
                    LoadHome(SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "Util"
                    LoadUtilities(SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "Food"
                    LoadFood(SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "Cloth"
                    LoadClothing(SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "Laundry"
                    LoadLaundry(SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "Ins"
                    LoadInsurance(SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "UnReim"
                    LoadUnReimbursedExp(SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "Maint"
                    LoadMaintenance(SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "Help"
                    LoadHouseholdHelp(SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "Veh1"
                    ' Veh1 and Veh2 share one loader and differ only in the VehicleExpense object
                    ' passed in, so a third vehicle would need its own Case and object.
                    LoadVehicleExpense(CaseManager_.FinancesExpense.AutoExp.Vehicle1Expense, SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "Veh2"
                    LoadVehicleExpense(CaseManager_.FinancesExpense.AutoExp.Vehicle2Expense, SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "Edu"
                    LoadEduExpense(SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "Rec"
                    LoadRecExpense(SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "IncTax"
                    LoadIncomeTaxExpense(SubObjName1, SubObjName2, FieldName, FieldValue)

                Case "Misc"
                    LoadMiscExpense(SubObjName1, SubObjName2, FieldName, FieldValue)

                ' "Exp_Other_O1_Amt" and similar fields are accepted without action here.
                ' LoadOtherExpense reads them after the loop into the other-expense table.
                Case "Other"

                Case Else
                    ' An unknown category such as "Exp_Travel_Air_Amt" stops the import here.
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps housing tags to their expense lines. For example, "Exp_Home_Mort_Amt" fills the Amount
    ''' of .Mort.
    ''' </summary>
    Private Sub LoadHome(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.HousingExp

            Select Case SubObjName2
                Case "Rent"
                    LoadNotesAndAmount(.Rent, FieldName, FieldValue)

                Case "Mort"
                    LoadNotesAndAmount(.Mort, FieldName, FieldValue)

                Case "RETax"
                    LoadNotesAndAmount(.RETaxes, FieldName, FieldValue)

                Case "Condo"
                    LoadNotesAndAmount(.CondoCharges, FieldName, FieldValue)

                Case "CoOp"
                    ' The tag and property names don't match one to one: CoOp feeds
                    ' ApartmentMaint, and Other feeds Other1.
                    LoadNotesAndAmount(.ApartmentMaint, FieldName, FieldValue)

                Case "Other"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps utility tags to expense lines. For example, "Exp_Util_Elec_Amt" fills .Electricity, and
    ''' O1 and O2 fill the two spare lines.
    ''' </summary>
    Private Sub LoadUtilities(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.UtilExp

            Select Case SubObjName2
                Case "Fuel"
                    LoadNotesAndAmount(.Fuel, FieldName, FieldValue)

                Case "Gas"
                    LoadNotesAndAmount(.Gas, FieldName, FieldValue)

                Case "Elec"
                    LoadNotesAndAmount(.Electricity, FieldName, FieldValue)

                Case "Tel"
                    LoadNotesAndAmount(.Telephone, FieldName, FieldValue)

                Case "Water"
                    LoadNotesAndAmount(.Water, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(.Other2, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps food tags to expense lines. Groce, SLunc, WLunc and Liquo are the tags for Groceries,
    ''' SchoolLunch, WorkLunch and Liquor.
    ''' </summary>
    Private Sub LoadFood(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.FoodExp

            Select Case SubObjName2
                Case "Groce"
                    LoadNotesAndAmount(.Groceries, FieldName, FieldValue)

                Case "SLunc"
                    LoadNotesAndAmount(.SchoolLunch, FieldName, FieldValue)

                Case "WLunc"
                    LoadNotesAndAmount(.WorkLunch, FieldName, FieldValue)

                Case "Liquo"
                    LoadNotesAndAmount(.Liquor, FieldName, FieldValue)

                Case "Ent"
                    LoadNotesAndAmount(.HomeEntertainment, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(.Other2, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps clothing tags to expense lines. Hus, Wife and Kids fill the per-person lines, and O1
    ''' and O2 the spares.
    ''' </summary>
    Private Sub LoadClothing(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.ClothingExp

            Select Case SubObjName2
                Case "Hus"
                    LoadNotesAndAmount(.Husband, FieldName, FieldValue)

                Case "Wife"
                    LoadNotesAndAmount(.Wife, FieldName, FieldValue)

                Case "Kids"
                    LoadNotesAndAmount(.Children, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(.Other2, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps laundry tags: H to AtHome and DC to DryCleaning, plus two spare lines.
    ''' </summary>
    Private Sub LoadLaundry(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.LaundryExp

            Select Case SubObjName2
                Case "H"
                    LoadNotesAndAmount(.AtHome, FieldName, FieldValue)

                Case "DC"
                    LoadNotesAndAmount(.DryCleaning, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(.Other2, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps insurance tags to expense lines. For example, "Exp_Ins_HO_Notes" fills the Notes of
    ''' .HomeOwnerOrRent. This category has three spare lines, O1 to O3.
    ''' </summary>
    Private Sub LoadInsurance(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.InsuranceExp

            Select Case SubObjName2

                Case "Life"
                    LoadNotesAndAmount(.Life, FieldName, FieldValue)

                Case "HO"
                    LoadNotesAndAmount(.HomeOwnerOrRent, FieldName, FieldValue)

                Case "Fire"
                    LoadNotesAndAmount(.Fire, FieldName, FieldValue)

                Case "UmbPol"
                    LoadNotesAndAmount(.UmbrellaPolicy, FieldName, FieldValue)

                Case "Med"
                    LoadNotesAndAmount(.Medical, FieldName, FieldValue)

                Case "Dental"
                    LoadNotesAndAmount(.Dental, FieldName, FieldValue)

                Case "Opt"
                    LoadNotesAndAmount(.Optical, FieldName, FieldValue)

                Case "Disab"
                    LoadNotesAndAmount(.Disability, FieldName, FieldValue)

                Case "WComp"
                    LoadNotesAndAmount(.WorkersComp, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(.Other2, FieldName, FieldValue)

                Case "O3"
                    LoadNotesAndAmount(.Other3, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps unreimbursed-cost tags to expense lines. Hos fills .Surgical, so that tag and property
    ''' pair must be changed together.
    ''' </summary>
    Private Sub LoadUnReimbursedExp(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.UnReimbursedExp

            Select Case SubObjName2
                Case "Med"
                    LoadNotesAndAmount(.Medical, FieldName, FieldValue)

                Case "Den"
                    LoadNotesAndAmount(.Dental, FieldName, FieldValue)

                Case "Opt"
                    LoadNotesAndAmount(.Optical, FieldName, FieldValue)

                Case "Pha"
                    LoadNotesAndAmount(.Pharmaceutical, FieldName, FieldValue)

                Case "Hos"
                    LoadNotesAndAmount(.Surgical, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(.Other2, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps household-maintenance tags to expense lines, for example Pint to Painting and Gden to
    ''' Gardening.
    ''' </summary>
    Private Sub LoadMaintenance(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.HouseholdMaintExp

            Select Case SubObjName2
                Case "Rep"
                    LoadNotesAndAmount(.Repairs, FieldName, FieldValue)

                Case "Furn"
                    LoadNotesAndAmount(.Furniture, FieldName, FieldValue)

                Case "CSup"
                    LoadNotesAndAmount(.CleaningSupplies, FieldName, FieldValue)

                Case "Pint"
                    LoadNotesAndAmount(.Painting, FieldName, FieldValue)

                Case "Sani"
                    LoadNotesAndAmount(.Sanitation, FieldName, FieldValue)

                Case "Gden"
                    LoadNotesAndAmount(.Gardening, FieldName, FieldValue)

                Case "Snow"
                    LoadNotesAndAmount(.SnowRemoval, FieldName, FieldValue)

                Case "Ext"
                    LoadNotesAndAmount(.Extermination, FieldName, FieldValue)

                Case "Appl"
                    LoadNotesAndAmount(.Appliance, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(.Other2, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps household-help tags: Baby to Babysitter, Maid to Domestic and Nurse to Nurse, plus two
    ''' spare lines.
    ''' </summary>
    Private Sub LoadHouseholdHelp(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.HouseholdHelpExp

            Select Case SubObjName2
                Case "Baby"
                    LoadNotesAndAmount(.Babysitter, FieldName, FieldValue)

                Case "Maid"
                    LoadNotesAndAmount(.Domestic, FieldName, FieldValue)

                Case "Nurse"
                    LoadNotesAndAmount(.Nurse, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(.Other2, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Fills one vehicle's expense lines, or, for three-part names, the vehicle's own details. The
    ''' caller chooses which VehicleExpense object receives the data.
    ''' </summary>
    Private Sub LoadVehicleExpense(ByVal VehBO As VehicleExpense, ByVal SubObjName1 As String, ByVal SubObjName2 As String, _
                                   ByVal FieldName As String, ByVal FieldValue As String)


        With VehBO


            Select Case SubObjName2

                Case "Pmt"
                    LoadNotesAndAmount(VehBO.Payments, FieldName, FieldValue)

                Case "Gas"
                    LoadNotesAndAmount(VehBO.GasAndOil, FieldName, FieldValue)

                Case "Rep"
                    LoadNotesAndAmount(VehBO.Repairs, FieldName, FieldValue)

                Case "Wash"
                    LoadNotesAndAmount(VehBO.CarWash, FieldName, FieldValue)

                Case "Reg"
                    LoadNotesAndAmount(VehBO.Registration, FieldName, FieldValue)

                Case "Toll"
                    ' The Toll tag writes the Parking line.
                    LoadNotesAndAmount(VehBO.Parking, FieldName, FieldValue)

                Case "Ins"
                    LoadNotesAndAmount(VehBO.Insurance, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(VehBO.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(VehBO.Other2, FieldName, FieldValue)

                ' A three-part name such as "Exp_Veh2_Year" arrives with SubObjName2 "", which
                ' selects this branch.
                Case ""         ' Auto Tab in the Finance Screen

                    ' There is no Case Else here, so an unknown field name under the empty
                    ' sub-object is ignored rather than rejected.
                    Select Case FieldName
                        Case "Make"
                            VehBO.Make = FieldValue
                        Case "Year"
                            VehBO.Year = FieldValue
                        Case "PersUsePer"
                            If FieldValue.Length > 0 Then
                                ' The percentage must be whole-number text. A value such as "12.5"
                                ' makes Convert.ToInt32 throw a FormatException, which
                                ' SetFieldData turns into the "is not valid" error, while an empty
                                ' value leaves the property unchanged.
                                VehBO.PersonalUsePer = Convert.ToInt32(FieldValue)
                            End If
                        Case "BusUsePer"
                            If FieldValue.Length > 0 Then
                                VehBO.BusinessUsePer = Convert.ToInt32(FieldValue)
                            End If
                    End Select

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps education tags to expense lines. Books fills .Supplies here, while Books in the misc
    ''' category fills a different line.
    ''' </summary>
    Private Sub LoadEduExpense(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.EduExp

            Select Case SubObjName2

                Case "PreSch"
                    LoadNotesAndAmount(.PreSchool, FieldName, FieldValue)

                Case "PriSec"
                    LoadNotesAndAmount(.PrimaryAndSecSchool, FieldName, FieldValue)

                Case "Col"
                    LoadNotesAndAmount(.College, FieldName, FieldValue)

                Case "Post"
                    LoadNotesAndAmount(.PostGraduate, FieldName, FieldValue)

                Case "RelIns"
                    LoadNotesAndAmount(.ReligiousInstructions, FieldName, FieldValue)

                Case "Trans"
                    LoadNotesAndAmount(.Transportation, FieldName, FieldValue)

                Case "Books"
                    LoadNotesAndAmount(.Supplies, FieldName, FieldValue)

                Case "Tutor"
                    LoadNotesAndAmount(.Tutoring, FieldName, FieldValue)

                Case "Events"
                    LoadNotesAndAmount(.Events, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(.Other2, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps recreation tags to expense lines, for example Ballet to Theatre, Hols to Vacations and
    ''' Club to PoolClub. It has three spare lines.
    ''' </summary>
    Private Sub LoadRecExpense(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.RecExp

            Select Case SubObjName2

                Case "Camp"
                    LoadNotesAndAmount(.SummerCamp, FieldName, FieldValue)

                Case "Hols"
                    LoadNotesAndAmount(.Vacations, FieldName, FieldValue)

                Case "Movies"
                    LoadNotesAndAmount(.Movies, FieldName, FieldValue)

                Case "Ballet"
                    LoadNotesAndAmount(.Theatre, FieldName, FieldValue)

                Case "Video"
                    LoadNotesAndAmount(.VideoRentals, FieldName, FieldValue)

                Case "Tapes"
                    LoadNotesAndAmount(.TapesAndCDs, FieldName, FieldValue)

                Case "Cable"
                    LoadNotesAndAmount(.CableTV, FieldName, FieldValue)

                Case "Sports"
                    LoadNotesAndAmount(.TeamSports, FieldName, FieldValue)

                Case "Dining"
                    LoadNotesAndAmount(.DiningOut, FieldName, FieldValue)

                Case "Club"
                    LoadNotesAndAmount(.PoolClub, FieldName, FieldValue)

                Case "HClub"
                    LoadNotesAndAmount(.HealthClub, FieldName, FieldValue)

                Case "Goods"
                    LoadNotesAndAmount(.SportingGoods, FieldName, FieldValue)

                Case "Hobby"
                    LoadNotesAndAmount(.Hobbies, FieldName, FieldValue)

                Case "Music"
                    LoadNotesAndAmount(.MusicDanceLessons, FieldName, FieldValue)

                Case "Lesson"
                    LoadNotesAndAmount(.SportsLessons, FieldName, FieldValue)

                Case "Party"
                    LoadNotesAndAmount(.BirthdayParties, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(.Other2, FieldName, FieldValue)

                Case "O3"
                    LoadNotesAndAmount(.Other3, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps income-tax tags to expense lines. SS fills the combined SocialSecAndMedicare line.
    ''' </summary>
    Private Sub LoadIncomeTaxExpense(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.IncomeTaxesExp

            Select Case SubObjName2

                Case "Fed"
                    LoadNotesAndAmount(.Federal, FieldName, FieldValue)

                Case "St"
                    LoadNotesAndAmount(.State, FieldName, FieldValue)

                Case "Cit"
                    LoadNotesAndAmount(.City, FieldName, FieldValue)

                Case "SS"
                    LoadNotesAndAmount(.SocialSecAndMedicare, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(.Other2, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps miscellaneous tags to expense lines, for example Drugs to BeautyAids, Contr to Charity
    ''' and Comm to Transportation. It has four spare lines, O1 to O4.
    ''' </summary>
    Private Sub LoadMiscExpense(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesExpense.MiscExp

            Select Case SubObjName2

                Case "Parlo"
                    LoadNotesAndAmount(.BeautyParlour, FieldName, FieldValue)

                Case "Drugs"
                    LoadNotesAndAmount(.BeautyAids, FieldName, FieldValue)

                Case "Cig"
                    LoadNotesAndAmount(.Cigarettes, FieldName, FieldValue)

                Case "Books"
                    LoadNotesAndAmount(.Magazines, FieldName, FieldValue)

                Case "Allow"
                    LoadNotesAndAmount(.ChildrenAllowances, FieldName, FieldValue)

                Case "Gifts"
                    LoadNotesAndAmount(.Gifts, FieldName, FieldValue)

                Case "Contr"
                    LoadNotesAndAmount(.Charity, FieldName, FieldValue)

                Case "Dues"
                    LoadNotesAndAmount(.ReligiousDues, FieldName, FieldValue)

                Case "UDues"
                    LoadNotesAndAmount(.UnionDues, FieldName, FieldValue)

                Case "Sun"
                    LoadNotesAndAmount(.SundaySchool, FieldName, FieldValue)

                Case "Diapr"
                    LoadNotesAndAmount(.DiaperSvc, FieldName, FieldValue)

                Case "UDues"
                    LoadNotesAndAmount(.DiaperSvc, FieldName, FieldValue)

                Case "Comm"
                    LoadNotesAndAmount(.Transportation, FieldName, FieldValue)

                Case "Vet"
                    LoadNotesAndAmount(.PetExpenses, FieldName, FieldValue)

                Case "Sup"
                    LoadNotesAndAmount(.ChildSupPayments, FieldName, FieldValue)

                Case "Ali"
                    LoadNotesAndAmount(.Alimony, FieldName, FieldValue)

                Case "Loan"
                    LoadNotesAndAmount(.LoanPayments, FieldName, FieldValue)

                Case "BusEx"
                    LoadNotesAndAmount(.BusExpenses, FieldName, FieldValue)

                Case "O1"
                    LoadNotesAndAmount(.Other1, FieldName, FieldValue)

                Case "O2"
                    LoadNotesAndAmount(.Other2, FieldName, FieldValue)

                Case "O3"
                    LoadNotesAndAmount(.Other3, FieldName, FieldValue)

                Case "O4"
                    LoadNotesAndAmount(.Other4, FieldName, FieldValue)

                Case Else
                    Throw New Exception(SubObjName1 + "_" + SubObjName2 + "_" + FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Writes the last part of an expense tag to one expense line. Notes is stored as text, Amt is
    ''' parsed into a whole number, and any other name throws.
    ''' </summary>
    Private Sub LoadNotesAndAmount(ByVal BO As ExpenseLine, ByVal FieldName As String, ByVal FieldValue As String)
        With BO
            Select Case FieldName
                Case "Notes"
                    .Notes = FieldValue
                Case "Amt"
                    ' The amount goes through ParseAmountValue, so "$1,200.99" is stored as 1200
                    ' and an empty field as DBNull.
                    LoadSupportNYCalcAmount(.Amount, FieldValue)

                Case Else
                    Throw New Exception(FieldName + " Not a valid field tag.")
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Amount receives an Object, either a whole Int32 or DBNull.Value, so a blank form field
    ''' clears the amount instead of storing zero.
    ''' </summary>
    Private Sub LoadSupportNYCalcAmount(ByVal SupportNYCalcBO As SupportNYCalcAmount, ByVal Amt As String)
        SupportNYCalcBO.Amount = ParseAmountValue(Amt)
    End Sub

    ''' <summary>
    ''' Turns currency-style text into a whole Int32, or DBNull when nothing is left. For example,
    ''' "$1,234.56" is cut at the first period to "$1,234", loses its comma and dollar sign to
    ''' become "1234", and returns 1234. ".75" becomes "" and returns DBNull.
    ''' </summary>
    Private Function ParseAmountValue(ByVal Number As String) As Object

        Dim IntNumber As Object
        ' DBNull is the result for empty input, which the callers store directly in DataRow
        ' columns and amount properties.
        IntNumber = System.DBNull.Value

        Number = Number.Split("."c)(0)       ' Drop any fractional part.
        Number = Number.Replace(",", "")     ' Remove any commas.
        Number = Number.Replace("$", "")     ' Remove any dollar signs.

        If Number.Length > 0 Then
            ' Convert.ToInt32 throws a FormatException for leftover non-digit text such as "12a",
            ' and an OverflowException for values above 2,147,483,647.
            IntNumber = Convert.ToInt32(Number)
        End If
        Return IntNumber

    End Function


    Private Function ParsePercentageValue(ByVal Number As String) As Object

        Dim DoubleNumber As Object
        DoubleNumber = System.DBNull.Value

        If Number.Length > 0 Then
            ' Unlike ParseAmountValue, no symbols are removed, so "12%" throws a FormatException.
            DoubleNumber = Convert.ToDouble(Number)
        End If

        Return DoubleNumber

    End Function


    ''' <summary>
    ''' Rebuilds the other-expense table from six fixed slots, O1 to O6. Each slot is read straight
    ''' from the document and kept only if it isn't blank.
    ''' </summary>
    Private Sub LoadOtherExpense()

        With CaseManager_.FinancesExpense.OtherExp

            .ClearDataTable()

            LoadExpense("O1")
            LoadExpense("O2")
            LoadExpense("O3")
            LoadExpense("O4")
            LoadExpense("O5")
            LoadExpense("O6")

        End With

    End Sub

    ''' <summary>
    ''' Takes only a slot name, so this overload is separate from the four-argument category router
    ''' above. It adds one row, fills Notes and the parsed Amount, then commits the row or deletes
    ''' it.
    ''' </summary>
    Private Sub LoadExpense(ByVal ExpName As String)

        Dim NewExpenseRow As DataRow

        Dim ExpenseID As Guid

        With CaseManager_.FinancesExpense.OtherExp
            NewExpenseRow = .AddNew()
            NewExpenseRow.Item("Notes") = GetExpValue(ExpName, "Notes")
            ' The amount goes into the row as a whole Int32, or DBNull when the field is empty,
            ' using the same parsing as the itemised expense lines.
            NewExpenseRow.Item("Amount") = ParseAmountValue(GetExpValue(ExpName, "Amt"))

            ' Delete Expense if it is empty; or add expense if it contains data
            If .IsBlankRow(NewExpenseRow) = False Then
                ' A row with data is committed through Update. A blank row is removed by its
                ' OtherExpID in the Else branch.
                .Update()
            Else
                ExpenseID = CType(NewExpenseRow.Item("OtherExpID"), Guid)
                .Delete(ExpenseID)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Builds "Exp_Other_&lt;slot&gt;_&lt;field&gt;", for example "Exp_Other_O4_Amt", and returns
    ''' its result, or "" when the lookup fails for any reason.
    ''' </summary>
    Private Function GetExpValue(ByVal ExpName As String, ByVal FieldName As String) As Object

        Const ScreenName As String = "Exp_Other_"
        Dim FieldElement As String = ScreenName
        Dim ObjectValue As Object
        Dim FieldValue As Object

        FieldElement = FieldElement + ExpName + "_" + FieldName

        Try
            ObjectValue = docWord_.FormFields(FieldElement)
            FieldValue = ObjectValue.Result

        Catch ex As Exception
            FieldValue = ""
        End Try

        Return FieldValue

    End Function

#End Region

#Region " Load Income "

    ''' <summary>
    ''' Sends "Inc_" fields on. Ded and GI write values onto the GrossIncome object, and Sal, Dep
    ''' and EmpMem are accepted without action. For a four-part name such as "Inc_Sal_Emp1_Wage",
    ''' the second sub-object isn't passed on, so only the accepted Case matters.
    ''' </summary>
    Private Sub LoadIncome(ByVal SubObjName1 As String, ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesIncome

            Select Case SubObjName1
                Case "Ded"
                    LoadDeductions(FieldName, FieldValue)
                Case "GI"
                    LoadGrossIncome(FieldName, FieldValue)
                ' Salary, dependent and employed-member values are read by name after the loop, by
                ' LoadEmpNames, LoadDependents and LoadOtherEmployedMembers.
                Case "Sal"
                Case "Dep"
                Case "EmpMem"

                Case Else
                    Throw New Exception(SubObjName1 + "_" + FieldName + " Not a valid field tag.")
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Fills the deduction amounts, the descriptions of the three spare deductions and the pay
    ''' period on GrossIncome. Amounts become whole numbers or DBNull, and unknown tags throw.
    ''' </summary>
    Private Sub LoadDeductions(ByVal FieldName As String, ByVal FieldValue As String)
        With CaseManager_.FinancesIncome.GrossIncome
            Select Case FieldName
                Case "FedTax"
                    LoadSupportNYCalcAmount(.FederalTax, FieldValue)
                Case "NYTax"
                    LoadSupportNYCalcAmount(.NYStateTax, FieldValue)
                Case "LocalTax"
                    LoadSupportNYCalcAmount(.LocalTax, FieldValue)
                Case "SocSec"
                    LoadSupportNYCalcAmount(.SocialSecurityTax, FieldValue)
                Case "Medicare"
                    LoadSupportNYCalcAmount(.MedicareTax, FieldValue)
                Case "O1"
                    LoadSupportNYCalcAmount(.OtherDed1, FieldValue)
                Case "O2"
                    LoadSupportNYCalcAmount(.OtherDed2, FieldValue)
                Case "O3"
                    LoadSupportNYCalcAmount(.OtherDed3, FieldValue)
                Case "O1Notes"
                    .OtherDed1_Desc = FieldValue
                Case "O2Notes"
                    .OtherDed2_Desc = FieldValue
                Case "O3Notes"
                    .OtherDed3_Desc = FieldValue
                Case "PayPeriod"
                    ' The pay period is converted with GetPayPeriod, so text outside its six exact
                    ' spellings stores 0.
                    .PayPeriod = GetPayPeriod(FieldValue)
                Case Else
                    Throw New Exception(FieldName + " Not a valid field tag.")
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Fills each gross-income amount from its tag through the same whole-number parsing. DivAndInt
    ''' and Gifts instead set tax-application codes, and unknown tags throw.
    ''' </summary>
    Private Sub LoadGrossIncome(ByVal FieldName As String, ByVal FieldValue As String)

        With CaseManager_.FinancesIncome.GrossIncome

            Select Case FieldName
                Case "Bonus"
                    LoadSupportNYCalcAmount(.Bonus, FieldValue)
                Case "Commissions"
                    LoadSupportNYCalcAmount(.Commissions, FieldValue)
                Case "Fringe"
                    LoadSupportNYCalcAmount(.FringeBenefits, FieldValue)
                Case "Partnership"
                    LoadSupportNYCalcAmount(.PartnershipIncome, FieldValue)
                Case "Royalties"
                    LoadSupportNYCalcAmount(.Royalties, FieldValue)
                Case "SaleOfAssets"
                    LoadSupportNYCalcAmount(.SaleOfAssets, FieldValue)
                Case "Dividends"
                    LoadSupportNYCalcAmount(.DividendsIncome, FieldValue)
                Case "Interest"
                    LoadSupportNYCalcAmount(.InterestIncome, FieldValue)
                Case "RealEstate"
                    LoadSupportNYCalcAmount(.RealEstateIncome, FieldValue)
                Case "Trust"
                    LoadSupportNYCalcAmount(.TrustIncome, FieldValue)
                Case "Pension"
                    LoadSupportNYCalcAmount(.PensionIncome, FieldValue)
                Case "Awards"
                    LoadSupportNYCalcAmount(.AwardsAndPrizes, FieldValue)
                Case "Legacies"
                    LoadSupportNYCalcAmount(.LegaciesAndGifts, FieldValue)
                Case "Alimony"
                    LoadSupportNYCalcAmount(.AlimonyFromPriorMarriage, FieldValue)
                Case "ChildSupport"
                    LoadSupportNYCalcAmount(.ChildSupFromPriorMarriage, FieldValue)
                Case "DeferredComp"
                    LoadSupportNYCalcAmount(.DeferredComp, FieldValue)
                Case "AnyOtherWage"
                    LoadSupportNYCalcAmount(.WageLikeIncome, FieldValue)
                Case "LongTerm"
                    ' The LongTerm tag writes CapitalGainDed.
                    LoadSupportNYCalcAmount(.CapitalGainDed, FieldValue)
                Case "Depreciation"
                    LoadSupportNYCalcAmount(.Depreciation, FieldValue)
                Case "StockOptions"
                    LoadSupportNYCalcAmount(.StockOptions, FieldValue)
                Case "SocialSec"
                    LoadSupportNYCalcAmount(.SSIncome, FieldValue)
                Case "Unemp"
                    LoadSupportNYCalcAmount(.UnEmpComp, FieldValue)
                Case "Disability"
                    LoadSupportNYCalcAmount(.DisabilityComp, FieldValue)
                Case "WorkersComp"
                    LoadSupportNYCalcAmount(.WorkersComp, FieldValue)
                Case "PubAssistance"
                    LoadSupportNYCalcAmount(.PublicAssistance, FieldValue)
                Case "Other"
                    LoadSupportNYCalcAmount(.Other, FieldValue)
                Case "DivAndInt"
                    ' The DivAndInt tag sets InterestTaxApplnType, not an amount.
                    .InterestTaxApplnType = GetTaxableType(FieldValue)
                Case "Gifts"
                    .GiftsTaxApplnType = GetTaxableType(FieldValue)
                Case Else
                    Throw New Exception(FieldName + " Not a valid field tag.")
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps the taxable choice to a code: "" gives 0, Taxable 1, NonTaxable 2 and Mixed 3. Any
    ''' other text falls through without a Return, so it yields the Int16 default of 0, the same as
    ''' blank.
    ''' </summary>
    Private Function GetTaxableType(ByVal FieldValue As String) As Int16
        Select Case FieldValue
            Case ""
                Return 0
            Case "Taxable"
                Return 1
            Case "NonTaxable"
                Return 2
            Case "Mixed"
                Return 3
        End Select
    End Function

    ''' <summary>
    ''' Rebuilds the salary table from three employer slots, Emp1 to Emp3. Each slot is kept only if
    ''' the resulting row isn't blank.
    ''' </summary>
    Private Sub LoadEmpNames()

        CaseManager_.FinancesIncome.SalaryOrWage.ClearDataTable()

        LoadEmpName("Emp1")
        LoadEmpName("Emp2")
        LoadEmpName("Emp3")

    End Sub

    ''' <summary>
    ''' Reads the "Inc_Sal_&lt;slot&gt;_" fields into a new row. The pay period is converted to its
    ''' code, the wage and overtime become whole numbers or DBNull, and the row is then committed or
    ''' deleted.
    ''' </summary>
    Private Sub LoadEmpName(ByVal EmpName As String)

        Dim NewEmpRow As DataRow

        Dim EmpID As Guid

        With CaseManager_.FinancesIncome.SalaryOrWage
            NewEmpRow = .AddNew()
            NewEmpRow.Item("EmpNameAndAddress") = GetEmpValue(EmpName, "NameAdd")
            ' A blank or unrecognised PayPer value is stored as 0 through GetPayPeriod.
            NewEmpRow.Item("PayPeriod") = GetPayPeriod(GetEmpValue(EmpName, "PayPer"))
            NewEmpRow.Item("AmountPerPayPeriod") = ParseAmountValue(GetEmpValue(EmpName, "Wage"))
            ' The tag is spelled Overtim, so "Inc_Sal_Emp2_Overtim" fills OvertimeEarnings.
            NewEmpRow.Item("OvertimeEarnings") = ParseAmountValue(GetEmpValue(EmpName, "Overtim"))

            ' Delete Employer if it is empty; or add employer if it contains data
            If .IsBlankRow(NewEmpRow) = False Then
                .Update()
            Else
                EmpID = CType(NewEmpRow.Item("SalaryOrWagesID"), Guid)
                .Delete(EmpID)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Builds "Inc_Sal_&lt;slot&gt;_&lt;field&gt;", for example "Inc_Sal_Emp1_Wage", and returns
    ''' the field's result, or "" if the lookup fails.
    ''' </summary>
    Private Function GetEmpValue(ByVal EmpName As String, ByVal FieldName As String) As Object

        Const ScreenName As String = "Inc_Sal_"
        Dim FieldElement As String = ScreenName
        Dim ObjectValue As Object
        Dim FieldValue As Object

        FieldElement = FieldElement + EmpName + "_" + FieldName

        Try
            ObjectValue = docWord_.FormFields(FieldElement)
            FieldValue = ObjectValue.Result

        Catch ex As Exception
            FieldValue = ""
        End Try

        Return FieldValue

    End Function

    ''' <summary>
    ''' Rebuilds the dependents table from four slots, Dep1 to Dep4, keeping only the slots that
    ''' hold data.
    ''' </summary>
    Private Sub LoadDependents()

        CaseManager_.FinancesIncome.DependentsClaimed.ClearDataTable()
        LoadDependent("Dep1")
        LoadDependent("Dep2")
        LoadDependent("Dep3")
        LoadDependent("Dep4")

    End Sub

    ''' <summary>
    ''' Copies name and SSN text unchanged from "Inc_Dep_&lt;slot&gt;_Name" and "_SSN", then commits
    ''' the row or deletes it by DependentsClaimedID when it's blank.
    ''' </summary>
    Private Sub LoadDependent(ByVal DepName As String)

        Dim NewDepRow As DataRow

        Dim DepID As Guid

        With CaseManager_.FinancesIncome.DependentsClaimed
            NewDepRow = .AddNew()
            NewDepRow.Item("DependentName") = GetDepValue(DepName, "Name")
            NewDepRow.Item("SSN") = GetDepValue(DepName, "SSN")

            ' Delete Dependent if it is empty; or add dependent if it contains data
            If .IsBlankRow(NewDepRow) = False Then
                .Update()
            Else
                DepID = CType(NewDepRow.Item("DependentsClaimedID"), Guid)
                .Delete(DepID)
            End If


        End With
    End Sub

    ''' <summary>
    ''' Builds "Inc_Dep_&lt;slot&gt;_&lt;field&gt;" and returns its result, or "" on any lookup
    ''' failure.
    ''' </summary>
    Private Function GetDepValue(ByVal DepName As String, ByVal FieldName As String) As Object

        Const ScreenName As String = "Inc_Dep_"
        Dim FieldElement As String = ScreenName
        Dim ObjectValue As Object
        Dim FieldValue As Object

        FieldElement = FieldElement + DepName + "_" + FieldName

        Try
            ObjectValue = docWord_.FormFields(FieldElement)
            FieldValue = ObjectValue.Result

        Catch ex As Exception
            FieldValue = ""
        End Try

        Return FieldValue

    End Function


    ''' <summary>
    ''' Rebuilds the other-employed-member table from four slots, O1 to O4. These O-slots read
    ''' "Inc_EmpMem_" names, so they don't clash with the O-slots of other sections.
    ''' </summary>
    Private Sub LoadOtherEmployedMembers()

        CaseManager_.FinancesIncome.OtherEmployedMember.ClearDataTable()
        LoadOtherEmployedMem("O1")
        LoadOtherEmployedMem("O2")
        LoadOtherEmployedMem("O3")
        LoadOtherEmployedMem("O4")

    End Sub

    ''' <summary>
    ''' Stores the member's name and an income parsed into a whole number or DBNull, then keeps the
    ''' row or deletes it by OtherEmployedMemberID when it's blank.
    ''' </summary>
    Private Sub LoadOtherEmployedMem(ByVal EmpMemName As String)

        Dim NewEmpMemRow As DataRow

        Dim EmpMemID As Guid

        With CaseManager_.FinancesIncome.OtherEmployedMember
            NewEmpMemRow = .AddNew()
            NewEmpMemRow.Item("Name") = GetOtherEmpMemberValue(EmpMemName, "Name")
            NewEmpMemRow.Item("Amount") = ParseAmountValue(GetOtherEmpMemberValue(EmpMemName, "Inc"))

            ' Delete Member if it is empty; or add member if it contains data
            If .IsBlankRow(NewEmpMemRow) = False Then
                .Update()
            Else
                EmpMemID = CType(NewEmpMemRow.Item("OtherEmployedMemberID"), Guid)
                .Delete(EmpMemID)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Builds "Inc_EmpMem_&lt;slot&gt;_&lt;field&gt;", for example "Inc_EmpMem_O2_Inc", and returns
    ''' "" when the field can't be read.
    ''' </summary>
    Private Function GetOtherEmpMemberValue(ByVal Name As String, ByVal FieldName As String) As Object


        Const ScreenName As String = "Inc_EmpMem_"
        Dim FieldElement As String = ScreenName
        Dim ObjectValue As Object
        Dim FieldValue As Object

        FieldElement = FieldElement + Name + "_" + FieldName

        Try
            ObjectValue = docWord_.FormFields(FieldElement)
            FieldValue = ObjectValue.Result

        Catch ex As Exception
            FieldValue = ""
        End Try

        Return FieldValue

    End Function

#End Region

#Region " Load Assets"


    ''' <summary>
    ''' Loops through each form field on the word document that begins with Asset_
    ''' </summary>
    Private Sub LoadAssets()

        ' The asset table is cleared before the 43 fixed slots below are added. Slot names are
        ' combined with the "Asset_" prefix by GetAssetValue, so each slot only needs to exist in
        ' the document under that prefix.
        CaseManager_.AssetsDebts.Assets.ClearDataTable()

        ' Each slot carries its asset group, and slots of the same group are listed together, so
        ' the rows are added group by group before CompleteAllGroupRows runs.
        LoadAsset("Cash1", Common.AssetGroup.CashReserveAndMMFunds)
        LoadAsset("CA1", Common.AssetGroup.CheckingAccount)
        LoadAsset("CA2", Common.AssetGroup.CheckingAccount)
        LoadAsset("SA1", Common.AssetGroup.SavingAccount)
        LoadAsset("SA2", Common.AssetGroup.SavingAccount)
        LoadAsset("SD1", Common.AssetGroup.SecurityDeposits)
        LoadAsset("SD2", Common.AssetGroup.SecurityDeposits)
        LoadAsset("SD3", Common.AssetGroup.SecurityDeposits)
        LoadAsset("O1", Common.AssetGroup.OtherFinancialAccountType)
        LoadAsset("O2", Common.AssetGroup.OtherFinancialAccountType)
        LoadAsset("O3", Common.AssetGroup.OtherFinancialAccountType)
        LoadAsset("Sec1", Common.AssetGroup.SecuritiesOrStocks)
        LoadAsset("Sec2", Common.AssetGroup.SecuritiesOrStocks)
        LoadAsset("Sec3", Common.AssetGroup.SecuritiesOrStocks)
        LoadAsset("SOC1", Common.AssetGroup.StatementFromEmployerSOC)
        LoadAsset("SOC2", Common.AssetGroup.StatementFromEmployerSOC)
        LoadAsset("SOC3", Common.AssetGroup.StatementFromEmployerSOC)
        LoadAsset("BMA1", Common.AssetGroup.BonusMoneyAwaitingReceipt)
        LoadAsset("BMA2", Common.AssetGroup.BonusMoneyAwaitingReceipt)
        LoadAsset("AR1", Common.AssetGroup.AwardsAndRewards)
        LoadAsset("AR2", Common.AssetGroup.AwardsAndRewards)
        LoadAsset("VInt1", Common.AssetGroup.ValueOfEmbeddedInterest)
        LoadAsset("LI1", Common.AssetGroup.LifeInsurance)
        LoadAsset("LI2", Common.AssetGroup.LifeInsurance)
        LoadAsset("Veh1", Common.AssetGroup.Vehicles)
        LoadAsset("Veh2", Common.AssetGroup.Vehicles)
        LoadAsset("RE1", Common.AssetGroup.RealEstate)
        LoadAsset("RE2", Common.AssetGroup.RealEstate)
        LoadAsset("VIT1", Common.AssetGroup.ValueOfInterestInTrust)
        LoadAsset("CI1", Common.AssetGroup.CollectiblesAndIntellectualProperty)
        LoadAsset("CI2", Common.AssetGroup.CollectiblesAndIntellectualProperty)
        LoadAsset("CI3", Common.AssetGroup.CollectiblesAndIntellectualProperty)
        LoadAsset("HF1", Common.AssetGroup.HouseholdFurnishingsAndEquipment)
        LoadAsset("HF2", Common.AssetGroup.HouseholdFurnishingsAndEquipment)
        LoadAsset("HF3", Common.AssetGroup.HouseholdFurnishingsAndEquipment)
        LoadAsset("Art1", Common.AssetGroup.ArtJewelryAndFurs)
        LoadAsset("Art2", Common.AssetGroup.ArtJewelryAndFurs)
        LoadAsset("Art3", Common.AssetGroup.ArtJewelryAndFurs)
        LoadAsset("Oth1", Common.AssetGroup.OtherPersonalProperty)
        LoadAsset("Oth2", Common.AssetGroup.OtherPersonalProperty)
        LoadAsset("Oth3", Common.AssetGroup.OtherPersonalProperty)
        LoadAsset("Oth4", Common.AssetGroup.OtherPersonalProperty)
        LoadAsset("Oth5", Common.AssetGroup.OtherPersonalProperty)

        ' make sure to set the updateGroupFlag to refresh the subtotals on the grid
        CaseManager_.AssetsDebts.Assets.CompleteAllGroupRows()


    End Sub

    ''' <summary>
    ''' Loads the values from the form field objects into the asset databose object.
    ''' </summary>
    Private Sub LoadAsset(ByVal AssetName As String, ByVal type As Common.AssetGroup)

        Dim NewAssetRow As DataRow
        Dim exempt As String
        Dim owner As String

        Dim AssetID As Guid

        With CaseManager_.AssetsDebts.Assets

            ' AddNew receives the group type, so the category comes from the slot list rather than
            ' from any form field.
            NewAssetRow = CaseManager_.AssetsDebts.Assets.AddNew(type)
            NewAssetRow.Item("Description") = GetAssetValue(AssetName, "Desc")
            NewAssetRow.Item("Location") = GetAssetValue(AssetName, "Loc")
            ' Balance, the two shares, CreditBalance, OriginalPrice and YourCapitalContrib are
            ' parsed as whole numbers, so "$10,500.50" is stored as 10500 and a blank becomes
            ' DBNull.
            NewAssetRow.Item("Balance") = ParseAmountValue(GetAssetValue(AssetName, "Amt"))
            NewAssetRow.Item("YourShare") = ParseAmountValue(GetAssetValue(AssetName, "YShare"))
            NewAssetRow.Item("OtherPartyShare") = ParseAmountValue(GetAssetValue(AssetName, "OShare"))
            NewAssetRow.Item("SourceOfFunds") = GetAssetValue(AssetName, "Source")
            NewAssetRow.Item("Address") = GetAssetValue(AssetName, "Address")
            NewAssetRow.Item("AccountNo") = GetAssetValue(AssetName, "AcctNo")
            NewAssetRow.Item("TypeOfAccount") = GetAssetValue(AssetName, "AcctType")
            NewAssetRow.Item("CreditBalance") = ParseAmountValue(GetAssetValue(AssetName, "CreditBal"))
            NewAssetRow.Item("OriginalPrice") = ParseAmountValue(GetAssetValue(AssetName, "OPrice"))
            ' DateOpened and MaturityDate are stored as the raw field text, with no date
            ' conversion here.
            NewAssetRow.Item("DateOpened") = GetAssetValue(AssetName, "Date")
            NewAssetRow.Item("MaturityDate") = GetAssetValue(AssetName, "MatDate")
            NewAssetRow.Item("TypeOfBusiness") = GetAssetValue(AssetName, "BusType")
            NewAssetRow.Item("YourCapitalContrib") = ParseAmountValue(GetAssetValue(AssetName, "YCapCont"))
            NewAssetRow.Item("MethodOfValuation") = GetAssetValue(AssetName, "Method")
            NewAssetRow.Item("OtherRelevantInfo") = GetAssetValue(AssetName, "OtherRel")
            NewAssetRow.Item("NameOfInsured") = GetAssetValue(AssetName, "InsName")
            NewAssetRow.Item("NameOfOwners") = GetAssetValue(AssetName, "OwnersName")

            ' The percentage is set only when the trimmed text is non-empty, so a blank field
            ' leaves the column untouched instead of passing DBNull.
            If GetAssetValue(AssetName, "YPerInt").ToString.Trim.Length > 0 Then
                NewAssetRow.Item("YourPerInt") = ParsePercentageValue(GetAssetValue(AssetName, "YPerInt"))
            End If

            ' The exempt value is converted with CType to Boolean only when non-blank. Text that
            ' can't become a Boolean throws out of LoadMain, because this runs outside
            ' SetFieldData.
            exempt = GetAssetValue(AssetName, "Exempt")
            If exempt.Trim.Length > 0 Then
                NewAssetRow.Item("Exempt") = CType(exempt, Boolean)
            End If

            owner = GetAssetValue(AssetName, "Owner")

            ' The owner text selects the TitleID. Husband, Wife and Joint match exactly, and blank
            ' or any other text, such as "husband" in lower case, becomes None.
            Select Case owner
                Case ""
                    NewAssetRow.Item("TitleID") = Common.ALPartyType.None
                Case "Husband"
                    NewAssetRow.Item("TitleID") = Common.ALPartyType.Husband
                Case "Wife"
                    NewAssetRow.Item("TitleID") = Common.ALPartyType.Wife
                Case "Joint"
                    NewAssetRow.Item("TitleID") = Common.ALPartyType.Joint
                Case Else
                    NewAssetRow.Item("TitleID") = Common.ALPartyType.None
            End Select

            ' Delete Asset if it is empty; or add Asset if it contains data
            If .IsBlankRow(NewAssetRow) = False Then
                ' Kept asset rows are committed with DataTable.AcceptChanges instead of an Update
                ' call. AcceptChanges marks every pending row in the whole table as unchanged, not
                ' just this one.
                .DataTable.AcceptChanges()
            Else
                AssetID = CType(NewAssetRow.Item("AssetDebtID"), Guid)
                ' A blank asset row is removed by its AssetDebtID through the two-argument Delete.
                ' Debts use the same call and ID column.
                .Delete(AssetID, False)
            End If

        End With


    End Sub

    ''' <summary>
    ''' Builds "Asset_&lt;slot&gt;_&lt;field&gt;", for example "Asset_Veh1_Amt". A Nothing lookup
    ''' result is turned into an exception, which the Catch below then handles, so a missing field
    ''' and a failed read both give "".
    ''' </summary>
    Private Function GetAssetValue(ByVal AssetName As String, ByVal FieldName As String) As Object

        Const ScreenName As String = "Asset_"
        Dim FieldElement As String = ScreenName
        Dim ObjectValue As Object
        Dim FieldValue As Object

        FieldElement = FieldElement + AssetName + "_" + FieldName

        Try
            ObjectValue = docWord_.FormFields(FieldElement)
            If ObjectValue Is Nothing Then
                Throw New Exception(FieldElement + " Not a valid field tag.")
            End If
            ObjectValue = docWord_.FormFields(FieldElement)
            FieldValue = ObjectValue.Result

        Catch ex As Exception
            FieldValue = ""
        End Try

        Return FieldValue

    End Function


    ''' <summary>
    ''' Rebuilds the debt table from 20 fixed slots and then refreshes the group rows, in the same
    ''' way as LoadAssets.
    ''' </summary>
    Private Sub LoadDebts()

        CaseManager_.AssetsDebts.Debts.ClearDataTable()

        LoadDebt("AP1", Common.DebtGroup.AnticipatedProRatedYearEndPayment)
        LoadDebt("AP2", Common.DebtGroup.AnticipatedProRatedYearEndPayment)
        LoadDebt("AP3", Common.DebtGroup.AnticipatedProRatedYearEndPayment)
        LoadDebt("NP1", Common.DebtGroup.NoticeOfPromissoryNotes)
        LoadDebt("NP2", Common.DebtGroup.NoticeOfPromissoryNotes)
        LoadDebt("IAP1", Common.DebtGroup.IndividualAromaticPayments)
        LoadDebt("IAP2", Common.DebtGroup.IndividualAromaticPayments)
        ' The BMA1 and BMA2 slots also appear in the asset list, but they read separate fields
        ' here, because GetDebtValue uses the "Debt_" prefix.
        LoadDebt("BMA1", Common.DebtGroup.BonusMoneyAwaitingPayment)
        LoadDebt("BMA2", Common.DebtGroup.BonusMoneyAwaitingPayment)
        LoadDebt("MP1", Common.DebtGroup.MortgagePayment)
        LoadDebt("MP2", Common.DebtGroup.MortgagePayment)
        LoadDebt("IP1", Common.DebtGroup.InstallmentPayment)
        LoadDebt("IP2", Common.DebtGroup.InstallmentPayment)
        LoadDebt("TP1", Common.DebtGroup.TaxPayment)
        LoadDebt("LIP1", Common.DebtGroup.LifeInsurancePolicyLoan)
        LoadDebt("O1", Common.DebtGroup.OtherDebt)
        LoadDebt("O2", Common.DebtGroup.OtherDebt)
        LoadDebt("O3", Common.DebtGroup.OtherDebt)
        LoadDebt("O4", Common.DebtGroup.OtherDebt)
        LoadDebt("O5", Common.DebtGroup.OtherDebt)

        ' make sure to set the updateGroupFlag to refresh the subtotals on the grid
        CaseManager_.AssetsDebts.Debts.CompleteAllGroupRows()

    End Sub


    ''' <summary>
    ''' Works like LoadAsset, plus PropertyAddress and CurrentEquity. Debt fields with an "Asset_"
    ''' prefix are never read here.
    ''' </summary>
    Private Sub LoadDebt(ByVal DebtName As String, ByVal type As Common.DebtGroup)

        Dim NewDebtRow As DataRow
        Dim exempt As String
        Dim owner As String

        Dim DebtID As Guid

        With CaseManager_.AssetsDebts.Debts

            NewDebtRow = CaseManager_.AssetsDebts.Debts.AddNew(type)
            NewDebtRow.Item("Description") = GetDebtValue(DebtName, "Desc")
            NewDebtRow.Item("Location") = GetDebtValue(DebtName, "Loc")
            NewDebtRow.Item("Balance") = ParseAmountValue(GetDebtValue(DebtName, "Amt"))
            NewDebtRow.Item("YourShare") = ParseAmountValue(GetDebtValue(DebtName, "YShare"))
            NewDebtRow.Item("OtherPartyShare") = ParseAmountValue(GetDebtValue(DebtName, "OShare"))
            NewDebtRow.Item("SourceOfFunds") = GetDebtValue(DebtName, "Source")
            NewDebtRow.Item("Address") = GetDebtValue(DebtName, "Address")
            NewDebtRow.Item("PropertyAddress") = GetDebtValue(DebtName, "PropAdd")
            NewDebtRow.Item("AccountNo") = GetDebtValue(DebtName, "AcctNo")
            NewDebtRow.Item("TypeOfAccount") = GetDebtValue(DebtName, "AcctType")
            NewDebtRow.Item("CreditBalance") = ParseAmountValue(GetDebtValue(DebtName, "CreditBal"))
            NewDebtRow.Item("OriginalPrice") = ParseAmountValue(GetDebtValue(DebtName, "OPrice"))
            NewDebtRow.Item("DateOpened") = GetDebtValue(DebtName, "Date")
            NewDebtRow.Item("MaturityDate") = GetDebtValue(DebtName, "MatDate")
            NewDebtRow.Item("TypeOfBusiness") = GetDebtValue(DebtName, "BusType")
            NewDebtRow.Item("YourCapitalContrib") = ParseAmountValue(GetDebtValue(DebtName, "YCapCont"))
            NewDebtRow.Item("MethodOfValuation") = GetDebtValue(DebtName, "Method")
            NewDebtRow.Item("OtherRelevantInfo") = GetDebtValue(DebtName, "OtherRel")
            NewDebtRow.Item("NameOfInsured") = GetDebtValue(DebtName, "InsName")
            NewDebtRow.Item("NameOfOwners") = GetDebtValue(DebtName, "OwnersName")
            ' CurrentEquity is parsed like the other money fields: whole Int32 or DBNull.
            NewDebtRow.Item("CurrentEquity") = ParseAmountValue(GetDebtValue(DebtName, "CurEquity"))
            If GetDebtValue(DebtName, "YPerInt").ToString.Trim.Length > 0 Then
                NewDebtRow.Item("YourPerInt") = ParsePercentageValue(GetDebtValue(DebtName, "YPerInt"))
            End If

            exempt = GetDebtValue(DebtName, "Exempt")
            If exempt.Trim.Length > 0 Then
                NewDebtRow.Item("Exempt") = CType(exempt, Boolean)
            End If

            owner = GetDebtValue(DebtName, "Owner")
            Select Case owner
                Case ""
                    NewDebtRow.Item("TitleID") = Common.ALPartyType.None
                Case "Husband"
                    NewDebtRow.Item("TitleID") = Common.ALPartyType.Husband
                Case "Wife"
                    NewDebtRow.Item("TitleID") = Common.ALPartyType.Wife
                Case "Joint"
                    NewDebtRow.Item("TitleID") = Common.ALPartyType.Joint
                Case Else
                    NewDebtRow.Item("TitleID") = Common.ALPartyType.None
            End Select

            ' Delete Debt if it is empty; or add Debt if it contains data
            If .IsBlankRow(NewDebtRow) = False Then
                ' As with assets, kept rows are committed with AcceptChanges on the whole table.
                ' Blank ones are deleted by AssetDebtID.
                .DataTable.AcceptChanges()
            Else
                DebtID = CType(NewDebtRow.Item("AssetDebtID"), Guid)
                .Delete(DebtID, False)
            End If

        End With

    End Sub


    ''' <summary>
    ''' Builds "Debt_&lt;slot&gt;_&lt;field&gt;", for example "Debt_MP1_PropAdd", and returns ""
    ''' when the field is missing or unreadable.
    ''' </summary>
    Private Function GetDebtValue(ByVal DebtName As String, ByVal FieldName As String) As Object

        Const ScreenName As String = "Debt_"
        Dim FieldElement As String = ScreenName
        Dim ObjectValue As Object
        Dim FieldValue As Object

        FieldElement = FieldElement + DebtName + "_" + FieldName

        Try
            ObjectValue = docWord_.FormFields(FieldElement)
            If ObjectValue Is Nothing Then
                Throw New Exception(FieldElement + " Not a valid field tag.")
            End If
            ObjectValue = docWord_.FormFields(FieldElement)
            FieldValue = ObjectValue.Result

        Catch ex As Exception
            FieldValue = ""
        End Try

        Return FieldValue

    End Function

    ''' <summary>
    ''' Rebuilds the asset-transfer table from five slots, AT1 to AT5, keeping only those with data.
    ''' </summary>
    Private Sub LoadAssetTransfers()

        CaseManager_.AssetsDebts.AssetsTransferred.ClearDataTable()
        LoadAssetTransferred("AT1")
        LoadAssetTransferred("AT2")
        LoadAssetTransferred("AT3")
        LoadAssetTransferred("AT4")
        LoadAssetTransferred("AT5")

    End Sub

    ''' <summary>
    ''' Stores description, recipient and transfer date as raw text and the value as a whole number
    ''' or DBNull. The row is then committed through Update or deleted by AssetsTransferredID.
    ''' </summary>
    Private Sub LoadAssetTransferred(ByVal Name As String)

        Dim NewAssetRow As DataRow

        Dim AssetID As Guid

        With CaseManager_.AssetsDebts.AssetsTransferred
            NewAssetRow = .AddNew()
            NewAssetRow.Item("Description") = GetAssetTransferredValue(Name, "Desc")
            NewAssetRow.Item("TransferredTo") = GetAssetTransferredValue(Name, "Whom")
            NewAssetRow.Item("TransferDate") = GetAssetTransferredValue(Name, "TDate")
            NewAssetRow.Item("Value") = ParseAmountValue(GetAssetTransferredValue(Name, "Value"))

            ' Delete Transfer if it is empty; or add transfer if it contains data
            If .IsBlankRow(NewAssetRow) = False Then
                .Update()
            Else
                AssetID = CType(NewAssetRow.Item("AssetsTransferredID"), Guid)
                .Delete(AssetID)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Builds "AssetTrans_&lt;slot&gt;_&lt;field&gt;", for example "AssetTrans_AT2_Whom", and
    ''' returns "" on any lookup failure.
    ''' </summary>
    Private Function GetAssetTransferredValue(ByVal Name As String, ByVal FieldName As String) As Object

        Const ScreenName As String = "AssetTrans_"
        Dim FieldElement As String = ScreenName
        Dim ObjectValue As Object
        Dim FieldValue As Object

        FieldElement = FieldElement + Name + "_" + FieldName

        Try
            ObjectValue = docWord_.FormFields(FieldElement)
            FieldValue = ObjectValue.Result

        Catch ex As Exception
            FieldValue = ""
        End Try

        Return FieldValue

    End Function

    ''' <summary>
    ''' Converts the OccupiedBy text into the residence enum by exact match. There is no Case Else,
    ''' so unrecognised text leaves ResidenceOccupiedBy as it was. FieldName isn't used in choosing
    ''' the value.
    ''' </summary>
    Private Sub LoadOccupiedBy(ByVal BO As GeneralInfo, ByVal FieldName As String, ByVal FieldValue As String)

        With BO
            Select Case FieldValue
                Case ""
                    .ResidenceOccupiedBy = Common.ResidenceOccupiedBy.None
                Case "Mother"
                    .ResidenceOccupiedBy = Common.ResidenceOccupiedBy.Mother
                Case "Father"
                    .ResidenceOccupiedBy = Common.ResidenceOccupiedBy.Father
                Case "Both"
                    .ResidenceOccupiedBy = Common.ResidenceOccupiedBy.Both
                Case "Neither"
                    .ResidenceOccupiedBy = Common.ResidenceOccupiedBy.Neither

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Converts pay-period text to its IncomePayPeriods code by exact, case-sensitive match, so
    ''' "Bi-weekly" works but "Biweekly" doesn't. Blank or unmatched text falls out of the Select
    ''' and returns the Int16 default of 0.
    ''' </summary>
    Private Function GetPayPeriod(ByVal FieldValue As String) As Int16

        Select Case FieldValue

            Case "Weekly"
                Return Common.IncomePayPeriods.Weekly

            Case "Bi-weekly"
                Return Common.IncomePayPeriods.BiWeekly

            Case "Monthly"
                Return Common.IncomePayPeriods.Monthly


            Case "Semi-monthly"
                Return Common.IncomePayPeriods.SemiMonthly


            Case "Quarterly"
                Return Common.IncomePayPeriods.Quarterly


            Case "Annually"
                Return Common.IncomePayPeriods.Annually


        End Select


    End Function

#End Region

#Region "Load Fields Within Business Objects "

    ''' <summary>
    ''' Writes the general contact fields onto a party object. Work sets Phone and Address sets
    ''' Address1. Any other name throws, and SetFieldData turns that into the "is not valid" error.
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

                Case "Work"
                    .Phone = FieldValue

                Case "Email"
                    .Email = FieldValue

                Case Else
                    Throw New Exception(FieldName + " Not a valid field tag.")

            End Select

        End With

    End Sub


    ''' <summary>
    ''' Writes the named person, birth-place and employer fields onto a party object. There is no
    ''' Case Else, so names not listed are ignored. LoadCaseInfo sends only the names it has already
    ''' checked.
    ''' </summary>
    Private Sub LoadMainPartyInfo(ByVal BO As MainParty, ByVal FieldName As String, ByVal FieldValue As String)

        With BO

            Select Case FieldName
                Case "FName"
                    .Name1 = FieldValue

                Case "LName"
                    .Name2 = FieldValue

                Case "MName"
                    ' The MName tag fills MiddleInitial, and Home fills Phone2 rather than a field
                    ' named after home.
                    .MiddleInitial = FieldValue

                Case "Address"
                    .Address.Address1 = FieldValue

                Case "City"
                    .Address.City = FieldValue

                Case "State"
                    .Address.State = FieldValue

                Case "Zip"
                    .Address.Zip = FieldValue

                Case "County"
                    .County = FieldValue

                Case "Home"
                    .Phone2 = FieldValue

                Case "Cell"
                    .CellPhone = FieldValue

                Case "DOB"
                    If FieldValue.Length > 0 Then
                        ' Non-empty DOB text is parsed with CDate and turned back into a string in
                        ' the current culture's short date format. Text CDate can't parse throws,
                        ' and SetFieldData rewraps that.
                        .BirthDate = CStr(CDate(FieldValue))
                    End If

                Case "BPlaceAdd"
                    .BirthAddress.Address1 = FieldValue

                Case "BPlaceCity"
                    .BirthAddress.City = FieldValue

                Case "BPlaceState"
                    .BirthAddress.State = FieldValue

                Case "BPlaceZip"
                    .BirthAddress.Zip = FieldValue

                Case "EmpName"
                    ' The employer fields go to Employer1, so this form feeds only the first
                    ' employer on the party object.
                    .Employer1.Name1 = FieldValue

                Case "EmpAdd"
                    .Employer1.Address.Address1 = FieldValue

                Case "EmpCity"
                    .Employer1.Address.City = FieldValue

                Case "EmpSt"
                    .Employer1.Address.State = FieldValue

                Case "EmpZip"
                    .Employer1.Address.Zip = FieldValue

                Case "EmpPhone"
                    .Employer1.Phone = FieldValue
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Fills the group-insurance details of a party from the five insurance tags. Anything else is
    ''' ignored, because LoadCaseInfo only sends these five names.
    ''' </summary>
    Private Sub LoadInsuranceInfo(ByVal BO As MainParty, ByVal FieldName As String, ByVal FieldValue As String)

        With BO

            Select Case FieldName

                Case "Plan"
                    .GroupInsurance.Plan = FieldValue

                Case "Admin"
                    .GroupInsurance.Administrator = FieldValue

                Case "AdminAdd"
                    .GroupInsurance.Address = FieldValue

                Case "ID"
                    .GroupInsurance.ID_No = FieldValue

                Case "CovType"
                    .GroupInsurance.CoverageType = FieldValue

            End Select

        End With

    End Sub

#End Region

End Class
