' Holds three parts of a case's data for a CaseManager and writes them out through the manager's
' TextWriter as XML-style elements and attributes. HouseholdIncome and SupportContributionToOther
' each keep an in-memory DataTable keyed by a Guid column. Each one removes blank rows and pads
' back to at least four, so the grid always has empty lines to type into. Edits to the tracked
' columns commit at once and set the manager's dirty flag. Rows can be removed only through Delete
' or ClearDataTable, which raise a flag that the RowDeleting handler checks. EducationalInfo holds
' plain string fields plus a numeric amount and writes them as one element.
Imports System.ComponentModel
Imports System.IO
Imports System.Data.SqlClient
Imports ElbeZa.SupportAZ.Common

Public Class HouseholdIncome
	Implements INotifyPropertyChanged

#Region " Class Level Variables "

	''' <summary>
	''' The table's ColumnChanged and RowDeleting events are handled below, so every edit and every
	''' removal passes through those handlers.
	''' </summary>
	Private WithEvents table_ As DataTable
	Private Manager_ As CaseManager
	''' <summary>
	''' mbNewRec is True only while AddNew builds a row. Deleting is set just before each permitted
	''' removal and cleared again by the RowDeleting handler.
	''' </summary>
	Private mbNewRec, Deleting As Boolean
	Private mbLoadingData As Boolean = False

