''' <summary>
''' Loads the RateLevel table through the base object and fills default IDs into each new row.
''' Update saves through the base class and replaces concurrency conflicts with a message for the
''' user.
''' </summary>
Public Class RateLevel
    Inherits BaseObject
    Private WithEvents table As DataTable
    Public Overrides Function IsDataValid() As Boolean
        Return True
    End Function
    Public Sub New(ByVal server As IDataServer, ByVal user As DataTable)
        MyBase.New(server, "RateLevel", user)
        Dim strSQL As New QueryMaker("RateLevel")
        MyBase.Init(strSQL.ToString())
        ' Assigning the WithEvents field hooks table_TableNewRow to the loaded table.
        table = MyBase.DataTable
    End Sub
    Private Sub table_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table.TableNewRow
        With e.Row
            ' The new ID is the current maximum plus one, so a maximum of 7 gives 8.
            .Item("RateLevelID") = Val(e.Row.Table.Compute("Max(RateLevelID)", "").ToString) + 1
            .Item("RateSourceID") = 1
            .Item("LevelID") = 1
        End With
    End Sub
    Public Shadows Sub Update()
        Try
            MyBase.Update()
        Catch ex As DBConcurrencyException
            ' The message is all that remains, because the original concurrency exception is not
            ' passed on.
            Throw New Exception("Some data has been modified by another user. Please Close this screen and try again.")
        Catch ex As System.Data.SqlServerCe.SqlCeException
            Throw
        Catch ex As Exception
            Throw
        End Try
    End Sub
End Class
