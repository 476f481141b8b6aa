' Defines the contract a data provider must satisfy: a settable database server connection, two
' Boolean state flags, access to a case manager, and many functions that each return a DataTable
' of lookup, navigation or document-field rows. Callers see only these signatures, so any
' implementing class can be swapped in as long as it supplies every member.
Imports ElbeZa.SupportAZ.Common

Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.Data
Imports System.Data

Public Interface IDataProvider

#Region "Properties"

  ' The ElbeZa.Data.IDataServer connection
  Property DbServer() As ElbeZa.Data.IDataServer

  ' Has User made Changes to the Data
  Property UserChangedData() As Boolean

  Property IsAppActive() As Boolean

#End Region


#Region " Getting Managers "

  Function CaseManager() As CaseManager

#End Region

#Region " Lookups "

  Function GetAttorneyForList() As DataTable

  Function GetObligorList() As DataTable

  Function GetYesNoList() As DataTable

  Function GetYesNoUnknownNAType() As DataTable

#End Region

#Region "Case Info"

  Function GetCaseInfoNavData() As DataTable

  Function GetChildSupportWorksheetsNavData() As DataTable

  Function GetTitleList() As DataTable

  Function GetRelationshipList() As DataTable

  Function GetCountyList() As DataTable

  Function GetStateList() As DataTable

  Function GetLocalityList() As DataTable

#End Region
  Function GetFinancesNavData() As DataTable
  Function GetSupportOrdersNavData() As DataTable
#Region "Case Party Demographic"

  Function GetPetitioner_IsList() As DataTable

  Function GetResidenceOccupiedList() As DataTable

  ''' <summary>
  ''' Among the list functions, only this one takes a business object, so the rows returned can vary
  ''' with the ChildParty passed in.
  ''' </summary>
  Function GetChildResidesWithList(ByVal party As ChildParty) As DataTable

  Function GetGenderList() As DataTable

  Function GetRaceList() As DataTable

  Function GetCalYearList() As DataTable

#End Region

#Region "CPDem Components"

  Function GetCostType() As DataTable

  Function GetPayRateType() As DataTable

  Function GetMonthYearType() As DataTable

  Function GetWeekMonthType() As DataTable

  Function GetNumOfDepList() As DataTable

  Function GetNumOfChildrenList() As DataTable

  Function GetNumOfODDChildrenList() As DataTable

  Function GetYesNoNoneList() As DataTable

  Function GetStatementsForList() As DataTable

  Function GetAssetCategoryList() As DataTable

  Function GetDebtCategoryList() As DataTable

  Function GetStatusList() As DataTable


#End Region

  Function GetDistributionOptionList() As DataTable

  Function GetPlaintiff_IsList() As DataTable

  Function GetPayPeriodList() As DataTable
  Function GetPlaintiffIsList() As DataTable

  Function GetDocFieldGroupList() As DataTable
  ''' <summary>
  ''' Takes a field-group Guid, so the returned field rows depend on which group identifier the
  ''' caller passes.
  ''' </summary>
  Function GetDocFieldList(ByVal FldGroupID As System.Guid) As DataTable
  ''' <summary>
  ''' Returns an Integer instead of a DataTable, the only Get function here that yields a single
  ''' scalar value.
  ''' </summary>
  Function GetDbVersion() As Integer
End Interface