#End Region

	''' <summary>
	''' Forwards to the owning manager, so the case as a whole is flagged as changed rather than
	''' this part alone.
	''' </summary>
	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property

	Public Property LoadingData() As Boolean
		Get
			Return mbLoadingData
		End Get
		Set(ByVal Value As Boolean)
			mbLoadingData = Value
		End Set
	End Property

	Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	Private Sub NotifyPropertyChanged(ByVal info As String)
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
	End Sub

	''' <summary>
	''' Builds the schema with a Guid primary key, then calls CompleteGroupRows, so a new instance
	''' starts with four blank rows.
	''' </summary>
	Friend Sub New(ByVal Parent As CaseManager)

		Dim PrimaryKeyColumn(0) As DataColumn

		Manager_ = Parent
		'Instantiate our DataTable
		table_ = New DataTable("HouseholdIncome")

		With table_.Columns
			'Creating the Columns
			PrimaryKeyColumn(0) = .Add("HouseholdIncomeID", Type.GetType("System.Guid"))
			.Add("Name", Type.GetType("System.String"))
			.Add("Date of Birth", Type.GetType("System.DateTime"))
			.Add("Relationship to you", Type.GetType("System.String"))
			' Income is typed Object so any entered value is kept as typed. GetAmount reads it as
			' a number when testing for blank, and GetSaveAmount turns it into text for saving.
			.Add("Income", Type.GetType("System.Object"))
		End With

		'Set the primary Key
		table_.PrimaryKey = PrimaryKeyColumn

		Me.CompleteGroupRows()

	End Sub

	Public ReadOnly Property DataTable() As DataTable
		Get
			Return table_
		End Get
	End Property

	''' <summary>
	''' Returns 0 for DBNull or non-numeric input; otherwise the value is implicitly converted to
	''' Long. For example, "abc" gives 0, 1500 gives 1500, and 0.4 rounds to 0, so such an amount
	''' counts as no income in IsBlankRow.
	''' </summary>
	Friend Function GetAmount(ByVal objAmount As Object) As Long
		If objAmount Is System.DBNull.Value Then
			Return 0
		Else
			If Not IsNumeric(objAmount) Then
				Return 0
			Else
				Return objAmount
			End If
		End If
	End Function

	'Function to return the Amount value for saving data
	Friend Function GetSaveAmount(ByVal objAmount As Object) As String
		If objAmount Is System.DBNull.Value Then
			Return ""
		Else
			Return objAmount.ToString
		End If
	End Function

	''' <summary>
	''' A row is blank only when Name and Relationship are empty or whitespace, Date of Birth is
	''' null and Income reads as 0. A DBNull name gives "" through ToString, so it also counts as
	''' empty.
	''' </summary>
	Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean

		Get
			IsBlankRow = False

			If Row.Item("Name").ToString.Trim.Length > 0 Or _
			   Row.Item("Relationship to you").ToString.Trim.Length > 0 Or _
			   Row.IsNull("Date of Birth") = False Or _
			   Me.GetAmount(Row.Item("Income")) <> 0 Then

				IsBlankRow = False
			Else
				IsBlankRow = True
			End If
		End Get

	End Property

	''' <summary>
	''' Removes blanks first and then adds rows up to four. For example, with one filled row and two
	''' blanks, the blanks go and three new rows are added. With six filled rows, 4 - 6 = -2, so the
	''' loop never runs.
	''' </summary>
	Public Sub CompleteGroupRows()

		'Make sure no rows in the grid are blank.
		Me.RemoveEmptyRows()

		'Make sure we have a minimum of four rows to display
		Dim lView As DataView = Me.GetDataView
		Dim lMorerows As Integer = 4 - lView.Count
		Dim lCount As Integer = 0

		For lCount = 1 To lMorerows
			Me.AddNew()
		Next lCount

	End Sub

	''' <summary>
	''' Deletes with CompleteGroup False so each removal does not re-pad the table in the middle of
	''' the sweep.
	''' </summary>
	Private Sub RemoveEmptyRows()

		Dim dr As DataRow
		Dim lView As DataView = Me.GetDataView

		For Each lRowView As DataRowView In lView
			dr = lRowView.Row
			If Me.IsBlankRow(dr) Then
				Me.Delete(dr.Item("HouseholdIncomeID"), False)
			End If
		Next

	End Sub

	''' <summary>
	''' The new row gets a fresh key and empty strings, and its date and income stay DBNull, so
	''' IsBlankRow treats it as blank. The Finally clears mbNewRec even when Rows.Add fails, and the
	''' Catch only rethrows.
	''' </summary>
	Public Function AddNew() As DataRow
		Dim drRow As DataRow = Nothing

		Try
			mbNewRec = True

			drRow = DataTable.NewRow()

			drRow("HouseholdIncomeID") = Guid.NewGuid
			drRow("Name") = ""
			drRow("Relationship to you") = ""

			DataTable.Rows.Add(drRow)

		Catch ex As Exception
			Throw
		Finally
			mbNewRec = False
		End Try

		Return drRow

	End Function

	''' <summary>
	''' Looks the row up by primary key; an unknown ID does nothing. Deleting must be set before
	''' Remove or the RowDeleting handler throws. Passing CompleteGroup True re-pads the table to
	''' four rows afterwards.
	''' </summary>
	Public Sub Delete(ByVal ID As Guid, ByVal CompleteGroup As Boolean)

		Dim drDelete As DataRow

		drDelete = DataTable.Rows.Find(ID)

		If Not drDelete Is Nothing Then
			Deleting = True
			DataTable.Rows.Remove(drDelete)
			If CompleteGroup Then Me.CompleteGroupRows()

		End If

	End Sub

	''' <summary>
	''' Commits all pending row changes so every row state returns to Unchanged.
	''' </summary>
	Public Sub Update()

		table_.AcceptChanges()

	End Sub

	''' <summary>
	''' Outside AddNew, each tracked edit is committed at once with AcceptChanges, so row states do
	''' not accumulate changes between saves.
	''' </summary>
	Protected Sub OnDataChanged()

		Static bSettingValue As Boolean = False

		If bSettingValue Then
			bSettingValue = False
			Exit Sub
		End If

		If mbNewRec Then Exit Sub

		DataTable.AcceptChanges()

	End Sub

	''' <summary>
	''' Returns a new unfiltered view over all rows each time it is called.
	''' </summary>
	Public Function GetDataView() As DataView

		Dim dv As New DataView(DataTable)

		Return dv

	End Function

	''' <summary>
	''' The row count is read once when the loop starts and row 0 is removed that many times. For
	''' example, three rows give three removals at index 0. Deleting is set before each removal
	''' because the handler clears it after every one.
	''' </summary>
	Friend Sub ClearDataTable()

		Dim lcount As Integer = 0

		For lcount = 0 To DataTable.Rows.Count - 1
			Deleting = True
			DataTable.Rows.RemoveAt(0)
		Next lcount

	End Sub

	''' <summary>
	''' Drops blank rows and writes one wrapper element named CompName with a child element per
	''' remaining row. If no rows remain, nothing is written. Afterwards the table is padded back to
	''' four rows for display.
	''' </summary>
	Public Sub SaveData(ByVal CompName As String)

		Dim drPerson As DataRow
		Dim lCount As Integer

		'before save, we will remove all blank rows from our datatable 
		RemoveEmptyRows()

		With Manager_.TextWriter
			If table_.Rows.Count > 0 Then
				With Manager_.TextWriter
					.WriteStartElement(CompName)
					lCount = 0
					For Each drPerson In table_.Rows
						If Not Me.IsBlankRow(drPerson) Then
							lCount += 1
							.WriteStartElement("house_hold_people_w_income_lists")

							.WriteAttributeString("HOUSEHOLDINCOMEID", drPerson.Item("HouseholdIncomeID").ToString)
							' Name and Relationship are passed as Object and converted implicitly
							' to String for the attribute value.
							.WriteAttributeString("name", drPerson.Item("Name"))
							.WriteAttributeString("relationshipwith", drPerson.Item("Relationship to you"))
							.WriteAttributeString("income", GetSaveAmount(drPerson.Item("Income")))
							' The dob attribute is left out when the date is null, whereas income
							' is always written, even when empty. The date is converted with VB's
							' default date-to-string conversion.
							If drPerson.IsNull("Date of Birth") = False Then
								.WriteAttributeString("dob", drPerson.Item("Date of Birth"))
							End If

							.WriteEndElement()
						End If
					Next

					.WriteEndElement()
				End With

			End If
		End With

		Me.CompleteGroupRows()

	End Sub

	''' <summary>
	''' Reacts only to the four data columns, so changes to the key column neither commit nor mark
	''' the case dirty. Each tracked edit commits through OnDataChanged and then sets the manager's
	''' dirty flag.
	''' </summary>
	Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged

		Static bSetting As Boolean = False

		Select Case e.Column.ColumnName

			Case "Name", "Date of Birth", "Relationship to you", "Income"
				If bSetting Then
					bSetting = False
					Exit Sub
				End If
				OnDataChanged()
				Manager_.MarkDirty = True
				Exit Sub

			Case Else

		End Select

	End Sub

	''' <summary>
	''' Refuses any removal not started by Delete or ClearDataTable, such as one made directly from
	''' a bound grid, by cancelling the edit and throwing. The flag is reset after each permitted
	''' removal, so it covers exactly one row.
	''' </summary>
	Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
		If Deleting = False Then
			e.Row.CancelEdit()
			Throw New Exception("To delete a child call Delete method.")
		End If
		Deleting = False
	End Sub

	''' <summary>
	''' Gives display text by column name. "FullName" maps to the Name column, a null date gives "",
	''' Income is formatted by the manager's PrintBO, and any other name gives Nothing.
	''' </summary>
	Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String

		Get
			GetFieldData = Nothing

			Select Case ColName
				Case "FullName"
					GetFieldData = CType(RowView.Item("Name"), String)

				Case "Date of Birth"
					If RowView.Item(ColName) IsNot System.DBNull.Value Then
						GetFieldData = CType(RowView.Item(ColName), Date).ToShortDateString
					Else
						GetFieldData = ""
					End If

				Case "Relationship to you"
					GetFieldData = CType(RowView.Item(ColName), String)

				Case "Income"
					GetFieldData = Manager_.PrintBO.GetPrintAmount(RowView.Item(ColName))

			End Select
		End Get
	End Property

End Class

''' <summary>
''' Follows the same row-management pattern as HouseholdIncome with different columns. Age is typed
''' Object, and the two yes/no columns are Int16 values holding YesNoBlankType, where Blank means
''' unanswered.
''' </summary>
Public Class SupportContributionToOther
	Implements INotifyPropertyChanged

