' Keeps a case's miscellaneous insurance policies in an in-memory DataTable keyed by a generated
' Guid. Rows are created only through AddNew, directly or via SaveToCache, and removed only
' through Delete or ClearDataTable; the table's event handlers enforce this by checking the
' mbNewRec and Deleting flags. SaveToCache copies a MisInsurancesDetail into a matching or new row
' and hands any new key back to the detail. Save writes non-blank rows as XML to the case
' manager's writer, and the indexer turns columns into print tags.
Imports ElbeZa.CIS.Common
Imports ElbeZa.Data.DataModification

Public Class MisInsurances
#Region "Class Member Declarations"
	''' <summary>
	''' WithEvents so that the handlers below can block rows being added or removed outside AddNew,
	''' Delete and ClearDataTable.
	''' </summary>
	Private WithEvents table_ As DataTable
	Private mbNewRec As Boolean
	Private Deleting As Boolean
	Private Manager_ As CaseManager
#End Region

#Region "Constructors"
	Friend Sub New(ByVal Parent As CaseManager)
	Dim prime(0) As DataColumn

		Manager_ = Parent
      'Create table and columns
		table_ = New DataTable("MiscInsurance")
		With table_.Columns
			prime(0) = .Add("MiscInsID", System.Type.GetType("System.Guid"))
			.Add("TypeOfMiscIns", System.Type.GetType("System.String"))
			.Add("InsuredName", System.Type.GetType("System.String"))
			.Add("CompanyName", System.Type.GetType("System.String"))
			.Add("PolicyNumber", System.Type.GetType("System.String"))
			.Add("Address1", System.Type.GetType("System.String"))
			.Add("City", System.Type.GetType("System.String"))
			.Add("State", System.Type.GetType("System.String"))
			.Add("Zip", System.Type.GetType("System.String"))
			' AddNew leaves this DateTime column unset, so it stays DBNull until a date is stored;
			' Save and the indexer check for that.
			.Add("PolicyExpDate", System.Type.GetType("System.DateTime"))
			.Add("CovLimit", System.Type.GetType("System.String"))
			.Add("Details", System.Type.GetType("System.String"))
		End With
		table_.PrimaryKey = prime
	End Sub
#End Region

#Region "Class Properties"

	Friend ReadOnly Property DataTable() As DataTable
		Get
			Return table_
		End Get
	End Property

#End Region

