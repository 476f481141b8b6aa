''' <summary>
''' Lifecycle of one form: import or load, validate, save, then validate before printing.
''' </summary>
Public Interface I1099sXml

    Sub ImportData()
    ''' <summary>
    ''' The argument is untyped; each implementation decides what it accepts.
    ''' </summary>
    Sub LoadExistingData(ByVal arg As Object)

    ''' <summary>
    ''' After validate data, detail data are saved
    ''' Then calculate current amounts, then insert detail row into Lines table
    ''' Finally, update totals into 1099s table
    ''' </summary>
    Function SaveData(ByRef StopProceed As Boolean) As Integer

    ''' <summary>
    ''' Validate data before saving
    ''' The amounts are shared between column fields
    ''' i.e Sale Fee and Overpayment are inter-related
    ''' </summary>
    Sub ValidateSavingData(ByRef StopProceed As Boolean)

    ''' <summary>
    ''' Validate data before printing :
    ''' only process if batch exists
    ''' </summary>
    Sub ValidatePrintingData(ByVal PrintOption As PrintingForm, ByVal SellerID As String)

#Region " Constants "

    ''' <summary>
    ''' Values start at 1, so 0 is not a valid print option.
    ''' </summary>
    Enum PrintingForm
        Exemption = 1
        Substitute = 2
    End Enum

#End Region

End Interface
