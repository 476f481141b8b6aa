''' <summary>
''' Groups a postal address into five public string fields; the structure itself checks nothing.
''' </summary>
Public Structure Address
    Public Address1 As String
    Public Address2 As String
    Public City As String
    Public StateID As String
    Public Zip As String
End Structure
