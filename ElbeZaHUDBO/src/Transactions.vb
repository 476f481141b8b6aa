' Keeps a purchase's deposit and payment rows in one DataTable and caches their counts and totals.
' Callers edit rows directly, then SaveToCache validates added and modified rows, deletes any
' listed IDs, commits, and recomputes the cached totals; CancelChanges rolls pending edits back
' instead. CreateLedger fills the table through a creator chosen by the loaded file type, with
' validation switched off. GetTransactionData hands out detached copies filtered by type. The
' cached counts and totals change only when Update runs, so they reflect the last commit, not
' pending edits.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.SqlTypes

Public Class Transactions
    Private CaseManager_ As CaseManager
    Private ParentBO_ As Purchase

#Region " Constants "
    Public Const colTransID As String = "transId"
    Public Const colTransType As String = "transType"
    Public Const colWireFlag As String = "wireFlag"
    Public Const colTransDate As String = "transDate"
    Public Const colRefNum As String = "refNum"
    Public Const colAmount As String = "amount"
    Public Const colPayee As String = "payee"
    Public Const colAddress1 As String = "address1"
    Public Const colAddress2 As String = "address2"
    Public Const colCity As String = "city"
    Public Const colState As String = "stateID"
    Public Const colZip As String = "zip"
    Public Const colMemo As String = "memo"
#End Region

    Private DepCnt_ As Int32
    Private TotDepAmt_ As Double
    Private PayCnt_ As Int32
    Private TotPayAmt_ As Double
    Private WithEvents TransDT_ As DataTable
    ''' <summary>
    ''' While True, ValidateData(DataRow) returns at once and checks nothing. CreateLedger and
    ''' SaveToCacheWithoutValidate set it and reset it in Finally.
    ''' </summary>
    Private ByPassPayeeNameValidation As Boolean = False

    Public Sub New(ByVal Parent As Purchase)
        CaseManager_ = Parent.Manager
        ParentBO_ = Parent
        InitDataSet()
    End Sub

#Region " Bo Properties "
    Public ReadOnly Property NumOfDeposits() As Int32
        Get
            Return DepCnt_
        End Get
    End Property

    Public ReadOnly Property TotalDepositsAmount() As Double
        Get
            Return TotDepAmt_
        End Get
    End Property

    Public ReadOnly Property NumOfPayments() As Int32
        Get
            Return PayCnt_
        End Get
    End Property

    Public ReadOnly Property TotalPaymentsAmount() As Double
        Get
            Return TotPayAmt_
        End Get
    End Property

    ''' <summary>
    ''' Built from the cached totals, so it is positive when deposits exceed payments and counts
    ''' only committed rows.
    ''' </summary>
    Public ReadOnly Property Difference() As Double
        Get
            Return TotDepAmt_ - TotPayAmt_
        End Get
    End Property

    Public Function DataTable() As DataTable
        Return TransDT_
    End Function
