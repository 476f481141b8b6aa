' Three classes each keep an in-memory DataTable of member rows, keyed by a Guid, that a grid
' edits and that is written out as XML through the parent CaseManager's TextWriter.
' CompleteGroupRows pads each table: it strips blank rows, then appends new ones until there are
' four. It runs after construction and after SaveData, and after Delete when asked. Rows may leave
' only through Delete or ClearDataTable, which set the Deleting flag that the RowDeleting handler
' checks and then clears. Edits to the tracked columns commit the table with AcceptChanges and set
' the manager's dirty flag.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml
#Region "Child care cost members"

''' <summary>
''' Rows hold a name and an amount. The amount column is typed Object, so it can hold any value, and
''' it is read back through GetAmount and GetSaveAmount.
''' </summary>
Public Class ChildCareCostMembers

    Implements INotifyPropertyChanged

#Region "Variables and Properties"

    ''' <summary>
    ''' WithEvents lets the ColumnChanged and RowDeleting handlers below attach to this table, which
    ''' is created once in the constructor and exposed through the DataTable property.
    ''' </summary>
    Private WithEvents table_ As DataTable
    Private Manager_ As CaseManager
    ''' <summary>
    ''' True only while AddNew is inserting a row, so OnDataChanged leaves pending changes
    ''' uncommitted during that window.
    ''' </summary>
    Private mbNewRec As Boolean
    ''' <summary>
    ''' One-shot permission for the RowDeleting handler. It is set just before a removal and cleared
    ''' by the handler after each row, so it must be set again for every row removed.
    ''' </summary>
    Private Deleting As Boolean
    Private mbLoadingData As Boolean = False
    'Declare Events

#End Region

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

