' Keeps a case's asset and debt rows in an in-memory DataTable keyed by a Guid, and recomputes
' aggregate totals whenever a column that affects them changes. Rows must be created through
' AddNewRow, which raises a flag that the TableNewRow handler checks before it fills in defaults.
' Deletions must be armed through DeleteRow, or the RowDeleting handler throws. Column edits flow
' through the ColumnChanged handler to OnDataChanged, which recomputes totals with UpdateTotals,
' commits pending changes and raises OnTotalsChanged, while the owning CaseManager is marked
' dirty. Every amount is read through GetAmount, and derived classes supply deletion and the print
' and save formatting of amounts.
Imports System.ComponentModel
Imports ElbeZa.SupportAZ.Common

Public MustInherit Class AssetDebtBase
    Implements INotifyPropertyChanged


#Region " Member Variables, Properties and Constructor "

    ''' <summary>
    ''' The single store for all rows; WithEvents wires the ColumnChanged, RowDeleting and
    ''' TableNewRow handlers below to this table.
    ''' </summary>
    Protected WithEvents table_ As DataTable

    ''' <summary>
    ''' Raised only by OnDataChanged, after UpdateTotals has stored the new totals. Handlers get no
    ''' arguments, so they read the total properties instead.
    ''' </summary>
    Public Event OnTotalsChanged As OnTotalsChangedEventHandler

    '//////////////////////////////////////////////////////////////////////
    '//// Property: TotalCurrentValue
    '///
    Private TotalCurrentValue_ As Long = 0
    ''' <summary>
    ''' Raised by the setters of TotalCurrentValue, TotalAssetExemptValue, TotalDebtExemptValue and
    ''' TotalOwedValue. TotalMonthlyPayment and the per-party debt totals do not raise it.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Current value of active non-exempt rows, set only by UpdateTotals. For example, rows worth
    ''' 1000 (exempt) and 500 (not exempt) give 500 here and 1000 in TotalAssetExemptValue.
    ''' </summary>
    Public Property TotalCurrentValue() As Long
        Get
            Return TotalCurrentValue_
        End Get
        Private Set(ByVal Value As Long)
            TotalCurrentValue_ = Value
            ' The string must match the property name exactly, or bound views listening for this
            ' property will not refresh.
            NotifyPropertyChanged("TotalCurrentValue")
        End Set
    End Property
    '///////////////////////////////////////////////////////////////////////
    '//// Property: TotalAssetExemptValue
    '///
    Private TotalAssetExemptValue_ As Long = 0
    Public Property TotalAssetExemptValue() As Long
        Get
            Return TotalAssetExemptValue_
        End Get
        Private Set(ByVal Value As Long)
            TotalAssetExemptValue_ = Value
            NotifyPropertyChanged("TotalAssetExemptValue")
        End Set
    End Property

    '///////////////////////////////////////////////////////////////////////
    '//// Property: TotalDebtExemptValue
    '///
    Private TotalDebtExemptValue_ As Long = 0
    ''' <summary>
    ''' Sum of TotalOwed over exempt rows whose status is not canceled or closed.
    ''' </summary>
    Public Property TotalDebtExemptValue() As Long
        Get
            Return TotalDebtExemptValue_
        End Get
        Private Set(ByVal Value As Long)
            TotalDebtExemptValue_ = Value
            NotifyPropertyChanged("TotalDebtExemptValue")
        End Set
    End Property
    '///////////////////////////////////////////////////////////////////////
    '//// Property: TotalOwedValue
    '///
    Private TotalOwedValue_ As Long = 0
    ''' <summary>
    ''' Total owed across all counted rows minus the exempt part, so it covers non-exempt rows only.
    ''' </summary>
    Public Property TotalOwedValue() As Long
        Get
            Return TotalOwedValue_
        End Get
        Private Set(ByVal Value As Long)
            TotalOwedValue_ = Value
            NotifyPropertyChanged("TotalOwedValue")
        End Set
    End Property
    '///////////////////////////////////////////////////////////////////////
    '//// Property: TotalMonthlyPayment
    '///
    Private TotalMonthlyPayment_ As Long = 0
    ''' <summary>
    ''' Filled only when CalTotalMonthlyPayment runs, which happens when the Friend indexer is asked
    ''' for it. The setter raises no PropertyChanged.
    ''' </summary>
    Public Property TotalMonthlyPayment() As Long
        Get
            Return TotalMonthlyPayment_
        End Get
        Private Set(ByVal Value As Long)
            TotalMonthlyPayment_ = Value
        End Set
    End Property

    ''' <summary>
    ''' This and the wife and joint totals are reset and refilled only by UpdateDebtServiceTotal.
    ''' </summary>
    Private TotalHusbandDebts_ As Long = 0
    Public ReadOnly Property TotalHusbandDebts() As Long
        Get
            Return TotalHusbandDebts_
        End Get
    End Property

    Private TotalWifeDebts_ As Long = 0
    Public ReadOnly Property TotalWifeDebts() As Long
        Get
            Return TotalWifeDebts_
        End Get
    End Property

    Private TotalJointDebts_ As Long = 0
    Public ReadOnly Property TotalJointDebts() As Long
        Get
            Return TotalJointDebts_
        End Get
    End Property

    Private PrevCurrentValue_ As Long = 0
    Private PrevTotalOwed_ As Long = 0

    ''' <summary>
    ''' Builds the table schema. Amount columns are typed Object so they can hold DBNull, numbers or
    ''' text, which is why every read goes through GetAmount.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)

        Dim KeyColumet(0) As DataColumn
        Dim columns As DataColumnCollection

        ' The parent is used by every handler to mark the case dirty and by IsBlankRow to look up
        ' end notes.
        CaseManager_ = Parent
        table_ = New DataTable("AssetDebt")

        columns = table_.Columns
        KeyColumet(0) = columns.Add("AssetDebtID", GetType(System.Guid))
        columns.Add("GroupID", GetType(Short))
        columns.Add("Description", GetType(String))
        columns.Add("TitleID", GetType(Short))
        columns.Add("Exempt", GetType(Boolean))
        columns.Add("Reason", GetType(String))
        columns.Add("NameOfOwners", GetType(String))
        columns.Add("LastPaymentDate", GetType(String))
        columns.Add("CurrentValue", GetType(Object))
        columns.Add("TotalOwed", GetType(Object))
        columns.Add("StatusID", GetType(Short))
        columns.Add("EvalDate", GetType(String))
        columns.Add("NetValue", GetType(Object))
        columns.Add("DistribPer_H", GetType(Short))
        columns.Add("DistribPer_W", GetType(Short))
        columns.Add("DistribAmt_H", GetType(Object))
        columns.Add("DistribAmt_W", GetType(Object))
        columns.Add("Notes", GetType(String))
        columns.Add("DistributionOptionID", GetType(Short))
        columns.Add("Details", GetType(String))
        columns.Add("MonthlyPayments_H", GetType(Object))
        columns.Add("MonthlyPayments_W", GetType(Object))

        ' A single-column Guid key, so Rows.Add rejects a duplicate AssetDebtID with a constraint
        ' error; TableNewRow assigns a fresh Guid to each new row.
        table_.PrimaryKey = KeyColumet

    End Sub


    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

    ''' <summary>
    ''' mbNewRec stays True across NewRow and Rows.Add. This lets the TableNewRow handler accept the
    ''' row and makes OnDataChanged skip recomputing while defaults are written. Finally clears the
    ''' flag even when adding fails, and the exception still reaches the caller.
    ''' </summary>
    Protected Function AddNewRow() As DataRow
        Dim NewRow As DataRow = Nothing

        Try
            mbNewRec = True
            NewRow = DataTable.NewRow()
            DataTable.Rows.Add(NewRow)
        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try

        Return NewRow
    End Function

    ''' <summary>
    ''' Arms a one-shot permission. The RowDeleting handler clears it after allowing one deletion,
    ''' so it must be set again before each removal.
    ''' </summary>
    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal Value As Boolean)
            Deleting = Value
        End Set
    End Property


    ''' <summary>
    ''' Outside AddNewRow, recomputes totals before raising OnTotalsChanged, so handlers already see
    ''' the new values.
    ''' </summary>
    Protected Sub OnDataChanged()
        Static mbTotalsChanging As Boolean = False

        If mbTotalsChanging = True Then
            mbTotalsChanging = False
        ElseIf mbNewRec = False Then

            UpdateTotals()
            ' Commits every pending edit in the table, so RowState no longer shows which rows
            ' changed; change tracking is carried by CaseManager.MarkDirty instead.
            DataTable.AcceptChanges()

            RaiseEvent OnTotalsChanged()

        End If

    End Sub

    ''' <summary>
    ''' Canceled or closed rows count as zero, as do DBNull and non-numeric values. Otherwise CLng
    ''' rounds half to even, so "12.5" gives 12 and "13.5" gives 14. A value beyond the Long range
    ''' throws OverflowException.
    ''' </summary>
    Friend Function GetAmount(ByVal objAmount As Object, ByVal StatusID As Integer) As Long

        If StatusID = ALStatusType.Canceled Or StatusID = ALStatusType.Closed Then
            Return 0
        End If

        If objAmount Is System.DBNull.Value Then
            Return 0
        Else
            If Not IsNumeric(objAmount) Then
                Return 0
            Else
                Return CLng(objAmount)
            End If
        End If
    End Function

    ''' <summary>
    ''' Same as the overload above but ignores row status; IsBlankRow uses it for NetValue and
    ''' DistribAmt_H.
    ''' </summary>
    Friend Function GetAmount(ByVal objAmount As Object) As Long

        If objAmount Is System.DBNull.Value Then
            Return 0
        Else
            If Not IsNumeric(objAmount) Then
                Return 0
            Else
                Return CLng(objAmount)
            End If
        End If
    End Function

    Private CaseManager_ As CaseManager

    ''' <summary>
    ''' In a single pass, exempt rows are added both to the exempt sums and to the overall sums, and
    ''' the exempt part is then subtracted. For example, exempt 300 current/100 owed plus non-exempt
    ''' 200/50 gives 300 and 200 for assets, and 100 and 50 for debts. Comparing Exempt to True
    ''' needs a non-null value, which TableNewRow sets for each row made through AddNewRow.
    ''' </summary>
    Private Sub UpdateTotals()
        Dim Exempt As Long
        Dim Row As DataRow
        Dim Current As Long = 0
        Dim TotalOwed As Long = 0
        Dim ExemptOwed As Long

        Exempt = 0
        ExemptOwed = 0

        For Each Row In DataTable.Rows

            If Row("Exempt") = True Then
                Exempt += GetAmount(Row("CurrentValue"), Row("StatusID"))
                ExemptOwed += GetAmount(Row("TotalOwed"), Row("StatusID"))
            End If
            Current += GetAmount(Row("CurrentValue"), Row("StatusID"))
            TotalOwed += GetAmount(Row("TotalOwed"), Row("StatusID"))

        Next

        Me.TotalAssetExemptValue = Exempt
        Me.TotalCurrentValue = (Current - Exempt)
        Me.TotalDebtExemptValue = ExemptOwed
        Me.TotalOwedValue = (TotalOwed - ExemptOwed)

    End Sub

    ''' <summary>
    ''' Adds up the NetValue column of non-exempt rows, with canceled or closed rows counting as
    ''' zero, and stores the result.
    ''' </summary>
    Private Sub CalTotalMonthlyPayment()
        Dim TotalMonthlyPayment As Long = 0
        Dim Row As DataRow

        For Each Row In DataTable.Rows
            If Row("Exempt") = False Then
                TotalMonthlyPayment += GetAmount(Row("NetValue"), Row("StatusID"))
            End If
        Next
        Me.TotalMonthlyPayment = TotalMonthlyPayment
    End Sub

    ''' <summary>
    ''' Counts only non-exempt rows in the Debts group, split by TitleID into husband, wife and
    ''' joint. It sums their CurrentValue column, and rows with any other title add to no total. The
    ''' totals are zeroed first, so repeated calls do not accumulate.
    ''' </summary>
    Private Sub UpdateDebtServiceTotal()
        Dim GroupID As DebtGroup
        Dim Row As DataRow
        Dim TitleID As ALPartyType

        TotalHusbandDebts_ = 0
        TotalWifeDebts_ = 0
        TotalJointDebts_ = 0

        For Each Row In Me.DataTable.Rows
            GroupID = Row("GroupID")
            If GroupID = DebtGroup.Debts Then
                TitleID = Row("TitleID")
                If Row("Exempt") <> True Then
                    If TitleID = ALPartyType.Husband Then
                        TotalHusbandDebts_ += GetAmount(Row("CurrentValue"), Row("StatusID"))
                    End If
                    If TitleID = ALPartyType.Wife Then
                        TotalWifeDebts_ += GetAmount(Row("CurrentValue"), Row("StatusID"))
                    End If
                    If TitleID = ALPartyType.Joint Then
                        TotalJointDebts_ += GetAmount(Row("CurrentValue"), Row("StatusID"))
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' The row count is read once, and index 0 is removed that many times, so the loop empties the
    ''' table even as rows shift down. DeleteRow is re-armed before each removal so the RowDeleting
    ''' handler lets it through.
    ''' </summary>
    Friend Sub ClearDataTable()
        Dim i As Integer

        For i = 0 To DataTable.Rows.Count - 1
            DeleteRow = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    ''' <summary>
    ''' True only while AddNewRow is running; read by TableNewRow and OnDataChanged.
    ''' </summary>
    Private mbNewRec As Boolean
    Private Deleting As Boolean

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Value, title, exempt and status edits recompute totals and mark the case dirty. A status
    ''' edit matters because GetAmount zeroes canceled and closed rows. Description, Details and
    ''' EvalDate only mark the case dirty, and any other column does neither.
    ''' </summary>
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        Static mbIgnoreChange As Boolean = False

        Select Case e.Column.ColumnName

            Case "CurrentValue", "TotalOwed", "TitleID"
                If mbIgnoreChange = True Then
                    mbIgnoreChange = False
                Else
                    OnDataChanged()
                    CaseManager_.MarkDirty = True
                End If

            Case "Exempt"
                If mbIgnoreChange = True Then
                    mbIgnoreChange = False
                Else
                    OnDataChanged()
                    CaseManager_.MarkDirty = True
                End If

            Case "Description", "Details", "EvalDate"
                CaseManager_.MarkDirty = True

            Case "StatusID"
                OnDataChanged()
                CaseManager_.MarkDirty = True

        End Select

    End Sub

    ''' <summary>
    ''' Rejects any deletion that was not armed through DeleteRow. An allowed deletion marks the
    ''' case dirty and disarms the flag again.
    ''' </summary>
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting

        If Deleting = False Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a Asset/Debt call Delete method.")
        Else
            CaseManager_.MarkDirty = True
            Deleting = False
        End If
    End Sub

    ''' <summary>
    ''' Fires during NewRow, before the row is in the table, and throws unless AddNewRow set
    ''' mbNewRec. Text columns get empty strings rather than DBNull; amount columns stay DBNull,
    ''' which GetAmount reads as 0.
    ''' </summary>
    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        Dim NewRow As DataRow

        If mbNewRec = False Then
            Throw New Exception("Call Add New Function")
        End If
        NewRow = e.Row

        NewRow("AssetDebtID") = System.Guid.NewGuid
        NewRow("TitleID") = ALPartyType.None
        NewRow("StatusID") = ALStatusType.None
        NewRow("DistributionOptionID") = DistributionType.BothParties
        ' The Boolean column converts 0 to False, so UpdateTotals can compare Exempt without
        ' meeting DBNull.
        NewRow("Exempt") = 0
        NewRow("DistribPer_H") = 50
        NewRow("DistribPer_W") = 50

        NewRow("Description") = ""
        NewRow("Reason") = ""
        NewRow("Details") = ""
        NewRow("EvalDate") = ""
        NewRow("NameOfOwners") = ""
        NewRow("LastPaymentDate") = ""
        NewRow("Notes") = ""

        CaseManager_.MarkDirty = True

    End Sub

