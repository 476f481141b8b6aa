' Keeps a case's time-log entries in an in-memory DataTable keyed by a Guid TimerID and writes
' them as XML through the owning CaseManager's writer. Rows must be added through AddNew or
' SaveToCache and removed through Delete or ClearDataTable. The table's TableNewRow and
' RowDeleting handlers throw unless the matching flag was set first. SaveToCache copies a
' TimerDetail into its row and writes the new row's id back to that detail. Totals, display text
' and XML output all read the same table, and any change marks the case dirty.
Imports System.Xml

Public Class Timer

    ''' <summary>
    ''' Declared WithEvents so the TableNewRow and RowDeleting handlers below guard every add and
    ''' delete.
    ''' </summary>
    Protected WithEvents table_ As DataTable
    ''' <summary>
    ''' Set only for the duration of AddNew; the TableNewRow handler throws when it is False.
    ''' </summary>
    Private mbNewRec As Boolean
    ''' <summary>
    ''' One-shot permission for the RowDeleting handler, which clears it after each row.
    ''' </summary>
    Private Deleting As Boolean
    Private TotalTimeSpent_ As Double = 0
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Does nothing if the id is not in the table; otherwise sets the delete permission first so
    ''' the removal passes the RowDeleting guard.
    ''' </summary>
    Public Sub Delete(ByVal ID As Guid)
        Dim row As DataRow
        row = DataTable.Rows.Find(ID)
        If Not row Is Nothing Then
            Me.DeleteRow = True
            Manager_.MarkDirty = True
            DataTable.Rows.Remove(row)
        End If
    End Sub

    ''' <summary>
    ''' TimerID is the primary key, which lets Delete and SaveToCache look rows up with Rows.Find.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)
        Dim TimerIDCol(0) As System.Data.DataColumn
        Manager_ = Parent

        table_ = New DataTable("Timer")
        With table_.Columns
            TimerIDCol(0) = .Add("TimerID", System.Type.GetType("System.Guid"))
            .Add("Date", System.Type.GetType("System.DateTime"))
            .Add("UserName", System.Type.GetType("System.String"))
            .Add("Description", System.Type.GetType("System.String"))
            .Add("TimeSpent", System.Type.GetType("System.Double"))
        End With

        table_.PrimaryKey = TimerIDCol
    End Sub

    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property


    ''' <summary>
    ''' Recomputed from the rows on every read, so it always reflects the current table.
    ''' </summary>
    Public ReadOnly Property TotalTimeSpent() As Double
        Get
            ComputeTotal()
            Return TotalTimeSpent_
        End Get
    End Property

    ''' <summary>
    ''' NewRow fires the TableNewRow handler, which gives the row an id and marks the case dirty.
    ''' The id set here after Add is the one the row keeps.
    ''' </summary>
    Public Function AddNew() As DataRow
        Dim row As DataRow = Nothing
        Try
            mbNewRec = True
            row = DataTable.NewRow
            DataTable.Rows.Add(row)
            With row
                .Item("TimerID") = System.Guid.NewGuid()
                ' Empty values are stored instead of DBNull, so a fresh row reads as not blank in
                ' IsBlankRow because its TimeSpent text is "0".
                .Item("TimeSpent") = 0
                .Item("UserName") = ""
                .Item("Description") = ""
            End With
        Catch ex As System.Exception
            Throw
        Finally
            ' Cleared in Finally, so a failed add leaves later direct NewRow calls blocked by the
            ' handler.
            mbNewRec = False
        End Try
        Return row
    End Function

    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal Value As Boolean)
            Deleting = Value
        End Set
    End Property

    Private Sub OnDataChanged(ByVal e As DataColumnChangeEventArgs)
        System.Diagnostics.Debugger.Break()
    End Sub

    ''' <summary>
    ''' Always removes index 0, so the loop runs once per original row; on an empty table it does
    ''' not run at all.
    ''' </summary>
    Friend Sub ClearDataTable()
        Dim rCount As Integer
        Dim X As Integer
        rCount = DataTable.Rows.Count - 1
        For X = 0 To rCount
            ' Must be set inside the loop because the RowDeleting handler clears the flag after
            ' each row.
            Me.DeleteRow = True
            DataTable.Rows.RemoveAt(0)
        Next X
    End Sub

    ''' <summary>
    ''' Commits pending row states; removed rows are already gone from the table, so this only
    ''' resets the state of the remaining rows.
    ''' </summary>
    Public Sub Update()
        table_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The empty filter makes the view show every row.
    ''' </summary>
    Public Function GetDataView() As DataView
        Dim filter As String = ""
        GetDataView = New DataView(DataTable)
        GetDataView.RowFilter = filter
    End Function

    ''' <summary>
    ''' A delete that did not come through Delete or ClearDataTable is cancelled and raises an
    ''' exception.
    ''' </summary>
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        If Deleting = False Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a Timer rec call Delete method.")
        End If
        Deleting = False
    End Sub

    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs) Handles table_.TableNewRow
        If mbNewRec = False Then
            Throw New Exception("Call Add New Function")
        Else
            With e.Row
                .Item("TimerID") = System.Guid.NewGuid()
            End With
            Manager_.MarkDirty = True
        End If
    End Sub

    ''' <summary>
    ''' ByRef so that a detail with an unknown id, such as Guid.Empty from a new TimerDetail, gets
    ''' the new row's id back and updates that row on later calls.
    ''' </summary>
    Public Sub SaveToCache(ByRef DataLine As TimerDetail)
        Dim row As DataRow = Nothing
        row = table_.Rows.Find(DataLine.TimerID)

        If row Is Nothing Then
            row = AddNew()
            DataLine.TimerID = row.Item("TimerID")
        End If

        With DataLine
            row.Item("UserName") = .UserName
            row.Item("Description") = .Description
            row.Item("TimeSpent") = .TimeSpent
            ' When the detail reports no date, the Date column is left untouched, which is DBNull
            ' for a new row.
            If .TimerDateExists Then row.Item("Date") = .TimerDate
        End With
        Manager_.MarkDirty = True
    End Sub

    ''' <summary>
    ''' DBNull TimeSpent values give empty text and are skipped. Example: rows holding 1.5, DBNull
    ''' and 2.25 give 3.75.
    ''' </summary>
    Public Sub ComputeTotal()

        Dim q As Integer
        TotalTimeSpent_ = 0
        For q = 0 To table_.Rows.Count - 1
            If table_.Rows(q).Item("TimeSpent").ToString.Trim.Length > 0 Then
                TotalTimeSpent_ += table_.Rows(q).Item("TimeSpent")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes nothing when the table is empty. If every row is blank, an empty Timer_Log element is
    ''' still written.
    ''' </summary>
    Public Sub Save()
        Dim xml As XmlTextWriter
        Dim Row As DataRow
        Dim ii As Integer

        xml = Manager_.TextWriter

        If table_.Rows.Count > 0 Then
            xml.WriteStartElement("Timer_Log")
            For Each Row In table_.Rows
                If IsBlankRow(Row) = False Then
                    xml.WriteStartElement("Timer")
                    ' The Date attribute is left out for rows without a date; the other attributes
                    ' are always written, as empty text when null.
                    If Row("Date") IsNot System.DBNull.Value Then
                        xml.WriteAttributeString("Date", Row.Item("Date"))
                    End If
                    xml.WriteAttributeString("TimeSpent", Row("TimeSpent").ToString)
                    xml.WriteAttributeString("UserName", Row("UserName").ToString)
                    xml.WriteAttributeString("Description", Row("Description").ToString)
                    xml.WriteEndElement()
                End If
            Next

            xml.WriteEndElement()
        End If

        xml = Nothing

    End Sub

    ''' <summary>
    ''' Default property that returns display text for a view row. Unknown column names leave Value
    ''' as Nothing, which raises the exception below.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            Dim Value As String = Nothing
            Select Case ColName
                Case "Date"
                    If RowView("Date") IsNot System.DBNull.Value Then
                        Value = RowView("Date")
                    Else
                        Value = ""
                    End If
                Case "TimeSpent"
                    If RowView("TimeSpent") Is System.DBNull.Value Then
                        Value = ""
                    Else
                        If RowView("TimeSpent").ToString.Trim.Length > 0 Then
                            ' Example: a TimeSpent of 1.5 displays as "1.50".
                            Value = Format(RowView("TimeSpent"), "0.00")
                        Else
                            Value = ""
                        End If
                    End If
                Case "UserName"
                    Value = RowView("UserName").ToString
                Case "Description"
                    Value = RowView("Description").ToString
            End Select
            If Value Is Nothing Then
                Throw New Exception(ColName & " Not a valid field tag.")
            Else
                Return Value
            End If
        End Get
    End Property
    ''' <summary>
    ''' A row is blank only when Date, UserName, Description and TimeSpent all have empty trimmed
    ''' text; DBNull counts as empty.
    ''' </summary>
    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            IsBlankRow = False
            If Row("Date").ToString.Trim.Length > 0 Or Row("UserName").ToString.Trim.Length > 0 Or _
               (Row("Description").ToString.Trim().Length > 0 Or Row("TimeSpent").ToString.Trim.Length > 0) Then
                IsBlankRow = False
            Else
                IsBlankRow = True
            End If
        End Get
    End Property

End Class

#Region " Support Classes"
''' <summary>
''' Carries one time-log entry's values between the UI and Timer.SaveToCache; each setter raises the
''' changed flag only when the value really differs.
''' </summary>
Public Class TimerDetail
    ''' <summary>
    ''' Guid.Empty until assigned, so SaveToCache treats a new detail as a new row.
    ''' </summary>
    Private TimerID_ As Guid = System.Guid.Empty
    Private UserName_ As String = ""
    Private Description_ As String = ""
    Private TimeSpent_ As Double = 0.0
    ''' <summary>
    ''' Defaults to today, so a new detail reports that a date exists.
    ''' </summary>
    Private TimerDt_ As DateTime = DateTime.Today
    Private TimerDtExists_ As Boolean = True
    Private mbDataChanged As Boolean = False
    Private mbLoadingData As Boolean = False
    Private Manager_ As CaseManager

    Public Event UserNeedRefresh()

    Public Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    Public Sub New(ByVal Manager As CaseManager, ByVal RowID As System.Guid)
        TimerID_ = RowID
        Manager_ = Manager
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

    Public Property TimerID() As System.Guid
        Get
            Return TimerID_
        End Get
        Friend Set(ByVal Value As System.Guid)
            TimerID_ = Value
        End Set
    End Property
    Public Property TimerDate() As String
        Get
            Return TimerDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Compares only the date part; input that CDate cannot parse raises an exception here.
            If TimerDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                mbDataChanged = True
                ' The round trip through the short date string drops any time of day.
                TimerDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    ''' <summary>
    ''' The getter is derived from the stored date: only DateTime.MinValue counts as no date.
    ''' </summary>
    Public Property TimerDateExists() As Boolean
        Get
            TimerDateExists = (TimerDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If TimerDtExists_ <> Value Then
                mbDataChanged = True
                TimerDtExists_ = Value
            End If
            ' Clearing the flag stores DateTime.MinValue, which is how the getter later reports
            ' False; setting it to True leaves the date as it is.
            If TimerDtExists_ = False Then
                Me.TimerDate = DateTime.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return UserName_
        End Get
        Set(ByVal Value As String)
            If UserName_ <> Value Then
                mbDataChanged = True
                UserName_ = Value
            End If
        End Set
    End Property
    Public Property Description() As String
        Get
            Return Description_
        End Get
        Set(ByVal Value As String)
            If Description_ <> Value Then
                mbDataChanged = True
                Description_ = Value
            End If
        End Set
    End Property

    Public Property TimeSpent() As Double
        Get
            Return TimeSpent_
        End Get
        Set(ByVal Value As Double)
            If TimeSpent_ <> Value Then
                mbDataChanged = True
                TimeSpent_ = Value
            End If
        End Set
    End Property

End Class
#End Region
