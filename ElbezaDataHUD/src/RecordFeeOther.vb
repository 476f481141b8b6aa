''' <summary>
''' Loads all OtherFee rows into a DataView dataset named OtherFee, filled once at construction.
''' </summary>
Public Class RecordFeeOther
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer)
        MyBase.New(server, "OtherFee")
        Dim sql As String = "Select * from OtherFee"


        Init(sql)
        table = Me.DataTable
        Fill()
    End Sub


End Class
