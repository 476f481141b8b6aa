' Read-only lookup of case types, optionally limited to one type ID, with a helper that turns a
' type ID into its description.
Option Strict On
Imports System.Data
Imports ElbeZa.HUD.Common
Imports ElbeZa.Data

Public Class CaseTypeView
    Inherits DataView
    Dim table As DataTable
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        Dim Sql As String = "Select * from CaseType"
        Init(Sql)
        table = Me.DataTable
        Fill()
    End Sub
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal CaseTypeID As Constants.CaseType, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        ' Concatenating the enum appends its numeric value, so a value of 2 yields "... WHERE
        ' CaseTypeID =2".
        Dim Sql As String = "Select * from CaseType WHERE CaseTypeID =" & CaseTypeID
        Init(Sql)
        table = Me.DataTable
        Fill()
    End Sub

    Public Function GetCaseTypeDescription(ByVal CaseTypeID As Integer) As String
        Dim result As String = ""
        If Not (DataTable Is Nothing) Then
            Dim results() As DataRow = DataTable.Select("CaseTypeID=" & CaseTypeID)
            ' Anything other than exactly one match, including none, returns the empty string.
            If results.Length = 1 Then
                result = CStr(results(0)("Description"))
            End If
        End If
        Return result
    End Function

End Class
