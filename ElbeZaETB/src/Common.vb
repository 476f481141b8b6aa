''' <summary>
''' Shared helpers and status numbers of the ETB application, read by the data library.
''' One number per status across all holders: 1 is unbilled/billable/statement, 3 is a check.
''' </summary>
Public Class Common

    Public Enum TransactionType
        Disbursement = 3
    End Enum

    Public Enum InvoiceType
        BilledService = 1
    End Enum

    Public Enum BillingStatus
        Unbilled = 1
    End Enum

    Public Enum CardStatus
        Active = 1
    End Enum

    Public Enum ECardType
        TimeCard = 1
    End Enum

    Public Enum EInvoiceType
        BillInvoice = 1
    End Enum

    Public Enum EBillingStatus
        Billable = 1
        NoCharge = 2
        UnBillable = 3
    End Enum

    Public Enum ECardStatus
        UnBilled = 1
        Hold = 2
    End Enum

    ''' <summary>
    ''' Opens (and creates where missing) a key under HKEY_CURRENT_USER.
    ''' </summary>
    Public Shared Function GetRegKey(ByVal path As String, ByVal writable As Boolean) As Microsoft.Win32.RegistryKey
        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path, writable)
        If key Is Nothing Then key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(path)
        Return key
    End Function

    ''' <summary>
    ''' Appends text to msg on a new line.
    ''' </summary>
    Public Shared Sub CombineMessage(ByRef msg As String, ByVal text As String)
        If String.IsNullOrEmpty(msg) Then msg = text Else msg = msg & vbCrLf & text
    End Sub

End Class
