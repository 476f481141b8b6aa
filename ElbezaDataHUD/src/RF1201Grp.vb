''' <summary>
''' Loads all RF1201Grp rows through the inherited DataView; Fill sets DataTable to the result.
''' </summary>
Public Class RF1201Grp
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer)
        MyBase.New(server, "RF1201Grp")
        Dim sql As String = "Select * from RF1201Grp"


        Init(sql)
        table = Me.DataTable
        Fill()
    End Sub


End Class
