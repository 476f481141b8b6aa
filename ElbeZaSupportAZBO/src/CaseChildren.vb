' Keeps a case's children in one in-memory table and turns them into XML output, mail-merge text
' and counts. Each row is keyed by a GUID. A row can only be created through AddNew, because the
' TableNewRow handler rejects rows created any other way and assigns the key. A form edits one
' ChildrenInfo buffer per child and pushes it into the table with SaveToCache, which creates the
' row on first save and writes the new key back into the buffer. Edits that change data mark the
' owning CaseManager dirty. Save and SaveData write to the manager's shared XmlTextWriter, so the
' manager must have that writer open and positioned first.
Imports System.Xml
Imports ElbeZa.SupportAZ.Common

'************************************************************************************
'Purpose:	CaseChildren keeps track of all the case children.
'Created:	
'************************************************************************************
Public Class CaseChildren
	''' <summary>
	''' Heading placed above the notes text when the Notes_Label merge field is asked for.
	''' </summary>
	Const CCNotesLblValue As String = "Children Info"
	''' <summary>
	''' Declared WithEvents so table__TableNewRow can catch every NewRow call on this table.
	''' </summary>
	Private WithEvents table_ As DataTable
	Private Manager_ As CaseManager
	''' <summary>
	''' Set only while AddNew runs; the TableNewRow handler throws whenever it finds this False.
	''' </summary>
	Private mbNewRec As Boolean
	Private Deleting As Boolean
	Private Notes_ As String = ""

	''' <summary>
	''' Chooses how GetChildrenName joins names: Enter puts each name on its own line, Comma joins
	''' them with ", ".
	''' </summary>
	Private Enum NameSeperator
		Enter = 1
		Comma
	End Enum
	'*******************************************************************************
	'Purpose:	Marks the parent as dirty.
	'*******************************************************************************
	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			' Dirtiness lives only on the manager; this class keeps no flag of its own.
			Manager_.MarkDirty = Value
		End Set
	End Property

	Public Property Notes() As String
		Get
			Return Notes_
		End Get
		Set(ByVal Value As String)
			' Assigning the same text again leaves the manager's dirty state untouched.
			If Notes_ <> Value Then
				MarkDirty = True : Notes_ = Value
			End If
		End Set
	End Property
	'*******************************************************************************
	'Purpose:	A event that is set when children count over 18 are changed.
	'Created:	
	'*******************************************************************************
	Public Event ChildrenCountChanged()

	'*******************************************************************************
	'Purpose:		Used internally to create an datatable
	'Created:	
	'*******************************************************************************
	Friend Sub New(ByVal Parent As CaseManager)
		' PrimaryKey needs an array, so the key column is held in a one-element array.
		Dim PKColumn(0), Col As DataColumn

		Manager_ = Parent

		table_ = New DataTable("CaseChildren")

		With table_.Columns
			'-------
			'Add children
			'Primary key
			PKColumn(0) = .Add("ChildID", GetType(Guid))
			' Holds the ChildParty value, which GetDataView filters on.
			.Add("PartyID", GetType(Int16))
			.Add("FName", GetType(String))
			.Add("MidInitials", GetType(String))
			.Add("LName", GetType(String))
			' Left as DBNull by AddNew, so a row has no birth date until one is saved.
			.Add("Date of Birth", GetType(DateTime))
			.Add("ResideWith", GetType(String))
			.Add("Address1", GetType(String))
			.Add("City", GetType(String))
			.Add("State", GetType(String))
			.Add("Zip", GetType(String))
			' Holds a Gender value as a number; 0 is the default that IsBlankRow treats as unset.
			.Add("Sex", GetType(Int16))
			.Add("Race", GetType(String))
			.Add("PlaceOfBirth", GetType(String))
			.Add("SSN", GetType(String))

		End With

		' Makes ChildID the key that Rows.Find uses in Delete and SaveToCache.
		table_.PrimaryKey = PKColumn

	End Sub
	'*******************************************************************************
	'Purpose:		Exposes the datatable
	'Created:	
	'*******************************************************************************
	Friend ReadOnly Property DataTable() As DataTable
		Get
			DataTable = table_
		End Get
	End Property


	'*******************************************************************************
	'Purpose:		Used to add a child row
	'Created:	
	'*******************************************************************************
	Public Function AddNew(ByVal Party As ChildParty) As DataRow
		Dim NewRow As DataRow

		Try
			' Must be set before NewRow, because NewRow raises TableNewRow and the handler throws
			' unless this is True.
			mbNewRec = True
			' The TableNewRow handler fills ChildID here, so the row already has its key when it
			' is returned.
			NewRow = DataTable.NewRow
			NewRow("PartyID") = Party
			' Blank strings rather than DBNull let later ToString and Trim checks and the XML
			' writes work on every text column.
			NewRow("FName") = ""
			NewRow("MidInitials") = ""
			NewRow("LName") = ""
			NewRow("ResideWith") = ""
			NewRow("Address1") = ""
			NewRow("City") = ""
			NewRow("State") = ""
			NewRow("Zip") = ""
			' With these defaults and no birth date, a fresh row passes IsBlankRow until something
			' is filled in.
			NewRow("Sex") = CType(0, Gender)
			NewRow("Race") = ""
			NewRow("PlaceOfBirth") = ""
			NewRow("SSN") = ""

			DataTable.Rows.Add(NewRow)
		Catch ex As Exception
			' Rethrows the original exception; the Finally still clears the flag, so a failed add
			' does not leave NewRow unlocked.
			Throw
		Finally
			mbNewRec = False
		End Try
		Return NewRow
	End Function
	'*******************************************************************************
	'Purpose:		Removes a row from the data table.
	'Created:	
	'*******************************************************************************
	Public Sub Delete(ByVal ID As Guid)
		Dim Row As DataRow

		' Looks up the primary key; an unknown ID returns Nothing, and then nothing is removed and
		' the manager stays as it was.
		Row = DataTable.Rows.Find(ID)

		If Row IsNot Nothing Then
			Deleting = True
			' Remove takes the row out of the table at once rather than leaving it in the Deleted
			' state.
			DataTable.Rows.Remove(Row)
			Manager_.MarkDirty = True
		End If
	End Sub
	'*******************************************************************************
	'Purpose:	Turns on Edit mode (does not) zeros out local variables
	'Created:	
	'*******************************************************************************
	Public Sub Update()
		' Commits every pending row state, so all rows count as Unchanged afterwards.
		table_.AcceptChanges()
	End Sub
	'*******************************************************************************
	'Purpose:		Gets the dataview for a specific party.
	'Created:	
	'*******************************************************************************
	Public Function GetDataView(ByVal Party As ChildParty) As DataView
		Dim DV As DataView
		Dim RowFilter As String = ""

		DV = New DataView(DataTable)

		' The ChildParty value is joined as its number, giving a filter such as "PartyID = 1" that
		' keeps only that party's rows.
		RowFilter = "PartyID = " & Party

		With DV
			.RowFilter = RowFilter

			.Sort = "Date of Birth"
		End With

		Return DV
	End Function
	'*******************************************************************************
	'Purpose:		Clears out all the rows
	'Created:	
	'*******************************************************************************
	Friend Sub ClearDataTable()
		Dim Cnt As Integer

		' The upper bound is fixed when the loop starts, so removing index 0 once per pass empties
		' the table. For three rows the loop runs three times.
		For Cnt = 0 To DataTable.Rows.Count - 1
			Deleting = True
			DataTable.Rows.RemoveAt(0)
		Next

	End Sub
	'*******************************************************************************
	'Purpose:		A wrapper for the button on the case children form. This 
	'				places the Children data in the collection into the data table.
	'Created:	
	'*******************************************************************************
	Public Sub SaveToCache(ByRef DataLine As ChildrenInfo, ByVal party As ChildParty)
		Dim Row As DataRow = Nothing
		Dim ID As Guid

		' A ChildrenInfo built without a row ID still holds Guid.Empty. No row has that key, so
		' the branch below adds a new row.
		Row = table_.Rows.Find(DataLine.ChildID)

		'Did I find what I was looking for.
		If Row Is Nothing Then
			Row = Me.AddNew(party)
			' Writes the generated key back so the next save of the same buffer updates this row
			' instead of adding another.
			DataLine.ChildID = Row("ChildID")
		End If

		With DataLine
			Row("FName") = .FirstName
			Row("MidInitials") = .MidInitial
			Row("LName") = .LastName
			' With no birth date, the row's date is set back to DBNull.
			If .BirthDateExists Then
				Row("Date of Birth") = .BirthDate
			Else
				' Clears any earlier date, so unticking the date on the form removes it from the
				' row.
				Row("Date of Birth") = DBNull.Value
			End If
			Row("ResideWith") = .ResideWith
			Row("Address1") = .Address.Address1
			Row("City") = .Address.City
			Row("State") = .Address.State
			Row("Zip") = .Address.Zip
			Row("Sex") = .Sex
			Row("Race") = .Race
			Row("PlaceOfBirth") = .PlaceOfBirth
			Row("SSN") = .SSN
		End With

		' Marks the manager dirty on every call, even when the buffer's IsDataChanged is False.
		Manager_.MarkDirty = True

	End Sub

	'*******************************************************************************
	'Purpose:		Used internally to add the ID to the
	'				data table
	'Created:	
	'*******************************************************************************
	Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
		Dim NewRow As DataRow

		If mbNewRec = False Then
			' Any row created through table_.NewRow outside AddNew fails here, so every row comes
			' from AddNew and gets a fresh key.
			Throw New Exception("Call Add New Function")
		End If

		NewRow = e.Row
		NewRow("ChildID") = Guid.NewGuid
	End Sub

	'*******************************************************************************
	'Purpose:		Saves the child information to XML.
	'Created:	
	'*******************************************************************************
	Public Sub Save()
		Dim TextWriter As XmlTextWriter

		' Writes into the manager's shared writer, so this output lands wherever the caller has
		' placed that writer.
		TextWriter = Manager_.TextWriter

		With TextWriter
			.WriteStartElement("CI")
			.WriteAttributeString("childinfonotes", Notes)
			' Husand rows go under childrenThisRelationShip and Wife rows under
			' childrenOtherRelationShip; SaveData skips a group that has no rows.
			SaveData(GetDataView(ChildParty.Husand), "childrenThisRelationShip")
			SaveData(GetDataView(ChildParty.Wife), "childrenOtherRelationShip")
			.WriteEndElement()
		End With
	End Sub
	'*******************************************************************************
	'Purpose:		Used internal to save data.
	'Created:	
	'*******************************************************************************
	Private Sub SaveData(ByVal PartyChildrenDV As DataView, ByVal CompName As String)
		Dim ChildCount As Integer
		Dim DataRow As DataRow
		Dim Cnt As Integer

		' With no rows for the party, no wrapper element is written. If rows exist but all are
		' blank, an empty wrapper is still written.
		If PartyChildrenDV.Count > 0 Then
			With Manager_.TextWriter
				.WriteStartElement(CompName)
				ChildCount = 0
				DataRow = Nothing

				For Cnt = 0 To PartyChildrenDV.Count - 1
					DataRow = PartyChildrenDV(Cnt).Row
					' Untouched rows from AddNew are left out of the XML.
					If Me.IsBlankRow(DataRow) = False Then
						ChildCount += 1
						.WriteStartElement("child")
						.WriteAttributeString("childFirstName", DataRow("FName"))
						.WriteAttributeString("childMidInitial", DataRow("MidInitials"))
						.WriteAttributeString("childLastName", DataRow("LName"))
						.WriteAttributeString("guardian", DataRow("ResideWith"))
						' The dob attribute is left out when there is no birth date. Otherwise the
						' date is turned into text by implicit conversion.
						If DataRow("Date of Birth") IsNot DBNull.Value Then .WriteAttributeString("dob", DataRow("Date of Birth"))
						.WriteAttributeString("address1", DataRow("Address1"))
						.WriteAttributeString("city", DataRow("City"))
						.WriteAttributeString("state", DataRow("State"))
						.WriteAttributeString("zip", DataRow("Zip"))
						' Sex is written as its stored number, not the Gender name.
						.WriteAttributeString("Sex", DataRow("Sex"))
						.WriteAttributeString("Race", DataRow("Race"))
						.WriteAttributeString("PlaceOfBirth", DataRow("PlaceOfBirth"))
						.WriteAttributeString("SSN", DataRow("SSN"))
						.WriteEndElement()
					End If
				Next
				.WriteEndElement()
			End With
		End If	'Children count is greater than 0
	End Sub
	'*******************************************************************************
	'Purpose:	The following code formats the columns of a child row.
	'Created:	
	'*******************************************************************************
	Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
		Get
			' Stays Nothing for column names not listed below, and for SSNs too short to mask.
			Dim strFieldData As String = Nothing
			Dim ValueStr, StrSSN As String

			Select Case ColName
				Case "FullName"
					' Name formatting is handed to the manager's PrintBO.
					strFieldData = Manager_.PrintBO.GetFullName(RowView("FName"), RowView("MidInitials"), RowView("LName"))
				Case "LastFirstAndMidName"
					strFieldData = Manager_.PrintBO.GetLastFirstAndMidName(RowView("LName"), RowView("FName"), RowView("MidInitials"))
				Case "Date of Birth"
					If RowView(ColName) IsNot DBNull.Value Then
						strFieldData = RowView(ColName)
					Else
						strFieldData = ""
					End If
				Case "SSN"
					ValueStr = RowView(ColName).ToString.Trim
					' Only the last four characters are returned: "123-45-6789" gives "6789". A
					' value of four characters or fewer, such as "1234", returns Nothing.
					If ValueStr.Length > 4 Then strFieldData = ValueStr.Substring(ValueStr.Length - 4)
				Case "SSNFull"
					StrSSN = RowView("SSN").ToString.Trim
					strFieldData = StrSSN
				Case "Sex"
					' Turns the stored number into its Gender name; a number Gender does not
					' define comes back as digits.
					strFieldData = CType(CType(RowView(ColName), Integer), Gender).ToString
			End Select

			Return strFieldData
		End Get
	End Property
	'*******************************************************************************
	'Purpose:	Grabs the minor children count. Children 	'under 18 years old. 
	'			Children getting married can not be 
	'			married.
	'Created:	
	'*******************************************************************************
	Private Function MinorChildrenCount(ByVal Party As ChildParty) As Integer
		Dim Cnt As Integer
		Dim PrepareDate As DateTime
		Dim BirthDate As DateTime
		Dim MinorChildColl As DataView
		Dim DataRow As DataRow = Nothing

		' Stays 0 when the case has no prepare date, whatever the children's ages.
		MinorChildrenCount = 0
		'Property is file date.
		If Manager_.GeneralInfoBO.PrepareDateExists = True Then
			PrepareDate = CType(Manager_.GeneralInfoBO.PreparedDate, DateTime)

			BirthDate = Nothing

			'--------
			'Get all the children except those getting married.
			MinorChildColl = Me.GetDataView(ChildParty.Husand)
			For Cnt = 0 To MinorChildColl.Count - 1
				DataRow = MinorChildColl(Cnt).Row
				' Children with no birth date are never counted as minors.
				If DataRow.IsNull("Date of Birth") = False Then
					' The comparison below is strict: a child whose eighteenth birthday falls on
					' the prepare date itself is not counted, and one turning eighteen a day later
					' is.
					BirthDate = CType(MinorChildColl(Cnt).Row("Date of Birth"), DateTime)
					' A child is a minor while the eighteenth birthday falls after the
					' prepare date.
					If BirthDate.AddYears(18) > PrepareDate Then
						'-------
						'we have a minor
						MinorChildrenCount += 1
					End If
				End If
			Next
		End If
	End Function

	'*******************************************************************************
	'Purpose:	Counts the number of children for specified pary, which reside with 
	'			specific party.
	'Created:	
	'*******************************************************************************
	Private Function GetChildrenCount(ByVal Party As ChildParty, _
		ByVal ResideWith As ChildResidesWith) As Integer
		Dim cnt As Integer
		Dim ChildrenColl As DataView
		Dim DataRow As DataRow
		GetChildrenCount = 0
		DataRow = Nothing

		' Counts among the Husand rows, the same set as NumChildren.
		ChildrenColl = GetDataView(ChildParty.Husand)
		For cnt = 0 To ChildrenColl.Count - 1
			' Compares case-insensitively against the enum name, so "WIFE" matches
			' ChildResidesWith.Wife. A child living with "Both parties" is counted for either
			' side.
			DataRow = ChildrenColl(cnt).Row
			'Get all the children for other relationship
			If (DataRow.Item("ResideWith").ToString.ToLower = ResideWith.ToString.ToLower Or _
					DataRow.Item("ResideWith").ToString.ToLower = "Both parties".ToLower) Then
				GetChildrenCount += 1
			End If
		Next
	End Function
	'*******************************************************************************
	'Purpose:	Gets all the children names 
	'Created:	
	'*******************************************************************************
	Private Function GetChildrenName(ByVal Party As ChildParty, _
			ByVal SeperatorValue As NameSeperator) As String
		Dim cnt As Integer
		Dim ChildrenColl As DataView
		Dim DataRow As DataRow
		Dim ChildName As String
		GetChildrenName = ""
		DataRow = Nothing
		' Names come from the Husand rows, in birth-date order.
		ChildrenColl = GetDataView(ChildParty.Husand)

		ChildName = ""

		For cnt = 0 To ChildrenColl.Count - 1
			' Rows whose three name parts are all blank are skipped, even if other fields are
			' filled in.
			DataRow = ChildrenColl(cnt).Row

			If (DataRow.Item("FName").ToString.Trim.Length > 0 Or _
					DataRow.Item("MidInitials").ToString.Trim.Length > 0 Or _
					DataRow.Item("LName").ToString.Trim.Length > 0) Then
				'--------
				'Child has been setup.
				ChildName = GetFullName(DataRow.Item("FName").ToString.Trim, _
					DataRow.Item("MidInitials").ToString.Trim, _
					DataRow.Item("LName").ToString.Trim)

				If ChildName.Trim.Length > 0 Then
					' A separator goes only between names, so with Comma two children give "first,
					' second" with no leading or trailing separator.
					If GetChildrenName.Trim.Length > 0 Then
						If SeperatorValue = NameSeperator.Enter Then
							GetChildrenName &= vbNewLine
						Else
							GetChildrenName &= ", "
						End If
					End If
					GetChildrenName &= ChildName
				End If	'ChildName.Trim.Length > 0
			End If

		Next
	End Function

	'*******************************************************************************
	'Purpose:	These methods allow us to get mail merge fields.
	'Created:	
	'*******************************************************************************
	Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
		Get
			Dim ChildrenColl As DataView

			' Stays Nothing for field names not listed below.
			GetFieldData = Nothing

			Select Case FieldName
				Case "Notes_Label"
					GetFieldData = ""
					If Notes.Trim.Length > 0 Then
						GetFieldData = CCNotesLblValue & vbNewLine & Notes.Trim
					End If

				Case "NumChildren"
					ChildrenColl = GetDataView(ChildParty.Husand)
					' The count is turned into text by the string return type, for example "3".
					GetFieldData = ChildrenColl.Count

				Case "chkChildrenInMarriage"
					ChildrenColl = GetDataView(ChildParty.Husand)
					' Gives the text "True" or "False".
					GetFieldData = (ChildrenColl.Count > 0)

				'--------
				'This finction is only for the calculation.
				Case "MinorChildCnt"	'Children 18 and not getting married
					GetFieldData = MinorChildrenCount(ChildParty.Husand)

				Case "PChildrenCnt"
					' Stays blank unless PetitionerIs is Wife or Husband.
					GetFieldData = ""

					'--------
					'Get the other relationship children marcro
					If Manager_.GeneralInfoBO.PetitionerIs = Respondent.Wife Then
						' Counts the children living with the petitioner, plus those living with
						' both parties.
						GetFieldData = GetChildrenCount(ChildParty.Husand, ChildResidesWith.Wife)
					End If

					'--------
					'Get all the children in this relationship.
					If Manager_.GeneralInfoBO.PetitionerIs = Respondent.Husband Then
						GetFieldData = GetChildrenCount(ChildParty.Husand, ChildResidesWith.Husband)
					End If

				Case "DChildrenCnt"
					GetFieldData = ""

					'--------
					'Get the other relationship children marcro
					If Manager_.GeneralInfoBO.PetitionerIs = Respondent.Wife Then
						' The reverse of PChildrenCnt: counts the children living with the other
						' party, plus those living with both.
						GetFieldData = GetChildrenCount(ChildParty.Husand, ChildResidesWith.Husband)
					End If

					'--------
					'Get all the children in this relationship.
					If Manager_.GeneralInfoBO.PetitionerIs = Respondent.Husband Then
						GetFieldData = GetChildrenCount(ChildParty.Husand, ChildResidesWith.Wife)
					End If

				Case "Child(ren)"
					Dim dvChildren As DataView
					dvChildren = Me.GetDataView(ChildParty.Husand)
					GetFieldData = "Child"
					' Zero or one row gives "Child"; two or more give "Children".
					If dvChildren.Count > 1 Then GetFieldData = "Children"

				Case "VChildrenName"
					' VChildrenName lists one name per line; HChildrenName below lists them on one
					' line, separated by commas.
					GetFieldData = GetChildrenName(ChildParty.Husand, NameSeperator.Enter)

				Case "HChildrenName"
					GetFieldData = GetChildrenName(ChildParty.Husand, NameSeperator.Comma)
			End Select

		End Get
	End Property

	Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
		Get
			' A row is blank only when every text field trims to empty, the birth date is DBNull
			' (its ToString is empty) and Sex is 0. Those are the defaults AddNew sets.
			IsBlankRow = False

			If Row.Item("FName").ToString.Trim.Length > 0 Or _
				Row.Item("MidInitials").ToString.Trim.Length > 0 Or _
				Row.Item("LName").ToString.Trim.Length > 0 Or _
				Row.Item("Date of Birth").ToString.Trim.Length > 0 Or _
				Row.Item("ResideWith").ToString.Trim.Length > 0 Or _
				Row.Item("Address1").ToString.Trim.Length > 0 Or _
				Row.Item("City").ToString.Trim.Length > 0 Or _
				Row.Item("State").ToString.Trim.Length > 0 Or _
				Row.Item("Zip").ToString.Trim.Length > 0 Or _
				Row.Item("Race").ToString.Trim.Length > 0 Or _
				Row.Item("PlaceOfBirth").ToString.Trim.Length > 0 Or _
				Row.Item("SSN").ToString.Trim.Length > 0 Or _
				CType(Row.Item("Sex"), Integer) <> 0 Then
				'--------
				'Not all the values are blank
				Return False
			Else
				'--------
				'It is a blank row
				Return True
			End If

		End Get
	End Property

End Class

'************************************************************************************
'Purpose:	ChildrenInfo keeps track of all the children information.
'Created:	
'************************************************************************************
Public Class ChildrenInfo
	''' <summary>
	''' Guid.Empty marks a child that has no table row yet; SaveToCache replaces it with the new
	''' row's key.
	''' </summary>
	Private ChildID_ As Guid = Guid.Empty
	Private FirstName_ As String = ""
	Private MidInitial_ As String = ""
	Private LastName_ As String = ""
	Private Sex_ As Int32 = 0
	Private Race_ As String = ""
	Private PlaceOfBirth_ As String = ""
	Private ssn_ As String = ""
	''' <summary>
	''' Only the calendar date is kept. The default DateTime stands for "no birth date", and
	''' BirthDateExists checks for it.
	''' </summary>
	Private BirthDt_ As DateTime = CType(Nothing, DateTime)
	Private BirthDtExists_ As Boolean = False
	Private ResideWith_ As String = ""
	''' <summary>
	''' WithEvents lets edits inside the address mark this child as changed.
	''' </summary>
	Private WithEvents AddressBO_ As Address

	''' <summary>
	''' Set by any setter that really changes a value. Nothing in this class clears it; that is left
	''' to callers through IsDataChanged.
	''' </summary>
	Private mbDataChanged As Boolean = False
	''' <summary>
	''' While True, changing ResideWith does not copy an address, so loading stored data keeps the
	''' saved address.
	''' </summary>
	Private mbLoadingData As Boolean = False

	Private Manager_ As CaseManager
	Private Party_ As ChildParty
	'*******************************************************************************
	'Purpose:		Used to know when to refresh when the ResideWith changes
	'Created:	
	'*******************************************************************************
	Public Event UserNeedRefresh()
	'*******************************************************************************
	'Purpose:		Used to initialize the module-level variables
	'Created:	
	'*******************************************************************************
	Public Sub New(ByVal Manager As CaseManager, ByVal Party As ChildParty)
		' Used for a child not yet saved; ChildID stays Guid.Empty.
		AddressBO_ = New Address
		Manager_ = Manager
		Party_ = Party
	End Sub
	'*******************************************************************************
	'Purpose:		Used to initialize the module-level variables and to point to
	'				the correct rowid.
	'Created:	
	'*******************************************************************************
	Public Sub New(ByVal Manager As CaseManager, ByVal RowID As Guid, ByVal Party As ChildParty)
		' Ties this buffer to an existing table row, so SaveToCache updates that row.
		ChildID_ = RowID
		AddressBO_ = New Address
		Manager_ = Manager
		Party_ = Party
	End Sub

	Public Property LoadingData() As Boolean
		Get
			Return mbLoadingData
		End Get
		Set(ByVal Value As Boolean)
			mbLoadingData = Value
		End Set
	End Property
	Public Property IsDataChanged() As Boolean
		Get
			Return mbDataChanged
		End Get
		Set(ByVal Value As Boolean)
			mbDataChanged = Value
		End Set
	End Property
	Public Property ChildID() As Guid
		Get
			Return ChildID_
		End Get
		Friend Set(ByVal Value As Guid)
			' Only code in the same assembly can set the key, as SaveToCache does after adding a
			' row.
			ChildID_ = Value
		End Set
	End Property
	Public Property FirstName() As String
		Get
			Return FirstName_
		End Get
		Set(ByVal Value As String)
			If FirstName_ <> Value Then
				mbDataChanged = True
				FirstName_ = Value
			End If
		End Set
	End Property

	Public Property MidInitial() As String
		Get
			Return MidInitial_
		End Get
		Set(ByVal Value As String)
			If MidInitial_ <> Value Then
				mbDataChanged = True
				MidInitial_ = Value
			End If
		End Set
	End Property
	Public Property LastName() As String
		Get
			Return LastName_
		End Get
		Set(ByVal Value As String)
			If LastName_ <> Value Then
				mbDataChanged = True
				LastName_ = Value
			End If
		End Set
	End Property
	Public Property ResideWith() As String
		Get
			Return ResideWith_
		End Get
		Set(ByVal Value As String)
			If ResideWith_ <> Value Then
				mbDataChanged = True
				ResideWith_ = Value

				'-----
				'We need to also update the addres here.
				If LoadingData = False Then
					' Replaces the address with the chosen party's address, or clears it, and then
					' raises UserNeedRefresh.
					UpdateAddress()
					mbDataChanged = True
				End If
			End If 'ResideWith_ <> Value
		End Set
	End Property
	Public Property BirthDate() As String
		Get
			' With no date set, this returns the default DateTime as short-date text, not an empty
			' string.
			Return BirthDt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			' Text that cannot be turned into a date throws here. Values are compared as
			' short-date text, so a different time of day on the same day is not a change.
			If BirthDt_.ToShortDateString <> CType(Value, DateTime).ToShortDateString Then
				mbDataChanged = True
				' Going through short-date text drops any time part before the date is stored.
				BirthDt_ = CType(CType(Value, DateTime).ToShortDateString, DateTime)
			End If
		End Set
	End Property
	Public Property BirthDateExists() As Boolean
		Get
			' Existence is worked out from the stored date, not from BirthDtExists_. Setting it to
			' False matters only because the branch below resets the date.
			Return (BirthDt_.ToShortDateString <> CType(Nothing, DateTime).ToShortDateString)
		End Get
		Set(ByVal Value As Boolean)
			If BirthDtExists_ <> Value Then
				mbDataChanged = True
				BirthDtExists_ = Value
			End If

			If BirthDtExists_ = False Then
				' Resets the date to the default, so the getter then reports False and SaveToCache
				' writes DBNull.
				BirthDate = CType(Nothing, DateTime).ToShortDateString
			End If
		End Set
	End Property
	Public ReadOnly Property Address() As Address
		Get
			Return AddressBO_
		End Get
	End Property
	Public Property Sex() As Int32
		Get
			Return Sex_
		End Get
		Set(ByVal Value As Int32)
			If Sex_ <> Value Then
				mbDataChanged = True
				Sex_ = Value
			End If
		End Set
	End Property
	Public Property Race() As String
		Get
			Return Race_
		End Get
		Set(ByVal Value As String)
			If Race_ <> Value Then
				mbDataChanged = True
				Race_ = Value
			End If
		End Set
	End Property
	Public Property PlaceOfBirth() As String
		Get
			Return PlaceOfBirth_
		End Get
		Set(ByVal Value As String)
			If PlaceOfBirth_ <> Value Then
				mbDataChanged = True
				PlaceOfBirth_ = Value
			End If
		End Set
	End Property
	Public Property SSN() As String
		Get
			Return ssn_
		End Get
		Set(ByVal Value As String)
			If ssn_ <> Value Then
				mbDataChanged = True
				ssn_ = Value
			End If
		End Set
	End Property