#Region "Construtors"
    Friend Sub New(ByVal Parent As CaseManager)
        ' The primary key on the Guid column is what lets Delete find rows with Rows.Find, which
        ' throws on a table that has no primary key.
        Dim PrimaryKeyColumn(0) As DataColumn
        Manager_ = Parent
        table_ = New DataTable("ChildCareCostsMembers")
        With table_.Columns
            PrimaryKeyColumn(0) = .Add("HealthInsMemberID", Type.GetType("System.Guid"))
            .Add("Name", Type.GetType("System.String"))
            .Add("Amount", Type.GetType("System.Object"))
        End With
        table_.PrimaryKey = PrimaryKeyColumn
        'Fills the table with empty rows
        CompleteGroupRows()
    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

    ''' <summary>
    ''' Treats DBNull and anything IsNumeric rejects as 0, so "250" gives 250 and "abc" gives 0.
    ''' CLng rounds fractions to the nearest even whole number, so "12.5" gives 12. A numeric value
    ''' beyond the Long range raises an OverflowException.
    ''' </summary>
    Friend Function GetAmount(ByVal objAmount As Object) As Long
        If objAmount Is DBNull.Value Then
            Return 0
        Else
            If Not IsNumeric(objAmount) Then
                Return 0
            End If
            Return CLng(objAmount)
        End If
    End Function

    ''' <summary>
    ''' Text for the XML amount attribute: DBNull becomes an empty string and any other value its
    ''' ToString, so a non-numeric value is written as it was stored.
    ''' </summary>
    Friend Function GetSaveAmount(ByVal objAmount As Object) As String
        If objAmount Is DBNull.Value Then
            Return ""
        Else
            Return objAmount.ToString
        End If
    End Function

    'Informs if the current row i a blank row
    Default Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            ' As the default property, an instance can be indexed with a row. A row is blank when
            ' its trimmed name is empty and GetAmount reads its amount as 0. DBNull.ToString gives
            ' an empty string, so a null name counts as empty. A name of spaces with amount "abc"
            ' therefore counts as blank and is removed by RemoveEmptyRows.
            Dim value As Boolean = False

            If Row("Name").ToString.Trim.Length > 0 Or _
                GetAmount(Row("Amount")) <> 0 Then
                value = False
            Else
                value = True
            End If
            Return value
        End Get
    End Property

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

#End Region

#Region "Methods"

    'This method fills the table with blank rows
    'For editing in the grid
    Public Sub CompleteGroupRows()

        ' Blank rows are dropped first, so the count below covers only filled rows. With one
        ' filled and two blank rows, the two are dropped and 4 - 1 = 3 new ones are added. A new
        ' empty table gets four. With five filled rows the loop runs zero times.
        Dim intRowsToAdd As Integer
        Dim dvView As DataView

        RemoveEmptyRows()

        dvView = GetDataView()

        intRowsToAdd = 4 - dvView.Count()
        For ctr As Integer = 1 To intRowsToAdd
            AddNew()
        Next
    End Sub

    Private Sub RemoveEmptyRows()
        Dim dvView As DataView
        dvView = GetDataView()
        Dim dr As DataRow
        For Each row As DataRowView In dvView
            dr = row.Row()
            If IsBlankRow(dr) Then
                ' Passing False keeps Delete from calling CompleteGroupRows, which itself calls
                ' this method, so the two do not recurse into each other.
                Me.Delete(dr("HealthInsMemberID"), False)
            End If
        Next
    End Sub

    Public Function AddNew() As DataRow
        Dim row As DataRow = Nothing
        Try
            ' The new row gets a fresh Guid key and an empty name, so it tests blank, and its
            ' Amount stays DBNull. The Finally clears mbNewRec even when Rows.Add throws, and the
            ' exception is rethrown to the caller unchanged.
            mbNewRec = True
            row = DataTable.NewRow
            row("HealthInsMemberID") = System.Guid.NewGuid
            row("Name") = ""
            DataTable.Rows.Add(row)

        Catch ex As Exception

            Throw
        Finally
            mbNewRec = False
        End Try
        Return row
    End Function

    Public Sub Delete(ByVal ID As Guid, ByVal CompleteGroup As Boolean)
        ' It only removes the row if it exists
        Dim row As DataRow = DataTable.Rows.Find(ID)
        ' Deleting must be set right before Rows.Remove, because the RowDeleting handler rejects
        ' any removal made without it. With CompleteGroup True, the table is padded back to four
        ' rows afterward.
        If Not row Is Nothing Then
            Deleting = True
            DataTable.Rows.Remove(row)
            If (CompleteGroup) Then ' Rare case
                CompleteGroupRows()
            End If
        End If
    End Sub

    Public Sub Update()
        ' Commits every pending row change, leaving all rows marked Unchanged.
        table_.AcceptChanges()
    End Sub

    Protected Sub OnDataChanged()
        ' Commits the whole table with AcceptChanges after a tracked column edit, except while
        ' AddNew is inserting a row, when it does nothing.
        Static SkipIncrement As Boolean = False

        If SkipIncrement Then
            SkipIncrement = False
        ElseIf mbNewRec Then
        Else
            'Updates the dataset when trying to save
            DataTable.AcceptChanges()
        End If
    End Sub

    Public Function GetDataView() As DataView
        Return New DataView(DataTable)
    End Function

    Friend Sub ClearDataTable()
        ' The row count is read once when the loop starts, and index 0 is removed each time
        ' because the remaining rows shift down. Deleting is set inside the loop since the handler
        ' clears it after every row. The table ends empty, with no blank rows added back.
        For ctr As Integer = 0 To DataTable.Rows.Count - 1
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    'Saves the datatable as XML
    Public Sub SaveData(ByVal CompName As String)
        'Removes the last empty row for saving
        ' but restetting after save
        RemoveEmptyRows()

        ' Blank rows are stripped before writing, and CompleteGroupRows at the end puts the
        ' editing rows back. An empty table writes nothing, not even the CompName element. Each
        ' row that is not blank becomes a ChildCareCostMembers_List element inside the CompName
        ' element, with its Guid, name and amount text as attributes.
        Dim ctr As Integer
        Dim drRow As DataRow

        With Manager_.TextWriter

            If table_.Rows.Count > 0 Then
                With Manager_.TextWriter
                    .WriteStartElement(CompName)
                    ctr = 0

                    For Each drRow In table_.Rows
                        If Not IsBlankRow(drRow) Then
                            ctr += 1
                            .WriteStartElement("ChildCareCostMembers_List")
                            .WriteAttributeString("childcarecostmemberID", drRow("HealthInsMemberID").ToString)
                            .WriteAttributeString("name", CStr(drRow("Name")))
                            .WriteAttributeString("amount", GetSaveAmount(drRow("Amount")))
                        End If
                        .WriteEndElement()
                    Next
                    .WriteEndElement()
                End With
            End If
        End With
        ' Restores the four-row minimum that RemoveEmptyRows may have reduced before writing.
        CompleteGroupRows()
    End Sub

#End Region

#Region "Form Events"

    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        ' Only Name and Amount edits count, so the key assignment in AddNew is ignored here. Each
        ' counted edit commits the table through OnDataChanged and then marks the manager dirty.
        Static SkipIncrement As Boolean = False

        Select Case e.Column.ColumnName
            Case "Name", "Amount"
                If SkipIncrement Then
                    SkipIncrement = False
                Else
                    'make manager dirty
                    OnDataChanged()
                    Manager_.MarkDirty = True
                End If
        End Select

    End Sub

    ''' <summary>
    ''' A removal not started by Delete or ClearDataTable is cancelled and the exception goes back
    ''' to whoever tried it. After a permitted row the flag is cleared, so the next removal must set
    ''' it again.
    ''' </summary>
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a child call Delete method.")
        End If
        Deleting = False
    End Sub

