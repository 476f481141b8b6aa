' Keeps the home insurance entries for a case in an in-memory DataTable keyed by a generated GUID,
' and writes them out as XML through the owning CaseManager's writer. Rows enter only through
' AddNew or SaveToCache and leave only through Delete or ClearDataTable, because the table's own
' events reject any other insert or deletion. Each change marks the manager dirty. Save emits one
' element per non-blank row and skips DBNull optional values. The default GetFieldData property
' turns a row into the print strings a print source asks for, often by merging several columns.
Imports System.Data.SqlClient
Imports System.Xml
''' -----------------------------------------------------------------------------
''' Project	 : CIS
''' Class	 : HomeInsurance
''' -----------------------------------------------------------------------------
Public Class HomeInsurance
#Region " Common Area"
	''' <summary>
	''' WithEvents lets the RowDeleting and TableNewRow handlers below guard every insert and
	''' delete.
	''' </summary>
	Private WithEvents table_ As DataTable
	''' <summary>
	''' Parent must not be Nothing, because AddNew, Delete, SaveToCache, Save and the print helpers
	''' all call through it.
	''' </summary>
	Friend Sub New(ByVal Parent As CaseManager)
		Manager_ = Parent

		table_ = New DataTable("HomeInsurance")

		With table_.Columns
			Dim cols(0) As DataColumn

			' The GUID column is the sole primary key, which is what lets Rows.Find look up a row
			' by its ID in Delete and SaveToCache.
			cols(0) = .Add("HomeInsID", Type.GetType("System.Guid"))
			.Add("CompanyName", Type.GetType("System.String"))
			.Add("PolicyNumber", Type.GetType("System.String"))
			.Add("PolicyExpDate", Type.GetType("System.DateTime"))
			.Add("Address1", Type.GetType("System.String"))
			.Add("City", Type.GetType("System.String"))
			.Add("State", Type.GetType("System.String"))
			.Add("Zip", Type.GetType("System.String"))
			.Add("CoveredResAdd1", Type.GetType("System.String"))
			.Add("CoveredResCity", Type.GetType("System.String"))
			.Add("CoveredResState", Type.GetType("System.String"))
			.Add("CoveredResZip", Type.GetType("System.String"))
			' The limit columns are typed Object, so they hold whatever value the detail object
			' supplies and stay DBNull until set. Save and IsBlankRow treat DBNull as absent.
			.Add("JewelryCovLimit", Type.GetType("System.Object"))
			.Add("ContentsCovLimit", Type.GetType("System.Object"))
			.Add("LiabilityCovLimit", Type.GetType("System.Object"))
			.Add("DwellingCovLimit", Type.GetType("System.Object"))
			.Add("UmbrellaCoverage", Type.GetType("System.Object"))
			.Add("UmbrellaCoverageFlag", Type.GetType("System.Int32"))
			.Add("Mortgagee", Type.GetType("System.String"))
			.Add("MortgageeAdd1", Type.GetType("System.String"))
			.Add("MortgageeCity", Type.GetType("System.String"))
			.Add("MortgageeState", Type.GetType("System.String"))
			.Add("MortgageeZip", Type.GetType("System.String"))
			.Add("JewelryPolicy", Type.GetType("System.Boolean"))
			.Add("FursPolicy", Type.GetType("System.Boolean"))
			.Add("ArtWorkPolicy", Type.GetType("System.Boolean"))
			.Add("OtherPolicy", Type.GetType("System.Boolean"))

			table_.PrimaryKey = cols
		End With
	End Sub

	Friend ReadOnly Property DataTable() As DataTable
		Get
			Return table_
		End Get
	End Property

	''' <summary>
	''' True only while AddNew runs, so the TableNewRow handler can tell a sanctioned NewRow call
	''' from any other.
	''' </summary>
	Private mbNewRec As Boolean
	Public Function AddNew() As DataRow
		Dim row As DataRow = Nothing
		Try
			' The flag must be set before NewRow, because NewRow raises TableNewRow, which throws
			' without it and otherwise stamps the new GUID key. Finally clears the flag even when
			' a step throws.
			mbNewRec = True
			row = DataTable.NewRow
			' Every string column starts empty, the flag starts NotSelected and the four booleans
			' start False, while the date and limit columns stay DBNull. This is exactly the state
			' IsBlankRow reports as blank, so an untouched new row is left out of Save.
			row.Item("CompanyName") = ""
			row.Item("PolicyNumber") = ""
			row.Item("Address1") = ""
			row.Item("City") = ""
			row.Item("State") = ""
			row.Item("Zip") = ""
			row.Item("CoveredResAdd1") = ""
			row.Item("CoveredResCity") = ""
			row.Item("CoveredResState") = ""
			row.Item("CoveredResZip") = ""
			row.Item("UmbrellaCoverageFlag") = Common.YesNoBlankType.NotSelected
			row.Item("Mortgagee") = ""
			row.Item("MortgageeAdd1") = ""
			row.Item("MortgageeCity") = ""
			row.Item("MortgageeState") = ""
			row.Item("MortgageeZip") = ""
			row.Item("JewelryPolicy") = False
			row.Item("FursPolicy") = False
			row.Item("ArtWorkPolicy") = False
			row.Item("OtherPolicy") = False
			DataTable.Rows.Add(row)
		Catch ex As Exception
			Throw
		Finally
			mbNewRec = False
		End Try
		Return row
	End Function

	''' <summary>
	''' An ID that matches no row is ignored and leaves the dirty flag alone.
	''' </summary>
	Public Sub Delete(ByVal ID As Guid)
		Dim row As DataRow = DataTable.Rows.Find(ID)
		If row IsNot Nothing Then
			' Rows.Remove deletes the row, which raises RowDeleting. The handler consumes this
			' one-shot permission and resets it.
			Deleting = True
			DataTable.Rows.Remove(row)
			Manager_.MarkDirty = True
		End If
	End Sub

	Public Sub Update()
		' Commits pending row states in memory only; output happens through Save.
		table_.AcceptChanges()
	End Sub

	Public Function GetDataView() As DataView
		' An empty filter shows every row of the table.
		Dim filter As String = ""
		Dim ds As New DataView(DataTable)

		ds.RowFilter = filter

		Return ds
	End Function

	Private Sub OnDataChanged(ByVal e As DataColumnChangeEventArgs)
	End Sub

	Friend Sub ClearDataTable()
		' Always removing index 0 works because the remaining rows shift down, and the loop count
		' is fixed before removal starts. Deleting is set again on each pass because the handler
		' resets it after every row.
		For I As Integer = 0 To DataTable.Rows.Count - 1
			Deleting = True
			DataTable.Rows.RemoveAt(0)
		Next
	End Sub
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Added this to store data from the data line object, instead of having code
	''' in the presentation layer.
	''' </summary>
	''' <param name="DataLine"></param>
	''' <remarks></remarks>
	''' -----------------------------------------------------------------------------
	Public Sub SaveToCache(ByRef DataLine As HomeInsuranceDetail)
		' Looks up the row by the detail's ID. When none matches, for example a detail whose ID is
		' still Guid.Empty, a new row is added and its generated ID is copied back into the
		' detail, so the next call updates that same row instead of adding another.
		Dim row As DataRow = Nothing
		row = table_.Rows.Find(DataLine.HomeInsuranceID)
		If row Is Nothing Then
			row = AddNew()
			DataLine.HomeInsuranceID = row.Item("HomeInsID")
		End If

		With DataLine
			row.Item("CompanyName") = .CompanyName
			row.Item("PolicyNumber") = .PolicyNumber
			' Without a date the column is set to DBNull.
			If .PolicyExpDateExists = True Then
				row.Item("PolicyExpDate") = .PolicyExpDate
			Else
				row.Item("PolicyExpDate") = System.DBNull.Value
			End If
			row.Item("Address1") = .Address.Address1
			row.Item("City") = .Address.City
			row.Item("State") = .Address.State
			row.Item("Zip") = .Address.Zip
			row.Item("CoveredResAdd1") = .CoveredResAddress.Address1
			row.Item("CoveredResCity") = .CoveredResAddress.City
			row.Item("CoveredResState") = .CoveredResAddress.State
			row.Item("CoveredResZip") = .CoveredResAddress.Zip
			row.Item("JewelryCovLimit") = .JewelryLimit
			row.Item("ContentsCovLimit") = .ContentsLimit
			row.Item("LiabilityCovLimit") = .LiabilityLimit
			row.Item("DwellingCovLimit") = .DwellingLimit
			' The flag and the amount are stored separately, and GetFieldData prints the amount
			' only when the flag is 1.
			row.Item("UmbrellaCoverageFlag") = .UmbrellaCoverage
			row.Item("UmbrellaCoverage") = .UmbrellaCoverageAmount
			row.Item("Mortgagee") = .MortgageeName
			row.Item("MortgageeAdd1") = .MortgageeAddress.Address1
			row.Item("MortgageeCity") = .MortgageeAddress.City
			row.Item("MortgageeState") = .MortgageeAddress.State
			row.Item("MortgageeZip") = .MortgageeAddress.Zip
			row.Item("JewelryPolicy") = .JewelryPolicy
			row.Item("FursPolicy") = .FursPolicy
			row.Item("ArtWorkPolicy") = .ArtWorkPolicy
			row.Item("OtherPolicy") = .OtherPolicy
		End With

		' The manager is marked dirty even when every copied value equals what the row already
		' held.
		Manager_.MarkDirty = True
	End Sub

	Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles table_.ColumnChanged
	End Sub

	Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As DataRowChangeEventArgs) Handles table_.RowDeleting
		' Any deletion that did not come through Delete or ClearDataTable is rejected with an
		' exception.
		If Deleting = False Then
			e.Row.CancelEdit()
			Throw New Exception("To delete a record call Delete method.")
		End If
		Deleting = False
	End Sub

	Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs) Handles table_.TableNewRow
		' Blocks NewRow calls made outside AddNew, which guarantees every row receives its key
		' here.
		If mbNewRec = False Then
			Throw New Exception("Call Add New Function")
		End If

		With e.Row
			.Item("HomeInsID") = Guid.NewGuid
		End With

		Manager_.MarkDirty = True
	End Sub

	Public Sub Save()
		' With no rows nothing is written. With rows that are all blank, only an empty
		' homeInsuranceInfo element is written.
		If table_.Rows.Count > 0 Then
			Dim row As DataRow
			' The writer belongs to the manager and is only released here, not closed, so the
			' caller decides when the document ends.
			Dim xmlSlip As XmlWriter = Manager_.TextWriter
			xmlSlip.WriteStartElement("homeInsuranceInfo")
			'Loop thru' the rows, 
			'for each non-blank row (IsBlankRow function)write the tags & values.

			For Each row In table_.Rows
				If IsBlankRow(row) = False Then
					xmlSlip.WriteStartElement("homeInsurance")
					xmlSlip.WriteAttributeString("CompanyName", row.Item("CompanyName"))
					xmlSlip.WriteAttributeString("PolicyNumber", row.Item("PolicyNumber"))
					' DBNull date and limit values are left out as attributes entirely rather than
					' written as empty strings.
					If Not row.Item("PolicyExpDate") Is System.DBNull.Value Then
						xmlSlip.WriteAttributeString("PolicyExpDate", row.Item("PolicyExpDate"))
					End If
					xmlSlip.WriteAttributeString("Address1", row.Item("Address1"))
					xmlSlip.WriteAttributeString("City", row.Item("City"))
					xmlSlip.WriteAttributeString("State", row.Item("State"))
					xmlSlip.WriteAttributeString("Zip", row.Item("Zip"))
					xmlSlip.WriteAttributeString("CoveredResAdd1", row.Item("CoveredResAdd1"))
					xmlSlip.WriteAttributeString("CoveredResCity", row.Item("CoveredResCity"))
					xmlSlip.WriteAttributeString("CoveredResState", row.Item("CoveredResState"))
					xmlSlip.WriteAttributeString("CoveredResZip", row.Item("CoveredResZip"))
					If Not row.Item("JewelryCovLimit") Is System.DBNull.Value Then
						xmlSlip.WriteAttributeString("JewelryCovLimit", row.Item("JewelryCovLimit"))
					End If
					If Not row.Item("ContentsCovLimit") Is System.DBNull.Value Then
						xmlSlip.WriteAttributeString("ContentsCovLimit", row.Item("ContentsCovLimit"))
					End If
					If Not row.Item("LiabilityCovLimit") Is System.DBNull.Value Then
						xmlSlip.WriteAttributeString("LiabilityCovLimit", row.Item("LiabilityCovLimit"))
					End If
					If Not row.Item("DwellingCovLimit") Is System.DBNull.Value Then
						xmlSlip.WriteAttributeString("DwellingCovLimit", row.Item("DwellingCovLimit"))
					End If
					If Not row.Item("UmbrellaCoverage") Is System.DBNull.Value Then
						xmlSlip.WriteAttributeString("UmbrellaCoverage", row.Item("UmbrellaCoverage"))
					End If
					' Column values are converted implicitly to strings, so the booleans come out
					' as True or False and the flag as its number.
					xmlSlip.WriteAttributeString("UmbrellaCoverageFlag", row.Item("UmbrellaCoverageFlag"))
					xmlSlip.WriteAttributeString("Mortgagee", row.Item("Mortgagee"))
					xmlSlip.WriteAttributeString("MortgageeAdd1", row.Item("MortgageeAdd1"))
					xmlSlip.WriteAttributeString("MortgageeCity", row.Item("MortgageeCity"))
					xmlSlip.WriteAttributeString("MortgageeState", row.Item("MortgageeState"))
					xmlSlip.WriteAttributeString("MortgageeZip", row.Item("MortgageeZip"))
					xmlSlip.WriteAttributeString("JewelryPolicy", row.Item("JewelryPolicy"))
					xmlSlip.WriteAttributeString("FursPolicy", row.Item("FursPolicy"))
					xmlSlip.WriteAttributeString("ArtWorkPolicy", row.Item("ArtWorkPolicy"))
					xmlSlip.WriteAttributeString("OtherPolicy", row.Item("OtherPolicy"))
					xmlSlip.WriteEndElement()
				End If
			Next
			xmlSlip.WriteEndElement()
			xmlSlip = Nothing
		End If
	End Sub

	Private Deleting As Boolean

	Private Manager_ As CaseManager

