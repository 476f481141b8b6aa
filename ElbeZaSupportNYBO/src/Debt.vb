''' <summary>
''' Keeps debt rows in the DataTable from AssetDebtBase, each tagged with a Common.DebtGroup in its
''' GroupID column. Rows come in through AddNew or SaveToCache, go out through Delete and the
''' blank-row purges, and are read through DataViews filtered by group. GetPrintAmount and
''' GetSaveAmount turn amounts into text based on a status id. GetGrpTotal sums Balance per group,
''' and the default property turns those sums into labelled totals. The parent CaseManager's
''' FinancesBasicInfo.IncludeExemptAssetsDebts flag decides whether exempt rows are shown in GetDV
''' and counted in totals.
''' </summary>
Public Class Debt
    Inherits AssetDebtBase

    ''' <summary>
    ''' Holds the parent CaseManager so that GetDV and GetGrpTotal can read its
    ''' IncludeExemptAssetsDebts flag.
    ''' </summary>
    Private Manager_ As CaseManager
    Friend Sub New(ByVal Parent As CaseManager)
        MyBase.New(Parent)
        Manager_ = Parent
        ' Runs after MyBase.New and after Manager_ is set, so the override can use both the table
        ' and the manager.
        CompleteAllGroupRows()
    End Sub

    Public Function AddNew(ByVal Group As Common.DebtGroup) As DataRow

        ' The row is made by the base class, and GroupID is set here so that the group-filtered
        ' views pick it up.
        Dim _Row As DataRow = AddNewRow()
        _Row.Item("GroupID") = Group
        Return _Row

    End Function

    Public Overrides Sub Delete(ByVal ID As System.Guid, ByVal CompleteGroup As Boolean)
        ' Looks the row up by primary key; if no row has that ID, nothing is removed and no change
        ' event is raised.
        Dim _Row As DataRow = DataTable.Rows.Find(ID)
        If Not _Row Is Nothing Then
            ' GroupID is read before Remove because the group-completion step below needs it once
            ' the row has left the table.
            Dim _Group As Common.DebtGroup = _Row.Item("GroupID")
            DeleteRow = True
            DataTable.Rows.Remove(_Row)
            If CompleteGroup Then CompleteGroupRows(_Group)
            OnDataChanged()
        End If
    End Sub

    Public Function GetDataView(ByVal Group As Common.DebtGroup) As DataView
        Dim _Filter As String = ""

        Dim _dv As New DataView(DataTable)

        ' The enum is concatenated as its numeric value, so a group whose value is 2 gives the
        ' filter "GroupID = 2".
        _Filter = "GroupID = " & Group

        _dv.RowFilter = _Filter

        Return _dv
    End Function

    Public Function GetDataView() As DataView
        Dim _Filter As String = ""

        Dim _dv As New DataView(DataTable)
        ' Shows every row with no filter, ordered by GroupID so that rows of the same group sit
        ' together.
        _dv.Sort = "GroupID"
        Return _dv
    End Function

    Public Function GetDV(ByVal Group As Common.DebtGroup) As DataView
        Dim _Filter As String = ""

        Dim _dv As New DataView(DataTable)

        _Filter = "GroupID = " & Group

        If Not (Manager_.FinancesBasicInfo.IncludeExemptAssetsDebts) Then
            ' False concatenates as "False", giving a filter such as "GroupID = 2 AND Exempt =
            ' False", which the DataView expression parser reads as a boolean.
            _Filter &= " AND Exempt = " & False
        End If

        _dv.RowFilter = _Filter
        Dim _row As DataRow
        Dim _drv As DataRowView


        ' Blank rows in the filtered set are removed before the view is returned, and each removal
        ' goes through Delete, which raises OnDataChanged once per row.
        For Each _drv In _dv
            _row = _drv.Row
            If Me.IsBlankRow(_row) Then Me.Delete(_row.Item("AssetDebtID"), False)
        Next

        Return _dv
    End Function

    Public Sub Update()
        ' Commits all pending edits, so rows no longer report themselves as added or modified.
        table_.AcceptChanges()
    End Sub

    Friend Overrides Sub CompleteAllGroupRows()
    End Sub

    Private Sub CompleteGroupRows(ByVal Group As Common.DebtGroup)
    End Sub

    ''' <summary>
    ''' Does the same blank-row purge as GetDV, but with no exempt filter.
    ''' </summary>
    Friend Sub RemoveEmptyRows(ByVal Group As Common.AssetGroup)
        Dim _dv As DataView = GetDataView(Group)
        Dim _Row As DataRow
        Dim _drv As DataRowView
        For Each _drv In _dv
            _Row = _drv.Row
            If Me.IsBlankRow(_Row) Then Me.Delete(_Row.Item("AssetDebtID"), False)
        Next
    End Sub

    ''' <summary>
    ''' Status 3 prints "Unknown" and status 2 prints "TBD"; any other status prints the amount,
    ''' rounded to a whole number by CLng. For example, 1500 prints as "$1,500" and -1500 prints as
    ''' "($-1,500)", because the "-" is literal text in the negative section of the format.
    ''' </summary>
    Friend Overrides Function GetPrintAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AssetDebtBase.AmountType) As String
        If Type = AmountType.TotalOwed Then
            Select Case StatusID
                Case 3
                    Return "Unknown"
                Case 2
                    Return "TBD"
                Case Else
                    If objAmount Is DBNull.Value Then
                        Return ""
                    Else
                        Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
                    End If

            End Select
        ElseIf Type = AmountType.CurrentValue Then
            ' For the current value, status 2 or 3 still prints a real amount when it is above
            ' zero; only zero, a negative or DBNull falls back to the label.
            Select Case StatusID
                Case 3
                    If objAmount IsNot DBNull.Value AndAlso CLng(objAmount) > 0 Then
                        Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
                    Else
                        Return "Unknown"
                    End If
                Case 2
                    If objAmount IsNot DBNull.Value AndAlso CLng(objAmount) > 0 Then
                        Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
                    Else
                        Return "TBD"
                    End If
                Case Else
                    If objAmount Is DBNull.Value Then
                        Return ""
                    Else
                        Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
                    End If
            End Select
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Makes the stored text form: amounts carry no currency sign, and for TotalOwed an unknown or
    ''' TBD status saves an empty string.
    ''' </summary>
    Friend Overrides Function GetSaveAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AssetDebtBase.AmountType) As String
        If Type = AmountType.TotalOwed Then
            Select Case StatusID
                Case 2, 3
                    Return ""
                Case Else
                    If objAmount Is DBNull.Value Then
                        Return ""
                    Else
                        Return objAmount.ToString
                    End If
            End Select
        ElseIf Type = AmountType.CurrentValue Then
            Select Case StatusID
                Case 2, 3
                    If Not (objAmount Is DBNull.Value) AndAlso CLng(objAmount) > 0 Then
                        ' A positive value under status 2 or 3 is saved with grouping, for example
                        ' 2500 becomes "2,500", while other statuses save the raw ToString text.
                        Return Format(CLng(objAmount), "#,##0;(-#,##0)")
                    Else
                        Return ""
                    End If
                Case Else
                    If objAmount Is DBNull.Value Then
                        Return ""
                    Else
                        Return objAmount.ToString
                    End If
            End Select
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Status-free overload: DBNull becomes "" and any other value is saved as its ToString text.
    ''' </summary>
    Friend Overrides Function GetSaveAmount(ByVal objAmount As Object) As String
        If objAmount Is DBNull.Value Then
            Return ""
        Else
            Return objAmount.ToString
        End If
    End Function


    Public Sub SaveToCache(ByRef DataLine As DebtDetail)
        Dim ExistantRow As DataRow = Nothing
        Dim IsExist As Boolean = False

        ' Matches on DataLine.AssetID; if there is no match, a new row is made, and GroupID is set
        ' only on that new row, so an existing row keeps its group.
        ExistantRow = table_.Rows.Find(DataLine.AssetID)

        If ExistantRow Is Nothing Then
            ExistantRow = Me.AddNewRow
            ExistantRow("GroupID") = DataLine.GroupID
        End If

        With DataLine
            ' Several detail fields go into columns with other names: CreditorName into Location,
            ' NameOfDebtor into NameOfOwners, and PurposeOfDebt into MethodOfValuation.
            ExistantRow("Location") = .CreditorName
            ExistantRow("Description") = .Description

            ExistantRow("Address") = .Address
            ExistantRow("PropertyAddress") = .PropertyAddress

            ExistantRow("TitleID") = .Ownership

            ExistantRow("Exempt") = .Exempt
            ExistantRow("NameOfOwners") = .NameOfDebtor
            ExistantRow("TitleID") = .Ownership
            ExistantRow("Exempt") = .Exempt

            ExistantRow("DateOpened") = .DateOfDebt
            ExistantRow("MaturityDate") = .MaturityDate

            ExistantRow("OriginalPriceStatusID") = .OriginalDebtAmtStatus

            ExistantRow("CreditBalStatusID") = .MonthlyPaymentStatus

            ExistantRow("CurrentEquityStatusID") = .CurrentEquityAmtStatus

            ExistantRow("BalanceStatusID") = .CurrentDebtAmtStatus

            ExistantRow("OtherRelevantInfo") = .OtherRelevantInfo

            ExistantRow("MethodOfValuation") = .PurposeOfDebt

            'distribution
            ExistantRow("DistributionOptionID") = .DistributionOption
            ExistantRow("DistribPer_H") = .DistribPer_H
            ExistantRow("DistribPer_W") = .DistribPer_W
            ExistantRow("DistribAmt_W") = .DistribAmt_W
            ExistantRow("Notes") = .Notes

            'amounts ----------------------------------------------------------------

            If Not (.OriginalDebtAmt Is DBNull.Value) Then ExistantRow("OriginalPrice") = .OriginalDebtAmt

            If Not (.CurrentEquityAmt Is DBNull.Value) Then ExistantRow("CurrentEquity") = .CurrentEquityAmt

            If Not (.MonthlyPayment Is DBNull.Value) Then ExistantRow("CreditBalance") = .MonthlyPayment

            If Not (.CurrentDebtAmt Is DBNull.Value) Then ExistantRow("Balance") = .CurrentDebtAmt

            If Not (.YourShare Is DBNull.Value) Then ExistantRow("YourShare") = .YourShare
            If Not (.OtherPartyShare Is DBNull.Value) Then ExistantRow("OtherPartyShare") = .OtherPartyShare
            If Not (.DistribAmt_H Is DBNull.Value) Then ExistantRow("DistribAmt_H") = .DistribAmt_H
            If Not (.DistribDebtMthlyPayment_H Is DBNull.Value) Then ExistantRow("DistribDebtMthlyAmt_H") = .DistribDebtMthlyPayment_H
            If Not (.DistribDebtMthlyPayment_W Is DBNull.Value) Then ExistantRow("DistribDebtMthlyAmt_W") = .DistribDebtMthlyPayment_W

        End With

    End Sub

    ''' <summary>
    ''' Maps a report field tag to a formatted total; any tag not listed here throws an exception.
    ''' </summary>
    Default Friend ReadOnly Property GetFldData(ByVal FieldName As String) As String
        Get
            Select Case FieldName
                Case "AccountsPayableTotal"
                    Return Me.GetGroupTotal(Common.DebtGroup.AccountsPayable)

                Case "NotesPayableTotal"
                    Return Me.GetGroupTotal(Common.DebtGroup.NotesPayable)

                Case "InstallmentAccountsPayableTotal"
                    Return Me.GetGroupTotal(Common.DebtGroup.InstallmentAccountsPayable)

                Case "BrokersMarginTotal"
                    Return Me.GetGroupTotal(Common.DebtGroup.BrokersMargin)

                Case "MortPayableTotal"
                    Return Me.GetGroupTotal(Common.DebtGroup.MortgagesPayable)

                Case "InterestPayableTotal"
                    Return Me.GetGroupTotal(Common.DebtGroup.InterestPayable)

                Case "TaxesPayableTotal"
                    Return Me.GetGroupTotal(Common.DebtGroup.TaxesPayable)

                Case "LifeInsLoansTotal"
                    Return Me.GetGroupTotal(Common.DebtGroup.LifeInsuranceLoans)

                Case "OtherLiabilitiesTotal"
                    Return Me.GetGroupTotal(Common.DebtGroup.OtherLiabilities)

                Case "GrandTotal"
                    ' GrandTotal comes from the base TotalCurrentValue and is formatted even when
                    ' it is zero, whereas a group total of zero or less comes back as "".
                    Return Format(TotalCurrentValue, "$#,##0;($-#,##0)")

            End Select
            Throw New Exception(FieldName + " Not a valid field tag.")
        End Get
    End Property

    Function GetGroupTotal(ByVal Group As Common.DebtGroup) As String
        Dim _dv As DataView = GetDataView(Group)
        Dim _total As Integer = 0
        _total = GetGrpTotal(Group)
        ' Totals of zero or below give an empty string, so an empty group prints blank and not
        ' "$0".
        If _total > 0 Then
            Return Format(_total, "$#,##0;($-#,##0)")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Adds up GetAmount(Balance, BalanceStatusID) for each row of the group that has a non-null
    ''' Balance, and keeps the exempt rows' share in a separate sum.
    ''' </summary>
    Function GetGrpTotal(ByVal Group As Common.DebtGroup) As Integer
        Dim _dv As DataView = GetDataView(Group)
        Dim _dr As DataRow
        Dim _tmptotal As Integer = 0
        Dim _Total As Integer = 0
        Dim _ExemptAssetsDebts As Integer = 0

        For Each _drv As DataRowView In _dv

            _dr = _drv.Row

            If _dr.Item("Balance") IsNot DBNull.Value Then

                If _dr.Item("Exempt") = True Then
                    _ExemptAssetsDebts += GetAmount(_dr.Item("Balance"), _dr.Item("BalanceStatusID"))
                End If
                _tmptotal += GetAmount(_dr.Item("Balance"), _dr.Item("BalanceStatusID"))
            End If
        Next

        ' With exempt rows of 1000 and non-exempt rows of 500, the total is 1500 when the flag is
        ' set and 500 when it is not.
        If (Manager_.FinancesBasicInfo.IncludeExemptAssetsDebts) Then
            _Total = _tmptotal
        Else
            _Total = _tmptotal - _ExemptAssetsDebts
        End If

        Return _Total
    End Function


End Class
