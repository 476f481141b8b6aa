
''' <summary>
''' Wraps a base data view over every row and column of the BillingStatus table, keeping its
''' DataTable in a field.
''' </summary>
Public Class BillingStatusView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As IDataServer, ByVal ViewName As String)
        MyBase.New(server, "BillingStatusView")
        Dim query As String

        query = "Select * from BillingStatus"
        MyBase.Init(query)
        table = MyBase.DataTable
    End Sub

End Class
