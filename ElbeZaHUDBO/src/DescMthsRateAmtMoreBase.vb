' Holds addendum lines of description, months, rate and amount in a DataTable and folds them back
' into the last line of a parent group when committed. LoadParentLastRow seeds the table from that
' parent line, and SaveToCache and Delete edit it. Update then drops blank rows and either clears
' the parent line, moves a single row into it, or replaces it with a total of all amounts. Save
' writes the rows as XML through the parent manager's TextWriter, and AppendMoreSummaryItems
' copies non-zero rows into a summary table. grp1000More binds all this to Group1000's last line,
' and MoreDescMthsRateAmtLine edits one row, deriving its amount from months times rate.
Option Explicit On

Public MustInherit Class DescMthsRateAmtMoreBase

#Region "  Declarations  "
    ''' <summary>
    ''' Parent purchase; used for Manager.TextWriter in Save and, in subclasses, to reach the group
    ''' whose last line this table feeds.
    ''' </summary>
    Protected ParentBO_ As Purchase
    Protected WithEvents MoreDT_ As DataTable
    Private MyView_ As System.Data.DataView

    Protected MustOverride Sub RaiseNeedRefresh()
    Public MustOverride Sub LoadParentLastRow()
    ''' <summary>
    ''' The parent group line that Update rewrites to reflect what is left in this table.
    ''' </summary>
    Protected MustOverride ReadOnly Property GetParentLastRow() As MonthRateAmt
    ''' <summary>
    ''' When True, even a single remaining row stays here and the parent line shows a total; when
    ''' False, a single row is moved into the parent line.
    ''' </summary>
    Protected MustOverride ReadOnly Property KeepAllMoreRows() As Boolean
#End Region

#Region "  Public Properties  "
    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return MoreDT_
        End Get
    End Property

    Public ReadOnly Property DataView() As System.Data.DataView
        Get
            Return MyView_
        End Get
    End Property

#End Region


    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        InitDataSet()
    End Sub

    Private Sub InitDataSet()
        MoreDT_ = New DataTable("DMRA_More")
        InitColumns()

        '  Initialize the View and set some properties on it.
        MyView_ = MoreDT_.DefaultView
        With MyView_
            .AllowNew = False
            .AllowEdit = False
            .AllowDelete = False
        End With
    End Sub
    Private Sub InitColumns()
        Dim cols(0) As DataColumn
        With MoreDT_.Columns
            cols(0) = .Add("LineID", Type.GetType("System.Guid"))
            .Add("Description", Type.GetType("System.String"))
            .Add("Months", Type.GetType("System.Int16"))
            .Add("Rate", Type.GetType("System.Double"))
            .Add("amount", Type.GetType("System.Double"))
        End With
        '  Setup the primary key for the table
        MoreDT_.PrimaryKey = cols
    End Sub

    ''' <summary>
    ''' Seeds one row copied from the parent's last line, and only when the table is empty;
    ''' otherwise it returns untouched. The seeded row stays in the Added state until Update or
    ''' CancelChanges.
    ''' </summary>
    Protected Sub LoadParentLastRow(ByVal LastParentRow As MonthRateAmt)
        Dim DataRow As DataRow = Nothing

        If MoreDT_.Rows.Count < 1 Then
            DataRow = MoreDT_.NewRow
            ' Adding before filling is fine, since TableNewRow has already set LineID and blank or
            ' zero defaults.
            MoreDT_.Rows.Add(DataRow)
        Else
            Exit Sub
        End If
        With DataRow
            .Item("Description") = LastParentRow.Description
            .Item("Months") = LastParentRow.Months
            .Item("Rate") = LastParentRow.Rate
            .Item("amount") = LastParentRow.Amount
        End With
    End Sub

    ''' <summary>
    ''' Rolls back to the last AcceptChanges, which after Update includes the removal of blank rows
    ''' and of a row moved into the parent line.
    ''' </summary>
    Public Sub CancelChanges()
        MoreDT_.RejectChanges()
    End Sub


    ''' <summary>
    ''' Upserts the same way as BuySellMoreBase.SaveToCache: an uncached line (RowID Guid.Empty)
    ''' gets a new row and receives that row's generated key.
    ''' </summary>
    Public Sub SaveToCache(ByRef DataLine As MoreDescMthsRateAmtLine)
        Dim DataRow As DataRow = Nothing

        DataRow = MoreDT_.Rows.Find(DataLine.RowID)
        If DataRow Is Nothing Then
            DataRow = MoreDT_.NewRow()
            MoreDT_.Rows.Add(DataRow)
            DataLine.RowID = CType(DataRow("LineID"), Guid)
        End If

        With DataLine
            DataRow("Description") = .Description
            DataRow("Months") = .Months
            DataRow("Rate") = .Rate
            DataRow("amount") = .Amount
        End With
    End Sub

    ''' <summary>
    ''' Added rows vanish at once; accepted rows are only marked deleted until Update. Unknown IDs
    ''' are ignored.
    ''' </summary>
    Public Sub Delete(ByVal RowID As Guid)
        Dim row As DataRow

        row = MoreDT_.Rows.Find(RowID)
        If row IsNot Nothing Then
            row.Delete()
        End If

    End Sub

    ''' <summary>
    ''' Order matters. The first AcceptChanges drops deleted rows so the counts below see only live
    ''' ones, DeleteEmptyRows then prunes blanks, the branch rewrites the parent line, and the last
    ''' AcceptChanges commits the row UpdateParentLastRow deleted. RaiseNeedRefresh is in Finally,
    ''' so listeners hear of it even when an exception is rethrown.
    ''' </summary>
    Public Sub Update()
        Dim LastParentRow As MonthRateAmt
        LastParentRow = GetParentLastRow
        Try
            MoreDT_.AcceptChanges()
            DeleteEmptyRows()
            ' Example with KeepAllMoreRows False: no rows left clears the parent line; one row of
            ' 75 becomes the parent line and leaves this table empty; rows of 100 and 50 give a
            ' parent line of 150 described as a total.
            If MoreDT_.Rows.Count = 0 Then
                ClearParentLastRow(LastParentRow)
            ElseIf MoreDT_.Rows.Count = 1 Then
                If KeepAllMoreRows Then
                    SetDummyParentLastRow(LastParentRow)
                Else
                    UpdateParentLastRow(LastParentRow)
                End If
            Else
                SetDummyParentLastRow(LastParentRow)
            End If

            MoreDT_.AcceptChanges()
        Catch ex As Exception
            Throw
        Finally
            RaiseNeedRefresh()
        End Try
    End Sub
    ''' <summary>
    ''' The rows were just accepted, so Delete only marks each one and the collection keeps its
    ''' shape while the loop walks it; the AcceptChanges afterwards removes the marked rows.
    ''' </summary>
    Private Sub DeleteEmptyRows()
        Dim Row As DataRow
        For Each Row In MoreDT_.Rows
            If CanDeleteRow(Row) Then
                Row.Delete()
            End If
        Next
        MoreDT_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Blank means an empty description and a zero amount; months and rate are ignored, so a row
    ''' with months and a rate but zero amount is still pruned.
    ''' </summary>
    Private Function CanDeleteRow(ByVal row As DataRow) As Boolean
        CanDeleteRow = False
        If String.IsNullOrEmpty(CType(row("Description"), String)) AndAlso _
           row("amount") = 0 Then
            CanDeleteRow = True
        End If
    End Function

    ''' <summary>
    ''' Months and Rate on the parent line keep their values.
    ''' </summary>
    Private Sub ClearParentLastRow(ByVal LastParentRow As MonthRateAmt)
        With LastParentRow
            .Description = ""
            .Amount = 0
        End With
    End Sub
    ''' <summary>
    ''' Values are read before the row is deleted, because a deleted row's current values can no
    ''' longer be read; Update's final AcceptChanges then removes the row.
    ''' </summary>
    Private Sub UpdateParentLastRow(ByVal LastParentRow As MonthRateAmt)
        Dim desc As String
        Dim months As Integer
        Dim rate, amount As Double

        desc = CType(MoreDT_.Rows(0)("Description"), String)
        months = CType(MoreDT_.Rows(0)("Months"), Integer)
        rate = CType(MoreDT_.Rows(0)("Rate"), Double)
        amount = CType(MoreDT_.Rows(0)("amount"), Double)

        MoreDT_.Rows(0).Delete()
        With LastParentRow
            .Description = desc
            .Months = months
            .Rate = rate
            .Amount = amount
        End With
    End Sub
    ''' <summary>
    ''' Replaces the parent line with a summary: a fixed description, zero months and rate, and the
    ''' sum of live amounts, so rows of 20.5 and 30 give 50.5.
    ''' </summary>
    Private Sub SetDummyParentLastRow(ByVal LastParentRow As MonthRateAmt)
        Dim Row As DataRow, amount As Double = 0

        For Each Row In MoreDT_.Rows
            If Row.RowState <> DataRowState.Deleted Then
                amount += Row("amount")
            End If
        Next
        With LastParentRow
            .Description = "Total from addendum"
            .Months = 0
            .Rate = 0
            .Amount = amount
        End With
    End Sub


    ''' <summary>
    ''' Fires on NewRow before the row is added, giving it a key and non-null defaults, so the
    ''' string and numeric casts in CanDeleteRow and Save see blank and zero rather than DBNull.
    ''' </summary>
    Private Sub MoreDT__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles MoreDT_.TableNewRow
        Dim DataRow As DataRow

        DataRow = e.Row
        DataRow("LineID") = Guid.NewGuid()
        DataRow("Description") = ""
        DataRow("Months") = 0
        DataRow("Rate") = 0
        DataRow("amount") = 0
    End Sub

    ''' <summary>
    ''' Rows marked deleted but not yet accepted are skipped. Rows are written as More1, More2,
    ''' and so on, in table order.
    ''' </summary>
    Public Sub Save()

        Dim i As Integer
        Dim Row As DataRow, TagRow As String
        ' Unlike BuySellMoreBase.Save, each element also carries LineID, and the numeric columns
        ' become text through CType to String, which formats them with the current culture.
        If MoreDT_.Rows.Count > 0 Then
            With ParentBO_.Manager.TextWriter
                .WriteStartElement("More")
                i = 0
                For Each Row In MoreDT_.Rows
                    If Row.RowState = DataRowState.Deleted Then Continue For
                    i += 1
                    TagRow = "More" & i.ToString
                    .WriteStartElement(TagRow)
                    .WriteAttributeString("LineID", Row("LineID").ToString)
                    .WriteAttributeString("Description", CType(Row("Description"), String))
                    .WriteAttributeString("Months", CType(Row("Months"), String))
                    .WriteAttributeString("Rate", CType(Row("Rate"), String))
                    .WriteAttributeString("amount", CType(Row("amount"), String))
                    .WriteEndElement()
                Next
                .WriteEndElement()
            End With

        End If

    End Sub
    ''' <summary>
    ''' Adds one row to dt for each table row with a non-zero amount, with the description prefixed
    ''' by Escrow: and the amount put in BuyerCharge; dt must already have description and
    ''' BuyerCharge columns.
    ''' </summary>
    Public Sub AppendMoreSummaryItems(ByRef dt As DataTable, ByVal type As Constants.SummaryItemType)
        Dim amount As Double
        Dim row As DataRow, MoreRow As DataRow
        For Each MoreRow In Me.MoreDT_.Rows
            amount = CType(MoreRow("amount"), Double)
            If amount <> 0 Then
                row = dt.NewRow()
                row("description") = "Escrow: " & MoreRow("Description")
                row("BuyerCharge") = MoreRow("amount")
                dt.Rows.Add(row)
            End If
        Next
    End Sub

