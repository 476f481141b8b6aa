' Read-only category lookup, either all categories sorted by description or a single category by
' ID, plus a description lookup by ID.
Option Strict On
Imports System.Data
Imports ElbeZa.HUD.Common
Imports ElbeZa.Data

Public Class CategoryView
    Inherits DataView
    Dim table As DataTable
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        Dim Sql As String = "Select * from Category ORDER BY Description"
        Init(Sql)
        table = Me.DataTable
        Fill()
    End Sub
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal CategoryID As String, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        ' Doubling single quotes keeps the ID inside its literal, so a'b becomes 'a''b'.
        Dim Sql As String = "Select * from Category WHERE CategoryID ='" & Replace(CategoryID, "'", "''") & "'"
        Init(Sql)
        table = Me.DataTable
        Fill()
    End Sub

    Public Function GetCategoryDescription(ByVal CategoryID As String) As String
        Dim result As String = ""
        If Not (DataTable Is Nothing) Then
            Dim results() As DataRow = DataTable.Select("CategoryID='" & Replace(CategoryID, "'", "''") & "'")
            ' Returns the empty string when the table is not loaded or when zero or several rows
            ' match.
            If results.Length = 1 Then
                result = CStr(results(0)("Description"))
            End If
        End If
        Return result
    End Function

End Class
