' Keeps a case's time log as rows in an in-memory DataTable keyed by a Guid TimerID, and writes
' those rows to the manager's shared XML writer. Adding and removing rows are guarded by two
' flags: the table's TableNewRow and RowDeleting handlers throw unless AddNew, Delete or
' ClearDataTable set the matching flag just before. SaveToCache copies an edited TimerDetail into
' its row and creates the row when the ID is not found. TimerDetail holds one entry's values and
' sets its own changed flag whenever a setter receives a different value.
Imports System.Xml
Imports System.Data
Imports System.IO
Imports ElbeZa.SupportNY.Common.CommonRef
Imports System.Math

Public Class Timer

#Region "Table Def"

    ''' <summary>
    ''' Declared WithEvents so that the RowDeleting and TableNewRow handlers below are attached.
    ''' </summary>
    Protected WithEvents table_ As DataTable
    Dim mbNewRec As Boolean
    Dim Deleting As Boolean

#End Region
#Region "Public Interface For Core Data"

    ''' <summary>
    ''' An ID not in the table is ignored; otherwise the Deleting flag must be set right before
    ''' Remove, or the RowDeleting handler rejects the removal.
    ''' </summary>
    Public Sub Delete(ByVal ID As Guid)
        Dim row As DataRow
        row = DataTable.Rows.Find(ID)
        If Not (row Is Nothing) Then
            DeleteRow = True
            Manager_.MarkDirty = True
            DataTable.Rows.Remove(row)
        End If
    End Sub

#End Region
#Region "constructor"
    Dim TotalTimeSpent_ As Double = 0.00
    Dim Manager_ As CaseManager
    Friend Sub New(ByVal Parent As CaseManager)
        Dim PK(0) As DataColumn
        Manager_ = Parent
        table_ = New DataTable("Timer")
        With table_.Columns
            PK(0) = .Add("TimerID", Type.GetType("System.Guid"))
            .Add("Date", Type.GetType("System.DateTime"))
            .Add("UserName", Type.GetType("System.String"))
            .Add("Description", Type.GetType("System.String"))
            .Add("TimeSpent", Type.GetType("System.Double"))
        End With
        ' The primary key is what lets Rows.Find locate rows by TimerID.
        table_.PrimaryKey = PK
    End Sub

#End Region
#Region "Data Property"

    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

    ''' <summary>
    ''' The total is recomputed from the rows on every read.
    ''' </summary>
    Public ReadOnly Property TotalTimeSpent() As Double
        Get
            Me.ComputeTotal()
            Return TotalTimeSpent_
        End Get
    End Property

#End Region
#Region " Cache Code "

#Region "Public Interface"
    Public Function AddNew() As DataRow
        Dim row As DataRow
        Dim guid As New Guid
        Try
            ' The flag must be set before NewRow because the TableNewRow handler throws without
            ' it; Finally clears it even if adding fails.
            mbNewRec = True
            row = DataTable.NewRow()
            ' The row can be added before its fields are set because the TableNewRow handler has
            ' already filled TimerID, the key column.
            DataTable.Rows.Add(row)
            With row
                ' This replaces the ID the handler assigned with another new Guid; Date is left as
                ' DBNull.
                .Item("TimerID") = guid.NewGuid
                .Item("TimeSpent") = 0
                .Item("UserName") = ""
                .Item("Description") = ""
            End With
        Catch ex As Exception
            Throw
        Finally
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
        Diagnostics.Debugger.Break()
    End Sub