#End Region

    Private Sub InitDataSet()
        ' Create and configure the Data Table and add it to the dataset
        TransDT_ = New DataTable("Transactions")
        InitColumns(TransDT_)
    End Sub

    ''' <summary>
    ''' Shared by the live table and by the copies from GetTransactionData, so ImportRow finds
    ''' matching columns. transId is the primary key that Rows.Find uses. Payee and memo are capped
    ''' at 40 characters and stateID at 2, and the DataTable rejects longer strings when they are
    ''' set.
    ''' </summary>
    Private Sub InitColumns(ByVal DT As DataTable)
        Dim coll(0) As DataColumn
        Dim col As DataColumn
        With DT.Columns
            coll(0) = .Add(colTransID, System.Type.GetType("System.Guid"))
            .Add(colTransType, System.Type.GetType("System.Int32"))
            .Add(colWireFlag, System.Type.GetType("System.Boolean"))
            .Add(colTransDate, System.Type.GetType("System.DateTime"))
            .Add(colRefNum, System.Type.GetType("System.String"))
            .Add(colAmount, System.Type.GetType("System.Double"))
            col = .Add(colPayee, System.Type.GetType("System.String"))
            col.MaxLength = 40
            .Add(colAddress1, System.Type.GetType("System.String"))
            .Add(colAddress2, System.Type.GetType("System.String"))
            .Add(colCity, System.Type.GetType("System.String"))
            col = .Add(colState, System.Type.GetType("System.String"))
            col.MaxLength = 2
            .Add(colZip, System.Type.GetType("System.String"))
            col = .Add(colMemo, System.Type.GetType("System.String"))
            col.MaxLength = 40
        End With
        DT.PrimaryKey = coll
    End Sub

    ''' <summary>
    ''' Rebuilds counts and totals from zero, and rows of any other type are skipped. Each amount is
    ''' made positive and rounded to cents through the 0.00 format before it is added, so -19.999
    ''' adds 20.
    ''' </summary>
    Private Sub UpdateTotals()
        DepCnt_ = 0
        TotDepAmt_ = 0
        PayCnt_ = 0
        TotPayAmt_ = 0

        Dim row As DataRow
        For Each row In DataTable.Rows
            Select Case CInt(row.Item(colTransType))
                Case Constants.TransType.Deposit
                    DepCnt_ += 1
                    TotDepAmt_ += CDbl(Format(Math.Abs(row(colAmount)), "0.00"))
                Case Constants.TransType.Payment
                    PayCnt_ += 1
                    TotPayAmt_ += CDbl(Format(Math.Abs(row(colAmount)), "0.00"))
            End Select
        Next
    End Sub

    ''' <summary>
    ''' An ID with no matching row is ignored rather than reported.
    ''' </summary>
    Public Sub ValidateData(ByVal TransID As Guid)
        Dim row As DataRow = DataTable.Rows.Find(TransID)
        If row Is Nothing Then
            Exit Sub
        Else
            ValidateData(row)
        End If
    End Sub

    Private Sub ValidateData(ByVal dr As DataRow)
        If ByPassPayeeNameValidation Then Exit Sub

        'If the amount field is empty
        If dr.IsNull(colAmount) Then
            Throw New Exception("Transaction amount can not be blank.")
        End If

        ' Zero is refused along with negatives, so every validated amount is above 0.
        If dr.Item(colAmount) <= 0 Then
            Throw New Exception("Invalid transaction amount.")
        End If

        If dr.IsNull(colPayee) Then
            Throw New Exception("Payee/Payor can not be blank.")
        ElseIf String.IsNullOrEmpty(CStr(dr.Item(colPayee))) Then
            Throw New Exception("Payee/Payor can not be blank.")
        End If

        If dr.IsNull(colTransDate) Then
            Throw New Exception("Transaction date can not be blank.")
        End If

        Dim ttyp As Constants.TransType = CType(CInt(dr.Item(colTransType)), Constants.TransType)
        ' Only non-wire payments are checked for a numeric check number. A blank or null refNum
        ' passes, since ToString gives empty text for DBNull.
        If ttyp = Constants.TransType.Payment Then
            If Not CBool(dr.Item(colWireFlag)) Then
                Dim ckNum As String = dr.Item(colRefNum).ToString.Trim
                If ckNum.Length > 0 And Not IsNumeric(ckNum) Then
                    Throw New Exception("Check # must be numeric.")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A file type other than HUDCase or Refinance throws before any import. On any failure all
    ''' uncommitted changes in the table are rejected before rethrowing, including edits made before
    ''' this call.
    ''' </summary>
    Friend Sub CreateLedger()
        Try
            ByPassPayeeNameValidation = True
            Dim import As LedgerCreator = Nothing

            Select Case CaseManager_.LoadedFileType
                Case Constants.FileType.HUDCase
                    import = New HudLedgerCreator(ParentBO_)
                Case Constants.FileType.Refinance
                    import = New RefLedgerCreator(ParentBO_)
                Case Else
                    Throw New Exception("Invalid file type.")
            End Select
            import.StartImport()
        Catch ex As Exception
            TransDT_.RejectChanges()
            Throw
        Finally
            ByPassPayeeNameValidation = False
        End Try
    End Sub


    ''' <summary>
    ''' Gives each new row a fresh Guid key, the parent's transaction date, the Payment type and a
    ''' false wire flag.
    ''' </summary>
    Private Sub TransDT__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles TransDT_.TableNewRow
        With e.Row
            .Item(colTransID) = Guid.NewGuid
            .Item(colTransDate) = ParentBO_.GetTransactionDate()
            .Item(colTransType) = Constants.TransType.Payment
            .Item(colWireFlag) = 0
        End With
    End Sub

    ''' <summary>
    ''' Saves with validation off. If Update throws, pending changes are rejected rather than kept
    ''' for correction.
    ''' </summary>
    Friend Sub SaveToCacheWithoutValidate()
        Try
            ByPassPayeeNameValidation = True
            Update(Nothing)
        Catch ex As Exception
            TransDT_.RejectChanges()
            Throw
        Finally
            ByPassPayeeNameValidation = False
        End Try
    End Sub

    ''' <summary>
    ''' After a validation failure the pending changes stay in place, because nothing is accepted
    ''' before the exception.
    ''' </summary>
    Public Sub SaveToCache(ByVal TransID() As Guid)
        Update(TransID)
    End Sub

    Public Sub CancelChanges()
        TransDT_.RejectChanges()
    End Sub

    ''' <summary>
    ''' Validation runs on a GetChanges copy, so the first bad Added or Modified row throws before
    ''' any deletion or AcceptChanges, leaving the table as it was. Listed IDs are then deleted and
    ''' unknown ones skipped. AcceptChanges removes the deleted rows and commits the rest before the
    ''' totals are recomputed.
    ''' </summary>
    Private Sub Update(ByVal TransID() As Guid)
        Try
            Dim tmpDT As DataTable = TransDT_.GetChanges
            If Not tmpDT Is Nothing Then
                CaseManager_.MarkDirty = True

                Dim row As DataRow
                For Each row In tmpDT.Rows
                    With row
                        Select Case .RowState
                            Case DataRowState.Deleted, DataRowState.Unchanged
                            Case Else
                                ValidateData(row)
                        End Select
                    End With
                Next
            End If

            ' A non-null array marks the case dirty even when it is empty or none of its IDs
            ' match.
            If Not TransID Is Nothing Then
                CaseManager_.MarkDirty = True

                Dim idx As Int32
                For idx = 0 To TransID.Length - 1
                    Dim rowDel As DataRow = TransDT_.Rows.Find(TransID(idx))
                    If Not rowDel Is Nothing Then rowDel.Delete()
                Next
            End If

            TransDT_.AcceptChanges()
            UpdateTotals()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns a new table, named DepositTrans for either type, holding copies of the current rows
    ''' whose transType equals the given value. Select leaves out deleted rows, and changes to the
    ''' copy do not reach the live table.
    ''' </summary>
    Public Function GetTransactionData(ByVal Value As Constants.TransType) As DataTable
        Dim DT As New DataTable("DepositTrans")
        InitColumns(DT)

        Dim rowSel As DataRow
        For Each rowSel In DataTable.Select("transType=" & CType(Value, Int32))
            DT.ImportRow(rowSel)
        Next
        Return DT
    End Function
End Class
