' Holds a case's children in an in-memory DataTable keyed by a generated Guid, with PartyID
' separating PChild rows from OChild rows. Rows must be created through AddNew and removed through
' Delete or ClearDataTable, because the TableNewRow and RowDeleting handlers throw unless the
' mbNewRec or Deleting flag is set. On PChild rows, the ColumnChanged handler rebalances edits to
' the overnights columns so that CP plus NCP equals Total. Data enters through SaveToCache and
' leaves through Save, which writes XML to the manager's writer, and through the GetFieldData
' indexers, which return merge-print strings and counts. Changes set Manager_.MarkDirty.
Imports ElbeZa.CIS.Common

Public Class CaseChildren
    ''' <summary>
    ''' Declared WithEvents so the ColumnChanged, RowDeleting and TableNewRow handlers below fire
    ''' for this table.
    ''' </summary>
    Private WithEvents table_ As DataTable
    ''' <summary>
    ''' True only while AddNew runs. It lets TableNewRow create a row, and it stops ColumnChanged
    ''' from recalculating overnights while defaults are filled in.
    ''' </summary>
    Private mbNewRec As Boolean
    ''' <summary>
    ''' One-shot permission for a single row removal. It is set just before each Remove, and the
    ''' RowDeleting handler clears it once the removal is allowed.
    ''' </summary>
    Private Deleting As Boolean

    Private InternalCall_ As Boolean = False 'To avoid recursive loop which is being caused by DataColumnChangeEventArg

    Public Event ChildrenCountChanged()

    ''' <summary>
    ''' Chooses how GetChildrenName joins names: Enter puts each name on its own line, Comma joins
    ''' them with ", ".
    ''' </summary>
    Private Enum NameSeperator
        Enter = 1
        Comma = 2
    End Enum

    ''' <summary>
    ''' Owning manager, which supplies LoadingData, MarkDirty, GroupAttorney, PrintBO and the XML
    ''' TextWriter used here.
    ''' </summary>
    Private Manager_ As CaseManager

#Region " Properties "
    ''' <summary>
    ''' Builds the table schema. ChildID is the only primary key column, so Rows.Find takes a Guid.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)
        Dim parentPrimaryKey(0) As DataColumn

        Manager_ = Parent

        table_ = New DataTable("CaseChildren")

        With table_.Columns
            parentPrimaryKey(0) = .Add("ChildID", Type.GetType("System.Guid"))
            .Add("PartyID", Type.GetType("System.Int32"))
            .Add("FName", Type.GetType("System.String"))
            .Add("MidInitials", Type.GetType("System.String"))
            .Add("LName", Type.GetType("System.String"))
            .Add("DOB", Type.GetType("System.DateTime"))
            .Add("ResideWith", Type.GetType("System.String"))
            .Add("Address1", Type.GetType("System.String"))
            .Add("City", Type.GetType("System.String"))
            .Add("State", Type.GetType("System.String"))
            .Add("Zip", Type.GetType("System.String"))
            .Add("Sex", Type.GetType("System.Int32"))
            .Add("Race", Type.GetType("System.String"))
            .Add("PlaceOfBirth", Type.GetType("System.String"))
            .Add("SSN", Type.GetType("System.String"))
            .Add("OverrnightsCP", Type.GetType("System.Int32"))
            .Add("OverrnightsNCP", Type.GetType("System.Int32"))
            .Add("OverrnightsTotal", Type.GetType("System.Int32"))
        End With

        table_.PrimaryKey = parentPrimaryKey

    End Sub

    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property
#End Region


