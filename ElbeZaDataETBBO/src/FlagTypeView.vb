
''' <summary>
''' Wraps a base data view over every row and column of the FlagType table, keeping its DataTable in
''' a field.
''' </summary>
Public Class FlagTypeView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As IDataServer, ByVal ViewName As String)
        MyBase.New(server, "FlagTypeView")
        Dim query As String

        query = "Select * from FlagType"
        MyBase.Init(query)
        table = MyBase.DataTable
    End Sub

End Class
