''' <summary>
''' Invoice and card numbers of the balance reports; the same numbers as TimeExpenseCard and Invoice.
''' </summary>
Public Class DataSetEnumeration

    Public Enum InvoiceType
        ManualInvoice = 1
    End Enum

    Public Enum BillingStatus
        UnBilled = 1
    End Enum

    Public Enum CardStatus
        ApprovedforBilling = 1
    End Enum

End Class
