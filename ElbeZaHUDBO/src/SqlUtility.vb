' Collects named filter values; adding a name twice throws, because Dictionary.Add rejects
' duplicate keys.
Imports ElbeZa.HUD.Common

Public Class SqlUtility
    Private params_ As Dictionary(Of String, Object)

    Public Sub New()
        params_ = New Dictionary(Of String, Object)
    End Sub

    Public Sub AddParams(ByVal FilterName As String, ByVal val As Object)
        params_.Add(FilterName, val)
    End Sub

End Class
