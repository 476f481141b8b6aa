''' <summary>
''' Loads every Contact row, ordered by ContactName, into a DataView dataset named ContactView at
''' construction.
''' </summary>
Public Class ContactView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer)
        MyBase.New(server, "ContactView")
        Dim sql As String = "Select * from Contact ORDER BY ContactName"
        Init(sql)
        table = Me.DataTable
        Fill()
    End Sub
 
End Class
