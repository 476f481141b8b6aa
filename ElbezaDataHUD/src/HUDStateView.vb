''' <summary>
''' Loads every HUDState row through the data server into a named view, calling Init with the query
''' before Fill.
''' </summary>
Public Class HUDStateView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        ' Sorted by SortID, with Description breaking ties.
        Dim sql As String = "Select * from HUDState ORDER BY SortID, Description"


        Init(sql)
        ' Runs after Init, which sets the default table.
        table = Me.DataTable
        Fill()
    End Sub


End Class