#Region " Class Level Variables "

	Private WithEvents table_ As DataTable
	Private Manager_ As CaseManager
	Private mbNewRec, Deleting As Boolean

#End Region

	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property

	Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	Private Sub NotifyPropertyChanged(ByVal info As String)
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
	End Sub

	Friend Sub New(ByVal Parent As CaseManager)

		Dim PrimaryKeyColumn(0) As DataColumn

		Manager_ = Parent
		'Instantiate our DataTable
		table_ = New DataTable("SupportContribution")

		With table_.Columns
			'Creating the Columns
			PrimaryKeyColumn(0) = .Add("ColSupportContributionToOtherID", Type.GetType("System.Guid"))
			.Add("Name", Type.GetType("System.String"))
			.Add("Age", Type.GetType("System.Object"))
			.Add("Relationship to you", Type.GetType("System.String"))
			.Add("ResideWith", Type.GetType("System.Int16"))
			.Add("Court Order to Support", Type.GetType("System.Int16"))
		End With

		'Set the primary Key
		table_.PrimaryKey = PrimaryKeyColumn

		Me.CompleteGroupRows()

	End Sub

	Public ReadOnly Property DataTable() As DataTable
		Get
			Return table_
		End Get
	End Property

	Friend Function GetAmount(ByVal objAmount As Object) As Long
		If objAmount Is System.DBNull.Value Then
			Return 0
		Else
			If Not IsNumeric(objAmount) Then
				Return 0
			Else
				Return objAmount
			End If
		End If
	End Function

	'Function to return the Amount value for saving data
	Friend Function GetSaveAmount(ByVal objAmount As Object) As String
		If objAmount Is System.DBNull.Value Then
			Return ""
		Else
			Return objAmount.ToString
		End If
	End Function

	Public Function GetDataView() As DataView

		Dim dv As New DataView(DataTable)

		Return dv

	End Function

	Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean

		Get
			IsBlankRow = False

			' Each yes/no value is compared as a string against the enum value, so VB converts
			' between them for the comparison. A row stays blank only while both answers equal
			' Blank.
			If Row.Item("Name").ToString.Trim.Length > 0 Or _
			   Me.GetAmount(Row.Item("Age")) <> 0 Or _
			   Row.Item("Relationship to you").ToString.Trim.Length > 0 Or _
			   Row.Item("ResideWith").ToString <> YesNoBlankType.Blank Or _
			   Row.Item("Court Order to Support").ToString <> YesNoBlankType.Blank Then

				IsBlankRow = False
			Else
				IsBlankRow = True

			End If
		End Get

	End Property

	Public Sub CompleteGroupRows()

		'Make sure no rows in the grid are blank.
		Me.RemoveEmptyRows()

		'Make sure we have a minimum of four rows to display
		Dim lView As DataView = Me.GetDataView
		Dim lMorerows As Integer = 4 - lView.Count
		Dim lCount As Integer = 0

		For lCount = 1 To lMorerows
			Me.AddNew()
		Next lCount

	End Sub

	Private Sub RemoveEmptyRows()

		Dim dr As DataRow
		Dim lView As DataView = Me.GetDataView

		For Each lRowView As DataRowView In lView
			dr = lRowView.Row
			If Me.IsBlankRow(dr) Then
				Me.Delete(dr.Item("ColSupportContributionToOtherID"), False)
			End If
		Next

	End Sub

	Public Function AddNew() As DataRow
		Dim drRow As DataRow = Nothing

		Try
			mbNewRec = True

			drRow = DataTable.NewRow()

			drRow("ColSupportContributionToOtherID") = Guid.NewGuid
			drRow("Name") = ""
			drRow("Relationship to you") = ""
			' Both yes/no columns start at Blank so the new row passes IsBlankRow and can be
			' removed as empty.
			drRow("ResideWith") = YesNoBlankType.Blank
			drRow("Court Order to Support") = YesNoBlankType.Blank

			DataTable.Rows.Add(drRow)

		Catch ex As Exception
			Throw
		Finally
			mbNewRec = False
		End Try

		Return drRow

	End Function

	Public Sub Delete(ByVal ID As Guid, ByVal CompleteGroup As Boolean)

		Dim drDelete As DataRow

		drDelete = DataTable.Rows.Find(ID)

		If Not drDelete Is Nothing Then
			Deleting = True
			DataTable.Rows.Remove(drDelete)
			If CompleteGroup Then Me.CompleteGroupRows()

		End If

	End Sub

	Public Sub Update()

		table_.AcceptChanges()

	End Sub

	Protected Sub OnDataChanged()

		Static bSettingValue As Boolean = False

		If bSettingValue Then
			bSettingValue = False
			Exit Sub
		End If

		If mbNewRec Then Exit Sub

		DataTable.AcceptChanges()

	End Sub

	''' <summary>
	''' Filters on the key's string form, so the view holds at most one row. The parameterless
	''' overload above is the one used for removing and padding rows.
	''' </summary>
	Public Function GetDataView(ByVal SupportContributionToOtherID As Guid) As DataView

		Dim strFilter As String = ""
		Dim dv As New DataView(DataTable)

		strFilter = "ColSupportContributionToOtherID = '" & _
				  SupportContributionToOtherID.ToString & "'"

		dv.RowFilter = strFilter

		Return dv

	End Function

	Friend Sub ClearDataTable()

		Dim lcount As Integer = 0

		For lcount = 0 To DataTable.Rows.Count - 1
			Deleting = True
			DataTable.Rows.RemoveAt(0)
		Next lcount

	End Sub

	Public Sub SaveData(ByVal CompName As String)

		Dim drPerson As DataRow
		Dim lCount As Integer

		'before save, we will remove all blank rows from our datatable 
		RemoveEmptyRows()

		With Manager_.TextWriter
			If table_.Rows.Count > 0 Then
				With Manager_.TextWriter
					.WriteStartElement(CompName)
					lCount = 0
					For Each drPerson In table_.Rows
						If Not Me.IsBlankRow(drPerson) Then
							lCount += 1
							.WriteStartElement("support_contribution_for_other_list")

							.WriteAttributeString("SupportContributionToOtherID", drPerson.Item("ColSupportContributionToOtherID").ToString)
							.WriteAttributeString("name", drPerson.Item("Name"))
							' Age goes through GetSaveAmount, so a null age is written as an empty
							' attribute.
							.WriteAttributeString("age", GetSaveAmount(drPerson.Item("Age")))
							.WriteAttributeString("relationshipwith", drPerson.Item("Relationship to you"))
							' The stored Int16 is written as its number, not as the enum name.
							.WriteAttributeString("residewithyou", drPerson.Item("ResideWith"))
							.WriteAttributeString("courtordertosupport", drPerson.Item("Court Order to Support"))

							.WriteEndElement()
						End If
					Next

					.WriteEndElement()
				End With

			End If
		End With

		Me.CompleteGroupRows()

	End Sub

	Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged

		Static bSetting As Boolean = False

		Select Case e.Column.ColumnName

			Case "Name", "Age", "Relationship to you", "ResideWith", "Court Order to Support"
				If bSetting Then
					bSetting = False
					Exit Sub
				End If
				OnDataChanged()
				Manager_.MarkDirty = True
				Exit Sub

			Case Else

		End Select

	End Sub

	Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
		If Deleting = False Then
			e.Row.CancelEdit()
			Throw New Exception("To delete a child call Delete method.")
		End If
		Deleting = False
	End Sub

	Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String

		Get
			GetFieldData = Nothing

			Select Case ColName

				Case "Name"
					GetFieldData = CType(RowView.Item(ColName), String)

				' A null age is shown as "0" rather than left empty.
				Case "Age"
					If RowView.Item(ColName) IsNot System.DBNull.Value Then
						GetFieldData = CType(RowView.Item(ColName), String)
					Else
						GetFieldData = CType(0, String)
					End If

				Case "Relationship to you"
					GetFieldData = RowView.Item(ColName).ToString

				' The stored Int16 is cast to YesNoBlankType, and the enum member's name is
				' returned.
				Case "ResideWith", "Court Order to Support"
					GetFieldData = CType(RowView.Item(ColName), YesNoBlankType).ToString

			End Select
		End Get
	End Property

