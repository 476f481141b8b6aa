''' <summary>
''' Queries every ContactType row under the caller's view name, calling Init without Fill, and keeps
''' a reference to the base DataTable.
''' </summary>
Public Class ContactTypeView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        Dim query As String
        query = "Select * from ContactType"
        MyBase.Init(query)
        table = MyBase.DataTable
    End Sub

End Class
