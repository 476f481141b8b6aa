' Editable category list sorted by description; new rows get a fresh CategoryID, and Update turns
' a constraint failure on Contacts_Category into a readable message.
Option Strict Off

Imports System.Data.Sql
Imports System.Data.SqlServerCe
Imports ElbeZa.HUD.Common
Imports ElbeZa.Data

Public Class Category
    Inherits BaseObject
    Private WithEvents table As DataTable
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer)
        MyBase.New(server, "Category")
        Dim Sql As String = "Select * from Category ORDER BY Description"
        Init(Sql)
        table = Me.DataTable
        Load()
    End Sub
    Public Overloads Sub Update()

        Try
            MyBase.Update()
        Catch ex As SqlCeException
            Dim ht As Hashtable

            ' RejectChanges reverts every pending change in the table, not only the failed row, so
            ' a failed save drops all unsaved edits before rethrowing.
            table.RejectChanges()
            ht = BOUtils.ParseError(ex)
            If ht.Count > 0 Then
                If ht.Contains("Constraint") AndAlso ht("Constraint") = "Contacts_Category" Then
                    Throw New Exception("One or more Contact exist(s) for this Category. DB does not allow delete.")
                End If
            End If
            ' Other SQL Server Compact errors rethrow the original exception.
            Throw
        Catch ex As Exception
            table.RejectChanges()

            Throw
        End Try
    End Sub
    Private Sub table_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table.TableNewRow
        With e.Row
            .Item("CategoryID") = Guid.NewGuid
        End With
    End Sub

End Class
