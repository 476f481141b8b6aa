' Keeps a case's children in an in-memory DataTable and splits them by ChildParty, into children
' of this relationship and children of another. It turns them into XML and into string field
' values for printing. Rows enter only through AddNew, which SaveToCache also uses for unknown
' IDs, and leave only through Delete or ClearDataTable; two flags plus the table's event handlers
' enforce that. Edits and changes to Notes or InsProvidedBy set the owning CaseManager's dirty
' flag. Save appends a CI element through the manager's XmlTextWriter, and counts and names are
' computed at call time by walking filtered DataViews.
Imports ElbeZa.SupportNY.Common

Public Class CaseChildren
    ''' <summary>
    ''' Heading placed before the notes text in the "Notes_Label" field.
    ''' </summary>
    Private Const CCNotesLblValue As String = "Children Info"

    ''' <summary>
    ''' Declared WithEvents so the RowDeleting and TableNewRow handlers below can police how rows
    ''' are added and removed.
    ''' </summary>
    Private WithEvents table_ As DataTable
    Private Manager_ As CaseManager
    ''' <summary>
    ''' True only while AddNew runs; the TableNewRow handler throws when it is False, so a NewRow
    ''' call from anywhere else fails.
    ''' </summary>
    Private mbNewRec As Boolean
    ''' <summary>
    ''' One-shot permission for the RowDeleting handler: it is set right before each removal and
    ''' cleared by the handler, so every removal needs its own setting.
    ''' </summary>
    Private Deleting As Boolean
    Private Notes_ As String = ""
    ''' <summary>
    ''' Read by GetInsPartyBO and chkIP_PL, where 1 selects the husband and 2 the wife; 0, the
    ''' default, selects neither.
    ''' </summary>
    Private InsProvidedBy_ As Int32 = 0

    Event ChildrenCountChanged()

    Private Enum NameSeperator
        Enter = 1
        Comma = 2
    End Enum

    ''' <summary>
    ''' Forwards to the manager, so the dirty state belongs to the manager and is shared with the
    ''' rest of the case.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            ' Comparing first means that assigning an unchanged value does not flag the case as
            ' modified.
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

    Public Property InsProvidedBy() As Int32
        Get
            Return InsProvidedBy_
        End Get
        Set(ByVal Value As Int32)
            If InsProvidedBy_ = Value Then Return
            MarkDirty = True
            InsProvidedBy_ = Value
        End Set
    End Property

    Friend Sub New(ByVal Parent As CaseManager)
        Manager_ = Parent
        ' ChildID alone forms the primary key, which Delete and SaveToCache look up with
        ' Rows.Find.
        table_ = New DataTable("CaseChildren")
        With table_.Columns
            Dim pk(0) As DataColumn
            pk(0) = .Add("ChildID", Type.GetType("System.Guid"))
            ' PartyID holds the ChildParty value as Int16, and the DataView filters compare
            ' against its numeric value.
            .Add("PartyID", Type.GetType("System.Int16"))
            .Add("FName", Type.GetType("System.String"))
            .Add("MidInitials", Type.GetType("System.String"))
            .Add("LName", Type.GetType("System.String"))
            .Add("DOB", Type.GetType("System.DateTime"))
            .Add("ResideWith", Type.GetType("System.String"))
            .Add("Address1", Type.GetType("System.String"))
            .Add("City", Type.GetType("System.String"))
            .Add("State", Type.GetType("System.String"))
            .Add("Zip", Type.GetType("System.String"))
            .Add("Sex", Type.GetType("System.Int16"))
            .Add("Race", Type.GetType("System.String"))
            .Add("PlaceOfBirth", Type.GetType("System.String"))
            .Add("SSN", Type.GetType("System.String"))
            table_.PrimaryKey = pk
        End With
    End Sub

    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

    ''' <summary>
    ''' Creates and attaches a row for the given party with every string column empty and Sex set to
    ''' Gender.Undefined, leaving DOB as DBNull. ChildID is filled by the TableNewRow handler during
    ''' NewRow, and the attached row is returned.
    ''' </summary>
    Public Function AddNew(ByVal Party As ChildParty) As DataRow
        AddNew = Nothing
        Try
            ' Must be set before NewRow, since TableNewRow fires inside that call and rejects the
            ' row while the flag is False.
            mbNewRec = True
            AddNew = DataTable.NewRow
            AddNew.Item("PartyID") = Party
            AddNew.Item("FName") = ""
            AddNew.Item("MidInitials") = ""
            AddNew.Item("LName") = ""
            AddNew.Item("ResideWith") = ""
            AddNew.Item("Address1") = ""
            AddNew.Item("City") = ""
            AddNew.Item("State") = ""
            AddNew.Item("Zip") = ""
            AddNew.Item("Sex") = Gender.Undefined
            AddNew.Item("Race") = ""
            AddNew.Item("PlaceOfBirth") = ""
            AddNew.Item("SSN") = ""
            DataTable.Rows.Add(AddNew)
        Catch ex As Exception
            Throw
        Finally
            ' Reset in Finally so that a failed add does not leave the table open to outside
            ' NewRow calls.
            mbNewRec = False
        End Try
    End Function

    ''' <summary>
    ''' An unknown ID is ignored without error and without marking the case dirty.
    ''' </summary>
    Public Sub Delete(ByVal ID As Guid)
        Dim temprow As DataRow = DataTable.Rows.Find(ID)
        If Not temprow Is Nothing Then
            ' Grants the RowDeleting handler permission for exactly this one removal.
            Deleting = True
            DataTable.Rows.Remove(temprow)
            Manager_.MarkDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Commits pending row states in the table only; it neither writes XML nor touches the dirty
    ''' flag.
    ''' </summary>
    Public Sub Update()
        table_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Returns a new view on each call, holding only that party's rows ordered by DOB ascending.
    ''' Concatenating the enum into the string uses its underlying number, so the filter compares
    ''' PartyID with a number.
    ''' </summary>
    Public Function GetDataView(ByVal Party As ChildParty) As DataView
        Dim filter As String = ""
        GetDataView = New DataView(DataTable)
        filter = "PartyID = " & Party
        With GetDataView
            .RowFilter = filter
            .Sort = "DOB"
        End With
    End Function

    ''' <summary>
    ''' Adds a ResideWith condition built from the enum member's name, so a row passes only when its
    ''' stored text equals that name.
    ''' </summary>
    Public Function GetDataView(ByVal Party As ChildParty, ByVal residewith As ChildResidesWith) As DataView
        Dim filter As String = ""
        GetDataView = New DataView(DataTable)
        filter = "PartyID = " & Party & "and ResideWith = '" & residewith.ToString & "'"
        With GetDataView
            .RowFilter = filter
            .Sort = "DOB"
        End With
    End Function

    ''' <summary>
    ''' The row count is read once when the loop starts and the first row is removed on each pass,
    ''' so shifting indexes never skip a row. Deleting is set per row because the handler clears it
    ''' after each removal, and the case is not marked dirty.
    ''' </summary>
    Friend Sub ClearDataTable()
        Dim i As Int32


        For i = 0 To DataTable.Rows.Count - 1
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    ''' <summary>
    ''' Inserts or updates one child from a ChildrenInfo. When its ChildID is not in the table, a
    ''' new row is made for the given party and the generated ID is written back into DataLine,
    ''' which is why it is ByRef. The party argument is used only for new rows, so an existing row
    ''' keeps its PartyID.
    ''' </summary>
    Public Sub SaveToCache(ByRef DataLine As ChildrenInfo, ByVal party As ChildParty)
        Dim temprow As DataRow = Nothing
        temprow = table_.Rows.Find(DataLine.ChildID)
        If temprow Is Nothing Then
            temprow = AddNew(party)
            DataLine.ChildID = CType(temprow.Item("ChildID"), Guid)
        End If
        With DataLine
            temprow.Item("FName") = .FirstName
            temprow.Item("MidInitials") = .MidInitial
            temprow.Item("LName") = .LastName
            ' With no birth date the DOB cell keeps what it had, so this method cannot clear a
            ' date; new rows stay DBNull.
            If .BirthDateExists Then
                temprow.Item("DOB") = .BirthDate
            End If
            temprow.Item("ResideWith") = .ResideWith
            temprow.Item("Address1") = .Address.Address1
            temprow.Item("City") = .Address.City
            temprow.Item("State") = .Address.State
            temprow.Item("Zip") = .Address.Zip
            temprow.Item("Sex") = .Sex
            temprow.Item("Race") = .Race
            temprow.Item("PlaceOfBirth") = .PlaceOfBirth
            temprow.Item("SSN") = .SSN
        End With
        Manager_.MarkDirty = True
    End Sub

    ''' <summary>
    ''' Throws for any removal not preceded by setting Deleting, which blocks direct Rows.Remove or
    ''' Row.Delete calls from outside; a permitted removal uses up the flag.
    ''' </summary>
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        If Deleting = False Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a child call Delete method.")
        Else
            Deleting = False
        End If
    End Sub

    ''' <summary>
    ''' Fires inside NewRow; besides rejecting calls made outside AddNew, it gives every row a fresh
    ''' Guid key before any other value is set.
    ''' </summary>
    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        If mbNewRec = False Then Throw New Exception("Call Add New Function")
        With e.Row
            .Item("ChildID") = System.Guid.NewGuid
        End With
    End Sub

    ''' <summary>
    ''' Writes one CI element carrying the notes and the insurance code as attributes, then Mine
    ''' children under childrenThisRelationShip and Other children under childrenOtherRelationShip.
    ''' Setting the local variable to Nothing does not close the manager's writer.
    ''' </summary>
    Public Sub Save()
        Dim writer As System.Xml.XmlTextWriter = Manager_.TextWriter

        writer.WriteStartElement("CI")
        writer.WriteAttributeString("childinfonotes", Notes)
        writer.WriteAttributeString("InsProvidedBy", InsProvidedBy)

        SaveData(GetDataView(ChildParty.Mine), "childrenThisRelationShip")
        SaveData(GetDataView(ChildParty.Other), "childrenOtherRelationShip")

        writer.WriteEndElement()
        writer = Nothing
    End Sub


    ''' <summary>
    ''' An empty view writes nothing at all, not even the wrapper element, so a party with no
    ''' children has no element in the output.
    ''' </summary>
    Private Sub SaveData(ByVal PartyChildrenDV As DataView, ByVal CompName As String)
        If PartyChildrenDV.Count <= 0 Then Return

        Dim writer As System.Xml.XmlTextWriter = Manager_.TextWriter


        Dim cnt As Int32 = 0
        Dim temprow As DataRow = Nothing
        Dim i As Int32
        writer.WriteStartElement(CompName)

        cnt = 0
        temprow = Nothing
        ' Rows arrive in ascending DOB order from the view, so the child elements are written in
        ' that order.
        For i = 0 To PartyChildrenDV.Count - 1
            temprow = PartyChildrenDV(i).Row

            'save only non blank rows
            If IsBlankRow(temprow) = False Then
                cnt += 1
                writer.WriteStartElement("child")
                writer.WriteAttributeString("childFirstName", CStr(temprow.Item("FName")))
                writer.WriteAttributeString("childMidInitial", CStr(temprow.Item("MidInitials")))
                writer.WriteAttributeString("childLastName", CStr(temprow.Item("LName")))
                writer.WriteAttributeString("guardian", CStr(temprow.Item("ResideWith")))
                ' The dob attribute is absent for children without a birth date.
                If temprow.Item("DOB") IsNot DBNull.Value Then
                    writer.WriteAttributeString("dob", CStr(temprow.Item("DOB")))
                End If
                writer.WriteAttributeString("address1", CStr(temprow.Item("Address1")))
                writer.WriteAttributeString("city", CStr(temprow.Item("City")))
                writer.WriteAttributeString("state", CStr(temprow.Item("State")))
                writer.WriteAttributeString("zip", CStr(temprow.Item("Zip")))
                ' Sex is written as its number, not as the Gender member name.
                writer.WriteAttributeString("Sex", CStr(temprow.Item("Sex")))
                writer.WriteAttributeString("Race", CStr(temprow.Item("Race")))
                writer.WriteAttributeString("PlaceOfBirth", CStr(temprow.Item("PlaceOfBirth")))
                writer.WriteAttributeString("SSN", CStr(temprow.Item("SSN")))
                writer.WriteEndElement()
            End If
        Next i
        writer.WriteEndElement()
        writer = Nothing
    End Sub

    ''' <summary>
    ''' Resolves print fields from a sub-object name and a field name. "IP" routes to the party
    ''' object chosen by InsProvidedBy, while any other sub-object name is ignored and only
    ''' FieldName decides. Unknown field names return Nothing.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            GetFieldData = Nothing


            Select Case SubObjName1
                Case "IP"
                    Dim party As MainParty = GetInsPartyBO()
                    GetFieldData = ""
                    ' When no insurance provider is chosen (InsProvidedBy is neither 1 nor 2), the
                    ' result is an empty string rather than Nothing.
                    If party Is Nothing Then Return GetFieldData

                    Select Case FieldName
                        ' These four fields are passed with an empty sub-object name, and
                        ' ProviderAddress is renamed to Address first; every other field is
                        ' forwarded with "IP" as given.
                        Case "Name", "ssn", "dob", "ProviderAddress"
                            If FieldName = "ProviderAddress" Then FieldName = "Address"
                            GetFieldData = party.GetFieldData("", FieldName)
                        Case Else
                            GetFieldData = party.GetFieldData(SubObjName1, FieldName)
                    End Select

                Case Else
                    Select Case FieldName
                        Case "chkIP_PL"
                            GetFieldData = CStr(False)
                            ' Gives "True" only when the insurance provider is the plaintiff: code
                            ' 2 pairs with PlaintiffIs = ChildParty.Other and code 1 with
                            ' ChildParty.Mine. Any other code leaves "False".
                            Select Case InsProvidedBy
                                Case 2 'wife
                                    GetFieldData = CStr(Manager_.GeneralInfoBO.PlaintiffIs = ChildParty.Other)
                                Case 1 'husband
                                    GetFieldData = CStr(Manager_.GeneralInfoBO.PlaintiffIs = ChildParty.Mine)
                                Case Else
                                    'no ins info
                            End Select

                        Case "Notes_Label"
                            GetFieldData = ""
                            ' Empty or whitespace-only notes give an empty label; otherwise the
                            ' result is the heading, a line break and the trimmed notes.
                            If Notes.Trim.Length > 0 Then
                                GetFieldData = CCNotesLblValue & vbNewLine & Notes.Trim
                            End If

                        Case "NumChildren"
                            ' Counts every Mine row, blank ones included, unlike SaveData, which
                            ' skips blank rows.
                            Dim dv As DataView = GetDataView(ChildParty.Mine)
                            GetFieldData = CStr(dv.Count)

                        Case "chkChildrenInMarriage"
                            Dim dv As DataView = GetDataView(ChildParty.Mine)
                            GetFieldData = CStr(dv.Count > 0)

                        Case "MinorChildCnt"
                            GetFieldData = CStr(MinorChildrenCount(ChildParty.Mine))

                        Case "PChildrenCnt"
                            GetFieldData = ""
                            ' The plaintiff is the wife when PlaintiffIs = Other and the husband
                            ' when it is Mine, as in chkIP_PL; any other PlaintiffIs leaves the
                            ' result empty. Example: PlaintiffIs = Other with rows resident with
                            ' wife, Both parties and husband gives "2".
                            If Manager_.GeneralInfoBO.PlaintiffIs = ChildParty.Other Then
                                GetFieldData = CStr(GetChildrenCount(ChildParty.Mine, ChildResidesWith.wife))
                            End If
                            If Manager_.GeneralInfoBO.PlaintiffIs = ChildParty.Mine Then
                                GetFieldData = CStr(GetChildrenCount(ChildParty.Mine, ChildResidesWith.husband))
                            End If

                        Case "DChildrenCnt"
                            GetFieldData = ""
                            ' Mirrors PChildrenCnt for the other spouse, so Other maps to husband
                            ' and Mine maps to wife.
                            If Manager_.GeneralInfoBO.PlaintiffIs = ChildParty.Other Then
                                GetFieldData = CStr(GetChildrenCount(ChildParty.Mine, ChildResidesWith.husband))
                            End If
                            If Manager_.GeneralInfoBO.PlaintiffIs = ChildParty.Mine Then
                                GetFieldData = CStr(GetChildrenCount(ChildParty.Mine, ChildResidesWith.wife))
                            End If

                        ' Gives "Child" for zero or one row and "Children" for two or more.
                        Case "Child(ren)"
                            Dim dv As DataView = GetDataView(ChildParty.Mine)
                            GetFieldData = "Child"
                            If dv.Count > 1 Then
                                GetFieldData = "Children"
                            End If

                        Case "VChildrenName"
                            GetFieldData = GetChildrenName(ChildParty.Mine, NameSeperator.Enter)

                        Case "HChildrenName"
                            GetFieldData = GetChildrenName(ChildParty.Mine, NameSeperator.Comma)

                    End Select
            End Select


        End Get
    End Property

    ''' <summary>
    ''' Rows always come from the ChildParty.Mine view. A row counts when its ResideWith equals the
    ''' enum name or "Both parties", compared case-insensitively, so "Wife" and "Both Parties" also
    ''' match.
    ''' </summary>
    Private Function GetChildrenCount(ByVal Party As ChildParty, ByVal ResideWith As ChildResidesWith) As Int32
        Dim RowCount As Int32 = 0
        Dim tempRow As DataRow = Nothing
        Dim dv As DataView = GetDataView(ChildParty.Mine)
        Dim j As Int32
        For j = 0 To dv.Count - 1
            tempRow = dv.Item(j).Row
            If tempRow("ResideWith").ToString.ToLower = ResideWith.ToString.ToLower Or _
               tempRow("ResideWith").ToString.ToLower = "Both parties".ToLower() Then
                RowCount += 1
            End If
        Next
        Return RowCount
    End Function

    ''' <summary>
    ''' Joins the full names of Mine children in DOB order, skipping rows whose three name parts are
    ''' all blank. The separator goes only between names, so names A and B give "A, B" with Comma
    ''' and A, a line break, B with Enter; no named rows give an empty string.
    ''' </summary>
    Private Function GetChildrenName(ByVal Party As ChildParty, ByVal SeperatorValue As NameSeperator) As String
        Dim fullname As String = ""
        Dim NamesStr As String = ""
        Dim tempRow As DataRow = Nothing
        Dim dv As DataView = GetDataView(ChildParty.Mine)
        Dim j As Int32
        fullname = ""
        For j = 0 To dv.Count - 1
            tempRow = dv.Item(j).Row
            If tempRow.Item("FName").ToString.Trim.Length > 0 Or _
               tempRow.Item("MidInitials").ToString.Trim.Length > 0 Or _
               tempRow.Item("LName").ToString.Trim.Length > 0 Then

                fullname = GetFullName(tempRow.Item("FName").ToString.Trim, _
                                       tempRow.Item("MidInitials").ToString.Trim, _
                                       tempRow.Item("LName").ToString.Trim)

                If fullname.Trim.Length > 0 Then
                    If NamesStr.Trim.Length > 0 Then
                        If SeperatorValue = NameSeperator.Enter Then
                            NamesStr = NamesStr & vbNewLine
                        Else
                            NamesStr = NamesStr & ", "
                        End If
                    End If
                    NamesStr = NamesStr & fullname
                End If
            End If
        Next
        Return NamesStr
    End Function

    ''' <summary>
    ''' Counts Mine children under 18 against the prepared date from GeneralInfoBO, whereas the Age
    ''' field and GetNumOfChildrenThisRelUnder21 use the finances statement date.
    ''' </summary>
    Private Function MinorChildrenCount(ByVal Party As ChildParty) As Int32
        MinorChildrenCount = 0
        If Manager_.GeneralInfoBO.PrepareDateExists Then

            Dim cutoffdate As Date = CDate(Manager_.GeneralInfoBO.PreparedDate)
            Dim DataRowDate As Date = Nothing
            Dim temprow As DataRow = Nothing
            Dim dv As DataView = GetDataView(ChildParty.Mine)
            Dim j As Int32
            For j = 0 To dv.Count - 1
                temprow = dv.Item(j).Row
                If temprow.IsNull("DOB") = False Then
                    DataRowDate = CDate(dv(j).Row.Item("DOB"))
                    ' Age is taken in completed years at the prepared date. Rows without a DOB are
                    ' not counted, and with no prepared date the count is 0.
                    If GetAge(DataRowDate, cutoffdate) < 18 Then
                        MinorChildrenCount += 1
                    End If
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Formats one column of a view row for display. FullName and Address are built by the
    ''' manager's PrintBO, while LastFirstAndMidName and unknown column names return Nothing.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            GetFieldData = Nothing

            Select Case ColName
                Case "FullName"
                    GetFieldData = Manager_.PrintBO.GetFullName(CStr(RowView("FName")), CStr(RowView("MidInitials")), CStr(RowView("LName")))
                Case "LastFirstAndMidName"
                Case "Address"
                    GetFieldData = Manager_.PrintBO.GetFullAddress(CStr(RowView("Address1")), "", CStr(RowView("City")), CStr(RowView("State")), CStr(RowView("Zip")), AddressCombinedType.UseComma)
                Case "DOB"
                    If RowView.Item(ColName) IsNot DBNull.Value Then
                        GetFieldData = CStr(RowView.Item(ColName))
                    Else
                        GetFieldData = ""
                    End If
                ' Age needs both a DOB and a statement date and is empty otherwise; the result of
                ' GetAge is converted to text implicitly.
                Case "Age"
                    GetFieldData = ""
                    If RowView("dob") IsNot DBNull.Value Then
                        If Manager_.FinancesBasicInfo.StatementDateExists Then
                            GetFieldData = GetAge(CDate(RowView("dob")), CDate(Manager_.FinancesBasicInfo.StatementDate))
                        End If
                    End If
                Case "ResideWith", "Race", "SSN", "PlaceOfBirth"
                    GetFieldData = CStr(RowView.Item(ColName))

                Case "Sex"
                    ' A Sex value of 0 or below shows as empty, while a positive value shows its
                    ' Gender member name.
                    If RowView.Item(ColName) > 0 Then
                        GetFieldData = CType(CInt(RowView.Item(ColName)), Gender).ToString
                    Else
                        GetFieldData = ""
                    End If

            End Select

        End Get
    End Property

    ''' <summary>
    ''' A row is blank only when every text column trims to empty, DOB is DBNull (whose ToString is
    ''' empty) and Sex is 0. SaveData relies on this to leave such rows out of the XML.
    ''' </summary>
    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            IsBlankRow = False


            If Row.Item("FName").ToString.Trim.Length > 0 Or _
               Row.Item("MidInitials").ToString.Trim.Length > 0 Or _
               Row.Item("LName").ToString.Trim.Length > 0 Or _
               Row.Item("DOB").ToString.Trim.Length > 0 Or _
               Row.Item("ResideWith").ToString.Trim.Length > 0 Or _
               Row.Item("Address1").ToString.Trim.Length > 0 Or _
               Row.Item("City").ToString.Trim.Length > 0 Or _
               Row.Item("State").ToString.Trim.Length > 0 Or _
               Row.Item("Zip").ToString.Trim.Length > 0 Or _
               Row.Item("Race").ToString.Trim.Length > 0 Or _
               Row.Item("PlaceOfBirth").ToString.Trim.Length > 0 Or _
               Row.Item("SSN").ToString.Trim.Length > 0 Or _
               CInt(Row.Item("Sex")) <> 0 Then

                IsBlankRow = False
            Else
                IsBlankRow = True
            End If
        End Get
    End Property


    ''' <summary>
    ''' Numeric fields computed from the Mine or Other views at call time; unknown names return
    ''' Nothing.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            GetFieldData = Nothing
            Select Case FieldName
                Case "NumOfDependentsUnder21"
                    GetFieldData = CStr(GetNumOfChildrenThisRelUnder21())
                Case "NoOfChildrenWithHusband_ThisRel" 'Numeric data
                    GetFieldData = CStr(GetNumOfChildrenCustody(ChildResidesWith.husband.ToString))
                Case "NoOfChildrenWithWife_ThisRel" 'Numeric Data
                    GetFieldData = CStr(GetNumOfChildrenCustody(ChildResidesWith.wife.ToString))
                Case "NoOfChildrenWithBoth_ThisRel" 'Numeric data
                    ' Passes the exact text "Both Parties", which GetNumOfChildrenCustody compares
                    ' case-sensitively, unlike the case-insensitive match in GetChildrenCount.
                    GetFieldData = CStr(GetNumOfChildrenCustody("Both Parties"))
                Case "MinorChildrenOfPriorMar_H" 'Numeric data
                    GetFieldData = CStr(GetNumOfMinorChildrenPriorMarriage(ChildResidesWith.husband.ToString))
                Case "MinorChildrenOfPriorMar_W" 'Numeric data
                    GetFieldData = CStr(GetNumOfMinorChildrenPriorMarriage(ChildResidesWith.wife.ToString))
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Code 2 returns the wife's object and code 1 the husband's; any other value falls through to
    ''' Nothing, which the "IP" branch turns into an empty field.
    ''' </summary>
    Private Function GetInsPartyBO() As MainParty

        Select Case InsProvidedBy
            Case 2
                Return Manager_.WifeInfoBO()
            Case 1
                Return Manager_.HusbandInfoBO()
        End Select

    End Function

    ''' <summary>
    ''' Counts Mine children that have a DOB and whose age at the statement date is below 21.
    ''' Without a statement date the result is 0 before any row is read.
    ''' </summary>
    Public Function GetNumOfChildrenThisRelUnder21() As Int32
        GetNumOfChildrenThisRelUnder21 = 0

        Dim cnt As Int32
        Dim dv As DataView

        If Manager_.FinancesBasicInfo.StatementDateExists = False Then
            Return 0
        End If

        dv = GetDataView(ChildParty.Mine)

        For cnt = 0 To dv.Count - 1
            If dv(cnt)("dob") IsNot DBNull.Value Then
                If GetAge(CDate(dv(cnt)("dob")), CDate(Manager_.FinancesBasicInfo.StatementDate)) < 21 Then
                    GetNumOfChildrenThisRelUnder21 += 1
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Counts Mine rows whose ResideWith equals the argument exactly, case included, without adding
    ''' "Both parties" rows. Example: rows husband, husband and Both Parties give 2 for "husband"
    ''' and 1 for "Both Parties".
    ''' </summary>
    Public Function GetNumOfChildrenCustody(ByVal resideswith As String) As Int32
        GetNumOfChildrenCustody = 0

        Dim dv As DataView = GetDataView(ChildParty.Mine)
        Dim cnt As Int32
        For cnt = 0 To dv.Count - 1
            If dv(cnt)("ResideWith") <> "" AndAlso dv(cnt)("ResideWith") = resideswith.ToString Then
                GetNumOfChildrenCustody += 1
            End If
        Next cnt

    End Function

    ''' <summary>
    ''' Works like GetNumOfChildrenCustody but over the Other party's rows, and also requires a DOB
    ''' and an age below 18 at the statement date; without a statement date it returns 0.
    ''' </summary>
    Public Function GetNumOfMinorChildrenPriorMarriage(ByVal resideswith As String) As Int32
        GetNumOfMinorChildrenPriorMarriage = 0

        Dim dv As DataView = GetDataView(ChildParty.Other)
        If Manager_.FinancesBasicInfo.StatementDateExists = False Then
            Return 0
        End If

        Dim cnt As Int32
        For cnt = 0 To dv.Count - 1
            If dv(cnt)("ResideWith") <> "" AndAlso dv(cnt)("ResideWith") = resideswith.ToString Then
                If dv(cnt)("dob") IsNot DBNull.Value Then
                    If GetAge(CDate(dv(cnt)("dob")), CDate(Manager_.FinancesBasicInfo.StatementDate)) < 18 Then
                        GetNumOfMinorChildrenPriorMarriage += 1
                    End If
                End If
            End If
        Next cnt

    End Function

End Class
