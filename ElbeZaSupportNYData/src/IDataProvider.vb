' Defines the data-access contract that a data layer implements. It groups read-write properties
' for the database server and two application-state flags, a case-manager accessor, and many
' parameterless functions that each return a DataTable of lookup or navigation rows for case,
' finance and document-field screens. A final function returns the database version. The interface
' fixes no call order, and every implementer must supply all members.
Option Strict Off
#Region " Imports "

Imports System
Imports System.Data

Imports ElbeZa.Data
Imports ElbeZa.SupportNY.BO

#End Region

Public Interface IDataProvider

#Region "Infrastructure"

    ''' <summary>
    ''' The property is settable, so callers can assign or replace the server an implementer uses
    ''' after it is created.
    ''' </summary>
    Property DbServer() As IDataServer

    ''' <summary>
    ''' This and IsAppActive are read-write flags that any holder of the provider can read and
    ''' change.
    ''' </summary>
    Property UserChangedData() As Boolean

    Property IsAppActive() As Boolean

    Function CaseManager() As CaseManager

#End Region

#Region "Client Case"

    Function GetAttorneyForList() As DataTable

    Function GetYesNoList() As DataTable

    Function GetCaseInfoNavData() As DataTable

    Function GetChildSupportWorksheetsNavData() As DataTable

    Function GetTitleList() As DataTable

    Function GetCountyList() As DataTable

    Function GetBasisVenueList() As DataTable

    Function GetResidenceOccupiedList() As DataTable

    ''' <summary>
    ''' This is the only member here with a Boolean argument; the implementer decides what the flag
    ''' changes in the returned table.
    ''' </summary>
    Function GetCourtList(ByVal BlankEntry As Boolean) As DataTable

#End Region

#Region "Finances"

    Function GetFinancialsTypeList() As DataTable

    Function GetPriorFinancialsTypeList() As DataTable

    Function GetFinancialsStPayPeriodTypeList() As DataTable

    Function GetDisplayExpensesAsList() As DataTable

    Function GetPaymentMadeTypeList() As DataTable

    Function GetFinancesNavData() As DataTable

    Function GetPetitioner_IsList() As DataTable

    Function GetInsProvidedByList() As DataTable

    ''' <summary>
    ''' The ChildParty argument lets the returned rows differ by party.
    ''' </summary>
    Function GetChildResidesWithList(ByVal party As Common.ChildParty) As DataTable

    Function GetGenderList() As DataTable

    Function GetRaceList() As DataTable

    Function GetNumOfDepList() As DataTable

    Function GetNumOfChildrenList() As DataTable

    Function GetNumOfODDChildrenList() As DataTable

    Function GetYesNoNoneList() As DataTable

    Function GetStatementsForList() As DataTable

    Function GetAssetCategoryList() As DataTable

    Function GetDebtCategoryList() As DataTable

    Function GetStatusList() As DataTable

    Function GetDistributionOptionList() As DataTable

    Function GetPlaintiff_IsList() As DataTable

    Function GetPayPeriodList() As DataTable

    Function GetNatureOfBusinessList() As DataTable

    Function GetYesNoNAList() As DataTable

    Function GetTaxApplicationTypeList() As DataTable

    Function GetTypeOfSecurityList() As DataTable

    Function GetTypeOfSecurity2List() As DataTable

    Function GetTypeOfVehicles() As DataTable

    Function GetBusinessTypeList() As DataTable

    Function GetLocalityList() As DataTable

#End Region

#Region "Document Fields"

    Function GetDocFieldGroupList() As DataTable

    ''' <summary>
    ''' The group Guid lets a caller first read GetDocFieldGroupList, then ask for one group's
    ''' fields.
    ''' </summary>
    Function GetDocFieldList(ByVal FldGroupID As Guid) As DataTable

#End Region

#Region " DB Version "

    ''' <summary>
    ''' The version is an Integer, so callers can compare versions numerically.
    ''' </summary>
    Function GetDbVersion() As Integer

#End Region

End Interface