#End Region


#Region "Datagrid Format"

    Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            ' For Amount, DBNull shows as "0" and any other value is turned into text by the
            ' manager's PrintBO.GetPrintAmount. Name is returned as stored. Any other column name
            ' gives Nothing.
            Dim strAmount As String = Nothing
            Select Case ColName
                Case "Name"
                    strAmount = CStr(RowView(ColName))
                Case "Amount"
                    If Not RowView(ColName) Is DBNull.Value Then
                        strAmount = Manager_.PrintBO.GetPrintAmount(RowView(ColName))
                    Else
                        strAmount = CStr(0)
                    End If
            End Select

            Return strAmount
        End Get
    End Property

#End Region

End Class

#End Region

#Region "Cortorder supportmember"

''' <summary>
''' Rows hold a name and a relationship, both strings, with the same four-row padding, deletion
''' guard, dirty marking and XML saving as ChildCareCostMembers.
''' </summary>
Public Class CortOrderSupportMembers

    Implements INotifyPropertyChanged

#Region "Variables and Properties"

    Private WithEvents table_ As DataTable
    Private Manager_ As CaseManager
    Private mbNewRec As Boolean
    Private Deleting As Boolean
    Private mbLoadingData As Boolean = False
    'Declare Events

#End Region

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

#Region "Construtors"
    Friend Sub New(ByVal Parent As CaseManager)
        Dim PrimaryKeyColumn(0) As DataColumn
        Manager_ = Parent
        table_ = New DataTable("CourtOrderdSupportMembers")
        With table_.Columns
            ' The Guid key column is the primary key, so Delete can locate rows with Rows.Find.
            PrimaryKeyColumn(0) = .Add("CourtOrderdSupportMember", Type.GetType("System.Guid"))
            .Add("Name", Type.GetType("System.String"))
            .Add("Relationship to you", Type.GetType("System.String"))
        End With
        table_.PrimaryKey = PrimaryKeyColumn
        'Fills the table with empty rows
        CompleteGroupRows()
    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

    ''' <summary>
    ''' DBNull or any value IsNumeric rejects gives 0; otherwise CLng converts, rounding fractions
    ''' to even.
    ''' </summary>
    Friend Function GetAmount(ByVal objAmount As Object) As Long
        If objAmount Is DBNull.Value Then
            Return 0
        Else
            If Not IsNumeric(objAmount) Then
                Return 0
            End If
            Return CLng(objAmount)
        End If
    End Function

    Friend Function GetSaveAmount(ByVal objAmount As Object) As String
        If objAmount Is DBNull.Value Then
            Return ""
        Else
            Return objAmount.ToString
        End If
    End Function

    'Informs if the current row i a blank row
    Default Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            ' A row is blank only when both the trimmed name and the trimmed relationship are
            ' empty. A relationship alone is enough to keep the row through RemoveEmptyRows and
            ' SaveData.
            Dim value As Boolean = False

            If Row("Name").ToString.Trim.Length > 0 Or _
                Row("Relationship to you").ToString.Trim.Length > 0 Then
                value = False
            Else
                value = True
            End If
            Return value
        End Get
    End Property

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

