' Declares the data-access contract that callers use without knowing the backing store. Lookup
' lists come back as DataTable objects, and business objects and views come back as types from the
' BO namespace. Several members are overloaded, one form taking no argument and another taking an
' identifier or filter, so an implementation must supply both forms.
Imports ElbeZa.Data
Imports System.Data.SqlClient

Public Interface IDataProvider

#Region " Properties "

	''' <summary>
	''' Declared as a parameterless Function rather than a property, though it sits in the
	''' Properties region, so implementers must write it as a Function.
	''' </summary>
	Function CaseManager() As ElbeZa.HUD.BO.CaseManager

	ReadOnly Property IsUserServerAvailable() As Boolean
	ReadOnly Property ConnectedDataBase() As String
	''' <summary>
	''' Read-write, unlike the two read-only properties above, so implementations need both Get and
	''' Set and callers can replace the IDataServer it returns.
	''' </summary>
	Property StateChargeDataServer() As IDataServer
	Property IsAppActive() As Boolean

#End Region

#Region " Helper Functions "

#Region " Combo Box Functions "

	''' <summary>
	''' The three tolerance lists share the same Boolean flag, so every implementation must accept
	''' it on each of them.
	''' </summary>
	Function GetToleranceCompleteList(ByVal IncludeNone As Boolean) As DataTable
	Function GetTolerance900GrpList(ByVal IncludeNone As Boolean) As DataTable
	Function GetToleranceBasicNonZeroList(ByVal IncludeNone As Boolean) As DataTable
	Function GetProration901List() As DataTable
	Function GetStateJurisdictionList() As DataTable
	Function GetREDocsStateList() As DataTable
	Function GetDocFieldGroupList() As DataTable
	Function GetDocFieldList(ByVal FldGroupID As Guid) As DataTable
	Function GetLoanTypePeriodLsit() As DataTable
	Function GetCheckTypeList() As DataTable
	Function GetCheckAddInfoList() As DataTable
	Function GetTaxPeriodTypeList() As DataTable
	Function GetDefaultFileTypeList() As DataTable
	Function GetTaxProExpList() As DataTable
	Function GetRefDisclosureList() As DataTable
	Function GetOffSetPartyList() As DataTable

	Function GetStatusList() As DataTable
	Function GetGfeHudNegativeDiffPrintList() As DataTable
	Function GetCaseTransTypeList() As DataTable
	Function GetRepresentTypeList() As DataTable
	Function GetTaskPriorityTypeList() As DataTable
	Function GetTaxIDTypeList() As DataTable
	Function GetMaritalStatusList() As DataTable
	Function GetEntityTypeList() As DataTable
	Function GetPropUseTypeList() As DataTable
	Function GetYesNoList() As DataTable
	Function GetTitleTypeList() As DataTable
	''' <summary>
	''' Returns a single string for one enum value, unlike its neighbours, which return whole
	''' tables.
	''' </summary>
	Function GetTaskPriorityTypeDesc(ByVal Type As Constants.TaskPriorityType) As String

	' DB Version Support functions
	Function GetDbVersion() As Integer
#End Region

#End Region

#Region " Get Business Objects "

	''' <summary>
	''' The two overloads differ only by argument type: a filter option or a Guid.
	''' </summary>
	Function GetCaseLogBO(ByVal Filter As BO.ActiveFilterOptions) As BO.CaseLog
	Function GetCaseLogBO(ByVal CaseLogID As Guid) As BO.CaseLog
	Function GetCaseLogTaskListBO(ByVal CaseLogID As Guid) As BO.CaseLogTaskList

	Function GetMasterTaskBO(ByVal CaseType As Constants.CaseType) As BO.MasterTask
#End Region

#Region " Get Views "

	Function GetCaseTypeView() As BO.CaseTypeView
	Function GetCaseTypeView(ByVal CaseTypeID As Constants.CaseType) As BO.CaseTypeView
	Function GetTaskPriorityTypeView() As BO.TaskPriorityView
	Function GetTaskPriorityTypeView(ByVal TaskPriorityTypeID As Constants.TaskPriorityType) As BO.TaskPriorityView

	Function GetCategoryView() As BO.CategoryView
	Function GetCategoryView(ByVal CategoryID As String) As BO.CategoryView
	Function GetAllContactView() As BO.ContactView
	Function GetAllStatesView() As BO.StateView

#End Region

#Region " Persistence Functions "

	Function GetCategoryBO() As ElbeZa.HUD.BO.Category
	Function GetContactBO(ByVal CategoryID As Guid) As BO.Contact

#End Region

	Function GetCaseLogID(ByVal CurrentFileName As String) As Guid

#Region " Report Functions "

	''' <summary>
	''' Takes a DataTable as input and returns a separate DataTable, so the caller must supply the
	''' source rows.
	''' </summary>
	Function GetClientAddressLabelData(ByVal dt As DataTable) As DataTable

#End Region

End Interface
