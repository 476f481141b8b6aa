''' <summary>
''' Status and type numbers of a time/expense card (TimeExpenseCard.BillingStatusID, CardStatusID, CardTypeID).
''' </summary>
Public Class TimeExpenseCard

    Public Enum BillingStatus
        Billable = 1
    End Enum

    Public Enum CardStatus
        UnBilled = 1
        Hold = 2
    End Enum

    Public Enum CardType
        Time = 1
        Expense = 2
    End Enum

End Class
