' Declares one interface through which callers get a database server, report and navigation
' tables, lookup lists as DataTables or typed views, and a few read/write flags.
Option Strict Off

Imports ElbeZa.Data
Imports ElbeZa.CDF.BO
Imports System.Data

Public Interface IDataProvider
    ''' <summary>
    ''' This property is read/write, so callers can assign or replace the server on any implementing
    ''' object after it is created.
    ''' </summary>
    Property DbServer() As IDataServer


    'Alimony vs CS Rpt
    Function GetAliVsCSNavData() As DataTable

    'Assets & Liabilities Rpt
    Function GetAssetsLiabilitiesNavData() As DataTable
    Function GetAssetsLiabilitiesReportData() As DataTable

    Function GetAlimonyVsCSReportData() As DataTable

    Function GetTitleList() As DataTable

    Function GetDistributionTypeList() As DataTable

    Function GetStates() As StateView
    Function GetTaxYears() As TaxYearView
    Function CaseManager() As CaseManager

    Function GetTaxFilingStatusList() As DataTable
    Function GetPayorStatusList() As DataTable
    Function GetAdditionDeductionNumberList() As DataTable
    Function GetPaymentDurationList() As DataTable
    Function GetPaymentFrequencyList() As DataTable
    Function GetPartyTypeList() As DataTable
    Function GetLifeExpectancyTable() As DataTable
    Function GetLifeExpectancyType() As DataTable
    Function GetGender() As DataTable
    Function GetYesNoList() As DataTable
    Function GetTaxTypeList() As DataTable
    Function GetLSA4List() As DataTable
    Function GetLSACatogary() As ElbeZa.CDF.BO.LSACategoryView

    ''' <summary>
    ''' Both flags are read/write properties, so callers can share this state through the provider
    ''' instance rather than through return values.
    ''' </summary>
    Property UserChangedData() As Boolean
    Property IsAppActive() As Boolean
    Function GetDbVersion() As Integer

End Interface