#Region " AddressBO Event "
	'*******************************************************************************
	'Purpose:		Used to know when the party data is being edited
	'Created:	
	'*******************************************************************************
	Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
		' Any change inside the address counts as a change to this child.
		mbDataChanged = True
	End Sub
#End Region

	'---------
	'Updated the address based on the party type
	Private Sub UpdateAddress()
		' Matches ResideWith against the enum names, case-sensitively. Any other text, such as
		' "Both parties", leaves the address as it is but still raises the refresh event.
		Select Case ResideWith
			Case ChildResidesWith.Husband.ToString
				CopyAddress(Address, Manager_.HusbandInfoBO.Address)
			Case ChildResidesWith.Wife.ToString
				CopyAddress(Address, Manager_.WifeInfoBO.Address)
			Case ChildResidesWith.Self.ToString
				' Copying from a new Address empties the child's address fields.
				CopyAddress(Address, New Address)
			Case ChildResidesWith.Other.ToString
				CopyAddress(Address, New Address)
		End Select

		RaiseEvent UserNeedRefresh()
	End Sub

	''' <summary>
	''' Copies field by field into the child's own Address object, so it does not share the source
	''' party's object.
	''' </summary>
	Private Sub CopyAddress(ByVal DestAddress As Address, ByVal SourceAddress As Address)
		With SourceAddress
			DestAddress.Address1 = .Address1
			DestAddress.Address2 = .Address2
			DestAddress.City = .City
			DestAddress.State = .State
			DestAddress.Zip = .Zip
		End With
	End Sub
End Class
