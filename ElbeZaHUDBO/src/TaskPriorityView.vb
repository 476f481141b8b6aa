' Read-only lookup of task priority types, all or one by ID, with a helper that maps a priority ID
' to its description.
Option Strict On
Imports System.Data
Imports ElbeZa.HUD.Common
Imports ElbeZa.Data

Public Class TaskPriorityView
    Inherits DataView
    Dim table As DataTable
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        Dim Sql As String = "Select * from TaskPriorityType"
        Init(Sql)
        table = Me.DataTable
        Fill()
    End Sub

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal TaskPriorityTypeID As Constants.TaskPriorityType, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        ' The enum is appended as its number, so a value of 2 gives "...TaskPriorityTypeID =2".
        Dim Sql As String = "Select * from TaskPriorityType WHERE TaskPriorityTypeID =" & TaskPriorityTypeID
        Init(Sql)
        table = Me.DataTable
        Fill()
    End Sub

    Public Function GetTaskPriorityTypeDescription(ByVal TaskPriorityTypeID As Integer) As String
        Dim result As String = ""
        If Not (DataTable Is Nothing) Then
            Dim results() As DataRow = DataTable.Select("TaskPriorityTypeID=" & TaskPriorityTypeID)
            ' Zero or several matches, or an unloaded table, give the empty string.
            If results.Length = 1 Then
                result = CStr(results(0)("Description"))
            End If
        End If
        Return result
    End Function


End Class