#End Region

#Region "Methods"

    'This method fills the table with blank rows
    'For editing in the grid
    Public Sub CompleteGroupRows()

        Dim intRowsToAdd As Integer
        Dim dvView As DataView

        RemoveEmptyRows()

        dvView = GetDataView()

        ' Counts only filled rows after blanks are removed, so two filled rows get 4 - 2 = 2 new
        ' blank rows.
        intRowsToAdd = 4 - dvView.Count()
        For ctr As Integer = 1 To intRowsToAdd
            AddNew()
        Next
    End Sub

    Private Sub RemoveEmptyRows()
        Dim dvView As DataView
        dvView = GetDataView()
        Dim dr As DataRow
        For Each row As DataRowView In dvView
            dr = row.Row()
            If IsBlankRow(dr) Then
                Me.Delete(dr("CourtOrderdSupportMember"), False)
            End If
        Next
    End Sub

    Public Function AddNew() As DataRow
        Dim row As DataRow = Nothing
        Try
            mbNewRec = True
            row = DataTable.NewRow
            row("CourtOrderdSupportMember") = System.Guid.NewGuid
            row("Name") = ""
            ' Both text columns start as empty strings rather than DBNull, so a new row tests
            ' blank and its cells read as text.
            row("Relationship to you") = ""
            DataTable.Rows.Add(row)

        Catch ex As Exception

            Throw
        Finally
            mbNewRec = False
        End Try
        Return row
    End Function

    Public Sub Delete(ByVal ID As Guid, ByVal CompleteGroup As Boolean)
        ' It only removes the row if it exists
        Dim row As DataRow = DataTable.Rows.Find(ID)
        If Not row Is Nothing Then
            ' Raised just before the removal so the RowDeleting handler lets this one row through.
            Deleting = True
            DataTable.Rows.Remove(row)
            If (CompleteGroup) Then ' Rare case
                CompleteGroupRows()
            End If
        End If
    End Sub

    Public Sub Update()
        table_.AcceptChanges()
    End Sub

    Protected Sub OnDataChanged()
        Static SkipIncrement As Boolean = False

        If SkipIncrement Then
            SkipIncrement = False
        ElseIf mbNewRec Then
        Else
            'Updates the dataset when trying to save
            DataTable.AcceptChanges()
        End If
    End Sub

    Public Function GetDataView() As DataView
        Return New DataView(DataTable)
    End Function

    Friend Sub ClearDataTable()
        ' Removes index 0 once per original row. Deleting is reset each pass because the handler
        ' clears it after every row.
        For ctr As Integer = 0 To DataTable.Rows.Count - 1
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    'Saves the datatable as XML
    Public Sub SaveData(ByVal CompName As String)
        'Removes the last empty row for saving
        ' but restetting after save
        RemoveEmptyRows()

        ' Each row that is not blank is written as a cortorderdsupportMembers_List element with
        ' its Guid, name and relationship attributes, nested in the CompName element. An empty
        ' table writes nothing, and blank rows are added back at the end.
        Dim ctr As Integer
        Dim drRow As DataRow

        With Manager_.TextWriter

            If table_.Rows.Count > 0 Then
                With Manager_.TextWriter
                    .WriteStartElement(CompName)
                    ctr = 0

                    For Each drRow In table_.Rows
                        If Not IsBlankRow(drRow) Then
                            ctr += 1
                            .WriteStartElement("cortorderdsupportMembers_List")
                            .WriteAttributeString("courtorderssupporttmemberID", drRow("CourtOrderdSupportMember").ToString)
                            .WriteAttributeString("name", CStr(drRow("Name")))
                            .WriteAttributeString("relationshipwith", CStr(drRow("Relationship to you")))
                        End If
                        .WriteEndElement()
                    Next
                    .WriteEndElement()
                End With
            End If
        End With
        CompleteGroupRows()
    End Sub

