Imports System.ComponentModel

''' <summary>
''' The case's assets, debts and transferred assets (Finances, Assets and Debts pages) with their
''' notes and the net worth they give.
''' </summary>
Public Class AssetsDebts
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' PropertyChanged is only ever raised for "NetWorth", by CalculateNetWorth and by
    ''' Totals_Changed. The notes setters mark the case dirty instead of raising it.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

#Region " Fields "
    ''' <summary>
    ''' Dirty state lives on the manager. The notes setters only set Manager_.MarkDirty and keep no
    ''' flag of their own.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' WithEvents lets Totals_Changed handle PropertyChanged from Assets_ and Debts_. The handler
    ''' is hooked when New assigns these fields, so it is not attached before that.
    ''' </summary>
    Private WithEvents Assets_ As Asset
    Private WithEvents Debts_ As Debt
    Private AssetsTransferred_ As AssetsTransferred
    Private AssetsNotes_ As String = ""
    Private DebtsNotes_ As String = ""
    ''' <summary>
    ''' This is a cached difference of the two totals. It stays 0 until CalculateNetWorth runs or
    ''' Totals_Changed sees a new difference.
    ''' </summary>
    Private NetWorth_ As Long = 0
#End Region

    ''' <summary>
    ''' All three collections receive this same manager. The WithEvents assignments here are what
    ''' connect Totals_Changed to the new Assets_ and Debts_ objects.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Assets_ = New Asset(Manager)
        Debts_ = New Debt(Manager)
        AssetsTransferred_ = New AssetsTransferred(Manager)
    End Sub

    Public ReadOnly Property Assets() As Asset
        Get
            Return Assets_
        End Get
    End Property

    Public ReadOnly Property Debts() As Debt
        Get
            Return Debts_
        End Get
    End Property

    Public ReadOnly Property AssetsTransferred() As AssetsTransferred
        Get
            Return AssetsTransferred_
        End Get
    End Property

    Public Property AssetsNotes() As String
        Get
            Return AssetsNotes_
        End Get
        Set(ByVal value As String)
            ' Both statements after Then belong to the single-line If. An unchanged value is
            ' therefore neither stored nor allowed to mark the case dirty.
            If AssetsNotes_ <> value Then AssetsNotes_ = value : Manager_.MarkDirty = True
        End Set
    End Property

    Public Property DebtsNotes() As String
        Get
            Return DebtsNotes_
        End Get
        Set(ByVal value As String)
            If DebtsNotes_ <> value Then DebtsNotes_ = value : Manager_.MarkDirty = True
        End Set
    End Property

    ''' <summary>Total assets less total debts.</summary>
    Public ReadOnly Property NetWorth() As Long
        Get
            ' This returns the cached figure without recomputing it. By contrast, GetFieldData
            ' subtracts the current totals on every call.
            Return NetWorth_
        End Get
    End Property

    ''' <summary>Updates both totals (they follow IncludeExemptAssetsDebts) and the net worth.</summary>
    Public Sub CalculateNetWorth()
        ' Both totals are refreshed before the subtraction, so the difference uses current
        ' figures. For example, assets of 250000 and debts of 90000 give 160000.
        Assets_.UpdateTotals()
        Debts_.UpdateTotals()
        NetWorth_ = Assets_.TotalCurrentValue - Debts_.TotalCurrentValue
        ' This is raised even when the net worth did not change, unlike the check in
        ' Totals_Changed.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("NetWorth"))
    End Sub

    Private Sub Totals_Changed(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Handles Assets_.PropertyChanged, Debts_.PropertyChanged
        ' Changes to any other property name are ignored. NetWorth is raised only when the
        ' recomputed difference differs from the cache, so a change in one total that is offset by
        ' the other stays silent.
        If e.PropertyName = "TotalCurrentValue" AndAlso NetWorth_ <> Assets_.TotalCurrentValue - Debts_.TotalCurrentValue Then
            NetWorth_ = Assets_.TotalCurrentValue - Debts_.TotalCurrentValue
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("NetWorth"))
        End If
    End Sub

    ''' <summary>Print tag AssetsDebts.Field: NetWorth, TotalAssets or TotalDebts.</summary>
    Default Public ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Select Case FieldName
                ' Format picks its second section for negative values. With a comma group
                ' separator, 1234567 gives "$1,234,567", and -500 gives "($-500)" because the
                ' minus sign is part of that section.
                Case "TotalAssets" : Return Format(Assets_.TotalCurrentValue, "$#,##0;($-#,##0)")
                Case "TotalDebts" : Return Format(Debts_.TotalCurrentValue, "$#,##0;($-#,##0)")
                ' Any other name, including "NetWorth" and unknown names, computes the difference
                ' live from the totals rather than reading NetWorth_. An unrecognised tag
                ' therefore never raises an error.
                Case Else : Return Format(Assets_.TotalCurrentValue - Debts_.TotalCurrentValue, "$#,##0;($-#,##0)")
            End Select
        End Get
    End Property