End Class

#Region " grp1000More "
''' <summary>
''' Ties the addendum to Group1000's last line; because KeepAllMoreRows is False, a single remaining
''' row is folded back into that line on Update.
''' </summary>
Public Class grp1000More
    Inherits DescMthsRateAmtMoreBase
    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub

    Protected Overrides ReadOnly Property GetParentLastRow() As MonthRateAmt
        Get
            Return ParentBO_.Group1000.LastLine
        End Get
    End Property
    Protected Overrides ReadOnly Property KeepAllMoreRows() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub LoadParentLastRow()
        Dim Grp1000 As grp1000
        Grp1000 = ParentBO_.Group1000
        MyBase.LoadParentLastRow(Grp1000.LastLine)
        Grp1000 = Nothing
    End Sub

    ''' <summary>
    ''' Raised after every Update, whether it succeeds or throws, so listeners can reload the parent
    ''' group and this table.
    ''' </summary>
    Public Event UserNeedRefresh()
    Protected Overrides Sub RaiseNeedRefresh()
        RaiseEvent UserNeedRefresh()
    End Sub
End Class
#End Region

#Region " MoreDescMthsRateAmtLine "
''' <summary>
''' Edit buffer for one addendum row passed to SaveToCache; RowID stays Guid.Empty until the line is
''' first cached.
''' </summary>
Public Class MoreDescMthsRateAmtLine
#Region "  Declarations  "
    Private RowID_ As Guid = Guid.Empty
    Private LDesc_ As String = ""
    Private LMonths_ As Integer
    Private LRate_ As Double = 0
    Private LAmt_ As Double = 0
    Private mbDataChanged As Boolean = False