#End Region

#Region "Form Events"

    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        ' Edits to the key column are ignored; only the two text columns trigger the commit and
        ' dirty flag.
        Static SkipIncrement As Boolean = False

        ' Name and Relationship to you edits commit the row and mark the case dirty.
        Select Case e.Column.ColumnName
            Case "Name", "Relationship to you"
                If SkipIncrement Then
                    SkipIncrement = False
                Else
                    'make manager dirty
                    OnDataChanged()
                    Manager_.MarkDirty = True
                End If
        End Select

    End Sub

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        ' Rejects any removal that Delete or ClearDataTable did not start, then clears the
        ' one-shot flag after a permitted row.
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a child call Delete method.")
        End If
        Deleting = False
    End Sub

#End Region


#Region "Datagrid Format"

    Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            ' Both columns are returned as plain text; any other column name gives Nothing.
            Dim strAmount As String = Nothing
            Select Case ColName
                Case "Name"
                    strAmount = CStr(RowView(ColName))
                Case "Relationship to you"
                    strAmount = CStr(RowView(ColName))
            End Select

            Return strAmount
        End Get
    End Property

#End Region

End Class

#End Region

#Region "DentalIns"

''' <summary>
''' Rows hold only a Name column keyed by a Guid, so a row is blank exactly when its trimmed name is
''' empty. Padding, deletion and saving follow the other two classes.
''' </summary>
Public Class DentalIns

    Implements INotifyPropertyChanged

#Region "Variables and Properties"

    Private WithEvents table_ As DataTable
    Private Manager_ As CaseManager
    Private mbNewRec As Boolean
    Private Deleting As Boolean
    Private mbLoadingData As Boolean = False
    'Declare Events
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

#End Region

#Region "Construtors"

    Friend Sub New(ByVal Parent As CaseManager)
        Dim PrimaryKeyColumn(0) As DataColumn
        Manager_ = Parent
        table_ = New DataTable("DentalInsMembers")
        With table_.Columns
            ' The primary key on this Guid column is what Delete's Rows.Find searches.
            PrimaryKeyColumn(0) = .Add("DentalInsMemberID", Type.GetType("System.Guid"))
            .Add("Name", Type.GetType("System.String"))

        End With
        table_.PrimaryKey = PrimaryKeyColumn
        'Fills the table with empty rows
        CompleteGroupRows()
    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

    'Informs if the current row i a blank row
    Default Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            Dim value As Boolean = False
            ' A name of only spaces counts as blank, so such a row is dropped by RemoveEmptyRows
            ' and skipped by SaveData.
            If Row("Name").ToString.Trim.Length > 0 Then
                value = False
            Else
                value = True
            End If
            Return value
        End Get
    End Property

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

#End Region

