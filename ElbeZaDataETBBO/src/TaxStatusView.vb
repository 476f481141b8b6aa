''' <summary>
''' Wraps the TaxStatus table in a base view, holding either every row or, with the second
''' constructor, a single TaxStatusID.
''' </summary>
Public Class TaxStatusView
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        Dim query As String
        query = "Select * from TaxStatus"
        MyBase.Init(query)
        table = MyBase.DataTable
    End Sub

    ''' <summary>
    ''' The integer ID is embedded in the Where clause as a quoted string literal.
    ''' </summary>
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal TaxStatusID As Integer, ByVal ViewName As String)
        MyBase.New(server, ViewName)
        Dim query As String
        query = "Select * from TaxStatus Where TaxStatusID = '" & TaxStatusID.ToString() & "'"
        MyBase.Init(query)
        table = MyBase.DataTable
    End Sub
End Class
