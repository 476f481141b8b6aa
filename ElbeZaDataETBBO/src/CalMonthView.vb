
''' <summary>
''' Loads all CalMonth rows into a base data view, calling Fill after Init before keeping its
''' DataTable.
''' </summary>
Public Class CalMonthView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As IDataServer)
        MyBase.New(server, "CalMonthView")
        Dim query As String

        query = "Select * from CalMonth"
        MyBase.Init(query)
        MyBase.Fill()
        table = MyBase.DataTable
    End Sub
End Class