#Region "Data Handling Methods and Functions"

	Public Function AddNew() As DataRow
	Dim NewRow As DataRow = Nothing

		Try
			' Set before NewRow, which raises TableNewRow; that handler throws without this flag
			' and assigns the Guid key.
			mbNewRec = True
			NewRow = DataTable.NewRow
		'Place specific column default values here for new rows
			NewRow("TypeOfMiscIns") = ""
			NewRow("InsuredName") = ""
			NewRow("CompanyName") = ""
			NewRow("PolicyNumber") = ""
			NewRow("Address1") = ""
			NewRow("City") = ""
			NewRow("State") = ""
			NewRow("Zip") = ""
			NewRow("CovLimit") = ""
			NewRow("Details") = ""

			DataTable.Rows.Add(NewRow)
			Return NewRow

		Catch Ex As Exception
			Throw
		Finally
			' Cleared whether or not the add succeeds.
			mbNewRec = False
		End Try
	End Function

	''' <summary>
	''' Unknown IDs are ignored without marking the case dirty.
	''' </summary>
	Public Sub Delete(ByVal ID As Guid)
	Dim DelRow As DataRow

      'Find record to delete
      DelRow = DataTable.Rows.Find(ID)
      'Delete record if found
      If Not DelRow Is Nothing Then
         Deleting = True
         DataTable.Rows.Remove(DelRow)
         Manager_.MarkDirty = True
      End If
   End Sub

	Public Sub Update()
		' Commits row states in memory only; Save does the writing.
		table_.AcceptChanges()
	End Sub

	Public Function GetDataView() As DataView
	Dim sFilter As String = ""
	Dim DV As DataView

		DV = New DataView(DataTable)
		DV.RowFilter = sFilter
		Return DV
	End Function

	Private Sub OnDataChanged(ByVal e As DataColumnChangeEventArgs)
	End Sub

	Friend Sub ClearDataTable()
	Dim Iter As Integer

		' The count is evaluated once, so the loop removes index 0 that many times. It sets
		' Deleting before each removal so that the RowDeleting handler lets it through.
		For Iter = 0 To DataTable.Rows.Count - 1
			Deleting = True
			DataTable.Rows.RemoveAt(0)
		Next
	End Sub

	''' <summary>
	''' When no row has the detail's ID, AddNew creates one and its Guid is written back through the
	''' ByRef parameter, so the next call updates that row.
	''' </summary>
	Public Sub SaveToCache(ByRef DataLine As MisInsurancesDetail)
	Dim Found As DataRow = Nothing

		Found = table_.Rows.Find(DataLine.MiscInsuranceID)
		If Found Is Nothing Then
			Found = AddNew()
			DataLine.MiscInsuranceID = CType(Found("MiscInsID"), Guid)
		End If
		With DataLine
			Found("TypeOfMiscIns") = .TypeOfMiscIns
			Found("InsuredName") = .InsuredName
			Found("CompanyName") = .CompanyName
			Found("Address1") = .Address.Address1
			Found("City") = .Address.City
			Found("State") = .Address.State
			Found("Zip") = .Address.Zip
			Found("PolicyNumber") = .PolicyNumber
			Found("PolicyExpDate") = .PolicyExpDate
			Found("CovLimit") = .CoverLimit
			Found("Details") = .Detail
		End With
		Manager_.MarkDirty = True
	End Sub

#End Region

#Region "Events and Event Handlers"

	Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles table_.ColumnChanged
	End Sub

	''' <summary>
	''' Removals not flagged by Delete or ClearDataTable are cancelled with an exception; a
	''' permitted removal clears the flag.
	''' </summary>
	Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As DataRowChangeEventArgs) Handles table_.RowDeleting
		'If not deleting then a direct delete is being done
		If Not Deleting Then
			e.Row.CancelEdit()
			Throw New Exception("To delete a record call Delete method.")
		End If
		'Reset Deleting flag
		Deleting = False
	End Sub

	Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
		' Only AddNew may create rows; each new row also marks the case dirty.
		If Not mbNewRec Then Throw New Exception("Call Add New Function")
		With e.Row
			'Set new artificial key
			.Item("MiscInsID") = System.Guid.NewGuid
		End With
		Manager_.MarkDirty = True
	End Sub
#End Region

#Region "XML methods and functions"

	'Save data to XML stream
	Public Sub Save()
	Dim Row As DataRow
	Dim Xw As Xml.XmlTextWriter

		' No rows means no output at all; if every row is blank, an empty wrapper element is still
		' written.
		If table_.Rows.Count > 0 Then
			Xw = Manager_.TextWriter
			Xw.WriteStartElement("MiscInsuranceInfo")
			For Each Row In table_.Rows
				If Not IsBlankRow(Row) Then
					Xw.WriteStartElement("MiscInsurance")
					Xw.WriteAttributeString("TypeOfMiscIns", CType(Row("TypeOfMiscIns"), String))
					Xw.WriteAttributeString("InsuredName", CType(Row("InsuredName"), String))
					Xw.WriteAttributeString("CompanyName", CType(Row("CompanyName"), String))
					Xw.WriteAttributeString("Address1", CType(Row("Address1"), String))
					Xw.WriteAttributeString("City", CType(Row("City"), String))
					Xw.WriteAttributeString("State", CType(Row("State"), String))
					Xw.WriteAttributeString("Zip", CType(Row("Zip"), String))
					Xw.WriteAttributeString("PolicyNumber", CType(Row("PolicyNumber"), String))
					' The attribute is written only when a date is present, using the date's
					' String conversion.
					If Row("PolicyExpDate") IsNot DBNull.Value Then _
						Xw.WriteAttributeString("PolicyExpDate", CType(Row("PolicyExpDate"), String))
					Xw.WriteAttributeString("CovLimit", CType(Row("CovLimit"), String))
					Xw.WriteAttributeString("Details", CType(Row("Details"), String))
					Xw.WriteEndElement() 'MiscInsurance
				End If
			Next
			Xw.WriteEndElement() 'MiscInsuranceInfo
			' Releases the local reference without closing the manager's writer.
			Xw = Nothing
		End If
	End Sub

#End Region

#Region "Indexer"
    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
		Get
		Dim sTagData As String = Nothing

		If RowView Is Nothing Then Return ""

			Select Case ColName
				Case "CompanyName", "PolicyNumber", _
						"InsuredName", "TypeOfMiscIns", "Details", "CovLimit"
					sTagData = CType(RowView(ColName), String)
				Case "PolicyOwner"
					' This table holds no owner column, so the tag prints as "".
					sTagData = ""
				Case "FullAddress"
					sTagData = Manager_.PrintBO.GetFullAddress(CType(RowView("Address1"), String), "", _
						CType(RowView("City"), String), CType(RowView("State"), String), CType(RowView("Zip"), String), AddressCombinedType.SingleLine)
         ' A missing expiry date prints as an empty tag instead of failing the String cast.
         Case "PolicyExpDate"
            If RowView("PolicyExpDate") IsNot DBNull.Value Then
               sTagData = CType(RowView("PolicyExpDate"), String)
            Else
               sTagData = ""
            End If
			End Select
			' Unmatched tags leave sTagData as Nothing and raise this exception.
			If sTagData Is Nothing Then Throw New Exception(ColName & " Not a valid field tag.")
			Return sTagData
		End Get
	End Property
#End Region

#Region "Test for Blank Rows"
    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            Dim bRetVal As Boolean = False

            ' A row is blank only when every listed column is empty after trimming; DBNull,
            ' including an unset PolicyExpDate, converts to an empty string. For example, a row
            ' whose only entry is an expiry date is not blank.
            If Row("InsuredName").ToString.Trim.Length > 0 Or _
            Row("CompanyName").ToString.Trim.Length > 0 Or _
            Row("PolicyNumber").ToString.Trim.Length > 0 Or _
            Row("Address1").ToString.Trim.Length > 0 Or _
            Row("City").ToString.Trim.Length > 0 Or _
            Row("State").ToString.Trim.Length > 0 Or _
            Row("Zip").ToString.Trim.Length > 0 Or _
            Row("PolicyNumber").ToString.Trim.Length > 0 Or _
            Row("PolicyExpDate").ToString.Trim.Length > 0 Or _
            Row("CovLimit").ToString.Trim.Length > 0 Or _
            Row("Details").ToString.Trim.Length > 0 Then
                bRetVal = False
            Else
                bRetVal = True
            End If
            Return bRetVal
        End Get
    End Property
#End Region

End Class
