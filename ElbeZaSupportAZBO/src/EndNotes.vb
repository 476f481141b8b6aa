''' <summary>
''' Keeps endnote text keyed by a link ID in one DataTable and, while a document prints, builds a
''' second table of numbered notes in the order they are referenced. Rows enter the note table only
''' through AddNewRow, which raises a flag that the TableNewRow handler requires, and leave it only
''' after DeleteRow has been set, which the RowDeleting handler checks and then clears.
''' GetIndexValue assigns the next number from a running counter and copies the note to the print
''' table; ClearPrintDataTable empties that table and resets the counter for the next run. Edits
''' mark the owning CaseManager dirty, and Save writes the notes as XML through the manager's
''' writer.
''' </summary>
Public Class EndNotes
    Protected WithEvents table_ As System.Data.DataTable
    Protected WithEvents PrintTable_ As System.Data.DataTable
    Private Note_ As String = ""
    Private LinkID_ As String = ""
    Private GlobalIndex_ As Integer = 0
    Private mbNewRec As Boolean
    Private Deleting As Boolean
    Private PrintEndNotes_ As Boolean = True
    Private CaseManager_ As CaseManager

    Public Event OnTotalsChanged()

    Public Property Note() As String
        Get
            Return Note_
        End Get
        Set(ByVal Value As String)
            Note_ = Value
        End Set
    End Property

    Public ReadOnly Property LinkID() As String
        Get
            Return LinkID_
        End Get
    End Property

    Public ReadOnly Property GlobalIndex() As Integer
        Get
            Return GlobalIndex_
        End Get
    End Property

    Public Property PrintEndNotes() As Boolean
        Get
            Return PrintEndNotes_
        End Get
        Set(ByVal Value As Boolean)
            If PrintEndNotes_ <> Value Then
                PrintEndNotes_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Both tables get a one-column primary key, LinkID for notes and Index for print rows, which
    ''' is what lets Rows.Find look rows up by those values.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)
        Dim PrimaryKey(0) As DataColumn

        CaseManager_ = Parent

        table_ = New System.Data.DataTable("EndNotes")
        With table_.Columns
            PrimaryKey(0) = .Add("LinkID", System.Type.GetType("System.String"))
            .Add("Note", System.Type.GetType("System.String"))
        End With
        table_.PrimaryKey = PrimaryKey

        PrintTable_ = New System.Data.DataTable("PrintEndNotes")
        With PrintTable_.Columns
            PrimaryKey(0) = .Add("Index", System.Type.GetType("System.Int32"))
            .Add("Note", System.Type.GetType("System.String"))
        End With
        PrintTable_.PrimaryKey = PrimaryKey
    End Sub

    ''' <summary>
    ''' Any edit to either column flags the case for saving.
    ''' </summary>
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles table_.ColumnChanged
        Static Changing As Boolean = False

        Select Case e.Column.ColumnName
            Case "Note", "LinkID"
                CaseManager_.MarkDirty = True
        End Select
    End Sub

    ''' <summary>
    ''' Rows.Remove raises this event, and throwing here stops the removal; a deletion goes through
    ''' only after Delete, ClearDataTable or DeletePrintRow has set DeleteRow. The flag is cleared
    ''' after each deletion, so every removal needs its own DeleteRow = True.
    ''' </summary>
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As DataRowChangeEventArgs) Handles table_.RowDeleting
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete an EndNote call Delete method.")
        End If

        CaseManager_.MarkDirty = True
        Deleting = False
    End Sub

    ''' <summary>
    ''' NewRow raises this event; it throws unless AddNewRow has set mbNewRec. Filling both columns
    ''' with empty strings means a new row's Note never holds DBNull when CStr reads it.
    ''' </summary>
    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs) Handles table_.TableNewRow
        If Not mbNewRec Then
            Throw New Exception("Call Add New Function")
        End If

        With e.Row
            .Item("LinkID") = ""
            .Item("Note") = ""
        End With

        CaseManager_.MarkDirty = True
    End Sub

    ''' <summary>
    ''' Default indexer.
    ''' </summary>
    Default Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            Dim NoteText As String
            Dim IsBlank As Boolean = False

            NoteText = ""

            If NoteText.Trim().Length > 0 Then
                IsBlank = False
            Else
                IsBlank = True
            End If

            Return IsBlank
        End Get
    End Property

    Friend ReadOnly Property DataTable() As System.Data.DataTable
        Get
            Return table_
        End Get
    End Property

    Public Function AddNew() As DataRow
        Return AddNewRow()
    End Function

    ''' <summary>
    ''' An unknown ID does nothing.
    ''' </summary>
    Public Sub Delete(ByVal ID As String)
        Dim Row As DataRow = DataTable.Rows.Find(ID)

        If Not Row Is Nothing Then
            DeleteRow = True
            DataTable.Rows.Remove(Row)
        End If
    End Sub

    ''' <summary>
    ''' Blank or whitespace text deletes an existing note. An unknown LinkID is always added as a
    ''' new note, even when the text is blank.
    ''' </summary>
    Public Sub Update(ByVal LinkID As String, ByVal Note As String)
        Try
            Dim Row As DataRow = DataTable.Rows.Find(LinkID)

            If Not Row Is Nothing Then
                If Note.Trim().Length = 0 Then
                    Delete(LinkID)
                Else
                    Row("Note") = Note
                End If
            Else
                AddNewEndNote(LinkID, Note)
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub AddNewEndNote(ByVal LinkID As String, ByVal Note As String)
        Dim Row As DataRow = Nothing

        Row = AddNewRow()
        Row("LinkID") = LinkID
        Row("Note") = Note
    End Sub

    ''' <summary>
    ''' Returns an empty string when no note has this LinkID.
    ''' </summary>
    Public Function GetNote(ByVal LinkID As String) As String
        Dim NoteText As String = ""

        Try
            Dim Row As DataRow = DataTable.Rows.Find(LinkID)

            If Not Row Is Nothing Then
                NoteText = CStr(Row("Note"))
            End If
        Catch ex As Exception
            Throw
        End Try

        Return NoteText
    End Function

    ''' <summary>
    ''' A new row enters with an empty LinkID, and because LinkID is the primary key, a second such
    ''' row cannot be added until the first gets its own ID. Finally clears mbNewRec even if Add
    ''' throws, so later direct NewRow calls are still refused.
    ''' </summary>
    Protected Function AddNewRow() As DataRow
        Dim Row As DataRow = Nothing

        Try
            mbNewRec = True
            Row = DataTable.NewRow()
            DataTable.Rows.Add(Row)
        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try

        Return Row
    End Function

    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal Value As Boolean)
            Deleting = Value
        End Set
    End Property

    Private Sub OnDataChanged(ByVal e As DataColumnChangeEventArgs)
        Static Busy As Boolean = False

        If Busy Then
            Busy = False
        ElseIf Not mbNewRec Then
            DataTable.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' The loop bound is read once, so removing row 0 Count times empties the table, and DeleteRow
    ''' is set again before each removal because the RowDeleting handler clears it.
    ''' </summary>
    Public Sub ClearDataTable()
        Dim i As Integer

        For i = 0 To DataTable.Rows.Count - 1
            DeleteRow = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    ''' <summary>
    ''' Returns "" when printing is off, the LinkID is unknown or the note is blank. Otherwise it
    ''' numbers the note, e.g. three notes referenced in turn give "(1)", "(2)" and "(3)".
    ''' Referencing the same LinkID twice gives two numbers and two print rows.
    ''' </summary>
    Public Function GetIndexValue(ByVal LinkID As String) As String
        Dim IndexValue As Object = ""

        Try
            If CaseManager_.EndNotes.PrintEndNotes Then
                Dim Row As DataRow = DataTable.Rows.Find(LinkID)

                If Not Row Is Nothing AndAlso Row("Note").ToString().Trim().Length > 0 Then
                    GlobalIndex_ = GlobalIndex_ + 1

                    Dim PrintRow As DataRow = Nothing

                    PrintRow = AddNewPrintRow()
                    PrintRow("Index") = GlobalIndex_
                    PrintRow("Note") = Row("Note")

                    IndexValue = "(" + GlobalIndex_.ToString() + ")"
                End If
            End If
        Catch ex As Exception
            Throw
        End Try

        Return CStr(IndexValue)
    End Function

    Public Function IsEmpty() As Boolean
        Return (DataTable.Rows.Count = 0)
    End Function

    Public Function IsPrintDataTableEmpty() As Boolean
        Return (PrintDataTable.Rows.Count = 0)
    End Function

    Public ReadOnly Property PrintDataTable() As System.Data.DataTable
        Get
            Return PrintTable_
        End Get
    End Property

    ''' <summary>
    ''' Adding a print row raises PrintTable__TableNewRow, which fills defaults and marks the case
    ''' dirty.
    ''' </summary>
    Protected Function AddNewPrintRow() As DataRow
        Dim Row As DataRow = Nothing

        Try
            Row = PrintDataTable.NewRow()
            PrintDataTable.Rows.Add(Row)
        Catch ex As Exception
            Throw
        Finally
        End Try

        Return Row
    End Function

    Public Sub DeletePrintRow(ByVal ID As String)
        Dim Row As DataRow = PrintDataTable.Rows.Find(ID)

        If Not Row Is Nothing Then
            DeleteRow = True
            PrintDataTable.Rows.Remove(Row)
            DeleteRow = False
        End If
    End Sub

    ''' <summary>
    ''' Index starts at -1 until GetIndexValue gives the row its number.
    ''' </summary>
    Private Sub PrintTable__TableNewRow(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs) Handles PrintTable_.TableNewRow
        With e.Row
            .Item("Index") = -1
            .Item("Note") = ""
        End With

        CaseManager_.MarkDirty = True
    End Sub

    ''' <summary>
    ''' Resetting GlobalIndex_ makes numbering restart at 1 on the next GetIndexValue call.
    ''' </summary>
    Public Sub ClearPrintDataTable()
        Dim i As Integer

        For i = 0 To PrintDataTable.Rows.Count - 1
            PrintDataTable.Rows.RemoveAt(0)
        Next

        GlobalIndex_ = 0
    End Sub

    ''' <summary>
    ''' Writes nothing when there are no notes, so the PrintEndNotes setting is saved only together
    ''' with at least one note. CStr writes the flag as "True" or "False".
    ''' </summary>
    Public Sub Save()
        If table_.Rows.Count > 0 Then
            Dim TextWriter As Xml.XmlTextWriter = CaseManager_.TextWriter

            TextWriter.WriteStartElement("endnotes")
            TextWriter.WriteAttributeString("printendnote", CStr(PrintEndNotes))

            For Each Row As DataRow In table_.Rows
                TextWriter.WriteStartElement("endnote")
                TextWriter.WriteAttributeString("LinkID", CStr(Row("LinkID")))
                TextWriter.WriteAttributeString("Note", CStr(Row("Note")))
                TextWriter.WriteEndElement()
            Next

            TextWriter.WriteEndElement()
            TextWriter = Nothing
        End If
    End Sub
End Class
