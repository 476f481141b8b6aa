' Keeps the end notes of a case as rows of a DataTable keyed by LinkID, and builds a second table
' of numbered notes while a document prints. Rows may only be added through AddNewRow and removed
' through Delete or ClearDataTable: each sets a flag that the TableNewRow or RowDeleting handler
' checks, and the handler throws when a row arrives or leaves any other way. Edits to Note or
' LinkID, added or deleted rows and changes to PrintEndNotes mark the owning CaseManager dirty.
' During printing, GetIndexValue numbers each non-blank note in call order into the print table,
' and ClearPrintDataTable restarts that numbering for the next pass.
Imports System.Xml

Public Class EndNotes

#Region " Data Members "
  '----------------
  Protected WithEvents table_ As DataTable
  ''' <summary>
  ''' Numbered copies of the notes made while printing, keyed by the Int32 Index column; Save does
  ''' not write this table.
  ''' </summary>
  Protected WithEvents PrintTable_ As DataTable
  Private Note_ As String = ""
  Private LinkID_ As String = ""
  ''' <summary>
  ''' Last number handed out by GetIndexValue; ClearPrintDataTable sets it back to 0.
  ''' </summary>
  Private GlobalIndex_ As Integer = 0

  ''' <summary>
  ''' True only while AddNewRow runs, so table__TableNewRow accepts the row it is creating.
  ''' </summary>
  Private mbNewRec As Boolean
  ''' <summary>
  ''' One-shot permission for table__RowDeleting, set through DeleteRow and cleared by the handler
  ''' once a permitted removal goes through.
  ''' </summary>
  Private Deleting As Boolean
  '----------------
  Private PrintEndNotes_ As Boolean = True
  Private CaseManager_ As CaseManager
  '----------------
  'Indicates whether case status needs to be refreshed.
  Private mbNeedStatusRefresh As Boolean = False
#End Region

#Region " Event Handlers "
  Public Event OnTotalsChanged()
#End Region

#Region " Properties "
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
#End Region

#Region " Table Events "
  Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
    Static bIgnoreColumnChange As Boolean = False
    Dim ColumnName As String = e.Column.ColumnName

    ' Only the two stored columns mark the case dirty, and the table has no other columns.
    Select Case ColumnName
      Case "Note", "LinkID"
        CaseManager_.MarkDirty = True
    End Select

  End Sub

  Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
    ' A removal not preceded by DeleteRow = True is rolled back and refused. A permitted removal
    ' uses up the flag, so each setting of DeleteRow allows exactly one removal.
    If Not Deleting Then
      e.Row.CancelEdit()
      Throw New Exception("To delete an EndNote call Delete method.")
    Else
      CaseManager_.MarkDirty = True
      Deleting = False
    End If
  End Sub

  Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
    If Not mbNewRec Then 'May be direct call to NewRow method of DataTable
      Throw New Exception("Call Add New Function")
    End If

    'Mark the case as modified.
    With e.Row
      ' Defaults keep both columns non-null. LinkID, the primary key, holds "" until the caller
      ' sets the real value after the row has been added.
      .Item("LinkID") = ""
      .Item("Note") = ""
    End With

    CaseManager_.MarkDirty = True
  End Sub
#End Region

#Region " Functions "

  Default Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
    Get
      Dim BlankRow As Boolean = False
      Dim FirstName As String = ""

      If FirstName.Trim.Length > 0 Then
        BlankRow = False
      Else
        BlankRow = True
      End If

      Return BlankRow
    End Get
  End Property

#End Region

