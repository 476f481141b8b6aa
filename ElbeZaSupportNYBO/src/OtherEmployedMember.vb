' Keeps a list of other employed members, each a name and an amount, in a keyed DataTable owned by
' a CaseManager, and keeps a whole-number total of the amounts. Rows are created only through
' AddNew and removed only through Delete or ClearDataTable. Those methods set flags that the
' table's TableNewRow and RowDeleting handlers check, so creating or removing rows any other way
' throws. Every edit marks the manager dirty, and amount edits or deletions recompute the total
' and raise TotalChanged. The table is padded to at least two rows, and Save writes the non-blank
' rows as XML through the manager's shared writer.
Imports System.Xml

Public Class OtherEmployedMember

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive this table's ColumnChanged,
    ''' RowDeleting and TableNewRow events.
    ''' </summary>
    Protected WithEvents table_ As DataTable
    Private TotalCurrentValue_ As Long = 0
    ''' <summary>
    ''' True only while AddNew runs; the TableNewRow handler refuses to initialise rows created any
    ''' other way.
    ''' </summary>
    Private mbNewRec As Boolean
    ''' <summary>
    ''' Set through DeleteRow just before a permitted removal and cleared by the RowDeleting
    ''' handler, so each setting covers one removal.
    ''' </summary>
    Private Deleting As Boolean
    ''' <summary>
    ''' Floor on the row count; FillMinReqdRows adds empty rows to reach it.
    ''' </summary>
    Private OtherEmployedMemberMinRowsReqd As Integer = 2
    Private Manager_ As CaseManager
    Friend Event TotalChanged As EventHandler

    Public Sub Delete(ByVal ID As Guid)
        ' Rows.Find looks the row up by the Guid primary key; an unknown ID yields Nothing and the
        ' call does nothing.
        Dim Row As DataRow = DataTable.Rows.Find(ID)
        If Not Row Is Nothing Then
            DeleteRow = True
            Manager_.MarkDirty = True
            DataTable.Rows.Remove(Row)
            ' Refilling after removal keeps the list at the minimum, e.g. deleting one of two rows
            ' adds a fresh empty row; the total is then recomputed because removal raises no
            ' ColumnChanged.
            FillMinReqdRows()
            ComputeTotal()
            RaiseEvent TotalChanged(Nothing, Nothing)
        End If
    End Sub

    ReadOnly Property TotalCurrentValue() As Long
        Get
            TotalCurrentValue = TotalCurrentValue_
        End Get
    End Property

    Friend Sub New(ByVal Parent As CaseManager)

        ' One-element array that receives the ID column so it can become the primary key, which
        ' Rows.Find in Delete depends on.
        Dim ColCol(0) As DataColumn

        Manager_ = Parent
        '1
        table_ = New DataTable("OtherEmployedMember")

        With table_.Columns
            '1
            ColCol(0) = .Add("OtherEmployedMemberID", Type.GetType("System.Guid"))
            .Add("Name", Type.GetType("System.String"))
            .Add("Amount", Type.GetType("System.Double"))
        End With
        'addd
        table_.PrimaryKey = ColCol

        ' Pads the new, empty table to two rows, so every instance starts with blank entry rows.
        FillMinReqdRows()

    End Sub

    Friend Sub FillMinReqdRows()
        Dim View As DataView = GetDataView()
        ' With no filter the view counts every current row; at two or more rows MinAddReqd is zero
        ' or negative and the loop does not run. Example: one row gives 2 - 1 = 1 row added.
        Dim MinAddReqd As Integer = OtherEmployedMemberMinRowsReqd - View.Count
        For Cnt As Integer = 1 To MinAddReqd
            AddNew()
        Next
    End Sub

    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

    Public Function AddNew() As DataRow

        Dim RowRet As DataRow = Nothing

        Try
            ' The flag lets the TableNewRow handler assign a new Guid and defaults while NewRow
            ' runs; Finally clears it even if NewRow or Add throws.
            mbNewRec = True
            RowRet = DataTable.NewRow
            DataTable.Rows.Add(RowRet)
            Return RowRet
        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try

    End Function

    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal Value As Boolean)
            Deleting = Value
        End Set
    End Property

    Private Sub OnDataChanged(ByVal e As DataColumnChangeEventArgs)
        Debugger.Break()
    End Sub

    Friend Sub ClearDataTable()
        Dim Cnt As Integer
        ' The upper bound is fixed when the loop starts, so it runs once per original row and
        ' always removes the current first row; the flag is set again each pass because
        ' RowDeleting clears it after every removal.
        For Cnt = 0 To DataTable.Rows.Count - 1
            DeleteRow = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    Public Sub Update()
        'Updates all changes made since the previous AcceptChanges is called.
        table_.AcceptChanges()
    End Sub

    Public Function GetDataView() As DataView
        'Applies the current filter and returns results as a dataview
        Dim View As DataView
        Dim Filter As String = ""

        View = New DataView(DataTable)

        View.RowFilter = Filter
        Return View
    End Function

    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        ' Only Amount affects the total, but edits to any column still mark the manager dirty.
        If e.Column.ColumnName = "Amount" Then
            ComputeTotal()
            RaiseEvent TotalChanged(Nothing, Nothing)
        End If
        Manager_.MarkDirty = True
    End Sub

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting

        ' Any removal not announced through DeleteRow is refused by throwing from the event.
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a UnEarned Income call Delete method.")
        End If
        Deleting = False

    End Sub

    '4. When creating a new row using AddNew method, assign default values to
    'the fields here
    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow

        With e.Row
            '2
            If Not mbNewRec Then Throw New Exception("Call Add New Function")
            ' A fresh Guid per row keeps the primary key unique; Amount stays DBNull, which
            ' GetAmount reads as 0 and GetSaveAmount writes as empty text.
            .Item("OtherEmployedMemberID") = Guid.NewGuid
            .Item("Name") = ""
        End With
        Manager_.MarkDirty = True

    End Sub

    Friend Function GetAmount(ByVal objAmount As Object) As Long
        ' DBNull and empty text count as zero; otherwise CLng rounds to the nearest whole number
        ' with ties to even, e.g. 12.5 gives 12 and 13.5 gives 14.
        If objAmount Is System.DBNull.Value Then Return 0
        If String.IsNullOrEmpty(CStr(objAmount)) Then Return 0
        Return CLng(objAmount)
    End Function

    Private Function GetSaveAmount(ByVal objAmount As Object) As String
        If TypeOf objAmount Is DBNull Then Return ""
        Return objAmount.ToString()
    End Function

    Public Sub ComputeTotal()

        Dim Cnt As Integer
        TotalCurrentValue_ = 0

        For Cnt = 0 To table_.Rows.Count - 1

            ' Each amount is rounded by GetAmount before adding, and the formatted sum is
            ' converted back into the Long field; e.g. amounts 100.4 and 50.6 give 100 + 51 = 151.
            TotalCurrentValue_ = Format(TotalCurrentValue_ + GetAmount(table_.Rows(Cnt).Item("Amount")), "0.00")

        Next

    End Sub

    Public Sub Save()
        Dim RowMember As DataRow
        Dim textWrite As XmlTextWriter = Manager_.TextWriter
        With table_
            ' The wrapper element is written whenever rows exist, even if every row is blank and
            ' no member element follows.
            If .Rows.Count > 0 Then
                textWrite.WriteStartElement("otheremployed_member")

                For Each RowMember In table_.Rows

                    If IsBlankRow(RowMember) Then Continue For

                    textWrite.WriteStartElement("member")
                    textWrite.WriteAttributeString("OtherEmployedMemberID", RowMember("OtherEmployedMemberID").ToString())
                    textWrite.WriteAttributeString("Name", RowMember("Name").ToString())
                    textWrite.WriteAttributeString("Amount", GetSaveAmount(RowMember("Amount")))
                    textWrite.WriteEndElement()   'end of member element
                Next
                textWrite.WriteEndElement()   'end of otheremployed_member
            End If

        End With

    End Sub

    ''' <summary>
    ''' Default property, so callers index the object with a row view and a column name; any name
    ''' other than Name or Amount throws.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get

            Dim ColData As String = Nothing

            Select Case ColName
                Case "Name"
                    ColData = RowView("Name").ToString()
                Case "Amount"
                    ColData = Manager_.PrintBO.GetPrintAmount(RowView("Amount"))
            End Select

            If ColData Is Nothing Then
                Throw New Exception(ColName & " Not a valid field tag.")
            End If
            Return ColData

        End Get
    End Property

    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get

            Dim IsBlank As Boolean = False

            ' A row counts as filled if it has non-whitespace Name, an amount that rounds to
            ' non-zero, or an end note keyed by its ID text; e.g. an amount of 0.4 rounds to 0 and
            ' on its own leaves the row blank.
            If Row("Name").ToString().Trim().Length > 0 Or _
               GetAmount(Row("Amount")) <> 0 Or _
               Manager_.EndNotes.GetNote(Row("OtherEmployedMemberID").ToString()).Trim().Length > 0 Then
                IsBlank = False
            Else
                IsBlank = True
            End If

            Return IsBlank
        End Get
    End Property
End Class
