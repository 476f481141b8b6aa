' Defines the contract a data layer must fulfil for the case information screens. Implementations
' expose a read-write database server reference and two read-write status flags, hand out a
' CaseManager, and answer many lookup and navigation queries as DataTables. The interface fixes no
' call order or shared state beyond these properties.
Option Explicit On
Option Strict On

Imports System.Data
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.BO

Public Interface IDataProvider

#Region " Properties "

    ''' <summary>
    ''' Read-write, so callers can replace the server an implementation works against.
    ''' </summary>
    Property DbServer() As ElbeZa.Data.IDataServer

    ''' <summary>
    ''' The interface only declares this flag; which code sets or clears it is left to implementers.
    ''' </summary>
    Property UserChangedData() As Boolean

    Property IsAppActive() As Boolean

#End Region
#Region " Methods "

    Function CaseManager() As CaseManager

    Function GetYesNoList() As DataTable

    Function GetCISPagesNavData() As DataTable

    Function GetCaseInfoNavData() As DataTable

    Function GetCISAttachmentsNavData() As DataTable

    Function GetChildSupportWorksheetsNavData() As DataTable

    Function GetTitleList(ByVal pSuffix As String, _
                            ByVal dSuffix As String) As DataTable

    Function GetDistributionOptionList() As DataTable

    Function GetStatusList() As DataTable

    Function GetAttorneyForList() As DataTable

    Function GetResidenceOccupiedList() As DataTable
    Function GetCaseVenueList() As DataTable

    Function GetMarriageType() As DataTable

    Function GetPlaintiff_IsList() As DataTable

    Function GetCountyList() As DataTable
    Function GetLocalityList() As DataTable

    Function GetRoleType() As DataTable

    Function GetMaritalFilingList() As DataTable

    ''' <summary>
    ''' The only lookup that takes a ChildParty argument, so its result may differ per party.
    ''' </summary>
    Function GetChildResidesWithList(ByVal party As ChildParty) As DataTable
    Function GetGenderList() As DataTable
    Function GetHairColorList() As DataTable
    Function GetEyeColorList() As DataTable
    Function GetRaceList() As DataTable
    Function GetCalYearList() As DataTable
    Function GetNumOfDepList() As DataTable
    Function GetNumOfChildrenList() As DataTable
    Function GetNumOfODDChildrenList() As DataTable
    Function GetUseOfVehicleList() As DataTable
    Function GetYesNoNoneList() As DataTable

    Function GetMiscInsTypeList() As DataTable
    Function GetStateList() As DataTable

    Function GetDocFieldGroupList() As DataTable
    ''' <summary>
    ''' Keyed by a Guid group identifier; GetDocFieldGroupList is the group lookup declared beside
    ''' it.
    ''' </summary>
    Function GetDocFieldList(ByVal FldGroupID As Guid) As DataTable


    Function GetAssetCategoryList() As DataTable

    Function GetLiabilitieCategoryList() As DataTable

    ''' <summary>
    ''' The only member that returns a plain Integer rather than a table or object.
    ''' </summary>
    Function GetDbVersion() As Integer

    Function GetGenderListWithBlank() As DataTable

#End Region

End Interface
