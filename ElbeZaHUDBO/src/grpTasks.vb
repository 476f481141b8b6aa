' Keeps a file's task list in an in-memory DataTable, filled one row at a time, copied from a
' master task list fetched through a data server, or rebuilt from saved values through the
' detailed AddNew, and written out as XML by Save. Two flags, set only around the sanctioned table
' calls, let the table event handlers tell those calls apart from direct use of the table. Column
' edits mark the file modified through the parent Purchase's manager unless that manager is
' loading data, and the same manager supplies the XML writer.
Option Explicit On 

Imports ElbeZa.HUD.Common

'********************************************** BIZ OBJECT *********************************************
'**** Name		grpTasks
'**** Purpose	Tasks class
'**** Created	8/16/05
'*************************************************************************************************
''' <summary>
''' Holds the file's tasks in a DataTable keyed by TaskID. Rows may only be created through AddNew
''' or Insert and removed through Delete or ClearDataTable; the table event handlers below throw
''' otherwise.
''' </summary>
Public Class grpTasks

	Private ParentBO_ As Purchase

	Protected WithEvents table_ As DataTable

	''' <summary>
	''' True only while AddNew or Insert runs; TableNewRow, raised by NewRow, checks it, and each
	''' Finally block resets it even when a step throws.
	''' </summary>
	Private mbNewRec As Boolean = False

	''' <summary>
	''' Set just before each single removal and cleared by the RowDeleting handler, so one setting
	''' allows exactly one row to go.
	''' </summary>
	Private Deleting As Boolean

	Friend Sub New(ByVal Parent As Purchase)
		Const KeyCount As Integer = 0
		Dim Col As DataColumn
		' With KeyCount 0 the array has one slot, so TaskID alone is the primary key, which Delete
		' relies on through Rows.Find.
		Dim pks(KeyCount) As DataColumn
		Dim Cols As DataColumnCollection
		ParentBO_ = Parent

		table_ = New DataTable("Tasks")

		Cols = table_.Columns

		pks(0) = Cols.Add("TaskID", Type.GetType("System.Guid"))
		Col = Cols.Add("Description", Type.GetType("System.String"))
		Col.MaxLength = 100
        Col = Cols.Add("Assigned", Type.GetType("System.String"))
        Col.MaxLength = 60
		Cols.Add("TaskPriorityTypeID", Type.GetType("System.Int16"))
		Cols.Add("CaseTypeID", Type.GetType("System.Int16"))
		Cols.Add("Status", Type.GetType("System.Boolean"))
		Col = Cols.Add("Notes", Type.GetType("System.String"))
		Col.MaxLength = 100
		Cols.Add("DueDate", Type.GetType("System.DateTime"))

		Cols = Nothing
		table_.PrimaryKey = pks
	End Sub


	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			ParentBO_.Manager.MarkDirty = Value
		End Set
	End Property

	Private ReadOnly Property DataTable() As DataTable
		Get
			Return table_
		End Get
	End Property

	Public Function AddNew(ByVal Type As Constants.CaseType) As DataRow
		' Defaults are a fresh Guid, empty text, medium priority, no due date and Status False.
		Return AddNew(System.Guid.NewGuid.ToString, "", "", Constants.TaskPriorityType.Medium, Type, "", False, "")
	End Function

	Public Function Insert(ByVal Type As Constants.CaseType, ByVal position As Integer) As DataRow
		Dim dr As DataRow
		dr = Nothing
		Try
			mbNewRec = True
			' NewRow raises TableNewRow, which fills its own defaults; the assignments below
			' overwrite them, and DueDate is left DBNull.
			dr = DataTable.NewRow()

			' The row is placed before its values are set; a position past the end appends it.
			DataTable.Rows.InsertAt(dr, position)

			With dr
				.Item("TaskID") = System.Guid.NewGuid
				.Item("Description") = ""
                .Item("Assigned") = ""
				.Item("TaskPriorityTypeID") = Constants.TaskPriorityType.Medium
				.Item("CaseTypeID") = Type
				.Item("Status") = False
				.Item("Notes") = ""
			End With
		Catch ex As Exception
			' Rethrown as is so the caller sees the original error, while Finally still clears the
			' flag.
			Throw
		Finally
			mbNewRec = False
		End Try
		Return dr
	End Function

	Friend Function AddNew( _
						   ByVal TaskID As String, _
						   ByVal Description As String, _
                           ByVal Assigned As String, _
						   ByVal TaskPriorityType As Constants.TaskPriorityType, _
						   ByVal Type As Constants.CaseType, _
						   ByVal DueDate As String, _
						   ByVal Status As Boolean, _
						   ByVal Notes As String _
						   ) As DataRow

		Dim dr As DataRow
		dr = Nothing
		Try
			mbNewRec = True
			dr = DataTable.NewRow()
			' Because the row is already in the table, each assignment below raises ColumnChanged
			' and marks the file dirty unless loading.
			DataTable.Rows.Add(dr)
			With dr
				.Item("TaskID") = TaskID
				.Item("Description") = Description
                .Item("Assigned") = Assigned
				.Item("TaskPriorityTypeID") = TaskPriorityType
				.Item("CaseTypeID") = Type
				' A blank due date leaves the column DBNull, which Save then omits.
				If DueDate.Trim.Length > 0 Then
					.Item("DueDate") = DueDate
				End If
				.Item("Status") = Status
				.Item("Notes") = Notes
			End With
		Catch ex As Exception
			Throw
		Finally
			mbNewRec = False
		End Try
		Return dr
	End Function

	Public Sub Delete(ByVal ID As System.Guid)
		Dim dr As DataRow

        ' Looks up by the TaskID primary key; an unknown ID changes nothing.
        dr = DataTable.Rows.Find(ID)

        If Not dr Is Nothing Then
            Deleting = True
            DataTable.Rows.Remove(dr)
        End If
	End Sub

    Public Function GetDataView() As System.Data.DataView
        Dim sFilter As String = ""
        Return New System.Data.DataView(DataTable)

    End Function

    Public Function GetDataTable() As DataTable

        Return DataTable

    End Function

    Public Sub GetMasterTasks(ByVal userDataServer As ElbeZa.Data.IDataServer, ByVal Type As Constants.FileType)
        Dim sAssign As String
        Dim dtDueDate As String
        Dim sMasTasksDataTable As DataTable
        Dim sNotes As String
        Dim masterTsk As MasterTask
        ' Without a data server the current tasks are kept; otherwise they are cleared first, and
        ' each master row is copied with a new TaskID and with DBNull due date, assignee or notes
        ' turned into empty strings.
        If Not (userDataServer Is Nothing) Then
            ClearDataTable()
            masterTsk = New MasterTask(userDataServer, Type)
            sMasTasksDataTable = masterTsk.DataTable

            For Each dr As DataRow In sMasTasksDataTable.Rows
                dtDueDate = ""
                If Not dr("DueDate") Is DBNull.Value Then
                    dtDueDate = dr("DueDate")
                End If
                sAssign = ""
                If Not dr("Assigned") Is DBNull.Value Then
                    sAssign = dr("Assigned")
                End If
                sNotes = ""
                If Not dr("Notes") Is DBNull.Value Then
                    sNotes = dr("Notes")
                End If

                AddNew(System.Guid.NewGuid.ToString, dr("Description"), sAssign, dr("TaskPriorityTypeID"), dr("CaseTypeID"), dtDueDate, dr("Status"), sNotes)
            Next
        End If
    End Sub

	Friend Sub ClearDataTable()
		Dim i As Integer
		' The count is read once, so with 3 rows the loop runs 3 times, each pass removing
		' whatever row is first; the flag is set every pass because the handler clears it.
		For i = 0 To DataTable.Rows.Count - 1
			Deleting = True
			DataTable.Rows.RemoveAt(0)
		Next
	End Sub

    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        ' Rows built while a file is loading do not count as user changes.
        If Not ParentBO_.Manager.LoadingData Then
            ParentBO_.Manager.MarkDirty = True  'Sets the File as modified
        End If
    End Sub

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        If Deleting = False Then
            ' Any removal not preceded by the flag is undone and rejected.
            e.Row.CancelEdit()
            Throw New Exception("To delete a Task call Delete method.")
        End If

        ' Cleared so the next removal must again come through Delete or ClearDataTable.
        Deleting = False
    End Sub

    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        If Not mbNewRec Then
            Throw New Exception("Call Add New Function")
        End If

        With e.Row
            .Item("TaskID") = System.Guid.NewGuid
            .Item("Description") = ""
            .Item("Assigned") = ""
            ' These literal defaults are overwritten by AddNew and Insert.
            .Item("TaskPriorityTypeID") = 1
            .Item("CaseTypeID") = 1
            .Item("Status") = 0
            .Item("Notes") = ""
        End With
    End Sub

    Friend Sub Save()
        Dim Writer As System.Xml.XmlTextWriter
        Dim iCount As Integer
        Dim sNode As String
        Dim dr As DataRow
        Writer = ParentBO_.Manager.TextWriter

        ' An empty table writes no tasks element at all.
        If table_.Rows.Count > 0 Then
            With ParentBO_.Manager.TextWriter
                .WriteStartElement("tasks")

                iCount = 0
                For Each dr In table_.Rows
                    iCount = iCount + 1
                    ' Child elements are numbered in row order, so the third row is written as
                    ' "tasks3".
                    sNode = "tasks" & iCount.ToString
                    .WriteStartElement(sNode)
                    .WriteAttributeString("TaskID", dr.Item("TaskID").ToString)
                    .WriteAttributeString("Description", dr.Item("Description").ToString)
                    .WriteAttributeString("Assigned", dr.Item("Assigned").ToString)
                    ' These values are passed unconverted and rely on Visual Basic's implicit
                    ' conversion to String.
                    .WriteAttributeString("TaskPriorityTypeID", dr.Item("TaskPriorityTypeID"))
                    .WriteAttributeString("CaseTypeID", dr.Item("CaseTypeID"))
                    If Not (dr("DueDate") Is DBNull.Value) Then
                        .WriteAttributeString("DueDate", dr.Item("DueDate"))
                    End If
                    .WriteAttributeString("Status", dr.Item("Status").ToString)
                    .WriteAttributeString("Notes", dr.Item("Notes").ToString)
                    .WriteEndElement()
                Next
                .WriteEndElement()
            End With
        End If
        Writer = Nothing
    End Sub

End Class
