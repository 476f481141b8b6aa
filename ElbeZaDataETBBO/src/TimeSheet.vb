''' <summary>
''' Declares an empty class with no members, data or behavior.
''' </summary>
Public Class TimeSheet
End Class
