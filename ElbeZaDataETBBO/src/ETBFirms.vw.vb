' On construction, loads every DBList row into this data set, most recently accessed first.
Imports System.Data

Public Class ETBFirmsVw
    Inherits DataView

    Private table As DataTable

    Public Sub New(ByVal server As IDataServer)
        MyBase.new(server, "FirmsView")
        LoadFirms()
    End Sub

    Private Sub LoadFirms()
        Dim sql As String = "Select * from DBList Order By LastAccessed DESC"
        Me.Init(sql)
        Me.Fill()
        table = Me.DataTable
    End Sub

End Class