#End Region
#Region "Excluded Code"

    Friend Sub ClearDataTable()
        Dim I As Integer
        ' The count is read once and index 0 is removed each time, so every row goes as the rest
        ' shift down; the flag is set on each pass because the handler clears it after every
        ' removal.
        For I = 0 To DataTable.Rows.Count - 1
            DeleteRow = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    Public Sub Update()
        table_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' An empty RowFilter leaves all rows visible.
    ''' </summary>
    Public Function GetDataView() As DataView
        Dim FilterStr As String = ""
        Dim view As New DataView(Me.DataTable)

        view.RowFilter = FilterStr

        Return view
    End Function

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        If Not Deleting Then
            ' The exception propagates out of the removing call, so the row stays in the table.
            e.Row.CancelEdit()
            Throw New System.Exception("To delete a Timer rec call Delete method.")
        End If
        ' Each allowed removal clears the flag, so the next removal needs it set again.
        Deleting = False
    End Sub
    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        Dim guid As New Guid
        If Not mbNewRec Then Throw New System.Exception("Call Add New Function")
        With e.Row
            .Item("TimerID") = guid.NewGuid
        End With
        Manager_.MarkDirty = True
    End Sub
#End Region
#Region " Save "

    ''' <summary>
    ''' A TimerID not in the table, such as Guid.Empty from a new TimerDetail, creates a new row,
    ''' and its ID is written back to DataLine so that later calls update that row.
    ''' </summary>
    Public Sub SaveToCache(ByRef DataLine As TimerDetail)

        Dim row As DataRow
        Dim guid As Guid

        row = table_.Rows.Find(DataLine.TimerID)
        If row Is Nothing Then

            row = AddNew()
            DataLine.TimerID = row.Item("TimerID")
        End If

        With DataLine
            row.Item("UserName") = .UserName
            row.Item("Description") = .Description
            row.Item("TimeSpent") = .TimeSpent
            ' Without a date the Date cell is not written, so any date already in the row stays.
            If (.TimerDateExists) Then
                row.Item("Date") = .TimerDate
            End If
        End With
        Me.Manager_.MarkDirty = True
    End Sub

    Public Sub ComputeTotal()
        Dim Cntr As Integer

        TotalTimeSpent_ = 0
        For Cntr = 0 To Me.table_.Rows.Count - 1
            ' Cells whose text is empty, which includes DBNull, are skipped; for example, rows of
            ' 1.5, DBNull and 2.25 total 3.75.
            If (Me.table_.Rows(Cntr).Item("TimeSpent").ToString().Trim().Length > 0) Then
                TotalTimeSpent_ += Me.table_.Rows(Cntr).Item("TimeSpent")
            End If
        Next
    End Sub

    Public Sub Save()
        Dim xmlWriter As XmlTextWriter
        Dim row As DataRow
        xmlWriter = Manager_.TextWriter

        ' An empty table writes no Timer_Log element, while a table of only blank rows writes an
        ' empty one.
        If (table_.Rows.Count > 0) Then
            ' Add timer log start tag
            xmlWriter.WriteStartElement("Timer_Log")

            For Each row In table_.Rows
                If Not IsBlankRow(row) Then
                    xmlWriter.WriteStartElement("Timer")
                    ' Date is written only when present and is converted to text by the default
                    ' conversion.
                    If row.Item("Date") IsNot DBNull.Value Then xmlWriter.WriteAttributeString("Date", row.Item("Date"))
                    With row
                        xmlWriter.WriteAttributeString("TimeSpent", .Item("TimeSpent").ToString())
                        xmlWriter.WriteAttributeString("UserName", .Item("UserName").ToString())
                        xmlWriter.WriteAttributeString("Description", .Item("Description").ToString())
                    End With
                    xmlWriter.WriteEndElement() 'Timer
                End If
            Next

            xmlWriter.WriteEndElement()
        End If
        xmlWriter = Nothing
    End Sub

    ''' <summary>
    ''' A row is blank only when all four cells are empty after trimming. Rows from AddNew hold
    ''' TimeSpent 0, whose text is 0, so they never count as blank.
    ''' </summary>
    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            Dim Empty As Boolean = False
            With Row
                If (.Item("Date").ToString().Trim().Length > 0 Or _
                    .Item("UserName").ToString().Trim().Length > 0 Or _
                    .Item("Description").ToString().Trim().Length > 0 Or _
                    .Item("TimeSpent").ToString().Trim().Length > 0) Then
                    Empty = False
                Else
                    Empty = True
                End If
            End With

            Return Empty
        End Get
    End Property

#End Region

#End Region

    ''' <summary>
    ''' Maps a column name to display text; for example, TimeSpent 1.5 becomes 1.50, DBNull becomes
    ''' an empty string, and an unknown name returns Nothing rather than throwing.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            Dim Value As String = Nothing
            Select Case ColName
                Case "Date"
                    If (RowView.Item("Date") Is DBNull.Value) Then
                        Value = ""
                    Else
                        Value = RowView.Item("Date")
                    End If

                Case "TimeSpent"
                    If (RowView.Item("TimeSpent") Is DBNull.Value) Then
                        Value = ""
                    ElseIf (RowView.Item("TimeSpent").ToString().Trim().Length > 0) Then
                        Value = Format(RowView.Item("TimeSpent"), "0.00")
                    Else
                        Value = ""
                    End If
                Case "UserName"
                    Value = RowView.Item("UserName").ToString()
                Case "Description"
                    Value = RowView.Item("Description").ToString()
            End Select
            Return Value
        End Get
    End Property
End Class

Public Class TimerDetail
#Region "member_variables"
    Private TimerID_ As Guid = Guid.Empty
    Private UserName_ As String = ""
    Private Description_ As String = ""
    Private TimeSpent_ As Double = 0.00
    ''' <summary>
    ''' A new entry starts dated today with no time of day.
    ''' </summary>
    Private TimerDt_ As DateTime = Date.Today
    Private TimerDtExists_ As Boolean = True
    Private mbDataChanged As Boolean = False
    Private mbLoadingData As Boolean = False
    Private Manager_ As CaseManager
    Public Event UserNeedRefresh()
#End Region

    Public Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub
    ''' <summary>
    ''' Passing an existing row's ID makes SaveToCache update that row instead of adding a new one.
    ''' </summary>
    Public Sub New(ByVal Manager As CaseManager, ByVal RowID As Guid)
        TimerID_ = RowID
        Manager_ = Manager
    End Sub

#Region "rule propertie"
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

    Public Property TimerID() As Guid
        Get
            Return TimerID_
        End Get
        Friend Set(ByVal Value As Guid)
            TimerID_ = Value
        End Set
    End Property

    Public Property TimerDate() As String
        Get
            Return TimerDt_.ToShortDateString()
        End Get
        Set(ByVal Value As String)
            ' Only the date parts are compared and stored, so a different time on the same day is
            ' not a change.
            If TimerDt_.ToShortDateString() <> CDate(Value).ToShortDateString() Then
                mbDataChanged = True
                TimerDt_ = CDate(CDate(Value).ToShortDateString())
            End If
        End Set
    End Property

    Public Property TimerDateExists() As Boolean
        Get
            ' Existence is derived from the stored date, not from TimerDtExists_: it is false only
            ' when the date is DateTime.MinValue.
            Return TimerDt_.ToShortDateString() <> DateTime.MinValue.ToShortDateString()
        End Get
        Set(ByVal Value As Boolean)
            If TimerDtExists_ <> Value Then
                mbDataChanged = True
                TimerDtExists_ = Value
            End If
            ' Turning it off sets the date to MinValue through TimerDate, which makes the getter
            ' false; turning it on leaves the date as it is.
            If Not TimerDtExists_ Then
                TimerDate = DateTime.MinValue.ToShortDateString()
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
#End Region
End Class
