' Wraps every TaxYear row in a data view, keeping the base DataTable.
Imports ElbeZa.Data

Public Class TaxYearView
    Inherits BODataView

    Private table As DataTable

    Public Sub New(ByVal server As IDataServer)

        MyBase.New(server, "TaxYearView")

        Init("Select * from TaxYear")
        table = MyBase.DataTable

    End Sub

End Class
