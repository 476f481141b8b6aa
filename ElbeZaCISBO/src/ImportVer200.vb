''' <summary>
''' Runs the base importer's income, asset-liability and LSA loads in that order.
''' </summary>
Public Class ImportVer200
    Inherits BaseImportFromDFS

    Friend Sub New(ByVal CManager As ElbeZa.CIS.BO.CaseManager)
        MyBase.New(CManager)
    End Sub

    Friend Overrides Sub Load()
        LoadIncome()
        LoadAssetLiability()
        LoadLSA()
    End Sub

End Class