#Region " Public functions "

    ''' <summary>
    ''' Creates and appends a row for the given party with blank strings, zero Sex and a full year
    ''' of overnights for CP (CP 365, NCP 0, Total 365). It returns the row already added to the
    ''' table.
    ''' </summary>
    Public Function AddNew(ByVal Party As ChildParty) As DataRow
        Dim objNewRow As DataRow = Nothing

        Try
            ' Must be set before NewRow, because the TableNewRow handler throws without it and
            ' also assigns ChildID there.
            mbNewRec = True
            objNewRow = DataTable.NewRow

            objNewRow.Item("PartyID") = Party
            objNewRow.Item("FName") = ""
            objNewRow.Item("MidInitials") = ""
            objNewRow.Item("LName") = ""
            objNewRow.Item("ResideWith") = ""
            objNewRow.Item("Address1") = ""
            objNewRow.Item("City") = ""
            objNewRow.Item("State") = ""
            objNewRow.Item("Zip") = ""
            objNewRow.Item("Sex") = Gender.Undefined
            objNewRow.Item("Race") = ""
            objNewRow.Item("PlaceOfBirth") = ""
            objNewRow.Item("SSN") = ""
            objNewRow.Item("OverrnightsNCP") = 0
            ' These defaults keep CP + NCP = Total, the same rule the ColumnChanged handler
            ' enforces later.
            objNewRow.Item("OverrnightsCP") = 365
            objNewRow.Item("OverrnightsTotal") = 365

            DataTable.Rows.Add(objNewRow)

        Catch Ex As Exception
            Throw
        Finally
            ' Reset even when adding fails, so later direct NewRow calls are rejected again.
            mbNewRec = False
        End Try

        Return objNewRow

    End Function

    ''' <summary>
    ''' Removes the child with this ID. An unknown ID does nothing and leaves the dirty flag
    ''' untouched.
    ''' </summary>
    Public Sub Delete(ByVal ID As Guid)
        Dim dr As DataRow

        dr = DataTable.Rows.Find(ID)

        If Not dr Is Nothing Then
            ' Without this flag the RowDeleting handler cancels and throws.
            Deleting = True
            DataTable.Rows.Remove(dr)

            Manager_.MarkDirty = True
        End If

    End Sub

    ''' <summary>
    ''' Commits all pending row changes, so every row becomes Unchanged.
    ''' </summary>
    Public Sub Update()
        table_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Counts the party's children that have at least one name part and whose ResideWith is not
    ''' NoChildRequested (compared case-insensitively against the enum name). For each counted child
    ''' whose DOB is on or before today minus 12 years, it adds one to Over12Count. Over12Count is
    ''' never reset here, so the caller's starting value is added to.
    ''' </summary>
    Public Function GetTotalNumberOfChildrenCount(ByVal Party As ChildParty, _
                    ByRef Over12Count As Integer) As Integer
        Dim dv As DataView
        Dim ictr As Integer

        dv = Me.GetDataView(Party)

        ictr = 0

        For idx As Integer = 0 To dv.Count - 1
            With dv(idx)
                If ((.Item("FName").ToString.Trim.Length > 0) _
                    Or (.Item("MidInitials").ToString.Trim.Length > 0) _
                    Or (.Item("LName").ToString.Trim.Length > 0)) Then
                    If Not String.Compare(.Item("ResideWith").ToString, ChildResidesWith.NoChildRequested.ToString, True) = 0 Then
                        ictr += 1
                        If Not .Item("DOB") Is System.DBNull.Value Then
                            ' DateDiff is 0 or more when DOB falls on or before the date twelve
                            ' years back, so a child who turns 12 today is counted.
                            If DateDiff(DateInterval.Day, CDate(.Item("DOB")), Date.Today.AddYears(-12)) >= 0 Then Over12Count += 1
                        End If
                    End If
                End If
            End With
        Next idx

        Return ictr
    End Function

    ''' <summary>
    ''' Returns a new live view over the shared table, filtered on the party's integer value, for
    ''' example "PartyID = 1". Later edits to the table show through it.
    ''' </summary>
    Public Function GetDataView(ByVal Party As ChildParty) As DataView
        Dim strExpr As String = ""
        Dim dv As DataView
        dv = New DataView(DataTable)
        strExpr = "PartyID = " & CType(Party, Integer)
        dv.RowFilter = strExpr
        Return dv
    End Function

    ''' <summary>
    ''' Builds a detached two-column string table (name, DOB) from the party's rows that have at
    ''' least one name part. The returned view is a snapshot, so later edits to the children table
    ''' do not show in it.
    ''' </summary>
    Public Function GetDivComp_STDOR_DataView(ByVal Party As ChildParty) As DataView
        Dim dtChild As DataTable
        Dim dataRow As DataRow
        Dim dv As DataView
        Dim idx As Integer
        Dim StrDate As String
        dtChild = New DataTable("CC")
        dv = Me.GetDataView(Party)

        StrDate = ""

        With dtChild.Columns
            .Add("name", Type.GetType("System.String"))
            .Add("DOB", Type.GetType("System.String"))

        End With

        For idx = 0 To dv.Count - 1
            With dv(idx)
                If ((.Item("FName").ToString.Trim.Length > 0) _
                    Or (.Item("MidInitials").ToString.Trim.Length > 0) _
                    Or (.Item("LName").ToString.Trim.Length > 0)) Then
                    dataRow = dtChild.NewRow()
                    dataRow.Item("name") = Me.Item(dv(idx), "FullName")

                    ' The DOB indexer returns "" for a null DOB, so the cell stays DBNull rather
                    ' than an empty string.
                    StrDate = (Me.Item(dv(idx), "DOB"))
                    If (StrDate.Trim.Length > 0) Then
                        dataRow.Item("DOB") = StrDate
                    End If
                    dtChild.Rows.Add(dataRow)

                End If
            End With
        Next

        Return dtChild.DefaultView
    End Function

    ''' <summary>
    ''' Same as GetDivComp_STDOR_DataView but adds a formatted Address column built through the
    ''' manager's PrintBO.
    ''' </summary>
    Public Function GetCVPDataView(ByVal Party As ChildParty) As DataView
        Dim dtChild As DataTable
        Dim dataRow As DataRow
        Dim dv As DataView
        Dim idx As Integer
        Dim StrDate As String
        dtChild = New DataTable("CVP")
        dv = Me.GetDataView(Party)

        StrDate = ""

        With dtChild.Columns
            .Add("name", Type.GetType("System.String"))
            .Add("Address", Type.GetType("System.String"))
            .Add("DOB", Type.GetType("System.String"))

        End With

        For idx = 0 To dv.Count - 1
            With dv(idx)
                If ((.Item("FName").ToString.Trim.Length > 0) _
                    Or (.Item("MidInitials").ToString.Trim.Length > 0) _
                    Or (.Item("LName").ToString.Trim.Length > 0)) Then
                    dataRow = dtChild.NewRow()
                    dataRow.Item("name") = Me.Item(dv(idx), "FullName")
                    dataRow.Item("Address") = Me.Item(dv(idx), "Address")

                    StrDate = (Me.Item(dv(idx), "DOB"))
                    If (StrDate.Trim.Length > 0) Then
                        dataRow.Item("DOB") = StrDate
                    End If
                    dtChild.Rows.Add(dataRow)

                End If
            End With
        Next

        Return dtChild.DefaultView
    End Function

    ''' <summary>
    ''' Counts PChild rows whose child is under 18 on the attorney's date prepared, meaning DOB + 18
    ''' years falls after that date. Returns 0 when no date prepared exists. Rows with no DOB are
    ''' never counted. Example: a child born 17 years before the date prepared reaches 18 a year
    ''' after it and is counted.
    ''' </summary>
    Private Function MinorChildrenCount(ByVal Party As ChildParty) As Integer

        Dim ictr As Integer = 0

        If Manager_.GroupAttorney.DatePreparedExists Then
            Dim dtPetitionerChildBirthday As Date = Manager_.GroupAttorney.DatePrepared
            Dim ixcount As Integer
            Dim dtChildBirthDate As Date = Date.MinValue
            Dim dRow As DataRow = Nothing
            Dim dv As DataView

            dv = Me.GetDataView(ChildParty.PChild)

            For ixcount = 0 To dv.Count - 1
                dRow = dv(ixcount).Row
                If Not dRow.IsNull("DOB") Then
                    dtChildBirthDate = CDate(dv(ixcount).Row("DOB"))
                    If dtChildBirthDate.AddYears(18) > dtPetitionerChildBirthday Then
                        ictr = ictr + 1
                    End If
                End If
            Next
        End If

        Return ictr

    End Function

    ''' <summary>
    ''' Counts PChild rows whose ResideWith matches the enum name case-insensitively, or is "Both
    ''' parties". A "Both parties" child is therefore counted in both the PChildrenCnt and the
    ''' DChildrenCnt results.
    ''' </summary>
    Private Function GetChildrenCount(ByVal Party As ChildParty, ByVal ResideWith As ChildResidesWith) As Integer

        Dim ictr As Integer = 0
        Dim dv As DataView
        Dim dRow As DataRow = Nothing
        Dim ixcount As Integer

        dv = Me.GetDataView(ChildParty.PChild)

        For ixcount = 0 To dv.Count - 1

            dRow = dv(ixcount).Row

            If dRow.Item("ResideWith").ToString.ToLower = ResideWith.ToString.ToLower _
               Or dRow.Item("ResideWith").ToString.ToLower = "Both parties".ToLower Then
                ictr += 1
            End If

        Next


        Return ictr


    End Function

    ''' <summary>
    ''' Joins the full names of PChild rows that have any name part, in view order. Example: two
    ''' children "Ann Lee" and "Bo Lee" give "Ann Lee, Bo Lee" with Comma, or the two names on
    ''' separate lines with Enter.
    ''' </summary>
    Private Function GetChildrenName(ByVal Party As ChildParty, ByVal SeperatorValue As NameSeperator) As String
        Dim dv As DataView
        Dim dRow As DataRow = Nothing
        Dim ixcount As Integer
        Dim sChildrenName As String
        Dim str As String

        sChildrenName = ""

        dv = Me.GetDataView(ChildParty.PChild)

        str = ""

        For ixcount = 0 To dv.Count - 1

            dRow = dv(ixcount).Row

            If dRow.Item("FName").ToString.Trim.Length > 0 _
                Or dRow.Item("MidInitials").ToString.Trim.Length > 0 _
                Or dRow.Item("LName").ToString.Trim.Length > 0 Then

                str = Common.GetFullName(dRow.Item("FName").ToString.Trim _
                                     , dRow.Item("MidInitials").ToString.Trim _
                                     , dRow.Item("LName").ToString.Trim)

                If str.Trim.Length > 0 Then
                    ' The separator goes only between names, never before the first one.
                    If sChildrenName.Trim.Length > 0 Then

                        If SeperatorValue = NameSeperator.Enter Then
                            sChildrenName &= vbCrLf
                        Else
                            sChildrenName &= ", "
                        End If

                    End If

                    sChildrenName &= str
                End If
            End If

        Next

        Return sChildrenName
    End Function

    ''' <summary>
    ''' Removes every row by always taking index 0, while the loop runs for the starting count.
    ''' Deleting is set again on each pass because the RowDeleting handler clears it after every
    ''' removal.
    ''' </summary>
    Friend Sub ClearDataTable()
        For ctr As Integer = 0 To DataTable.Rows.Count - 1
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    ''' <summary>
    ''' Copies a child detail into its row, matched by DataLine.ChildID. When no row matches, it
    ''' creates one for the party and writes the new Guid back through the ByRef DataLine, so later
    ''' calls update the same row.
    ''' </summary>
    Public Sub SaveToCache(ByRef DataLine As CaseChildDetail, ByVal party As ChildParty)
        Dim row As DataRow = Nothing

        row = table_.Rows.Find(DataLine.ChildID)

        If row Is Nothing Then
            row = AddNew(party)
            DataLine.ChildID = row.Item("ChildID")
        End If

        With DataLine
            row.Item("FName") = .FirstName
            row.Item("MidInitials") = .MidInitial
            row.Item("LName") = .LastName
            ' Without a birth date the existing DOB cell is left as it was, so it can only be set
            ' here, never cleared.
            If .BirthDateExists Then
                row.Item("DOB") = .BirthDate
            End If
            row.Item("ResideWith") = .ResideWith
            row.Item("Address1") = .Address.Address1
            row.Item("City") = .Address.City
            row.Item("State") = .Address.State
            row.Item("Zip") = .Address.Zip
            row.Item("Sex") = .Sex
            row.Item("Race") = .Race
            row.Item("PlaceOfBirth") = .PlaceOfBirth
            row.Item("SSN") = .SSN
        End With


        Manager_.MarkDirty = True


    End Sub

    ''' <summary>
    ''' Writes averages over PChild rows whose OverrnightsTotal is positive into the worksheet: the
    ''' average Total and the average CP, each rounded to a whole number by Format "0". Example:
    ''' totals 365, 300 and 200 give 865/3 = 288.3, shown as "288". CP values 365, 100 and 200 give
    ''' 221.7, shown as "222". With no qualifying rows the worksheet is left unchanged.
    ''' </summary>
    Public Sub ApplyOvernights(ByVal WsBO As Worksheet)
        Dim TotOvernights_CP As Integer = 0

        Dim ixcount As Integer
        Dim TotOverniteCount As Integer = 0 'make equals 0
        Dim TotaloverminusOverniteCP As Integer = 0 'make equlas 0

        Dim dRow As DataRow = Nothing
        Dim dv As DataView = Me.GetDataView(ChildParty.PChild)
        For ixcount = 0 To dv.Count - 1
            dRow = dv(ixcount).Row
            If Not dRow.IsNull("OverrnightsTotal") AndAlso dRow("OverrnightsTotal") > 0 Then
                TotOverniteCount += 1 'count the # of valid row & they have valid # for OverrnightsTotal.

                TotaloverminusOverniteCP = TotaloverminusOverniteCP + dRow("OverrnightsTotal")
                ' A null CP adds nothing, but the row still counts in the divisor.
                If Not dRow.IsNull("OverrnightsCP") Then
                    TotOvernights_CP = TotOvernights_CP + dRow("OverrnightsCP")
                End If
            End If

        Next ixcount

        If TotOverniteCount > 0 Then
            With WsBO
                .CaseInfo.NumOfOverNights_Total.Amount = Format(TotaloverminusOverniteCP / TotOverniteCount, "0")
                .Custodial.NumOfOverNights.Amount = Format(TotOvernights_CP / TotOverniteCount, "0")
            End With
        End If

    End Sub
#End Region

#Region " DataTable Events "
    '*****************************************************************************
    '*****************************************************************************
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) _
                    Handles table_.ColumnChanged
        Dim ex As Exception


        ' Skips recalculation while the manager is loading and while AddNew fills in defaults, so
        ' loaded or default values are stored as given.
        If Not Manager_.LoadingData AndAlso Not mbNewRec Then
            If e.Row.Item("PartyID") = ChildParty.PChild Then

                Select Case e.Column.ColumnName
                    Case "OverrnightsCP", "OverrnightsNCP", "OverrnightsTotal"
                        ' The assignments below raise ColumnChanged again. This guard makes those
                        ' nested events skip the rebalancing, while they still reach MarkDirty.
                        If InternalCall_ Then
                        Else
                            Try
                                InternalCall_ = True
                                Select Case e.Column.ColumnName
                                    ' Setting Total resets the split to all CP. A null Total
                                    ' becomes 365. Example: Total 300 gives NCP 0 and CP 300.
                                    Case "OverrnightsTotal"
                                        If e.Row.IsNull("OverrnightsTotal") Then
                                            e.Row.Item("OverrnightsTotal") = 365
                                        End If
                                        e.Row.Item("OverrnightsNCP") = 0
                                        e.Row.Item("OverrnightsCP") = e.Row.Item("OverrnightsTotal")
                                    ' CP is clamped to the range up to Total and NCP takes the
                                    ' rest. Example: with Total 365, CP 400 becomes 365 and NCP 0,
                                    ' while CP 265 gives NCP 100.
                                    Case "OverrnightsCP"
                                        If e.Row.IsNull("OverrnightsCP") Then
                                            e.Row.Item("OverrnightsCP") = 0
                                        ElseIf e.Row.Item("OverrnightsCP") > e.Row.Item("OverrnightsTotal") Then
                                            e.Row.Item("OverrnightsCP") = e.Row.Item("OverrnightsTotal")
                                        End If

                                        e.Row.Item("OverrnightsNCP") = e.Row.Item("OverrnightsTotal") - e.Row.Item("OverrnightsCP")
                                    ' The mirror of the CP case: NCP is clamped to Total and CP
                                    ' becomes Total minus NCP.
                                    Case "OverrnightsNCP"
                                        If e.Row.IsNull("OverrnightsNCP") Then
                                            e.Row.Item("OverrnightsNCP") = 0
                                        ElseIf e.Row.Item("OverrnightsNCP") > e.Row.Item("OverrnightsTotal") Then
                                            e.Row.Item("OverrnightsNCP") = e.Row.Item("OverrnightsTotal")
                                        End If

                                        e.Row.Item("OverrnightsCP") = e.Row.Item("OverrnightsTotal") - e.Row.Item("OverrnightsNCP")
                                End Select

                            Catch ex
                                Throw
                            Finally
                                ' Cleared in Finally so a failed assignment does not leave later
                                ' edits unbalanced.
                                InternalCall_ = False
                            End Try
                        End If

                        ' Runs for every overnights change on a PChild row, including the nested
                        ' ones raised above.
                        Manager_.MarkDirty = True
                End Select
            End If
        End If
    End Sub
    '*****************************************************************************
    '*****************************************************************************
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) _
            Handles table_.RowDeleting
        ' Any removal not flagged by Delete or ClearDataTable is cancelled and rejected with an
        ' exception.
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a child call Delete method.")
        Else
            Deleting = False
        End If
    End Sub

    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) _
                    Handles table_.TableNewRow
        ' NewRow is allowed only inside AddNew. Each allowed row gets a fresh Guid as its ChildID,
        ' and AddNew and SaveToCache rely on that key.
        If Not mbNewRec Then
            Throw New Exception("Call Add New Function")
        Else
            With e.Row
                .Item("ChildID") = System.Guid.NewGuid
            End With
        End If
    End Sub
#End Region

#Region " Save Children "

    ''' <summary>
    ''' Writes the PChild group, then the OChild group, to the manager's shared XML writer. That
    ''' writer must already be open inside an element.
    ''' </summary>
    Public Sub Save()
        SaveData(ChildParty.PChild, "childrenThisRelationShip")
        SaveData(ChildParty.OChild, "childrenOtherRelationShip")
    End Sub

    ''' <summary>
    ''' Writes a CompName element with one child element per non-blank row of the party. The element
    ''' is written whenever the table has any rows at all, so it can be empty when that party has
    ''' none. The dob attribute is left out when DOB is null.
    ''' </summary>
    Private Sub SaveData(ByVal party As ChildParty, ByVal CompName As String)
        Dim dr As DataRow
        Dim sbWrite As System.Xml.XmlTextWriter
        Dim counter As Integer

        If table_.Rows.Count > 0 Then
            sbWrite = Manager_.TextWriter
            sbWrite.WriteStartElement(CompName)

            counter = 0

            For Each dr In table_.Rows
                If dr.Item("PartyID") = party Then
                    If Not IsBlankRow(dr) Then
                        counter = counter + 1
                        sbWrite.WriteStartElement("child")
                        sbWrite.WriteAttributeString("childFirstName", dr.Item("FName"))
                        sbWrite.WriteAttributeString("childMidInitial", dr.Item("MidInitials"))
                        sbWrite.WriteAttributeString("childLastName", dr.Item("LName"))
                        sbWrite.WriteAttributeString("guardian", dr.Item("ResideWith"))

                        If dr.Item("DOB") IsNot System.DBNull.Value Then
                            sbWrite.WriteAttributeString("dob", dr.Item("DOB"))
                        End If

                        sbWrite.WriteAttributeString("address1", dr.Item("Address1"))
                        sbWrite.WriteAttributeString("city", dr.Item("City"))
                        sbWrite.WriteAttributeString("state", dr.Item("State"))
                        sbWrite.WriteAttributeString("zip", dr.Item("Zip"))
                        sbWrite.WriteAttributeString("Sex", dr.Item("Sex"))
                        sbWrite.WriteAttributeString("Race", dr.Item("Race"))
                        sbWrite.WriteAttributeString("PlaceOfBirth", dr.Item("PlaceOfBirth"))
                        sbWrite.WriteAttributeString("SSN", dr.Item("SSN"))
                        sbWrite.WriteAttributeString("OverrnightsCP", dr.Item("OverrnightsCP"))
                        sbWrite.WriteAttributeString("OverrnightsNCP", dr.Item("OverrnightsNCP"))
                        sbWrite.WriteAttributeString("OverrnightsTotal", dr.Item("OverrnightsTotal"))
                        sbWrite.WriteEndElement()
                    End If
                End If
            Next

            sbWrite.WriteEndElement()
            ' Only the local reference is dropped. The writer stays open and belongs to the
            ' manager.
            sbWrite = Nothing
        End If
    End Sub

