''' <summary>
''' Loads the Status lookup table through the base view. It loads either every row, every row plus a
''' synthetic All entry, or only the row with a given StatusID. Each constructor builds a Select,
''' calls Init and then Fill, and keeps the loaded DataTable in a private field.
''' </summary>
Public Class StatusView
    Inherits DataView

    Private table As System.Data.DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer)
        MyBase.New(server, "Status")
        Dim query As String = "Select * from Status"
        Init(query)
        Fill()
        Me.table = Me.DataTable
    End Sub

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal WithAllOption As Boolean)
        MyBase.New(server, "Status")
        Dim query As String = "Select * from Status"
        Init(query)
        Fill()
        If WithAllOption Then
            ' The All row is appended after Fill with StatusID 0, code A and description All.
            Dim AllRow As DataRow = Me.DataTable.NewRow
            With AllRow
                .Item("StatusID") = 0
                .Item("Code") = "A"
                .Item("Description") = "All"
            End With
            Me.DataTable.Rows.Add(AllRow)
            Me.AcceptChanges()
        End If
        Me.table = Me.DataTable
    End Sub

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal StatusID As Integer)
        MyBase.New(server, "Status")
        Dim query As String = "Select * from Status where StatusID = " & StatusID
        Init(query)
        Fill()
        Me.table = Me.DataTable
    End Sub

End Class
