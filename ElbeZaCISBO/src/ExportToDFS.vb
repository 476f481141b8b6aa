''' <summary>
''' Writes the default worksheet's income as the ExportIncome element that the Divorce
''' Financials product (CDF) imports from a case file. Invoked marks that it was asked for.
''' </summary>
Public Class ExportIncomeToDFS

#Region " Fields "
    Protected Manager_ As CaseManager
    Private Invoked_ As Boolean = False
#End Region

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    Public Property Invoked() As Boolean
        Get
            Return Invoked_
        End Get
        Set(ByVal Value As Boolean)
            Invoked_ = Value
        End Set
    End Property

    Protected Sub WriteExportStart(ByVal ElementName As String)
        With Manager_.TextWriter
            .WriteStartElement(ElementName)
            .WriteAttributeString("docVersion", CStr(CInt(Common.ImportExportVersion.Ver23)))
            .WriteAttributeString("ExportedBy", CStr(CInt(Common.ExportedByType.StandAlone)))
        End With
    End Sub

    Public Overridable Sub Save()
        WriteExportStart("ExportIncome")
        Manager_.ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet().ExportIncomeToDFS()
        Manager_.TextWriter.WriteEndElement()
    End Sub

End Class

''' <summary>
''' Writes Part E's assets and liabilities as the ExportAL element that CDF imports.
''' </summary>
Public Class ExportAssetLiabilityToDFS
    Inherits ExportIncomeToDFS

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub

    Public Overrides Sub Save()
        WriteExportStart("ExportAL")
        Manager_.ExportAssetsLiabilitiesItems(Common.AssetLiability.Assets)
        Manager_.ExportAssetsLiabilitiesItems(Common.AssetLiability.Liabilities)
        Manager_.TextWriter.WriteEndElement()
    End Sub

End Class
