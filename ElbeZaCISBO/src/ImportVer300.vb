''' <summary>
''' Imports a version-300 export through the base's income, asset-liability and LSA steps and adds
''' distribution fields to each asset-liability row after the base fills it. A non-empty
''' OriginalValue goes to SubToDisAmt. When the type is PerOfNetAmt and OriginalValue is nonzero,
''' DistributionPercent is turned into a percent, so 2500 of 10000 gives 25. With a husband
''' plaintiff that percent goes to DistribPer_P and 100 minus it to DistribPer_D, otherwise the
''' reverse. ReconciliationType sets DistributionOptionID. DistribAmt_D takes
''' EquitableDistribuionAmt unchanged unless the plaintiff is the husband, when it becomes 100 or
''' OriginalValue minus that amount.
''' </summary>
Public Class ImportVer300
    Inherits BaseImportFromDFS

    Friend Sub New(ByVal CManager As ElbeZa.CIS.BO.CaseManager)
        MyBase.New(CManager)
    End Sub

    Friend Overrides Sub Load()
        LoadIncome()
        LoadAssetLiability()
        LoadLSA()
    End Sub
    Protected Overrides Sub LoadAssetLiabilityRow(ByVal node As System.Xml.XmlNode, ByVal row As System.Data.DataRow, ByVal LoadType As Common.AssetLiability)
        MyBase.LoadAssetLiabilityRow(node, row, LoadType)
        Dim NotSubtractedValue As Integer = 0

        If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem(CDF.Enum.CDFEnum.ALExportCol.OriginalValue.ToString).Value) Then
            NotSubtractedValue = CInt(node.Attributes.GetNamedItem(CDF.Enum.CDFEnum.ALExportCol.OriginalValue.ToString).Value)
            row("SubToDisAmt") = NotSubtractedValue
        End If

        Dim DistributionOption As CDF.Enum.CDFEnum.DistributionType = CType(node.Attributes.GetNamedItem(CDF.Enum.CDFEnum.ALExportCol.DistributionType.ToString).Value, CDF.Enum.CDFEnum.DistributionType)

        Dim PerOfDist As Integer = 0
        If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem(CDF.Enum.CDFEnum.ALExportCol.DistributionPercent.ToString).Value) Then
            PerOfDist = CInt(node.Attributes.GetNamedItem(CDF.Enum.CDFEnum.ALExportCol.DistributionPercent.ToString).Value)
        End If
        If DistributionOption = CDF.Enum.CDFEnum.DistributionType.PerOfNetAmt AndAlso NotSubtractedValue <> 0 Then
            PerOfDist = CInt((PerOfDist / NotSubtractedValue) * 100)
        End If
        If CaseManager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
            row("DistribPer_P") = PerOfDist
            row("DistribPer_D") = 100 - PerOfDist
        Else
            row("DistribPer_D") = PerOfDist
            row("DistribPer_P") = 100 - PerOfDist
        End If


        DistributionOption = CType(node.Attributes.GetNamedItem(CDF.Enum.CDFEnum.ALExportCol.ReconciliationType.ToString).Value, CDF.Enum.CDFEnum.DistributionType)
        If DistributionOption = CDF.Enum.CDFEnum.DistributionType.PadOwingToSpouse Then
            row("DistributionOptionID") = Common.DistributionType.PadOwingToSpouse
        Else
            row("DistributionOptionID") = Common.DistributionType.AllowanceReceivedFromSpouse
        End If
        Dim distrubAmt_0 As Integer = 0
        Dim distrubAmt_1 As Integer = 0
        If Not String.IsNullOrEmpty(node.Attributes.GetNamedItem(CDF.Enum.CDFEnum.ALExportCol.EquitableDistribuionAmt.ToString).Value) Then
            distrubAmt_1 = CInt(node.Attributes.GetNamedItem(CDF.Enum.CDFEnum.ALExportCol.EquitableDistribuionAmt.ToString).Value)
        End If
        If CaseManager_.GroupAttorney.PlaintiffIs = Common.Plaintiff_Is_Type.Husband Then
            If DistributionOption = CDF.Enum.CDFEnum.DistributionType.PadOwingToSpouse Then
                distrubAmt_0 = 100 - distrubAmt_1
            Else
                distrubAmt_0 = NotSubtractedValue - distrubAmt_1
            End If
        Else
            distrubAmt_0 = distrubAmt_1
        End If
        row("DistribAmt_D") = distrubAmt_0

    End Sub
End Class
