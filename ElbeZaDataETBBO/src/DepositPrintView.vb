
''' <summary>
''' Fetches one transaction by TransactionsID with its bank account label and the client of any
''' linked matter, for a deposit print report, and fills the base view. ReportName gives the path of
''' the report file.
''' </summary>
Public Class DepositPrintView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As IDataServer, ByVal TransID As Guid)
        MyBase.New(server, "DepositPrint")

        Dim query As String

        ' CASE leaves out the AccountNo part when it is null. The left joins keep a transaction
        ' that has no matter, leaving its client columns null.
        query = "Select b.BankName + ' - ' + b.AccountName + CASE WHEN b.AccountNo is null then " & _
                "'' " & _
                "ELSE " & _
                "' - ' + b.AccountNo END as BankAccountName, c.ClientCode as " & _
                "ClientID, c.ClientName, t.Payee as Payor, t.Amount as " & _
                "TransAmount, t.Memo1 as Memo, t.TransDate, t.RefNo, 1 as " & _
                "DepositCnt " & _
                "from Transactions t Join Bank b on t.BankID = b.BankID LEFT JOIN " & _
                "Matter m on t.MatterID = m.MatterID " & _
                "LEFT Join Client c on m.ClientID = c.ClientID " & _
                "Where t.TransactionsID = '" & TransID.ToString & "'"
        MyBase.Init(query)
        MyBase.Fill()
        table = MyBase.DataTable

    End Sub
    ''' <summary>
    ''' Example: an ApplicationPath of App gives App\Reports\rptPrintDeposit.rpt.
    ''' </summary>
    Public ReadOnly Property ReportName(ByVal ApplicationPath As String) As String
        Get
            Return ApplicationPath & "\Reports\rptPrintDeposit.rpt"
        End Get
    End Property
End Class
