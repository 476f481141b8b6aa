' Keeps a Purchase's lender line items in an in-memory DataTable keyed by a Guid line ID, with
' description, payor and amount columns. Rows must be created through AddNew and removed through
' Delete: the table's event handlers reject other row creation or deletion, with mbNewRec and
' Deleting acting as one-shot permissions. Edits outside AddNew and outside data loading mark the
' parent manager dirty. SaveToCache drops blank rows and commits, CancelChanges reverts to the
' last commit, and Save writes non-blank rows to the manager's XML writer.
Imports System.Xml

Public Class LenderItems
    Protected WithEvents table_ As DataTable

    Public Const ColLineID As String = "LineID"
    Public Const colDescription As String = "Description"
    Public Const colPayor As String = "Payor"
    Public Const colAmount As String = "Amount"
    Private Const DefaultBlankRowCnt As Integer = 5

    Private ParentBO_ As Purchase
    ''' <summary>
    ''' Set only while AddNew runs; TableNewRow requires it and ColumnChanged skips dirty marking
    ''' during it.
    ''' </summary>
    Private mbNewRec As Boolean = False
    ''' <summary>
    ''' Allows the next row deletion; RowDeleting clears it after allowing one.
    ''' </summary>
    Private Deleting As Boolean

    Friend Sub New(ByVal Parent As Purchase)
        Dim col As DataColumn
        ParentBO_ = Parent
        Dim pk(0) As DataColumn

        table_ = New DataTable("LenderItems")
        With table_.Columns
            pk(0) = .Add(ColLineID, Type.GetType("System.Guid"))
            col = .Add(colDescription, Type.GetType("System.String"))
            col.MaxLength = 40
            col = .Add(colPayor, Type.GetType("System.String"))
            col.MaxLength = 40
            .Add(colAmount, Type.GetType("System.Double"))
        End With

        table_.PrimaryKey = pk
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean 'Mark Dirty
        Set(ByVal Value As Boolean) 'Boolean indicating if any changes were made
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Private ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

    Public Sub AddEmptyRows()
        ' The view shows only current rows, so deleted ones are not counted; with 2 live rows the
        ' loop runs 2 through 4 and adds 3, topping up to 5, and with 5 or more it adds none.
        Dim Cnt As Integer = GetDataView.Count
        For i As Integer = Cnt To DefaultBlankRowCnt - 1
            AddNew()
        Next
    End Sub

    Public Function AddNew() As DataRow
        Return AddNew(System.Guid.NewGuid.ToString, "", "", 0.0)
    End Function

    Friend Function AddNew(ByVal LineID As String, ByVal Description As String, ByVal Payor As String, ByVal Amount As Double) As DataRow
        Dim drNew As DataRow = Nothing

        Try
            mbNewRec = True
            drNew = DataTable.NewRow
            ' The row is attached before its fields are filled, so each assignment raises
            ' ColumnChanged, which mbNewRec keeps from marking dirty; Finally resets the flag even
            ' when a step throws.
            DataTable.Rows.Add(drNew)
            With drNew
                .Item(ColLineID) = LineID
                .Item(colDescription) = Description
                .Item(colPayor) = Payor
                .Item(colAmount) = Amount
            End With
        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try

        Return drNew
    End Function

    Public Sub Delete(ByVal ID As Guid)
        Dim drRow As DataRow

        drRow = DataTable.Rows.Find(ID)

        If Not drRow Is Nothing Then
            Deleting = True
            ' A row added since the last AcceptChanges is removed outright; an older row is only
            ' marked Deleted until SaveToCache or CancelChanges.
            drRow.Delete()
        End If
    End Sub

    Public Function GetDataView() As System.Data.DataView
        Return New System.Data.DataView(DataTable)
    End Function

    Public Sub SaveToCache()
        ClearBlankRows()

        ' Committing makes deletions permanent, so CancelChanges can no longer bring back rows
        ' from before this point.
        Call DataTable.AcceptChanges()
    End Sub

    Public Sub CancelChanges()
        Call DataTable.RejectChanges()
    End Sub

    Friend Sub ClearDataTable()

        ' The count is fixed when the loop starts and row 0 is removed each time as the collection
        ' shifts down; Deleting is set per pass because RowDeleting clears it per row.
        For i As Integer = 0 To DataTable.Rows.Count - 1
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next

    End Sub

    Private Sub ClearBlankRows()
        ' IDs are gathered in a scratch table first because deleting a newly added row removes it
        ' from Rows, which would break the For Each over that collection.
        Dim dt As New DataTable("DelItems")

        dt.Columns.Add(ColLineID, Type.GetType("System.Guid"))

        For Each drChk As DataRow In DataTable.Rows
            ' Rows already Deleted are skipped, since reading their current values would throw.
            If Not drChk.RowState = DataRowState.Deleted AndAlso IsRowBlank(drChk) Then
                dt.Rows.Add(drChk.Item(ColLineID))
            End If
        Next

        For Each drDel As DataRow In dt.Rows
            Call Delete(CType(drDel.Item(ColLineID), Guid))
        Next
    End Sub

    Public Function IsRowBlank(ByVal row As DataRow) As Boolean
        Dim bReturn As Boolean = False
        ' Payor is not considered, so a row holding only a payor counts as blank.
        If String.IsNullOrEmpty(row.Item(colDescription).ToString) Then
            If row.IsNull(colAmount) Then
                bReturn = True
            Else
                If row.Item(colAmount) = 0 Then
                    bReturn = True
                End If
            End If
        End If
        Return bReturn
    End Function

    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        If (Not mbNewRec And Not ParentBO_.Manager.LoadingData) Then
            ParentBO_.Manager.MarkDirty = True
        End If
    End Sub

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a line item call Delete method.")
        Else
            Deleting = False
        End If

    End Sub

    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        If mbNewRec Then
            With e.Row
                .Item(ColLineID) = System.Guid.NewGuid
            End With
        Else
            ' Inside AddNew the row gets a fresh Guid, which AddNew then overwrites with its own
            ' LineID.
            Throw New Exception("Call Add New Function")
        End If
    End Sub

    Friend Sub Save()
        ' The count includes Deleted rows, so an empty LenderItems element is written when every
        ' row is deleted or blank.
        If table_.Rows.Count > 0 Then
            Dim writer As XmlTextWriter
            writer = ParentBO_.Manager.TextWriter

            writer.WriteStartElement("LenderItems")
           

            Dim LenderItemName As String
            Dim LenderItemCount As Integer = 0
            For Each drLender As DataRow In table_.Rows
                If drLender.RowState <> DataRowState.Deleted AndAlso IsRowBlank(drLender) = False Then
                    LenderItemCount += 1
                    ' Numbering counts only written rows, giving LenderItem1, LenderItem2 and so
                    ' on with no gaps for skipped rows.
                    LenderItemName = "LenderItem" & LenderItemCount.ToString
                    writer.WriteStartElement(LenderItemName)
                    writer.WriteAttributeString(ColLineID, drLender(ColLineID).ToString)
                    writer.WriteAttributeString(colDescription, drLender(colDescription).ToString)
                    writer.WriteAttributeString(colPayor, drLender(colPayor).ToString)
                    writer.WriteAttributeString(colAmount, drLender(colAmount).ToString)
                    writer.WriteEndElement()
                End If

            Next

            writer.WriteEndElement()
            writer = Nothing
        End If
    End Sub
End Class
