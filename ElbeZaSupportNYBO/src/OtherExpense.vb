' Keeps a list of other-expense rows (ID, notes, amount) in an in-memory DataTable, keeps their
' running total, and writes the non-blank rows to the case's XML writer. Rows are created only
' through AddNew and removed only through Delete or ClearDataTable; the table's event handlers
' refuse any other path, using the mbNewRec and Deleting flags. Any column change marks the parent
' CaseManager dirty, and an Amount change recomputes the total and raises TotalChanged. The
' default properties format totals and cells for display, dividing by 4.348121 when the case shows
' expenses monthly.
Imports System
Imports System.Xml
Imports System.Data
Imports System.ComponentModel
Imports ElbeZa.SupportNY.Common

Public Class OtherExpense
    Implements INotifyPropertyChanged

    ' Implement INotifyPropertyChanged's event
    Public Event PropertyChanged As PropertyChangedEventHandler _
    Implements INotifyPropertyChanged.PropertyChanged

    Protected WithEvents table_ As DataTable

    Private TotalOtherExp_ As Long = 0
    Private mbNewRec As Boolean

    Private Deleting As Boolean
    ''' <summary>
    ''' The table is padded with blank rows until it holds at least this many, so an editing grid
    ''' always shows four entry lines.
    ''' </summary>
    Private OtherExpMinRowsReqd As Integer = 4
    Private Manager_ As CaseManager
    Friend Event TotalChanged As EventHandler

    ''' <summary>
    ''' Removing a row that exists also refills the minimum rows and recomputes the total; an
    ''' unknown ID does nothing and raises no events.
    ''' </summary>
    Public Sub Delete(ByVal ID As Guid)
        ' Delete from data table  . 
        Dim cAns As DataRow
        cAns = DataTable.Rows.Find(ID)

        If Not cAns Is Nothing Then
            ' Sets the flag that the RowDeleting handler checks before it allows the removal that
            ' follows.
            DeleteRow = True
            Manager_.MarkDirty = True
            DataTable.Rows.Remove(cAns)
            FillMinReqdRows()
            ComputeTotal()
            RaiseEvent TotalChanged(Nothing, Nothing)
        End If
    End Sub

    Public Property TotalOtherExp() As Integer
        Get
            Return TotalOtherExp_
        End Get
        Set(ByVal Value As Integer)
            TotalOtherExp_ = Value
            NotifyPropertyChanged("TotalOtherExp")
        End Set
    End Property

    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    ''' <summary>
    ''' Builds the table with OtherExpID as its Guid primary key, which Delete relies on for
    ''' Rows.Find, then pads it to the minimum row count.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)
        Dim PK(0) As DataColumn

        Dim cols As DataColumnCollection
        Manager_ = Parent
        Me.table_ = New DataTable("OtherExp")

        cols = Me.table_.Columns
        PK(0) = cols.Add("OtherExpID", Type.GetType("System.Guid"))

        cols.Add("Notes", Type.GetType("System.String"))
        cols.Add("Amount", Type.GetType("System.Double"))
        cols = Nothing
        Me.table_.PrimaryKey = PK
        FillMinReqdRows()
    End Sub

    Friend Sub FillMinReqdRows()
        Dim RowsReqd As Integer

        Dim OtherExpView As DataView
        OtherExpView = Me.GetDataView

        ' For example, with 1 row this adds 3. With 6 rows the result is -2 and the loop does not
        ' run.
        RowsReqd = Me.OtherExpMinRowsReqd - OtherExpView.Count

        Dim n As Integer
        For n = 1 To RowsReqd
            Me.AddNew()
        Next
    End Sub

    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return Me.table_
        End Get
    End Property

    Public Function AddNew() As DataRow
        Dim rowNew As DataRow = Nothing

        Try
            ' The TableNewRow handler throws unless this flag is set, so NewRow can only succeed
            ' from here. Finally clears the flag even if Add fails.
            mbNewRec = True
            ' * Create a new DataRow object.
            rowNew = Me.DataTable.NewRow()
            Me.DataTable.Rows.Add(rowNew)

        Catch exp As Exception
            Throw
        Finally
            mbNewRec = False
        End Try
        Return rowNew
    End Function

    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal Value As Boolean)
            Deleting = Value
        End Set
    End Property

    Private Sub OnDataChanged(ByVal e As DataColumnChangeEventArgs)

        System.Diagnostics.Debugger.Break()
    End Sub

    Friend Sub ClearDataTable()
        Dim Count As Integer

        ' The upper bound is taken once, so always removing index 0 empties the table. Each
        ' removal needs its own Deleting flag, because the handler resets the flag after each one.
        For Count = 0 To Me.DataTable.Rows.Count - 1
            Me.DeleteRow = True
            Me.DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    Public Sub Update()
        ' Only commits the row states in memory. Persisting is done by Save.
        table_.AcceptChanges()
    End Sub

    Public Function GetDataView() As DataView
        Dim strFilter As String
        Dim Rows As DataView

        strFilter = ""
        Rows = New DataView(Me.DataTable)
        Rows.RowFilter = strFilter

        Return Rows
    End Function

    ''' <summary>
    ''' Editing any column marks the case dirty. Only Amount edits change the total, and
    ''' ComputeTotal also raises PropertyChanged through the TotalOtherExp setter.
    ''' </summary>
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        If e.Column.ColumnName = "Amount" Then
            ComputeTotal()
            RaiseEvent TotalChanged(Nothing, Nothing)
        End If
        Manager_.MarkDirty = True
    End Sub

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        If Me.Deleting = False Then
            ' Any deletion that did not come through the flagged path is cancelled and rejected
            ' with an exception.
            e.Row.CancelEdit()
            Throw New Exception("To delete a UnEarned Income call Delete method.")
        Else
            ' Resetting the flag means one flagged call permits exactly one row removal.
            Me.Deleting = False
        End If
    End Sub

    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        If mbNewRec = False Then
            Throw New Exception("Call Add New Function")
        End If
        With e.Row
            ' Each new row gets a fresh Guid key and empty notes. Amount stays DBNull, which
            ' GetAmount reads as 0.
            .Item("OtherExpID") = Guid.NewGuid()
            .Item("Notes") = ""
        End With
        Manager_.MarkDirty = True
    End Sub

    Friend Function GetAmount(ByVal objAmount As Object) As Long
        If objAmount Is System.DBNull.Value Then
            Return 0
        ElseIf String.IsNullOrEmpty(CStr(objAmount)) Then
            Return 0
        End If
        Return CLng(objAmount)
    End Function

    Private Function GetSaveAmount(ByVal objAmount As Object) As String
        ' A DBNull amount is saved as an empty attribute rather than a number.
        If objAmount Is System.DBNull.Value Then
            Return ""
        End If
        Return objAmount.ToString
    End Function

    Public Sub ComputeTotal()
        Dim OtherExpRow As DataRow
        Dim TotalOtherExpTemp As Integer = 0
        Dim n As Integer

        ' Sums the rounded amounts of every row, padding rows included, which add 0.
        For n = 0 To table_.Rows.Count - 1
            OtherExpRow = table_.Rows(n)
            TotalOtherExpTemp += GetAmount(OtherExpRow("Amount"))
        Next
        TotalOtherExp = TotalOtherExpTemp
    End Sub

    Public Sub Save()
        Dim OtherExpRow As DataRow
        Dim xmlFin As XmlTextWriter

        xmlFin = Manager_.TextWriter
        If table_.Rows.Count > 0 Then
            ' The wrapper element is written whenever the table has any rows, so a table holding
            ' only blank rows produces an empty other_Expenses element.
            xmlFin.WriteStartElement("other_Expenses")
            For Each OtherExpRow In Me.table_.Rows
                If Me.IsBlankRow(OtherExpRow) = False Then
                    xmlFin.WriteStartElement("other_Exp")
                    xmlFin.WriteAttributeString("OtherExpID", OtherExpRow("OtherExpID").ToString())
                    xmlFin.WriteAttributeString("Notes", OtherExpRow("Notes").ToString())
                    xmlFin.WriteAttributeString("Amount", GetSaveAmount(OtherExpRow("Amount")))
                    xmlFin.WriteEndElement()
                End If
            Next
            xmlFin.WriteEndElement()
        End If
        xmlFin = Nothing
    End Sub
    '==========================================
    '--------------Default:Per Week------------
    '==========================================

    Default Public ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim strRetVal As String = Nothing
            Select Case SubObjName
                Case "Total"
                    If Manager_.FinancesBasicInfo.DisplayExpenseAs = ExpenseType.Monthly Then
                        If (Not Me.TotalOtherExp = 0) Then
                            Dim dblMonthlyExpense As Double
                            ' Example: a total of 100 gives 100 / 4.348121 ≈ 22.998, shown as
                            ' "$23.00". A negative value takes the second format section, so -5
                            ' shows as "($-5.00)".
                            dblMonthlyExpense = Me.TotalOtherExp / 4.348121
                            strRetVal = Format(dblMonthlyExpense, "$#,##0.00;($-#,##0.00)")
                        Else
                            strRetVal = Format(Me.TotalOtherExp, "$#,##0.00;($-#,##0.00)")
                        End If
                    Else
                        strRetVal = Format(Me.TotalOtherExp, "$#,##0.00;($-#,##0.00)")
                    End If
            End Select
            If strRetVal Is Nothing Then
                ' Only the "Total" tag is recognised. Any other tag leaves strRetVal as Nothing
                ' and is reported as invalid.
                Throw New Exception(SubObjName & FieldName & " Not a valid field tag.")
            End If
            Return strRetVal
        End Get
    End Property

    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            Dim strRetVal As String = Nothing
            Select Case ColName
                Case "Notes"
                    strRetVal = RowView("Notes").ToString
                Case "Amount"
                    ' The printed amount is the default. It is replaced by the divided value only
                    ' when the display is monthly and the amount is present, non-blank and
                    ' nonzero.
                    strRetVal = Manager_.PrintBO.GetPrintAmount(RowView("Amount"))
                    If ((Manager_.FinancesBasicInfo.DisplayExpenseAs = ExpenseType.Monthly) AndAlso (RowView("Amount") IsNot System.DBNull.Value) AndAlso (RowView("Amount").ToString.Trim.Length > 0) AndAlso (RowView("Amount") <> 0)) Then
                        Dim dblMonthlyExpense As Double
                        dblMonthlyExpense = RowView("Amount") / 4.348121
                        strRetVal = Format(dblMonthlyExpense, "$#,##0.00;($-#,##0.00)")
                    End If
            End Select
            If strRetVal Is Nothing Then
                ' Only the Notes and Amount columns are recognised. Any other column name leaves
                ' strRetVal as Nothing and throws.
                Throw New Exception(ColName & " Not a valid field tag.")
            End If
            Return strRetVal
        End Get
    End Property


    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            Dim Blank As Boolean = False
            ' A row counts as filled if any of these holds: its notes have non-space text, its
            ' rounded amount is nonzero, or an end note exists under its ID. Save skips every
            ' other row.
            If (Row("Notes").ToString.Trim.Length > 0 _
                Or Me.GetAmount(Row("Amount")) <> 0 _
                Or Manager_.EndNotes.GetNote(Row("OtherExpID").ToString).Trim.Length > 0) Then
                Blank = False
            Else
                Blank = True
            End If
            Return Blank
        End Get
    End Property

    ''' <summary>
    ''' Only recomputes the total, which raises PropertyChanged but not TotalChanged.
    ''' </summary>
    Public Sub UpdateCalculations()
        Me.ComputeTotal()
    End Sub
End Class
