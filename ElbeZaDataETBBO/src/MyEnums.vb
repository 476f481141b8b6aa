''' <summary>
''' Code-table numbers the views write into their SQL (PhoneType, TransactionType, Status rows).
''' </summary>
Public Class MyEnums

    Public Enum PhoneType
        Business = 1
    End Enum

    Public Class Transactions
        Public Enum Type
            Receipt = 1
        End Enum
    End Class

    Public Enum Status
        Committed = 2
    End Enum

End Class
