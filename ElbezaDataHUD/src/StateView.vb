''' <summary>
''' Loads all State rows, ordered by Description, into a DataView dataset whose name the caller
''' supplies.
''' </summary>
Public Class StateView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        Dim sql As String = "Select * from State ORDER BY Description"


        Init(sql)
        table = Me.DataTable
        Fill()
    End Sub

End Class
