' Keeps a case's health insurance entries in an in-memory DataTable keyed by a generated Guid, and
' writes them out as XML through the owning CaseManager's writer. New rows must go through AddNew,
' and removals through Delete or ClearDataTable: each sets a flag that the TableNewRow and
' RowDeleting handlers check, and those handlers throw when the flag is missing. SaveToCache
' copies a HealthInsuranceDetail into a matching or new row, Save serializes every non-blank row,
' and GetFieldData turns a row into printable text for form tags. Additions, deletions and cached
' edits set MarkDirty on the manager so it knows the case needs saving.
Imports System.Xml
Public Class HealthInsurance
    Private WithEvents table_ As DataTable
    Private mbNewRec As Boolean
    Private Deleting As Boolean
    Private Manager_ As CaseManager
    ''' <summary>
    ''' The CaseManager passes itself in and is used later for dirty marking, the XML writer and the
    ''' print helpers.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)
        Dim Keys(0) As System.Data.DataColumn
        Manager_ = Parent
        table_ = New DataTable("HealthInsurance")
        With table_.Columns
            ' The Guid column is the table's only primary key, which lets Delete and SaveToCache
            ' look up rows with Rows.Find.
            Keys(0) = .Add("HealthInsID", System.Type.GetType("System.Guid"))
            .Add("InsuredName", System.Type.GetType("System.String"))
            .Add("CompanyName", System.Type.GetType("System.String"))
            .Add("IDNumber", System.Type.GetType("System.String"))
            .Add("GroupNumber", System.Type.GetType("System.String"))
            .Add("Address1", System.Type.GetType("System.String"))
            .Add("City", System.Type.GetType("System.String"))
            .Add("State", System.Type.GetType("System.String"))
            .Add("Zip", System.Type.GetType("System.String"))
            .Add("Single", System.Type.GetType("System.Boolean"))
            .Add("ParentChild", System.Type.GetType("System.Boolean"))
            .Add("Family", System.Type.GetType("System.Boolean"))
            .Add("Optical", System.Type.GetType("System.Boolean"))
            .Add("Hospital", System.Type.GetType("System.Boolean"))
            .Add("MajorMedical", System.Type.GetType("System.Boolean"))
            .Add("Dental", System.Type.GetType("System.Boolean"))
            .Add("Drug", System.Type.GetType("System.Boolean"))
            .Add("Diagnostics", System.Type.GetType("System.Boolean"))
            .Add("ThruEmployment", System.Type.GetType("System.Boolean"))
            .Add("ThruPersonal", System.Type.GetType("System.Boolean"))
            .Add("PersonalInsDesc", System.Type.GetType("System.String"))
        End With
        table_.PrimaryKey = Keys
    End Sub
    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property
    ''' <summary>
    ''' Every text column gets "" and every flag gets False, so later code such as IsBlankRow's
    ''' ToString and CBool calls and Save's attribute writes never meets DBNull in a row created
    ''' here.
    ''' </summary>
    Public Function AddNew() As DataRow
        Dim Row As DataRow = Nothing
        Try
            ' Must be set before NewRow, because NewRow raises TableNewRow and that handler throws
            ' unless this flag is True; the handler is also where the new Guid is assigned.
            mbNewRec = True
            Row = DataTable.NewRow
            With Row
                .Item("InsuredName") = ""
                .Item("CompanyName") = ""
                .Item("IDNumber") = ""
                .Item("GroupNumber") = ""
                .Item("Address1") = ""
                .Item("City") = ""
                .Item("State") = ""
                .Item("Zip") = ""
                .Item("PersonalInsDesc") = ""
                .Item("Single") = False
                .Item("ParentChild") = False
                .Item("Family") = False
                .Item("Optical") = False
                .Item("Hospital") = False
                .Item("MajorMedical") = False
                .Item("Dental") = False
                .Item("Drug") = False
                .Item("Diagnostics") = False
                .Item("ThruEmployment") = False
                .Item("ThruPersonal") = False
            End With
            DataTable.Rows.Add(Row)
        Catch ex As Exception
            ' Rethrows unchanged; the Try block exists so that Finally always clears mbNewRec,
            ' otherwise a later direct NewRow call would be let through.
            Throw
        Finally
            mbNewRec = False
        End Try
        Return Row
    End Function
    Public Sub Delete(ByVal ID As Guid)
        Dim Row As DataRow

        ' An ID with no matching row is ignored silently and does not mark the case dirty.
        Row = DataTable.Rows.Find(ID)
        If Not Row Is Nothing Then
            ' Set just before removal so table__RowDeleting accepts it; that handler resets the
            ' flag afterwards.
            Deleting = True
            DataTable.Rows.Remove(Row)
            'Mark dirty

            Manager_.MarkDirty = True


        End If

    End Sub

    Public Sub Update()
        ' Only commits row states in memory; nothing is written out, which happens in Save.
        table_.AcceptChanges()
    End Sub
    Public Function GetDataView() As DataView

        ' An empty filter, so the view exposes every row in the table.
        Dim Filter As String = ""
        Dim view As New DataView(DataTable)
        view.RowFilter = Filter

        Return view
    End Function
    Private Sub OnDataChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
    End Sub
    Friend Sub ClearDataTable()
        Dim i As Integer
        ' Always removes index 0 while the count is fixed at loop start, so a table of three rows
        ' runs three times and ends empty; the flag is raised before each removal because the
        ' delete handler clears it each time.
        For i = 0 To DataTable.Rows.Count - 1
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next i
    End Sub
    Public Sub SaveToCache(ByRef DataLine As HealthInsuranceDetail)
        Dim dr As DataRow = Nothing
        ' Looks up by the detail's ID; Guid.Empty or an unknown ID finds nothing, and a new row is
        ' created.
        dr = table_.Rows.Find(DataLine.HealthInsuranceID)
        If dr Is Nothing Then
            dr = AddNew()
            ' The new row already holds the Guid set in table__TableNewRow, so this writes the
            ' generated key back into the caller's object, and saving the same detail again
            ' updates this row instead of adding another.
            DataLine.HealthInsuranceID = IIf(dr("HealthInsID") Is Nothing, Guid.Empty, dr("HealthInsID"))
        End If
        With DataLine
            dr("InsuredName") = .InsuredName
            dr("CompanyName") = .CompanyName
            dr("IDNumber") = .IDNumber
            dr("GroupNumber") = .GroupNumber
            With .CoverageType
                dr("Single") = .SingleCoverage
                dr("ParentChild") = .ParentChild
                dr("Family") = .Family
                dr("Optical") = .Optical
                dr("Hospital") = .Hospital
                dr("MajorMedical") = .MajorMedical
                dr("Dental") = .Dental
                dr("Drug") = .Drug
                dr("Diagnostics") = .Diagnostic
                dr("ThruEmployment") = .ThruEmployment
                dr("ThruPersonal") = .ThruPersonal
                dr("PersonalInsDesc") = .ThruPersonalDesc
            End With
            With .Address
                dr("Address1") = .Address1
                dr("City") = .City
                dr("State") = .State
                dr("Zip") = .Zip
            End With
        End With
        'Mark Dirty
        Manager_.MarkDirty = True
    End Sub
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
    End Sub
    ''' <summary>
    ''' Guards against deletion outside the Delete and ClearDataTable paths: without the Deleting
    ''' flag the edit is cancelled and an exception is thrown.
    ''' </summary>
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        If Deleting = False Then
            e.Row.CancelEdit()
            Throw New System.Exception("To delete a record call Delete method.")
        End If
        Deleting = False
    End Sub
    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        ' Refuses rows created with NewRow directly, so that every row gets its Guid and marks the
        ' case dirty by way of AddNew.
        If mbNewRec = False Then
            Throw New System.Exception("Call Add New Function")
        Else
            With e.Row
                .Item("HealthInsID") = System.Guid.NewGuid()
            End With
            'Mark Dirty
            Manager_.MarkDirty = True
        End If
    End Sub
    Public Sub Save()
        ' An empty table writes nothing, not even the wrapper element; a table holding only blank
        ' rows writes an empty healthInsuranceInfo element.
        If table_.Rows.Count > 0 Then
            Dim Writer As XmlTextWriter
            Dim Row As DataRow

            With Manager_
                ' The writer belongs to the manager and is left open; Save only appends this
                ' section, and setting the local reference to Nothing at the end does not close
                ' it.
                Writer = .TextWriter
                Writer.WriteStartElement("healthInsuranceInfo")
                For Each Row In table_.Rows
                    If IsBlankRow(Row) = False Then

                        Writer.WriteStartElement("healthInsurance")
                        Writer.WriteAttributeString("InsuredName", Row("InsuredName"))
                        Writer.WriteAttributeString("CompanyName", Row("CompanyName"))
                        Writer.WriteAttributeString("IDNumber", Row("IDNumber"))
                        Writer.WriteAttributeString("GroupNumber", Row("GroupNumber"))
                        Writer.WriteAttributeString("Address1", Row("Address1"))
                        Writer.WriteAttributeString("City", Row("City"))
                        Writer.WriteAttributeString("State", Row("State"))
                        Writer.WriteAttributeString("Zip", Row("Zip"))

                        ' Boolean columns are converted to text here, so the attribute reads True
                        ' or False.
                        Writer.WriteAttributeString("Single", Row("Single"))
                        Writer.WriteAttributeString("ParentChild", Row("ParentChild"))
                        Writer.WriteAttributeString("Family", Row("Family"))
                        Writer.WriteAttributeString("Optical", Row("Optical"))
                        Writer.WriteAttributeString("Hospital", Row("Hospital"))
                        Writer.WriteAttributeString("MajorMedical", Row("MajorMedical"))
                        Writer.WriteAttributeString("Dental", Row("Dental"))
                        Writer.WriteAttributeString("Drug", Row("Drug"))
                        Writer.WriteAttributeString("Diagnostics", Row("Diagnostics"))
                        Writer.WriteAttributeString("ThruEmployment", Row("ThruEmployment"))
                        Writer.WriteAttributeString("ThruPersonal", Row("ThruPersonal"))
                        Writer.WriteAttributeString("PersonalInsDesc", Row("PersonalInsDesc"))
                        Writer.WriteEndElement()
                    End If
                Next
                Writer.WriteEndElement()
                Writer = Nothing
            End With
        End If
    End Sub
    ''' <summary>
    ''' Maps a print tag to text for one row; a null row view gives "", and an unknown tag throws
    ''' because only the listed cases set Result.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            Dim Result As String = Nothing
            If RowView Is Nothing Then Return ""
            Dim EmploymentStatement As String
            Select Case ColName
                Case "CompanyName", "GroupNumber", "InsuredName", "IDNumber"
                    Result = RowView.Item(ColName)
                ' Recognised but always blank, so this tag does not hit the invalid-tag exception.
                Case "Beneficiary"
                    Result = ""
                Case "CoverageType"
                    ' Each flag becomes a check-box character from the print helper and is
                    ' followed by its label, in a fixed order ending with Diagnostic.
                    Result = Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("Single").ToString) & " Single, " & Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("ParentChild").ToString) & " Parent-Child, " & Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("Family").ToString) & " Family, " & Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("Optical").ToString) & " Optical, " & Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("Hospital").ToString) & " Hospital, " & Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("MajorMedical").ToString) & " Major Medical, " & Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("Dental").ToString) & " Dental, " & Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("Drug").ToString) & " Drug, " & Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("Diagnostics").ToString) & " Diagnostic "

                Case "InsThruEmployment"
                    EmploymentStatement = ""
                    ' The personal description is appended only when ThruPersonal is True; with
                    ' only ThruEmployment checked, the text ends after Personally Obtained.
                    If RowView.Item("ThruPersonal") Then
                        EmploymentStatement = RowView.Item("PersonalInsDesc")
                    Else
                        EmploymentStatement = ""
                    End If
                    Result = Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("ThruEmployment").ToString) & " Made available through employment or " & Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("ThruPersonal").ToString) & " Personally Obtained " & EmploymentStatement
                Case "FullAddress"
                    ' Passes an empty second address line and asks for the CSZ combined layout.
                    Result = Manager_.PrintBO.GetFullAddress(RowView.Item("Address1"), "", RowView.Item("City"), RowView.Item("State"), RowView.Item("Zip"), Common.AddressCombinedType.CSZ)
            End Select
            If Result Is Nothing Then
                Throw New System.Exception(ColName & " Not a valid field tag.")
            Else
                Return Result
            End If
        End Get
    End Property
    ''' <summary>
    ''' True only when every text column trims to empty and every flag is False; a row whose only
    ''' content is spaces in Zip counts as blank, and Save skips it.
    ''' </summary>
    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            Dim bResult As Boolean = False
            If Row("InsuredName").ToString.Trim.Length > 0 Or Row("CompanyName").ToString.Trim.Length > 0 Or Row("IDNumber").ToString.Trim.Length > 0 Or Row("GroupNumber").ToString.Trim.Length > 0 Or Row("PersonalInsDesc").ToString.Trim.Length > 0 Or Row("Address1").ToString.Trim.Length > 0 Or Row("City").ToString.Trim.Length > 0 Or Row("State").ToString.Trim.Length > 0 Or Row("Zip").ToString.Trim.Length > 0 Or CBool(Row("Single")) Or CBool(Row("ParentChild")) Or CBool(Row("Family")) Or CBool(Row("Optical")) Or CBool(Row("Hospital")) Or CBool(Row("MajorMedical")) Or CBool(Row("Dental")) Or CBool(Row("Drug")) Or CBool(Row("Diagnostics")) Or CBool(Row("ThruEmployment")) Or CBool(Row("ThruPersonal")) Then
                bResult = False
            Else
                bResult = True
            End If
            Return bResult
        End Get
    End Property
End Class
