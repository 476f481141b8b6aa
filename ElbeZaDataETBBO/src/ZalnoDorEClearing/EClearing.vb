' Declares the contracts for importing bank statements and for automatically matching electronic
' payments and deposits against recorded ones. AutoMatch receives all four tables ByRef, so an
' implementation may replace them.
Imports ElbeZa.Data.ETB.BO.Helpers.ZalnoDorEClearing
Namespace ZalnoDorEClearing
  Public Interface IEClearing

    Function GetFileExtFilter() As String
    Sub ImportStatement(ByVal FileName As String)
    Sub AutoMatch(ByRef EPayments As DataTable, ByRef PayemntsDT As DataTable, _
                                        ByRef EDeposits As DataTable, ByRef DepsoitsDT As DataTable)

  End Interface

  Friend Enum MatchType
    Payment = 1
    Deposit = 2
  End Enum

  Public Interface iECFormat
    Sub ReadStatement(ByVal FileName As String, ByVal EBankID As EClearing.EBankNum)
  End Interface
End Namespace
