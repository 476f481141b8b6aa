''' <summary>
''' Keeps asset rows in a DataTable managed by AssetDebtBase, one row per asset, each tagged with a
''' GroupID from Common.AssetGroup. Rows are created through AddNew or SaveToCache, which copies an
''' AssetDetail into a new or existing row. They are removed through Delete or by the blank-row
''' sweep in GetDV. GetGrpTotal sums the balances of one group and drops exempt rows unless the case
''' manager's FinancesBasicInfo.IncludeExemptAssetsDebts is set. GetGroupTotal, GetCashAccountsTotal
''' and GetSecuritiesTotal format those sums, and the default property GetFldData maps report field
''' tags to them. GetPrintAmount and GetSaveAmount turn a stored amount and its status ID into
''' display text and save text.
''' </summary>
Public Class Asset
    Inherits AssetDebtBase
    ''' <summary>
    ''' Case manager given to the constructor; GetDV and GetGrpTotal read its
    ''' IncludeExemptAssetsDebts setting on every call, so a changed setting shows in the next view
    ''' or total without rebuilding anything.
    ''' </summary>
    Private Manager_ As CaseManager

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
        Manager_ = Manager
        ' CompleteAllGroupRows is overridden below as empty, so this call adds no rows to the
        ' table.
        Me.CompleteAllGroupRows()
    End Sub

    ''' <summary>
    ''' Creates the row through the base class's AddNewRow and tags it with the group; the caller
    ''' fills every other column.
    ''' </summary>
    Public Function AddNew(ByVal Group As Common.AssetGroup) As DataRow
        Dim R As DataRow

        R = AddNewRow()
        R("GroupID") = Group
        Return R
    End Function

    ''' <summary>
    ''' Finds the row by the table's primary key; an ID with no matching row does nothing and raises
    ''' no change notice.
    ''' </summary>
    Public Overrides Sub Delete(ByVal ID As System.Guid, ByVal CompleteGroup As Boolean)
        Dim R As DataRow

        R = DataTable.Rows.Find(ID)
        If Not R Is Nothing Then
            Dim Group As Common.AssetGroup

            Group = R("GroupID")
            ' DeleteRow is set before the removal, and OnDataChanged runs after it, so listeners
            ' see the table with the row already gone.
            DeleteRow = True
            DataTable.Rows.Remove(R)
            OnDataChanged()
        End If
    End Sub

    ''' <summary>
    ''' AcceptChanges commits every pending add, edit and removal, so rows lose their Added or
    ''' Modified state and removed rows are dropped for good.
    ''' </summary>
    Public Sub Update()
        table_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The filter uses the enum's integer value, e.g. a group whose value is 4 gives "GroupID = 4";
    ''' exempt rows stay in this view whatever the setting.
    ''' </summary>
    Public Function GetDataView(ByVal Group As Common.AssetGroup) As DataView
        Dim strFilter As String = ""
        Dim DV As New DataView(DataTable)

        strFilter = "GroupID = " & CType(Group, Integer)
        DV.RowFilter = strFilter
        Return DV
    End Function

    ''' <summary>
    ''' Uses the same group filter and, when the case excludes exempt items, appends " AND Exempt =
    ''' False", with the Boolean concatenated as its text.
    ''' </summary>
    Public Function GetDV(ByVal Group As Common.AssetGroup) As DataView
        Dim strFilter As String = ""
        Dim DV As New DataView(DataTable)
        Dim R As DataRow
        Dim RV As DataRowView
        Dim Enum_ As IEnumerator

        strFilter = "GroupID = " & CType(Group, Integer)
        If Not Manager_.FinancesBasicInfo.IncludeExemptAssetsDebts Then
            strFilter = strFilter & " AND Exempt = " & False
        End If
        DV.RowFilter = strFilter
        ' Each row in the view that IsBlankRow reports as blank is removed from the table through
        ' Delete, which raises OnDataChanged once for each row removed.
        Enum_ = DV.GetEnumerator
        Do While Enum_.MoveNext
            RV = Enum_.Current
            R = RV.Row
            If IsBlankRow(R) Then
                Delete(R("AssetDebtID"), False)
            End If
        Loop
        Return DV
    End Function

    ''' <summary>
    ''' Unfiltered view of every row, sorted by GroupID so the rows of one group sit together.
    ''' </summary>
    Public Function GetDataView() As DataView
        Dim strFilter As String = ""
        Dim DV As New DataView(DataTable)

        DV.Sort = "GroupID"
        Return DV
    End Function

    ''' <summary>
    ''' Left empty, so building an Asset creates no rows for each group.
    ''' </summary>
    Friend Overrides Sub CompleteAllGroupRows()

    End Sub

    ''' <summary>
    ''' Maps a report field tag to its formatted total. A tag not listed leaves TempStr as Nothing,
    ''' and the exception at the end is thrown. A group total of zero or less returns "" and does
    ''' not throw.
    ''' </summary>
    Friend Default ReadOnly Property GetFldData(ByVal FieldName As String) As String
        Get
            Dim TempStr As String = Nothing

            Select Case FieldName
                Case "CashTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.Cash)
                Case "CheckingAcctsTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.CheckingAccounts)
                Case "SavingsAcctsTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.SavingsAccounts)
                Case "SecurityDepTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.SecurityDeposit)
                Case "OtherCashTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.OtherCash)
                Case "CashAccountsTotal"
                    TempStr = GetCashAccountsTotal()

                Case "BondsAndMortTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.BondsAndMortgages)
                Case "StocksAndOptionsTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.StocksAndOptions)
                Case "SecuritiesTotal"
                    TempStr = GetSecuritiesTotal()

                Case "AcctsReceivablesTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.AccountsReceivables)

                Case "ValueOfBusIntTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.ValueOfBusinessInterests)

                Case "CashSurrenderTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.CashSurrenderValueOfLifeInsurance)

                Case "VehiclesTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.Vehicles)
                Case "BrokersMarginTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.BrokersMargin)

                Case "RealEstateTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.RealEstate)
                Case "VestedIntInTrustTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.VestedInterestInTrust)
                Case "ContingentTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.Contingent)

                Case "FurnishingsTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.Furnishings)
                Case "JewelryTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.Jewelry)
                Case "OtherTotal"
                    TempStr = GetGroupTotal(Common.AssetGroup.Other)

                ' Formats the base class's TotalCurrentValue directly, with no positive check, so
                ' zero prints as "$0" and -1500 prints as "($-1,500)".
                Case "GrandTotal"
                    TempStr = Format(TotalCurrentValue, "$#,##0;($-#,##0)")
            End Select

            If (TempStr Is Nothing) Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return TempStr
        End Get
    End Property


    ''' <summary>
    ''' Returns the group sum as currency text only when it is positive, e.g. 1500 gives "$1,500"; a
    ''' sum of zero or less gives "".
    ''' </summary>
    Public Function GetGroupTotal(ByVal Group As Common.AssetGroup) As String
        Dim DV As DataView
        Dim Total As Integer = 0

        DV = GetDataView(Group)

        Total = GetGrpTotal(Group)
        If Total > 0 Then
            Return Format(Total, "$#,##0;($-#,##0)")
        Else
            Return ""

        End If
    End Function
    ''' <summary>
    ''' Skips rows whose Balance is null; the amount of every other row comes from the base class's
    ''' GetAmount with that row's BalanceStatusID.
    ''' </summary>
    Public Function GetGrpTotal(ByVal Group As Common.AssetGroup) As Integer
        Dim DV As DataView
        Dim R As DataRow
        Dim RV As DataRowView
        Dim Enum_ As IEnumerator
        Dim Total As Integer = 0
        Dim TotalExempt As Integer = 0
        Dim TotalWithExam As Integer = 0
        DV = GetDataView(Group)

        Enum_ = DV.GetEnumerator
        Do While Enum_.MoveNext
            RV = Enum_.Current
            R = RV.Row
            If (R("Balance") IsNot System.DBNull.Value) Then
                If R("Exempt") = True Then
                    TotalExempt += GetAmount(R("Balance"), R("BalanceStatusID"))
                End If
                TotalWithExam += GetAmount(R("Balance"), R("BalanceStatusID"))
            End If
        Loop
        ' Example: an exempt row of 1000 and a non-exempt row of 500 give 1500 when exempt items
        ' are included and 500 when they are not. The sums are Integer, so a total outside Integer
        ' range throws OverflowException.
        If Manager_.FinancesBasicInfo.IncludeExemptAssetsDebts Then
            Total = TotalWithExam
        Else
            Total = TotalWithExam - TotalExempt
        End If
        Return Total
    End Function

    ''' <summary>
    ''' Adds the five cash groups, each already adjusted for exemptions; e.g. Cash 200 plus Checking
    ''' 1300 gives "$1,500", and a combined total of zero or less gives "".
    ''' </summary>
    Public Function GetCashAccountsTotal() As String
        Dim Total As Integer = 0

        Total = GetGrpTotal(Common.AssetGroup.Cash) + _
                 GetGrpTotal(Common.AssetGroup.CheckingAccounts) + _
                 GetGrpTotal(Common.AssetGroup.SavingsAccounts) + _
                 GetGrpTotal(Common.AssetGroup.SecurityDeposit) + _
                 GetGrpTotal(Common.AssetGroup.OtherCash)
        If Total > 0 Then
            Return Format(Total, "$#,##0;($-#,##0)")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Adds bonds and mortgages to stocks and options, formatted the same way, with "" when the sum
    ''' is not positive.
    ''' </summary>
    Public Function GetSecuritiesTotal() As String
        Dim Total As Integer = 0

        Total = GetGrpTotal(Common.AssetGroup.BondsAndMortgages) + _
                 GetGrpTotal(Common.AssetGroup.StocksAndOptions)
        If Total > 0 Then
            Return Format(Total, "$#,##0;($-#,##0)")
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' Status 3 gives "Unknown" and status 2 gives "TBD" whatever amount is stored. A null or
    ''' whitespace amount gives "". Any other amount goes through CLng, so fractions are rounded,
    ''' e.g. 2500 gives "$2,500" and -2500 gives "($-2,500)".
    ''' </summary>
    Friend Overrides Function GetPrintAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AmountType) As String
        If StatusID = 3 Then
            Return "Unknown"
        End If
        If StatusID = 2 Then
            Return "TBD"
        End If
        If (objAmount Is System.DBNull.Value) Then Return ""
        If (objAmount.ToString.Trim.Length = 0) Then Return ""

        Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
    End Function

    ''' <summary>
    ''' Statuses 2 and 3 save as "" whatever the amount is, so the status alone records the value; a
    ''' DBNull amount saves as "", and any other amount saves as its ToString text.
    ''' </summary>
    Friend Overrides Function GetSaveAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AmountType) As String
        If StatusID = 2 Or StatusID = 3 Then
            Return ""
        End If

        If (objAmount Is System.DBNull.Value) Then Return ""

        Return objAmount.ToString
    End Function

    ''' <summary>
    ''' Overload without a status: DBNull gives "", and any other value gives its ToString text.
    ''' </summary>
    Friend Overrides Function GetSaveAmount(ByVal objAmount As Object) As String
        If (objAmount Is System.DBNull.Value) Then Return ""
        Return objAmount.ToString
    End Function


    ''' <summary>
    ''' Finds the row by DataLine.AssetID. When there is no such row, a new one is added with
    ''' DataLine.GroupID; an existing row keeps the group it already has.
    ''' </summary>
    Public Sub SaveToCache(ByRef DataLine As AssetDetail)
        Dim R As DataRow = Nothing
        Dim Found As Boolean = False

        R = table_.Rows.Find(DataLine.AssetID)
        If R Is Nothing Then
            R = AddNewRow()
            R("GroupID") = DataLine.GroupID
        End If


        With DataLine
            R("Location") = .Location
            R("Description") = .Description
            R("Address") = .Address

            R("AccountNo") = .AccountNumber

            R("TitleID") = .Ownership
            R("Exempt") = .Exempt
            R("NameOfOwners") = .NameOfOwners

            R("NameOfInsured") = .NameOfInsured

            R("TypeOfAccount") = .TypeOfAccount
            R("TypeOfVehicle") = .TypeOfVehicle
            R("TypeOfSecurity1") = .TypeOfSecurity1
            R("TypeOfSecurity2") = .TypeOfSecurity2
            R("TypeOfBusiness") = .TypeOfBusiness
            R("TitleID") = .Ownership
            R("Exempt") = .Exempt
            R("NameOfOwners") = .NameOfOwners
            R("DateOpened") = .DateOpened
            R("MaturityDate") = .MaturityDate

            R("OriginalPriceStatusID") = .OriginalPriceStatus
            R("CreditBalStatusID") = .CreditBalStatus
            R("BalanceStatusID") = .BalanceStatus

            R("YourPerInt") = .YourPercentage
            R("MethodOfValuation") = .MethodOfValuation
            R("OtherRelevantInfo") = .OtherRelevantInfo
            R("SourceOfFunds") = .SourceOfFunds
            R("DistributionOptionID") = .DistributionOption

            R("DistribPer_H") = .DistribPer_H
            R("DistribPer_W") = .DistribPer_W

            R("DistribAmt_W") = .DistribAmt_W
            R("Notes") = .Notes

            ' Amount columns are written only when the detail holds a value, so a DBNull amount
            ' leaves the existing row's stored value in place and does not clear it.
            If Not .OriginalPrice Is System.DBNull.Value Then
                R("OriginalPrice") = .OriginalPrice
            End If
            If Not .CreditBal Is System.DBNull.Value Then
                R("CreditBalance") = .CreditBal
            End If
            If Not .Balance Is System.DBNull.Value Then
                R("Balance") = .Balance
            End If
            If Not .YourCapContrib Is System.DBNull.Value Then
                R("YourCapitalContrib") = .YourCapContrib
            End If
            If Not .YourShare Is System.DBNull.Value Then
                R("YourShare") = .YourShare
            End If
            If Not .OtherPartyShare Is System.DBNull.Value Then
                R("OtherPartyShare") = .OtherPartyShare
            End If
            If Not .DistribAmt_H Is System.DBNull.Value Then
                R("DistribAmt_H") = .DistribAmt_H
            End If

        End With

    End Sub
End Class
