' Data view over the LSA_Category table, loading every row sorted by Description through the base
' class under the name LSACategory.
Imports ElbeZa.Data
Imports System.Data

Public Class LSACategoryView
    Inherits BODataView

    Private table As System.Data.DataTable

    Public Sub New(ByVal server As IDataServer)
        MyBase.New(server, "LSACategory")
        Dim query As String
        query = "Select * from LSA_Category order by Description "
        Init(query)
        table = Me.DataTable
    End Sub

End Class
