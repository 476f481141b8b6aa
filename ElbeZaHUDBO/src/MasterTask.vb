' Edits the master task template for one case type, kept ordered by SortID. AddNew appends a blank
' task, and Insert places one directly after a given task. Both then renumber SortID from 1 in row
' order and save at once. The TableNewRow handler fills defaults on every new row, which both
' methods then overwrite with the chosen case type and normal priority.
Option Strict On

Imports System.Data.Sql

Imports ElbeZa.HUD.Common
Imports ElbeZa.Data

Public Class MasterTask
    Inherits BaseObject
    Private WithEvents table As DataTable
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal CaseType As Constants.CaseType)
        MyBase.New(server, "MasterTaskList")
        Dim Sql As String = "SELECT * FROM MasterTaskList " & _
                            "WHERE CaseTypeID = " & CaseType & " ORDER BY SortID"
        Init(Sql)
        table = Me.DataTable
        Load()
    End Sub
    Public Overloads Sub Update()
        MyBase.Update()
    End Sub

    Public Sub AddNew(ByVal Type As Constants.CaseType)
        Try
            Dim newRow As DataRow = DataTable.NewRow
            Dim newindex As Integer = 0
            DataTable.Rows.Add(newRow)
            With newRow
                .Item("MasterTaskID") = Guid.NewGuid
                .Item("Description") = ""
                .Item("Assigned") = ""
                .Item("TaskPriorityTypeID") = Constants.TaskPriorityType.Normal
                .Item("CaseTypeID") = Type
                .Item("Status") = False
                .Item("Notes") = ""
                .Item("SortID") = 0
                .Item("insUser") = System.Environment.UserName
                .Item("insDate") = System.DateTime.Now
                .Item("updUser") = System.Environment.UserName
                .Item("updDate") = System.DateTime.Now
            End With

            newindex = DataTable.Rows.Count
            Dim row As DataRow
            Dim idx As Integer

            ' Renumbers by position, so with three existing rows the new last row gets SortID 4,
            ' and any gaps or duplicates in earlier SortIDs are closed.
            For idx = 0 To newindex - 1
                row = DataTable.Rows(idx)
                row("SortID") = idx + 1
            Next
            Update()
        Catch ex As Exception
            Throw
        Finally

        End Try

    End Sub

    Public Sub Insert(ByVal Type As Constants.CaseType, ByVal MasterTaskID As Guid)
        Dim newindex As Integer = -1
        Dim rowCount As Integer = DataTable.Rows.Count
        Dim row As DataRow = Nothing
        Dim i As Integer
        Dim NewRow As DataRow = Nothing

        Try
            ' Keeps the last row whose ID matches; an unknown ID returns without adding or saving
            ' anything.
            For i = 0 To rowCount - 1
                row = DataTable.Rows(i)
                If CType(row("MasterTaskID"), Guid) = MasterTaskID Then
                    newindex = i
                End If
            Next
            If newindex = -1 Then
                Return
            End If
            ' Inserts just after the found row: if it sits at index 1, the new row goes to index 2
            ' and the old row there moves down.
            newindex = newindex + 1
            NewRow = DataTable.NewRow
            DataTable.Rows.InsertAt(NewRow, newindex)

            With NewRow
                .Item("MasterTaskID") = Guid.NewGuid
                .Item("Description") = ""
                .Item("Assigned") = ""
                .Item("TaskPriorityTypeID") = Constants.TaskPriorityType.Normal
                .Item("CaseTypeID") = Type
                .Item("Status") = False
                .Item("Notes") = ""
                .Item("SortID") = 0
                .Item("insUser") = System.Environment.UserName
                .Item("insDate") = System.DateTime.Now
                .Item("updUser") = System.Environment.UserName
                .Item("updDate") = System.DateTime.Now
            End With

            Dim idx As Integer

            ' With rows A, B, C and insertion after B, SortIDs become A=1, B=2, new=3, C=4.
            For idx = 0 To DataTable.Rows.Count - 1
                row = DataTable.Rows(idx)
                row("SortID") = idx + 1
            Next
            Update()
        Catch ex As Exception
            Throw
        Finally

        End Try

    End Sub


    ''' <summary>
    ''' Runs inside NewRow, before AddNew or Insert set their values; for rows created any other way
    ''' these are the only defaults, including CaseTypeID 1.
    ''' </summary>
    Private Sub table_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table.TableNewRow
        With e.Row
            .Item("MasterTaskID") = Guid.NewGuid
            .Item("Description") = ""
            .Item("Assigned") = ""
            .Item("TaskPriorityTypeID") = 1
            .Item("CaseTypeID") = 1
            .Item("Status") = 0
            .Item("Notes") = ""
            .Item("SortID") = 0
            .Item("insUser") = System.Environment.UserName
            .Item("insDate") = System.DateTime.Now
            .Item("updUser") = System.Environment.UserName
            .Item("updDate") = System.DateTime.Now
        End With
    End Sub

End Class
