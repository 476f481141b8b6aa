' Keeps a case's life insurance policies as rows in an in-memory DataTable keyed by a generated
' Guid, and writes non-blank rows to the case manager's XML writer. Rows are created only through
' AddNew, either directly or from SaveToCache, which copies a LifeInsuranceDetail into a matching
' or new row and passes the new key back to the detail. Two flags gate the table's own events:
' mbNewRec must be on for a row to be created, and Deleting must be on for one to be removed.
' Because of this, callers must go through AddNew, Delete or ClearDataTable rather than the
' DataTable itself. Changes set the manager's MarkDirty, and the indexer turns columns into print
' tags.
Imports ElbeZa.CIS.Common
Imports ElbeZa.Data.DataModification

Public Class LifeInsurance
#Region "Class Member Declarations"
	''' <summary>
	''' WithEvents so that the RowDeleting and TableNewRow handlers below can veto row changes not
	''' made through this class.
	''' </summary>
	Private WithEvents table_ As DataTable
	''' <summary>
	''' True only while AddNew runs; the TableNewRow handler refuses to build a row otherwise.
	''' </summary>
	Private mbNewRec As Boolean
	''' <summary>
	''' Set just before a removal made by this class and cleared again by the RowDeleting handler,
	''' so each setting lets one deletion through.
	''' </summary>
	Private Deleting As Boolean
	Private Manager_ As CaseManager
#End Region

#Region "Constructors"
	Friend Sub New(ByVal Parent As CaseManager)
		' PrimaryKey takes an array, so the Guid column alone keys the table; Rows.Find in Delete
		' and SaveToCache searches on it.
		Dim prime(0) As DataColumn

		Manager_ = Parent
		'Create table and columns
		table_ = New DataTable("LifeInsurance")
		With table_.Columns
			prime(0) = .Add("LifeInsID", Type.GetType("System.Guid"))
			.Add("InsuredName", Type.GetType("System.String"))
			.Add("CompanyName", Type.GetType("System.String"))
			.Add("PolicyNumber", Type.GetType("System.String"))
			.Add("Address1", Type.GetType("System.String"))
			.Add("City", Type.GetType("System.String"))
			.Add("State", Type.GetType("System.String"))
			.Add("Zip", Type.GetType("System.String"))
			.Add("Beneficiary", Type.GetType("System.String"))
			' Typed Object so it can hold DBNull when no amount was entered; AddNew leaves it
			' unset, and Save and IsBlankRow treat DBNull as absent.
			.Add("FaceAmount", Type.GetType("System.Object"))
			.Add("PolicyOwner", Type.GetType("System.String"))
			.Add("SecBeneficiary", Type.GetType("System.String"))
			.Add("PolicyTerm", Type.GetType("System.String"))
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
			' Must be set before NewRow, because NewRow raises TableNewRow, whose handler throws
			' unless this flag is on and also assigns the Guid key.
			mbNewRec = True
			NewRow = DataTable.NewRow
			'Place specific column default values here for new rows
			NewRow("InsuredName") = ""
			NewRow("CompanyName") = ""
			NewRow("PolicyNumber") = ""
			NewRow("Address1") = ""
			NewRow("City") = ""
			NewRow("State") = ""
			NewRow("Zip") = ""
			NewRow("Beneficiary") = ""
			NewRow("PolicyOwner") = ""
			NewRow("SecBeneficiary") = ""
			NewRow("PolicyTerm") = ""

			DataTable.Rows.Add(NewRow)
			Return NewRow

		Catch Ex As Exception
			Throw
		Finally
			' Cleared even when the add fails, so a later direct NewRow call is still rejected.
			mbNewRec = False
		End Try
	End Function

	''' <summary>
	''' An ID with no matching row is ignored and leaves the dirty flag unchanged.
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
		' Commits pending row states in memory only; writing the data out is done by Save.
		table_.AcceptChanges()
	End Sub

	Public Function GetDataView() As DataView
		Dim sFilter As String = ""
		Dim DV As DataView

		DV = New DataView(DataTable)
		' The filter is empty, so the view shows every current row; each call returns a new view.
		DV.RowFilter = sFilter
		Return DV
	End Function

	Private Sub OnDataChanged(ByVal e As DataColumnChangeEventArgs)
	End Sub

	Friend Sub ClearDataTable()
		' The bound is read once, so the loop runs for the original row count and always removes
		' index 0 as the remaining rows shift down. It sets Deleting again before each removal,
		' and an empty table skips the loop.
		For Index As Int32 = 0 To DataTable.Rows.Count - 1
			Deleting = True
			DataTable.Rows.RemoveAt(0)
		Next
	End Sub

	''' <summary>
	''' When no row has the detail's ID, AddNew creates one and its Guid is written back through the
	''' ByRef parameter. For example, a new detail holding Guid.Empty gets a fresh row and key, so a
	''' second call updates that same row instead of adding another.
	''' </summary>
	Public Sub SaveToCache(ByRef DataLine As LifeInsuranceDetail)
		Dim Found As DataRow = Nothing

		Found = table_.Rows.Find(DataLine.LifeInsuranceID)
		If Found Is Nothing Then
			Found = AddNew()
			DataLine.LifeInsuranceID = CType(Found("LifeInsID"), Guid)
		End If
		With DataLine
			Found("CompanyName") = .CompanyName
			Found("PolicyNumber") = .PolicyNumber
			Found("Beneficiary") = .Beneficiary
			Found("FaceAmount") = .FaceAmount
			Found("InsuredName") = .InsuredName
			Found("PolicyOwner") = .PolicyOwner
			Found("SecBeneficiary") = .SecBeneficiary
			Found("PolicyTerm") = .PolicyTerm
			Found("Address1") = .Address.Address1
			Found("City") = .Address.City
			Found("State") = .Address.State
			Found("Zip") = .Address.Zip
		End With
		Manager_.MarkDirty = True
	End Sub