#Region "Methods"

    'This method fills the table with blank rows
    'For editing in the grid
    Public Sub CompleteGroupRows()

        Dim intRowsToAdd As Integer
        Dim dvView As DataView

        RemoveEmptyRows()

        dvView = GetDataView()

        ' The constructor calls this on an empty table, so 4 - 0 = 4 blank rows are added. Three
        ' filled names would get one.
        intRowsToAdd = 4 - dvView.Count()
        For ctr As Integer = 1 To intRowsToAdd
            AddNew()
        Next
    End Sub

    Private Sub RemoveEmptyRows()
        Dim dvView As DataView
        dvView = GetDataView()
        Dim dr As DataRow
        For Each row As DataRowView In dvView
            dr = row.Row()
            If IsBlankRow(dr) Then
                Me.Delete(dr("DentalInsMemberID"), False)
            End If
        Next
    End Sub

    Public Function AddNew() As DataRow
        Dim row As DataRow = Nothing
        Try
            ' The flag covers only the insertion. The Finally clears it even if Rows.Add throws,
            ' and the exception is rethrown.
            mbNewRec = True
            row = DataTable.NewRow
            row("DentalInsMemberID") = System.Guid.NewGuid
            row("Name") = ""
            DataTable.Rows.Add(row)

        Catch ex As Exception

            Throw
        Finally
            mbNewRec = False
        End Try
        Return row
    End Function

    Public Sub Delete(ByVal ID As Guid, ByVal CompleteGroup As Boolean)
        ' It only removes the row if it exists
        Dim row As DataRow = DataTable.Rows.Find(ID)
        If Not row Is Nothing Then
            ' Set right before Rows.Remove so the RowDeleting handler allows this removal.
            Deleting = True
            DataTable.Rows.Remove(row)
            If (CompleteGroup) Then ' Rare case
                CompleteGroupRows()
            End If
        End If
    End Sub

    Public Sub Update()
        table_.AcceptChanges()
    End Sub

    Protected Sub OnDataChanged()
        ' Commits the whole table after a Name edit unless AddNew is mid-insert.
        Static SkipIncrement As Boolean = False

        If SkipIncrement Then
            SkipIncrement = False
        ElseIf mbNewRec Then
        Else
            'Updates the dataset when trying to save
            DataTable.AcceptChanges()

        End If
    End Sub

    Public Function GetDataView() As DataView
        Return New DataView(DataTable)
    End Function

    Friend Sub ClearDataTable()
        ' Reads the count once and removes index 0 each pass, setting Deleting anew because the
        ' handler clears it per row.
        For ctr As Integer = 0 To DataTable.Rows.Count - 1
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    'Saves the datatable as XML
    Public Sub SaveData(ByVal CompName As String)
        'Removes the last empty row for saving
        ' but restetting after save
        RemoveEmptyRows()

        ' Each named row is written as a DENTALINSMEMBERS_LIST element whose
        ' ColChildCareCostMemberID attribute holds the DentalInsMemberID Guid. An empty table
        ' writes nothing, and blank rows are restored afterward.
        Dim ctr As Integer
        Dim drRow As DataRow

        With Manager_.TextWriter

            If table_.Rows.Count > 0 Then
                With Manager_.TextWriter
                    .WriteStartElement(CompName)
                    ctr = 0

                    For Each drRow In table_.Rows
                        If Not IsBlankRow(drRow) Then
                            ctr += 1
                            .WriteStartElement("DENTALINSMEMBERS_LIST")
                            .WriteAttributeString("ColChildCareCostMemberID", drRow("DentalInsMemberID").ToString)
                            .WriteAttributeString("name", CStr(drRow("Name")))
                        End If
                        .WriteEndElement()
                    Next
                    .WriteEndElement()
                End With
            End If
        End With
        CompleteGroupRows()
    End Sub

#End Region

#Region "Form Events"

    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        ' Only Name edits commit the table and mark the manager dirty.
        Static SkipIncrement As Boolean = False

        Select Case e.Column.ColumnName
            Case "Name"
                If SkipIncrement Then
                    SkipIncrement = False
                Else
                    'make manager dirty
                    OnDataChanged()
                    Manager_.MarkDirty = True
                End If
        End Select

    End Sub

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        ' Any removal made without the Deleting flag is refused with an exception. The flag is
        ' cleared after each permitted row.
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a child call Delete method.")
        End If
        Deleting = False
    End Sub

#End Region


#Region "Datagrid Format"

    Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            ' Only Name gives a value; any other column name returns Nothing.
            Dim strAmount As String = Nothing
            Select Case ColName
                Case "Name"
                    strAmount = CStr(RowView(ColName))
            End Select

            Return strAmount
        End Get
    End Property

#End Region

End Class
#End Region