End Class

''' <summary>
''' Holds one education entry. Each setter marks the case dirty only when the value actually
''' changes. The year is kept in a SupportAZNumericAmount, which writes its own attribute.
''' </summary>
Public Class EducationalInfo

	Private Name_, TimeThere_ As String
	Private WithEvents YearOfLastAttendance_ As SupportAZNumericAmount
	Private Degreeearned_ As String
	Private Manager_ As CaseManager
	Private EduInfoType_ As EducationalInfoGroup

	Public Sub New(ByVal Manager As CaseManager, ByVal type As EducationalInfoGroup)
		Name_ = ""
		TimeThere_ = ""
		Degreeearned_ = ""
		Manager_ = Manager
		EduInfoType_ = type
		' The year amount is built with the same manager, so it can take part in that manager's
		' save.
		YearOfLastAttendance_ = New SupportAZNumericAmount(Manager_)
	End Sub

	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property

	Public Property Name() As String
		Get
			Return Name_
		End Get
		Set(ByVal Value As String)
			' VB string comparison treats Nothing and "" as equal, so setting Nothing over an
			' empty name neither marks the case dirty nor stores the Nothing.
			If Name_ <> Value Then
				MarkDirty = True
				Name_ = Value
			End If
		End Set
	End Property

	Public Property Degreeearned() As String
		Get
			Return Degreeearned_
		End Get
		Set(ByVal Value As String)
			If Degreeearned_ <> Value Then
				MarkDirty = True
				Degreeearned_ = Value
			End If
		End Set
	End Property

	Public ReadOnly Property YearOfLastAttendance() As SupportAZNumericAmount
		Get
			Return YearOfLastAttendance_
		End Get
	End Property

	Public Property TimeThere() As String
		Get
			Return TimeThere_
		End Get
		Set(ByVal Value As String)
			If TimeThere_ <> Value Then
				MarkDirty = True
				TimeThere_ = Value
			End If
		End Set
	End Property

	''' <summary>
	''' Writes through the writer of the passed Manager. SaveAttribute must run after
	''' WriteStartElement and before WriteEndElement so that the year lands on this element rather
	''' than on its parent.
	''' </summary>
	Public Sub Save(ByVal Manager As CaseManager, ByVal Type As String)

		With Manager.TextWriter
			'Place a start element
			.WriteStartElement(Type)

			'Write the required attributes
			.WriteAttributeString("edu_name", Name)
			.WriteAttributeString("edu_time_there", TimeThere)
			.WriteAttributeString("edu_degree_earned", Degreeearned)
			YearOfLastAttendance.SaveAttribute("edu_year_last_attendance")
			.WriteEndElement()
		End With
	End Sub

End Class
