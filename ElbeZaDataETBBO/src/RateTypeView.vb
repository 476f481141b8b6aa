
''' <summary>
''' Wraps a base data view over every row and column of the RateType table, keeping its DataTable in
''' a field.
''' </summary>
Public Class RateTypeView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As IDataServer, ByVal ViewName As String)
        MyBase.New(server, "RateTypeView")
        Dim query As String

        query = "Select * from RateType"
        MyBase.Init(query)
        table = MyBase.DataTable
    End Sub

End Class