#Region " EndNotes "
  Friend ReadOnly Property DataTable() As DataTable
    Get
      Return table_
    End Get
  End Property

  Public Function AddNew() As DataRow
    Return AddNewRow()
  End Function

  ''' <summary>
  ''' Looks the row up by primary key, and an unknown ID does nothing. The flag is set right before
  ''' Remove so the RowDeleting handler lets this removal through.
  ''' </summary>
  Public Sub Delete(ByVal ID As String)
    Dim Row As DataRow = DataTable.Rows.Find(ID)

    If Not Row Is Nothing Then
      DeleteRow = True
      DataTable.Rows.Remove(Row)
    End If
  End Sub

  ''' <summary>
  ''' Upserts by LinkID. An existing row gets the new note, or is deleted when the note is blank or
  ''' whitespace. An unknown LinkID always gets a new row, even when the note is blank.
  ''' </summary>
  Public Sub Update(ByVal LinkID As String, ByVal Note As String)
    Try
      Dim Row As DataRow = DataTable.Rows.Find(LinkID)

      If Not Row Is Nothing Then
        If Note.Trim.Length = 0 Then
          'Delete Row
          Delete(LinkID)
          Exit Sub
        Else
          Row.Item("Note") = Note
        End If
      Else
        'Add a new end note
        AddNewEndNote(LinkID, Note)
      End If

    Catch Exp As Exception
      Throw
    End Try
  End Sub

  ''' <summary>
  ''' The row enters the table with the empty defaults from table__TableNewRow and only then takes
  ''' its LinkID and Note; each assignment marks the case dirty again.
  ''' </summary>
  Private Sub AddNewEndNote(ByVal LinkID As String, ByVal Note As String)
    Dim NewRow As DataRow = Nothing
    NewRow = AddNewRow()

    NewRow("LinkID") = LinkID
    NewRow("Note") = Note
  End Sub

  ''' <summary>
  ''' Returns "" when LinkID has no row.
  ''' </summary>
  Public Function GetNote(ByVal LinkID As String) As String
    Dim Note As String = ""
    Try
      Dim Row As DataRow = DataTable.Rows.Find(LinkID)

      If Not Row Is Nothing Then
        Note = CType(Row.Item("Note"), String)
      End If

    Catch Exp As Exception
      Throw
    End Try
    Return Note
  End Function

  ''' <summary>
  ''' The only accepted way to create an end note row. mbNewRec is raised around NewRow so
  ''' table__TableNewRow accepts it, and Finally lowers it even if Add throws, so a later direct
  ''' NewRow is still refused.
  ''' </summary>
  Protected Function AddNewRow() As DataRow
    Dim NewRow As DataRow = Nothing

    Try
      mbNewRec = True
      NewRow = DataTable.NewRow()
      DataTable.Rows.Add(NewRow)

    Catch Exp As Exception
      Throw

    Finally
      mbNewRec = False

    End Try
    Return NewRow
  End Function

  Protected WriteOnly Property DeleteRow() As Boolean
    Set(ByVal Value As Boolean)
      Deleting = Value
    End Set
  End Property

  Private Sub OnDataChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
    Static bIgnoreColumnChange As Boolean = False

    If bIgnoreColumnChange Then
      bIgnoreColumnChange = False
      Return
    End If

    If Not mbNewRec Then
      DataTable.AcceptChanges()
    End If

  End Sub

  ''' <summary>
  ''' The row count is read once when the loop starts, and the first row is removed on each pass, so
  ''' the loop runs once per original row. The flag is set again on every pass because the
  ''' RowDeleting handler clears it.
  ''' </summary>
  Friend Sub ClearDataTable()
    Dim Count As Integer

    For Count = 0 To DataTable.Rows.Count - 1
      Me.DeleteRow = True
      DataTable.Rows.RemoveAt(0)
    Next Count
  End Sub

  ''' <summary>
  ''' Called once per note reference, in print order. A LinkID with a non-blank note gets the next
  ''' number, a copy in the print table and the text "(n)". For example, the first such call after
  ''' ClearPrintDataTable adds Index 1 and returns "(1)". A missing or blank note, or printing
  ''' turned off, returns "" and uses no number.
  ''' </summary>
  Public Function GetIndexValue(ByVal LinkID As String) As String
    Dim IndexVal As Object = ""

    Try
      If CaseManager_.EndNotes.PrintEndNotes Then
        Dim Row As DataRow = DataTable.Rows.Find(LinkID)

        If Not Row Is Nothing AndAlso Row("Note").ToString.Trim.Length > 0 Then
          GlobalIndex_ += 1
          Dim PrintRow As DataRow = Nothing
          PrintRow = AddNewPrintRow()
          PrintRow("Index") = GlobalIndex_
          PrintRow("Note") = Row("Note")

          IndexVal = "(" & GlobalIndex_.ToString & ")"
        End If
      End If
    Catch Exp As Exception
      Throw
    End Try
    Return CStr(IndexVal)
  End Function

  Public Function IsEmpty() As Boolean
    If DataTable.Rows.Count > 0 Then Return False
    Return True
  End Function

#End Region

#Region " Print EndNotes "
  Public ReadOnly Property PrintDataTable() As DataTable
    Get
      Return PrintTable_
    End Get
  End Property

  ''' <summary>
  ''' Adding fires PrintTable__TableNewRow, which sets Index to -1. Index is the primary key, so a
  ''' second row added while another still holds -1 is rejected; the caller must assign the real
  ''' number first.
  ''' </summary>
  Protected Function AddNewPrintRow() As DataRow
    Dim NewRow As DataRow = Nothing

    Try
      NewRow = PrintDataTable.NewRow()
      PrintDataTable.Rows.Add(NewRow)

    Catch Exp As Exception
      Throw

    Finally
    End Try
    Return NewRow
  End Function 'AddNewPrintRow

  ''' <summary>
  ''' Finds the print row by Index and raises DeleteRow just around the removal.
  ''' </summary>
  Public Sub DeletePrintRow(ByVal ID As String)
    Dim Row As DataRow = PrintDataTable.Rows.Find(ID)

    If Not Row Is Nothing Then
      DeleteRow = True
      PrintDataTable.Rows.Remove(Row)
      DeleteRow = False
    End If

  End Sub 'DeletePrintRow

  Private Sub PrintTable__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles PrintTable_.TableNewRow
    'Mark the case as modified.
    With e.Row
      .Item("Index") = -1
      .Item("Note") = ""
    End With

    CaseManager_.MarkDirty = True
  End Sub 'PrintTable__TableNewRow

  ''' <summary>
  ''' Removes every row in the same front-first way as ClearDataTable and restarts numbering, so the
  ''' next GetIndexValue hands out "(1)".
  ''' </summary>
  Public Sub ClearPrintDataTable()
    Dim Count As Integer

    For Count = 0 To PrintDataTable.Rows.Count - 1
      PrintDataTable.Rows.RemoveAt(0)
    Next Count

    GlobalIndex_ = 0
  End Sub
#End Region

#Region " Save "
  ''' <summary>
  ''' Writes one endnotes element into the CaseManager's open XmlTextWriter. The element carries
  ''' print_endnotes as "True" or "False" and one endnote child per row, with LinkID and Note
  ''' attributes. The caller owns the writer and the surrounding document.
  ''' </summary>
  Public Sub Save()
    Dim Row As DataRow
    Dim TextWriter As Xml.XmlTextWriter = CaseManager_.TextWriter

    With TextWriter
      .WriteStartElement("endnotes")

      .WriteAttributeString("print_endnotes", CStr(Me.PrintEndNotes))
      'Start of data write
      If table_.Rows.Count > 0 Then
        For Each Row In table_.Rows
          '-----------------------------
          .WriteStartElement("endnote")
          '-----------------------------
          .WriteAttributeString("LinkID", CStr(Row.Item("LinkID")))
          .WriteAttributeString("Note", CStr(Row.Item("Note")))
          '----------------------------
          .WriteEndElement()
          '-----------------------------
        Next
      End If
      '----------------------------
      .WriteEndElement()
    End With
  End Sub
