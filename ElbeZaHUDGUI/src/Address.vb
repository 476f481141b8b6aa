' Groups the five string fields of one address; each starts as Nothing.
Imports ElbeZa.HUD

Public Structure Address
    Public Address1 As String
    Public Address2 As String
    Public City As String
    Public StateID As String
    Public Zip As String
End Structure
