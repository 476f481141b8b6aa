''' <summary>
''' The property names and types match the columns of the DataTable built in
''' PrintCheck.GetCheckPerSheetData. The report data source name ElbeZa_HUD_Chk1PerSheet is this
''' namespace and class name joined with underscores. Both check layouts use this one shape.
''' </summary>
Public Class Chk1PerSheet
    ''' <summary>
    ''' Every getter here returns a fixed value on each call and nothing is stored, so an instance
    ''' carries no check data. The printed rows come from the DataTable given to the report.
    ''' </summary>
    Public ReadOnly Property FileNo() As String
        Get
            Return DBNull.Value.ToString
        End Get
    End Property
    ''' <summary>
    ''' Date.Today is read on every call, so two reads on either side of midnight can differ.
    ''' </summary>
    Public ReadOnly Property SettlementDate() As Date
        Get
            Return Date.Today
        End Get
    End Property
    Public ReadOnly Property CheckNo() As String
        Get
            Return DBNull.Value.ToString
        End Get
    End Property
    Public ReadOnly Property CheckDate() As Date
        Get
            Return Date.Today
        End Get
    End Property
    Public ReadOnly Property PayTo() As String
        Get
            Return DBNull.Value.ToString
        End Get
    End Property
    Public ReadOnly Property PayeeNameAddress() As String
        Get
            Return DBNull.Value.ToString
        End Get
    End Property
    ''' <summary>
    ''' Typed Double to match the CheckAmount column, which holds the absolute value of the ledger
    ''' amount.
    ''' </summary>
    Public ReadOnly Property CheckAmount() As Double
        Get
            Return 0
        End Get
    End Property
    Public ReadOnly Property AmountInWords() As String
        Get
            Return DBNull.Value.ToString
        End Get
    End Property
    Public ReadOnly Property Memo() As String
        Get
            Return DBNull.Value.ToString
        End Get
    End Property
    Public ReadOnly Property Buyer1() As String
        Get
            Return DBNull.Value.ToString
        End Get
    End Property
    Public ReadOnly Property Buyer2() As String
        Get
            Return DBNull.Value.ToString
        End Get
    End Property
    Public ReadOnly Property Seller1() As String
        Get
            Return DBNull.Value.ToString
        End Get
    End Property
    Public ReadOnly Property Seller2() As String
        Get
            Return DBNull.Value.ToString
        End Get
    End Property
    ''' <summary>
    ''' Matches the SubAcctNum column, which holds either "Sub Acct: " plus the number or an empty
    ''' string.
    ''' </summary>
    Public ReadOnly Property SubAcctNum() As String
        Get
            Return DBNull.Value.ToString
        End Get
    End Property
End Class
