' Loads case tasks, either all of them or those for one case ID, and saves their edits. New rows
' get placeholder defaults from the TableNewRow handler, including an empty CaseLogID that stays
' empty unless the caller sets it. ClearTasks deletes one case's tasks and saves.
Option Strict On

Imports System.Data.Sql

Imports ElbeZa.HUD.Common
Imports ElbeZa.Data

Public Class CaseLogTaskList
    Inherits BaseObject
    Private iDataServer_ As ElbeZa.Data.IDataServer = Nothing
    Private WithEvents table As DataTable
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer)
        MyBase.New(server, "CaseLogTaskList")
        iDataServer_ = server
        Dim pQM As New ElbeZa.Data.QueryMaker("CaseLogTaskList")

        Init(pQM.ToString)
        table = Me.DataTable
        Load()
    End Sub
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal CaseLogID As Guid)
        MyBase.New(server, "CaseLogTaskList")
        iDataServer_ = server
        Dim pQM As New ElbeZa.Data.QueryMaker("CaseLogTaskList")

        pQM.AddParameter("CaseLogID", CaseLogID)

        Init(pQM.ToString)
        table = Me.DataTable
        Load()
    End Sub
    Public Overloads Sub Update()
        MyBase.Update()
    End Sub
    Private Sub table_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table.TableNewRow
        With e.Row
            .Item("CaseLogTaskID") = Guid.NewGuid
            .Item("CaseLogID") = Guid.Empty
            .Item("Description") = ""
            .Item("Assigned") = ""
            .Item("TaskPriorityTypeID") = 1
            .Item("CaseTypeID") = 1
            .Item("Status") = 0
            .Item("Notes") = ""
            .Item("insUser") = System.Environment.UserName
            .Item("insDate") = System.DateTime.Now
            .Item("updUser") = System.Environment.UserName
            .Item("updDate") = System.DateTime.Now
        End With
    End Sub

    Public Sub ClearTasks(ByVal CaseLogID As Guid)

        ' Select() returns a separate array of rows, so calling Delete inside the loop does not
        ' change the collection being enumerated.
        For Each dr As DataRow In DataTable.Select()
            If CType(dr.Item("CaseLogID"), Guid) = CaseLogID Then
                dr.Delete()
            End If
        Next
        ' Pushes the deletions through the base Update in the same call.
        MyBase.Update()
    End Sub
End Class
