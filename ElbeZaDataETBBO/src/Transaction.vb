''' <summary>
''' Transaction type numbers (Transactions.TransactionTypeID).
''' </summary>
Public Class Transaction

    Public Enum TransType
        Check = 3
    End Enum

End Class
