''' <summary>
''' Notes keyed by LinkID (the end-note button's name with "_" as "."), plus PrintDataTable,
''' which numbers notes in the order they are requested for printing.
''' </summary>
Public Class EndNotes

#Region " Fields "
    Protected WithEvents table_ As System.Data.DataTable
    Protected PrintTable_ As System.Data.DataTable
    Private GlobalIndex_ As Integer = 0
    Private PrintEndNotes_ As Boolean = True
    Private CaseManager_ As CaseManager
#End Region

    Friend Sub New(ByVal Parent As CaseManager)
        CaseManager_ = Parent
        table_ = New System.Data.DataTable("EndNotes")
        table_.PrimaryKey = New DataColumn() {table_.Columns.Add("LinkID", GetType(String))}
        table_.Columns.Add("Note", GetType(String)).DefaultValue = ""
        PrintTable_ = New System.Data.DataTable("PrintEndNotes")
        PrintTable_.PrimaryKey = New DataColumn() {PrintTable_.Columns.Add("Index", GetType(Integer))}
        PrintTable_.Columns.Add("Note", GetType(String))
    End Sub

    Public Property PrintEndNotes() As Boolean
        Get
            Return PrintEndNotes_
        End Get
        Set(ByVal Value As Boolean)
            PrintEndNotes_ = Value
        End Set
    End Property

    Public ReadOnly Property DataTable() As System.Data.DataTable
        Get
            Return table_
        End Get
    End Property

    Public ReadOnly Property PrintDataTable() As System.Data.DataTable
        Get
            Return PrintTable_
        End Get
    End Property

    Private Sub table__Changed(ByVal sender As Object, ByVal e As EventArgs) Handles table_.ColumnChanged, table_.RowDeleted, table_.TableNewRow
        CaseManager_.MarkDirty = True
    End Sub

    Public Function AddNew() As DataRow
        Dim Row As DataRow = table_.NewRow()
        Row("LinkID") = ""
        table_.Rows.Add(Row)
        Return Row
    End Function

    ''' <summary>A blank note removes the note of LinkID; an unknown LinkID adds one.</summary>
    Public Sub Update(ByVal LinkID As String, ByVal Note As String)
        Dim Row As DataRow = table_.Rows.Find(LinkID)
        If Note.Trim().Length = 0 Then
            If Row IsNot Nothing Then table_.Rows.Remove(Row)
        ElseIf Row Is Nothing Then
            table_.Rows.Add(LinkID, Note)
        Else
            Row("Note") = Note
        End If
    End Sub

    Public Function GetNote(ByVal LinkID As String) As String
        Dim Row As DataRow = table_.Rows.Find(LinkID)
        If Row Is Nothing Then Return ""
        Return CStr(Row("Note"))
    End Function

    Public Sub ClearDataTable()
        table_.Rows.Clear()
    End Sub

    ''' <summary>
    ''' The printed mark "(n)" of a note: each call with a non-blank note takes the next number
    ''' and adds the note to PrintDataTable. "" when printing is off or the note is blank.
    ''' </summary>
    Public Function GetIndexValue(ByVal LinkID As String) As String
        If Not PrintEndNotes_ OrElse GetNote(LinkID).Trim().Length = 0 Then Return ""
        GlobalIndex_ += 1
        PrintTable_.Rows.Add(GlobalIndex_, GetNote(LinkID))
        Return "(" & GlobalIndex_.ToString() & ")"
    End Function

    ''' <summary>Numbering restarts at 1 only here.</summary>
    Public Sub ClearPrintDataTable()
        PrintTable_.Rows.Clear()
        GlobalIndex_ = 0
    End Sub

    ''' <summary>Writes the endnotes element that BaseCISFile.LoadEndNotesNode reads; nothing without notes.</summary>
    Public Sub Save()
        If table_.Rows.Count = 0 Then Return
        With CaseManager_.TextWriter
            .WriteStartElement("endnotes")
            .WriteAttributeString("print_endnotes", CStr(PrintEndNotes))
            For Each Row As DataRow In table_.Rows
                .WriteStartElement("endnote")
                .WriteAttributeString("LinkID", CStr(Row("LinkID")))
                .WriteAttributeString("Note", CStr(Row("Note")))
                .WriteEndElement()
            Next
            .WriteEndElement()
        End With
    End Sub

End Class