#End Region

#Region "  Constructors  "
    Public Sub New()
    End Sub
    Public Sub New(ByVal RowID As Guid)
        RowID_ = RowID
    End Sub

#End Region

#Region "  Properties  "
    Public Property IsDataChanged() As Boolean
        Get
            Return mbDataChanged
        End Get
        Set(ByVal Value As Boolean)
            mbDataChanged = Value
        End Set
    End Property

    Public Property RowID() As Guid
        Get
            Return RowID_
        End Get
        Friend Set(ByVal Value As Guid)
            RowID_ = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return LDesc_
        End Get
        Set(ByVal Value As String)
            If LDesc_ <> Value Then '  if the value has been modified...
                mbDataChanged = True  '  ...then set the data changed flag,
                LDesc_ = Value  '  store the new value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Exposed as Double but stored as Integer, and CType rounds half to even, so 2.5 becomes 2 and
    ''' 3.5 becomes 4. The check compares the unrounded value, so setting 2.4 over a stored 2 still
    ''' flags a change and recalculates.
    ''' </summary>
    Public Property Months() As Double
        Get
            Return LMonths_
        End Get
        Set(ByVal Value As Double)
            If Me.LMonths_ <> Value Then
                Me.LMonths_ = CType(Value, Integer)
                mbDataChanged = True
                CalculateAmount()
            End If
        End Set
    End Property

    ''' <summary>
    ''' A changed rate, like a changed month count, recalculates Amount.
    ''' </summary>
    Public Property Rate() As Double
        Get
            Return LRate_
        End Get
        Set(ByVal Value As Double)
            If LRate_ <> Value Then
                LRate_ = Value
                mbDataChanged = True
                CalculateAmount()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Can be set directly; the value holds until Months or Rate next changes and CalculateAmount
    ''' overwrites it.
    ''' </summary>
    Public Property Amount() As Double
        Get
            Return LAmt_
        End Get
        Set(ByVal Value As Double)
            If LAmt_ <> Value Then
                LAmt_ = Value
                mbDataChanged = True
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Goes through the Amount setter, so the change flag follows its equality check. Rounds months
    ''' times rate to two decimals by formatting: 12 months at 8.333 gives 99.996, formatted as
    ''' 100.00 and stored as 100.
    ''' </summary>
    Private Sub CalculateAmount()
        Amount = CType(Format(Months * Rate, "0.00"), Double)
    End Sub
End Class

#End Region