#End Region

#Region " Items for Merge printing "
    ''' <summary>
    ''' Formats one column of a row for merge printing. FullName, LastFirstAndMidName and Address
    ''' are composed from several columns. A null DOB gives "", and Sex gives the Gender name only
    ''' when it is above zero. Unlisted column names return Nothing.
    ''' </summary>
    <System.Runtime.CompilerServices.IndexerName("GetFieldData")> Default Public ReadOnly Property Item(ByVal RowView As DataRowView _
                        , ByVal ColName As String) As String
        Get
            Dim strTemp As String = Nothing

            Select Case ColName
                Case "FullName"
                    strTemp = Common.GetFullName(RowView("FName"), RowView("MidInitials"), RowView("LName"))

                Case "LastFirstAndMidName"
                    strTemp = Common.GetLastFirstAndMidName(RowView("LName"), RowView("FName"), RowView("MidInitials"))

                Case "Address"
                    strTemp = Manager_.PrintBO.GetFullAddress(RowView("Address1"), "", RowView("City"), RowView("State") _
                                                              , RowView("Zip"), AddressCombinedType.Full)
                Case "DOB"
                    If RowView.Item(ColName) IsNot System.DBNull.Value Then
                        strTemp = RowView.Item(ColName)
                    Else
                        strTemp = ""
                    End If
                Case "ResideWith", "Race", "SSN", "PlaceOfBirth"
                    strTemp = RowView.Item(ColName)

                Case "Sex"
                    If RowView.Item(ColName) > 0 Then
                        strTemp = CType(RowView.Item(ColName), Gender).ToString
                    Else
                        strTemp = ""
                    End If

            End Select

            Return strTemp
        End Get
    End Property

    ''' <summary>
    ''' True only when every listed text column, DOB included, is blank after trimming and Sex is 0.
    ''' The overnights columns are not considered. Save uses it to skip empty rows.
    ''' </summary>
    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            Dim bBlank As Boolean = False

            If Row.Item("FName").ToString.Trim.Length > 0 _
                Or Row.Item("MidInitials").ToString.Trim.Length > 0 _
                Or Row.Item("LName").ToString.Trim.Length > 0 _
                Or Row.Item("DOB").ToString.Trim.Length > 0 _
                Or Row.Item("ResideWith").ToString.Trim.Length > 0 _
                Or Row.Item("Address1").ToString.Trim.Length > 0 _
                Or Row.Item("City").ToString.Trim.Length > 0 _
                Or Row.Item("State").ToString.Trim.Length > 0 _
                Or Row.Item("Zip").ToString.Trim.Length > 0 _
                Or Row.Item("Race").ToString.Trim.Length > 0 _
                Or Row.Item("PlaceOfBirth").ToString.Trim.Length > 0 _
                Or Row.Item("SSN").ToString.Trim.Length > 0 _
                Or Not CInt(Row.Item("Sex")) = 0 Then
                bBlank = False
            Else
                bBlank = True
            End If

            Return bBlank
        End Get
    End Property

    ''' <summary>
    ''' Case-level merge fields taken from PChild rows. Counts come back as digit strings, and
    ''' chkChildrenInMarriage comes back as "True" or "False". Unknown field names return Nothing.
    ''' </summary>
    <System.Runtime.CompilerServices.IndexerName("GetFieldData")> Default Friend ReadOnly Property Item(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim strChild As String = Nothing
            Dim dv As DataView

            Select Case FieldName

                Case "chkChildrenInMarriage"
                    dv = Me.GetDataView(ChildParty.PChild)
                    strChild = (dv.Count > 0)

                Case "NumChildren"

                    Dim v As DataView = GetDataView(ChildParty.PChild)
                    strChild = v.Count

                Case "MinorChildCnt"
                    strChild = MinorChildrenCount(ChildParty.PChild)

                Case "PChildrenCnt"
                    strChild = ""
                    strChild = GetChildrenCount(ChildParty.PChild, ChildResidesWith.PetitionerParentOrGuardian)

                Case "DChildrenCnt"
                    strChild = ""
                    strChild = GetChildrenCount(ChildParty.PChild, ChildResidesWith.OtherParentOrGuardian)

                ' Singular for zero or one row, plural only above one.
                Case "Child(ren)"
                    dv = Me.GetDataView(ChildParty.PChild)
                    strChild = "Child"
                    If dv.Count > 1 Then strChild = "Children"

                Case "VChildrenName"
                    strChild = GetChildrenName(ChildParty.PChild, NameSeperator.Enter)

                Case "HChildrenName"
                    strChild = GetChildrenName(ChildParty.PChild, NameSeperator.Comma)

            End Select

            Return strChild
        End Get
    End Property

    ''' <summary>
    ''' RowNum is 1-based within the party's view. A RowNum beyond the row count returns "".
    ''' </summary>
    <System.Runtime.CompilerServices.IndexerName("GetFieldData")> Default Public ReadOnly Property Item(ByVal Party As ChildParty, _
                    ByVal RowNum As Integer, ByVal ColName As String) As String
        Get
            Dim strChild As String = ""
            Dim dv As DataView

            dv = Me.GetDataView(Party)

            If dv.Count > 0 And dv.Count >= RowNum Then _
                strChild = Me.Item(dv(RowNum - 1), ColName)

            Return strChild
        End Get
    End Property

    ''' <summary>
    ''' Only ChildCnt is recognised. Any other field name returns "".
    ''' </summary>
    <System.Runtime.CompilerServices.IndexerName("GetFieldData")> Default Public ReadOnly Property Item(ByVal Party As ChildParty, _
                    ByVal FieldName As String) As String
        Get
            Dim strChild As String = ""

            Select Case FieldName
                'Get row count
                Case "ChildCnt"
                    ' A literal is passed for the ByRef over-12 count, so that count is discarded
                    ' and only the total is returned.
                    strChild = GetTotalNumberOfChildrenCount(Party, 0)

            End Select

            Return strChild
        End Get
    End Property

#End Region

End Class
