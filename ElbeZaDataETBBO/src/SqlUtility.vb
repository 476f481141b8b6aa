''' <summary>
''' Collects named filter values in a dictionary; adding the same name twice throws.
''' </summary>
Public Class SqlUtility
    Private params_ As Dictionary(Of String, Object)

    Sub New()
        params_ = New Dictionary(Of String, Object)
    End Sub

    Public Sub AddParams(ByVal FilterName As String, ByVal val As Object)
        params_.Add(FilterName, val)
    End Sub

End Class