#End Region

#Region "Events and Event Handlers"
	Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles table_.ColumnChanged
	End Sub

	''' <summary>
	''' A removal that did not come through Delete or ClearDataTable is cancelled and raises an
	''' exception.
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
		If Not mbNewRec Then Throw New Exception("Call Add New Function")
		With e.Row
			'Set new artificial key
			.Item("LifeInsID") = System.Guid.NewGuid
		End With
		' A new row marks the case dirty even before any values are filled in.
		Manager_.MarkDirty = True
	End Sub
#End Region

#Region "XML methods and functions"

	'Save data to XML stream
	Public Sub Save()
		Dim Row As DataRow
		Dim Xw As Xml.XmlTextWriter

		' With no rows nothing is written, not even the wrapper element; if every row is blank,
		' the wrapper is written empty.
		If table_.Rows.Count > 0 Then
			Xw = Manager_.TextWriter
			Xw.WriteStartElement("lifeInsuranceInfo")
			For Each Row In table_.Rows
				If Not IsBlankRow(Row) Then
					Xw.WriteStartElement("lifeInsurance")
					Xw.WriteAttributeString("InsuredName", CType(Row("InsuredName"), String))
					Xw.WriteAttributeString("CompanyName", CType(Row("CompanyName"), String))
					Xw.WriteAttributeString("PolicyNumber", CType(Row("PolicyNumber"), String))
					Xw.WriteAttributeString("Address1", CType(Row("Address1"), String))
					Xw.WriteAttributeString("City", CType(Row("City"), String))
					Xw.WriteAttributeString("State", CType(Row("State"), String))
					Xw.WriteAttributeString("Zip", CType(Row("Zip"), String))
					Xw.WriteAttributeString("Beneficiary", CType(Row("Beneficiary"), String))
					' AddNew never sets FaceAmount, so it may be DBNull; in that case its
					' attribute is left out instead of being cast.
					If Row("FaceAmount") IsNot DBNull.Value Then _
						Xw.WriteAttributeString("FaceAmount", CType(Row("FaceAmount"), String))
					Xw.WriteAttributeString("PolicyOwner", CType(Row("PolicyOwner"), String))
					Xw.WriteAttributeString("SecBeneficiary", CType(Row("SecBeneficiary"), String))
					Xw.WriteAttributeString("PolicyTerm", CType(Row("PolicyTerm"), String))
					Xw.WriteEndElement() 'lifeInsurance
				End If
			Next
			Xw.WriteEndElement() 'lifeInsuranceInfo
			' Drops only the local reference; the manager's writer is not closed here and stays
			' usable for later sections.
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
				Case "CompanyName", "PolicyNumber", "Beneficiary", _
						"InsuredName", "PolicyOwner", "SecBeneficiary", "PolicyTerm"
					sTagData = CType(RowView(ColName), String)
				Case "FaceAmount"
					' The raw value, DBNull included, goes to the print helper for formatting.
					sTagData = Manager_.PrintBO.GetPrintAmount(RowView(ColName))
				Case "FullAddress"
					' FullAddress is not a column; it is built as a single line from the four
					' address columns.
					sTagData = Manager_.PrintBO.GetFullAddress(CType(RowView("Address1"), String), "", _
						CType(RowView("City"), String), CType(RowView("State"), String), CType(RowView("Zip"), String), AddressCombinedType.SingleLine)
			End Select
			' Any tag not matched above leaves sTagData as Nothing and ends up here.
			If sTagData Is Nothing Then Throw New Exception(ColName & " Not a valid field tag.")
			Return sTagData
     End Get
	End Property
#End Region

#Region "Test for Blank Rows"
	Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
		Get
			Dim bRetVal As Boolean = False

			' A row is blank only when every text column is empty after trimming and FaceAmount is
			' DBNull. For example, a row holding only City "  " counts as blank, while one holding
			' just a FaceAmount of 0 does not.
			If Row("InsuredName").ToString.Trim.Length > 0 Or _
			Row("CompanyName").ToString.Trim.Length > 0 Or _
			Row("PolicyNumber").ToString.Trim.Length > 0 Or _
			Row("Address1").ToString.Trim.Length > 0 Or _
			Row("City").ToString.Trim.Length > 0 Or _
			Row("State").ToString.Trim.Length > 0 Or _
			Row("Zip").ToString.Trim.Length > 0 Or _
			Row("Beneficiary").ToString.Trim.Length > 0 Or _
			Row("PolicyOwner").ToString.Trim.Length > 0 Or _
			Row("SecBeneficiary").ToString.Trim.Length > 0 Or _
			Row("PolicyTerm").ToString.Trim.Length > 0 Or _
			Row("FaceAmount") IsNot DBNull.Value Then
				bRetVal = False
			Else
				bRetVal = True
			End If
			Return bRetVal
		End Get
	End Property
#End Region

End Class

''' <summary>
''' Holds one policy's values outside the table and records whether any of them changed until
''' IsDataChanged is cleared; SaveToCache copies it into a LifeInsurance row.
''' </summary>
Public Class LifeInsuranceDetail
#Region "Class Member Declarations"

	Private LifeInsuranceID_ As Guid = Guid.Empty
	Private InsuredName_ As String = ""
	Private CompanyName_ As String = ""
	''' <summary>
	''' WithEvents so that address edits also set mbDataChanged through AddressBO__DataChanged.
	''' </summary>
	Private WithEvents AddressBO_ As Address
	Private PolicyNumber_ As String = ""
	Private Beneficiary_ As String = ""
	''' <summary>
	''' Starts as Nothing rather than DBNull until the first assignment.
	''' </summary>
	Private FaceAmount_ As Object
	Private SecBeneficiary_ As String = ""
	Private PolicyOwner_ As String = ""
	Private PolicyTerm_ As String = ""
	Private mbDataChanged As Boolean = False
	Private mbLoadingData As Boolean = False

#End Region
#Region "Class Constructors"

	Public Sub New()
		AddressBO_ = New Address
	End Sub
	''' <summary>
	''' Lets a detail carry an existing row's key, so SaveToCache updates that row instead of adding
	''' one.
	''' </summary>
	Public Sub New(ByVal RowID As Guid)
		LifeInsuranceID_ = RowID
		AddressBO_ = New Address
	End Sub

#End Region
#Region "Class Property Procedures"

	Public Property LoadingData() As Boolean
		Get
			Return mbLoadingData
		End Get
		Set(ByVal value As Boolean)
			mbLoadingData = value
		End Set
	End Property
	Public Property IsDataChanged() As Boolean
		Get
			Return mbDataChanged
		End Get
		Set(ByVal value As Boolean)
			mbDataChanged = value
		End Set
	End Property
	Public Property LifeInsuranceID() As Guid
		Get
			Return LifeInsuranceID_
		End Get
		Friend Set(ByVal value As Guid)
			LifeInsuranceID_ = value
		End Set
	End Property
	Public Property InsuredName() As String
		Get
			Return InsuredName_
		End Get
		Set(ByVal Value As String)
			' Each setter raises the changed flag only when the new value differs; assigning the
			' same text leaves the flag as it was.
			If InsuredName_ <> Value Then
				mbDataChanged = True
				InsuredName_ = Value
			End If
		End Set
	End Property

	Public Property CompanyName() As String
		Get
			Return CompanyName_
		End Get
		Set(ByVal Value As String)
			If CompanyName_ <> Value Then
				mbDataChanged = True
				CompanyName_ = Value
			End If
		End Set
	End Property

	Public Property PolicyNumber() As String
		Get
			Return PolicyNumber_
		End Get
		Set(ByVal Value As String)
			If PolicyNumber_ <> Value Then
				mbDataChanged = True
				PolicyNumber_ = Value
			End If
		End Set
	End Property

	Public Property PolicyTerm() As String
		Get
			Return PolicyTerm_
		End Get
		Set(ByVal Value As String)
			If PolicyTerm_ <> Value Then
				mbDataChanged = True
				PolicyTerm_ = Value
			End If
		End Set
	End Property


	Public ReadOnly Property Address() As Address
		Get
			Return AddressBO_
		End Get
	End Property

	Public Property Beneficiary() As String
		Get
			Return Beneficiary_
		End Get
		Set(ByVal Value As String)
			If Beneficiary_ <> Value Then
				mbDataChanged = True
				Beneficiary_ = Value
			End If
		End Set
	End Property

	Public Property SecBeneficiary() As String
		Get
			Return SecBeneficiary_
		End Get
		Set(ByVal Value As String)
			If SecBeneficiary_ <> Value Then
				mbDataChanged = True
				SecBeneficiary_ = Value
			End If
		End Set
	End Property

	Public Property PolicyOwner() As String
		Get
			Return PolicyOwner_
		End Get
		Set(ByVal Value As String)
			If PolicyOwner_ <> Value Then
				mbDataChanged = True
				PolicyOwner_ = Value
			End If
		End Set
	End Property


	Public Property FaceAmount() As Object
		Get
			Return FaceAmount_
		End Get
		Set(ByVal Value As Object)

			' DBNull clears the amount without a numeric check; assigning DBNull when the amount
			' is already DBNull changes nothing.
			If Value Is DBNull.Value Then
				If FaceAmount_ IsNot DBNull.Value Then
					FaceAmount_ = Value
					mbDataChanged = True
				End If
			Else
				' Any other value must pass IsNumeric, so "abc" throws while "25000" or 25000 is
				' stored as given, without conversion.
				If Not IsNumeric(Value) Then Throw New Exception("Value must be numeric.")
				If FaceAmount_ Is DBNull.Value Then
					FaceAmount_ = Value
					mbDataChanged = True
				ElseIf FaceAmount_ <> Value Then
					FaceAmount_ = Value
					mbDataChanged = True
				End If
			End If
		End Set
	End Property

#End Region

#Region "Class Methods and Functions"
	Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
		mbDataChanged = True
	End Sub

#End Region

End Class
