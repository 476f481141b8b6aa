' Read-only list of states sorted by description, loaded once by the constructor through Init and
' Fill.
Option Strict On
Imports System.Data
Imports ElbeZa.HUD.Common
Imports ElbeZa.Data

Public Class StateView
    Inherits DataView
    Dim table As DataTable
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        Dim Sql As String = "Select * from State ORDER BY Description"
        Init(Sql)
        table = Me.DataTable
        Fill()
    End Sub

End Class
