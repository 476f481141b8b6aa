''' <summary>
''' Loads all RecordFee1201 rows through the inherited DataView; Fill runs the query and sets
''' DataTable.
''' </summary>
Public Class RecordFee1201
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer)
        MyBase.New(server, "RecordFee1201")
        Dim sql As String = "Select * from RecordFee1201"


        Init(sql)
        table = Me.DataTable
        Fill()
    End Sub


End Class
