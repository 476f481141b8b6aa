Imports ElbeZa.Data

Public Class TaxYearView
    Inherits BODataView

    Private table As DataTable

    Public Sub New(ByVal server As IDataServer)

        MyBase.New(server, "TaxYearView")

        ' Every TaxYear row is selected without a filter, and Fill is not called here.
        Dim strSelect As String = "Select * from TaxYear"
        Init(strSelect)
        table = MyBase.DataTable

    End Sub

End Class
