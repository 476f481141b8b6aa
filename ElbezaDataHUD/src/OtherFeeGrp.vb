''' <summary>
''' Loads every StateOtherFeeGrp row into a DataView dataset, exposed through DataTable after Fill
''' runs.
''' </summary>
Public Class OtherFeeGrp
    Inherits DataView
    Dim table As DataTable

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer)
        MyBase.New(server, "StateOtherFeeGrp")
        Dim sql As String = "Select * from StateOtherFeeGrp"


        Init(sql)
        table = Me.DataTable
        Fill()
    End Sub


End Class
