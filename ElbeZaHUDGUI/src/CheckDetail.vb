''' <summary>
''' Value type bundling one check's payee, date, amount, payee Address and an array of transaction
''' Guids.
''' </summary>
Public Structure CheckDetail
    Public PayeeName As String
    Public CheckDate As Date
    Public Amount As Double
    Public TransID() As Guid
    Public PayeeAddress As Address
End Structure