#End Region


    ''' <summary>
    ''' Maps a column tag to display text. TitleID becomes H, W or J, or empty for None, and an
    ''' unlisted title keeps its number as text. "Est" shows only for estimated status, and amounts
    ''' are formatted by the derived GetPrintAmount.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal RowView As System.Data.DataRowView, ByVal ColName As String) As String
        Get
            GetFieldData = Nothing
            Dim FieldData As String = ""

            If Not RowView.Row.IsNull("Description") Then
                FieldData = RowView("Description").ToString()
            End If

            ' A blank row prints as empty text for every tag, including unknown ones, so the
            ' invalid-tag check below is never reached for it.
            If IsBlankRow(RowView.Row) Then Return ""

            Select Case ColName

                Case "Description"
                    GetFieldData = FieldData

                Case "TitleID"
                    GetFieldData = RowView("TitleID")
                    Select Case RowView("TitleID")
                        Case ALPartyType.None
                            GetFieldData = ""
                        Case ALPartyType.Husband
                            GetFieldData = "H"
                        Case ALPartyType.Wife
                            GetFieldData = "W"
                        Case ALPartyType.Joint
                            GetFieldData = "J"
                    End Select

                Case "Est"
                    Select Case RowView("StatusID")
                        Case ALStatusType.Estimatied
                            GetFieldData = "Est"
                        Case Else
                            GetFieldData = ""
                    End Select

                Case "Exempt"
                    If CType(RowView("Exempt"), Boolean) Then
                        GetFieldData = "Exempt"
                    Else
                        GetFieldData = ""
                    End If

                Case "StatusID"
                    GetFieldData = RowView("StatusID")

                Case "EvalDate"
                    GetFieldData = RowView("EvalDate").ToString()

                Case "CurrentValue"
                    GetFieldData = GetPrintAmount(RowView("CurrentValue"), RowView("StatusID"), AmountType.CurrentValue)

                Case "TotalOwed"
                    GetFieldData = GetPrintAmount(RowView("TotalOwed"), RowView("StatusID"), AmountType.TotalOwed)

                Case "NameOfOwners"
                    GetFieldData = RowView("NameOfOwners").ToString()

                Case "LastPaymentDate"
                    GetFieldData = RowView("LastPaymentDate").ToString()

                Case "NetValue"
                    GetFieldData = GetPrintAmount(RowView("NetValue"), RowView("StatusID"), AmountType.CurrentValue)

            End Select

            ' Each matching Case assigns a string, so Nothing here means ColName matched no tag.
            If GetFieldData Is Nothing Then
                Throw New System.Exception(ColName & " Not a valid field tag.")
            End If
        End Get
    End Property

    ''' <summary>
    ''' Recognises only "TotalMonthlyPayMent", matched case-sensitively; SubObjName is not read. It
    ''' recomputes the total first and returns it as text, and any other name throws.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String

        Get

            Select Case FieldName

                Case "TotalMonthlyPayMent"
                    CalTotalMonthlyPayment()
                    GetFieldData = TotalMonthlyPayment

            End Select

            If GetFieldData Is Nothing Then
                Throw New System.Exception(FieldName & " Not a valid field tag.")
            End If
        End Get
    End Property

    ''' <summary>
    ''' A row is blank only when every checked text field is empty, title, status and the checked
    ''' amounts are zero, and the case has no end note under the row's ID. Or evaluates every
    ''' operand, so the end-note lookup runs for each row checked.
    ''' </summary>
    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            Dim FieldData As String

            FieldData = ""
            Dim CalAmount As Long = 0
            Dim NetAmount As Long = 0
            Dim TotalOwed As Long = 0
            Dim DistAmount As Long = 0


            If Not Row.IsNull("Description") Then
                FieldData = Row("Description").ToString()
            End If

            CalAmount = GetAmount(Row("CurrentValue"), Row("StatusID"))
            NetAmount = GetAmount(Row("NetValue"))
            TotalOwed = GetAmount(Row("TotalOwed"), Row("StatusID"))
            DistAmount = GetAmount(Row("DistribAmt_H"))

            If FieldData.Trim.Length > 0 _
                    Or CType(Row("TitleID"), Integer) <> 0 _
                    Or CalAmount <> 0 _
                    Or NetAmount <> 0 _
                    Or TotalOwed <> 0 _
                    Or DistAmount <> 0 _
                    Or Row("EvalDate").ToString().Trim.Length > 0 _
                    Or Row("Details").ToString().Trim.Length > 0 _
                    Or Row("Reason").ToString().Trim.Length > 0 _
                    Or Row("NameOfOwners").ToString().Trim.Length > 0 _
                    Or Row("LastPaymentDate").ToString().Trim.Length > 0 _
                    Or Row("Notes").ToString().Trim.Length > 0 _
                    Or CType(Row("StatusID"), Integer) <> 0 _
                    Or CaseManager_.EndNotes.GetNote(Row("AssetDebtID").ToString()).Trim.Length > 0 Then
                Return False
            End If

            Return True
        End Get
    End Property

    Public Delegate Sub OnTotalsChangedEventHandler()

    Private mbNeedStatusRefresh As Boolean = False

    ''' <summary>
    ''' RowDeleting rejects unarmed deletions, so an override that removes rows from the table has
    ''' to set DeleteRow first.
    ''' </summary>
    Public MustOverride Sub Delete(ByVal ID As Guid, ByVal CompleteGroup As Boolean)
    Friend MustOverride Sub CompleteAllGroupRows()

    ''' <summary>
    ''' Called by GetFieldData for CurrentValue, TotalOwed and NetValue; NetValue is passed with
    ''' AmountType.CurrentValue.
    ''' </summary>
    Friend MustOverride Function GetPrintAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AmountType) As String
    Friend MustOverride Function GetSaveAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AmountType) As String
    Friend MustOverride Function GetSaveAmount(ByVal objAmount As Object) As String

    ''' <summary>
    ''' Tells the formatting overrides which kind of amount they are handling.
    ''' </summary>
    Friend Enum AmountType
        CurrentValue = 1
        TotalOwed = 2
    End Enum

End Class
