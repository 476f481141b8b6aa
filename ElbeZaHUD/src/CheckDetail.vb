''' <summary>
''' Holds one check's payee, date, amount and address; copying the structure shares its TransID
''' array rather than duplicating it.
''' </summary>
Public Structure CheckDetail
    Public PayeeName As String
    Public CheckDate As Date
    Public Amount As Double
    Public TransID() As Guid
    Public PayeeAddress As Address
End Structure
