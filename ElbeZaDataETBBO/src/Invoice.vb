''' <summary>
''' Invoice type numbers (Invoice.InvoiceTypeID).
''' </summary>
Public Class Invoice

    Public Enum InvoiceType
        Statement = 1
    End Enum

End Class
