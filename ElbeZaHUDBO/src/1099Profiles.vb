' Declares shared contracts: a three-way activity filter, an interface for importing, validating,
' saving and printing 1099 XML data, and an interface that supplies a tolerance-based data view,
' per-row print checks and field text for printing.
Imports ElbeZa.HUD.BO.WebSvcHUD1099s
Imports ElbeZa.HUD.BO.WebSrvcRelTrack
Imports System.Data.SqlClient
Imports ElbeZa.FileSecurity

#Region "Enums"
Public Enum ActiveFilterOptions
    All = -1
    Active = 0
    InActive = 1
    ''' <summary>
    ''' Alias of All, so both hold -1 and compare equal, and ToString on -1 may return either name.
    ''' </summary>
    Everything = All
End Enum
#End Region


#Region "Interface"
Public Interface I1099sXml
    Enum PrintingForm
        Exemption = 1
        Substitute = 2
    End Enum
    Sub ImportData()
    Sub SaveData()
    Sub ValidateSavingData()
    Sub ValidatePrintingData(ByVal PrintOption As PrintingForm, ByVal SellerID As String)
End Interface

Public Interface iGfePrint
    Function GetDataView(ByVal Tolerance As Integer) As System.Data.DataView
    Function IsRowOkToPrint(ByVal row As System.Data.DataRowView) As Boolean
    ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
    ReadOnly Property GetFieldDataToPrint(ByVal RowView As DataRowView, ByVal ColName As String) As String
End Interface
#End Region