End Class

''' <summary>One asset as the asset dialog hands it to Asset.SaveToCache.</summary>
Public Class AssetDetail
    Public Property AssetID As Guid = Guid.Empty
    Public Property GroupID As Short
    Public Property Location As String = ""
    Public Property Description As String = ""
    Public Property Address As String = ""
    Public Property AccountNumber As String = ""
    Public Property Ownership As Short
    Public Property Exempt As Boolean
    Public Property NameOfOwners As String = ""
    Public Property NameOfInsured As String = ""
    Public Property TypeOfAccount As String = ""
    Public Property TypeOfVehicle As String = ""
    Public Property TypeOfSecurity1 As String = ""
    Public Property TypeOfSecurity2 As String = ""
    Public Property TypeOfBusiness As String = ""
    Public Property DateOpened As String = ""
    Public Property MaturityDate As String = ""
    Public Property OriginalPriceStatus As Short
    Public Property CreditBalStatus As Short
    Public Property BalanceStatus As Short
    Public Property YourPercentage As Double
    Public Property MethodOfValuation As String = ""
    Public Property OtherRelevantInfo As String = ""
    Public Property SourceOfFunds As String = ""
    Public Property DistributionOption As Short
    Public Property DistribPer_H As Short
    Public Property DistribPer_W As Short
    ''' <summary>
    ''' Amount fields typed Object default to DBNull.Value, so an amount left blank stays distinct
    ''' from an entered zero.
    ''' </summary>
    Public Property DistribAmt_W As Object = DBNull.Value
    Public Property Notes As String = ""
    Public Property OriginalPrice As Object = DBNull.Value
    Public Property CreditBal As Object = DBNull.Value
    Public Property Balance As Object = DBNull.Value
    Public Property YourCapContrib As Object = DBNull.Value
    Public Property YourShare As Object = DBNull.Value
    Public Property OtherPartyShare As Object = DBNull.Value
    Public Property DistribAmt_H As Object = DBNull.Value
End Class

''' <summary>One debt as a debt dialog hands it to Debt.SaveToCache.</summary>
Public Class DebtDetail
    Public Property AssetID As Guid = Guid.Empty
    Public Property GroupID As Short
    Public Property CreditorName As String = ""
    Public Property Description As String = ""
    Public Property Address As String = ""
    Public Property PropertyAddress As String = ""
    Public Property Ownership As Short
    Public Property Exempt As Boolean
    Public Property NameOfDebtor As String = ""
    Public Property DateOfDebt As String = ""
    Public Property MaturityDate As String = ""
    Public Property OriginalDebtAmtStatus As Short
    Public Property MonthlyPaymentStatus As Short
    Public Property CurrentEquityAmtStatus As Short
    Public Property CurrentDebtAmtStatus As Short
    Public Property OtherRelevantInfo As String = ""
    Public Property PurposeOfDebt As String = ""
    Public Property DistributionOption As Short
    Public Property DistribPer_H As Short
    Public Property DistribPer_W As Short
    Public Property DistribAmt_W As Object = DBNull.Value
    Public Property Notes As String = ""
    Public Property OriginalDebtAmt As Object = DBNull.Value
    Public Property CurrentEquityAmt As Object = DBNull.Value
    Public Property MonthlyPayment As Object = DBNull.Value
    Public Property CurrentDebtAmt As Object = DBNull.Value
    Public Property YourShare As Object = DBNull.Value
    Public Property OtherPartyShare As Object = DBNull.Value
    Public Property DistribAmt_H As Object = DBNull.Value
    ''' <summary>
    ''' The husband and wife monthly-payment splits also start as DBNull.Value, like the other
    ''' Object amounts in this class.
    ''' </summary>
    Public Property DistribDebtMthlyPayment_H As Object = DBNull.Value
    Public Property DistribDebtMthlyPayment_W As Object = DBNull.Value
End Class