#End Region

#Region " endnotes "
  Public Property PrintEndNotes() As Boolean
    Get
      Return PrintEndNotes_
    End Get
    Set(ByVal Value As Boolean)
      ' Only a real change marks the case dirty, so setting the same value again leaves the case
      ' unchanged.
      If PrintEndNotes_ <> Value Then
        PrintEndNotes_ = Value
        CaseManager_.MarkDirty = True
      End If
    End Set
  End Property
#End Region

  Friend Sub New(ByVal Parent As CaseManager)
    ' A one-element array used for both tables: it first holds LinkID as the end note key, then
    ' Index as the print table key.
    Dim Columns(0) As DataColumn
    CaseManager_ = Parent
    table_ = New DataTable("EndNotes")
    With table_
      With .Columns
        'Define LinkID
        Columns(0) = .Add("LinkID", System.Type.GetType("System.String"))
        'Define Note
        .Add("Note", System.Type.GetType("System.String"))
      End With
      .PrimaryKey = Columns
    End With

    PrintTable_ = New DataTable("PrintEndNotes")
    With PrintTable_
      With .Columns
        'Define Index
        Columns(0) = .Add("Index", System.Type.GetType("System.Int32"))
        .Add("Note", System.Type.GetType("System.String"))
      End With
      .PrimaryKey = Columns
    End With
  End Sub

End Class