#End Region

	''' -----------------------------------------------------------------------------
	''' <summary>
	'''		This property returns one field string based on the tag name passed.  It uses the
	'''		data from the dataview passed to construct the output.  This is used to 
	'''		combine fields to output one string to the print source.
	''' </summary>
	''' <param name="RowView">Dataview that is used to construct the output string</param>
	''' <param name="ColName">Corresponds to the DataElement in the PrintSource</param>
	''' <returns>A string that is used by the print source.</returns>
	''' <remarks>
	''' </remarks>
	''' -----------------------------------------------------------------------------
	Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
		Get
			Dim Output As String = Nothing

			' A missing row view yields an empty string instead of an error.
			If RowView Is Nothing Then Return ""

			Select Case ColName
				Case "CompanyName", "PolicyNumber", "Mortgagee"
					Output = RowView.Item(ColName)

				Case "UmbrellaCov"
					Dim sText1, sText2 As String
					sText1 = ""
					sText2 = ""
					' Flag 1 ticks Yes and adds the amount, flag 2 ticks No, and any other value,
					' such as NotSelected, leaves both boxes unticked. With flag 2, the output is
					' an unticked box, " Yes ", a ticked box and " No".
					If CInt(RowView.Item("UmbrellaCoverageFlag")) = 1 Then
						sText1 = Manager_.PrintBO.GetCheckBoxCharacter1("True") & " Yes (Coverage amount " & Manager_.PrintBO.GetPrintAmount(RowView.Item("UmbrellaCoverage")) & " ) "
					Else
						sText1 = Manager_.PrintBO.GetCheckBoxCharacter1("False") & " Yes "
					End If
					If CInt(RowView.Item("UmbrellaCoverageFlag")) = 2 Then
						sText2 = Manager_.PrintBO.GetCheckBoxCharacter1("True") & " No"
					Else
						sText2 = Manager_.PrintBO.GetCheckBoxCharacter1("False") & " No"
					End If

					Output = sText1 & sText2
				Case Else
					Select Case ColName
						Case "RidersPolicy"
							' Each stored Boolean is passed as the text "True" or "False" to
							' choose its box character.
							Output = Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("JewelryPolicy").ToString) & " Jewelry " & Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("FursPolicy").ToString) & " Furs " & Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("ArtWorkPolicy").ToString) & " ArtWork " & Manager_.PrintBO.GetCheckBoxCharacter1(RowView.Item("OtherPolicy").ToString) & " Others"

						Case "PolicyExpDate"
							If RowView.Item("PolicyExpDate") IsNot System.DBNull.Value Then
								Output = RowView.Item("PolicyExpDate")
							Else
								Output = ""
							End If

						Case "FullAddress"
							' Address2 is passed empty with WithoutAddress2, since this table
							' keeps only one street line per address.
							Output = Manager_.PrintBO.GetFullAddress(RowView.Item("Address1"), "", RowView.Item("City"), RowView.Item("State"), RowView.Item("Zip"), Common.AddressCombinedType.WithoutAddress2)

						Case "MortgageeAddress"
							Output = Manager_.PrintBO.GetFullAddress(RowView.Item("MortgageeAdd1"), "", RowView.Item("MortgageeCity"), RowView.Item("MortgageeState"), RowView.Item("MortgageeZip"), Common.AddressCombinedType.WithoutAddress2)

						Case "colCovResAddress"
							Output = Manager_.PrintBO.GetFullAddress(RowView.Item("CoveredResAdd1"), "", RowView.Item("CoveredResCity"), RowView.Item("CoveredResState"), RowView.Item("CoveredResZip"), Common.AddressCombinedType.WithoutAddress2)

						Case "CovLimit"
							Output = "Jewelry " & Manager_.PrintBO.GetPrintAmount(RowView.Item("JewelryCovLimit")) & " Contents " & Manager_.PrintBO.GetPrintAmount(RowView.Item("ContentsCovLimit")) & " Liability " & Manager_.PrintBO.GetPrintAmount(RowView.Item("LiabilityCovLimit")) & " Dwelling " & Manager_.PrintBO.GetPrintAmount(RowView.Item("DwellingCovLimit"))

						' An unknown tag leaves Output as Nothing, which the check after the
						' Select turns into an exception naming the tag.
						Case Else

					End Select

			End Select

			If Output Is Nothing Then Throw New Exception(ColName & " Not a valid field tag.")

			Return Output
		End Get
	End Property

	''' -----------------------------------------------------------------------------
	''' <summary>
	'''		Returns a boolean value that indicates if all the fields for this record type are
	'''		blank or not.
	''' </summary>
	''' <param name="RowView">Row whose fields are checked</param>
	''' <returns>True if all the fields are blank.</returns>
	''' <remarks>
	''' </remarks>
	''' -----------------------------------------------------------------------------
	Public ReadOnly Property IsBlankRow(ByVal RowView As DataRow) As Boolean
		Get
			Dim blnIsBlank As Boolean = False
			' Every column is tested with Or rather than OrElse, so all of them are evaluated. A
			' row counts as blank only when every string trims to empty, every limit and the date
			' are DBNull, the flag is NotSelected and all four policy booleans are False.
			If RowView.Item("CompanyName").ToString.Trim.Length > 0 Or RowView.Item("PolicyNumber").ToString.Trim.Length > 0 Or RowView.Item("Address1").ToString.Trim.Length > 0 Or RowView.Item("City").ToString.Trim.Length > 0 Or RowView.Item("State").ToString.Trim.Length > 0 Or RowView.Item("Zip").ToString.Trim.Length > 0 Or RowView.Item("Mortgagee").ToString.Trim.Length > 0 Or RowView.Item("MortgageeAdd1").ToString.Trim.Length > 0 Or RowView.Item("MortgageeCity").ToString.Trim.Length > 0 Or RowView.Item("MortgageeState").ToString.Trim.Length > 0 Or RowView.Item("MortgageeZip").ToString.Trim.Length > 0 Or RowView.Item("CoveredResAdd1").ToString.Trim.Length > 0 Or RowView.Item("CoveredResCity").ToString.Trim.Length > 0 Or RowView.Item("CoveredResState").ToString.Trim.Length > 0 Or RowView.Item("CoveredResZip").ToString.Trim.Length > 0 Or RowView.Item("JewelryCovLimit") IsNot DBNull.Value Or RowView.Item("ContentsCovLimit") IsNot DBNull.Value Or RowView.Item("LiabilityCovLimit") IsNot DBNull.Value Or RowView.Item("DwellingCovLimit") IsNot DBNull.Value Or RowView.Item("UmbrellaCoverage") IsNot DBNull.Value Or RowView.Item("PolicyExpDate").ToString.Trim.Length > 0 Or CInt(RowView.Item("UmbrellaCoverageFlag")) <> Common.YesNoBlankType.NotSelected Or CBool(RowView.Item("JewelryPolicy")) Or CBool(RowView.Item("FursPolicy")) Or CBool(RowView.Item("ArtWorkPolicy")) Or CBool(RowView.Item("OtherPolicy")) Then
				blnIsBlank = False
			Else
				blnIsBlank = True
			End If

			Return blnIsBlank
		End Get
	End Property

End Class
