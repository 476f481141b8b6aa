' Groups three provider records for dependants' health care, dental care and prescription drugs,
' all tied to the same CaseManager. Save writes them as three named child elements inside
' dependant_health_info, and tag lookups pick a provider by SubObjName2.
Option Strict On
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CIS.Config
Imports System.Xml
Imports System.Data.SqlClient
Imports ElbeZa.CIS.CaseManagement
Imports CIS201.Utilities

Imports System.IO

#Region "Partner Class - M"
Public Class DependantHealthInfo

#Region " Pseudo Events "
    Public Event UserNeedRefresh()
#End Region

#Region " Constructor "
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        HealthCareProvider_ = New ProviderInfo(Manager_)
        DentalCareProvider_ = New ProviderInfo(Manager_)
        PresDrugProvider_ = New ProviderInfo(Manager_)
    End Sub
#End Region

#Region " Fields "

    Private Manager_ As CaseManager

    Private HealthCareProvider_ As ProviderInfo
    Private DentalCareProvider_ As ProviderInfo
    Private PresDrugProvider_ As ProviderInfo

#End Region

#Region " Property Methods "

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public ReadOnly Property HealthCareProvider() As ProviderInfo
        Get
            Return HealthCareProvider_
        End Get
    End Property

    Public ReadOnly Property DentalCareProvider() As ProviderInfo
        Get
            Return DentalCareProvider_
        End Get
    End Property

    Public ReadOnly Property PresDrugProvider() As ProviderInfo
        Get
            Return PresDrugProvider_
        End Get
    End Property

#End Region

#Region " Save() - Saves to XML File "

    ''' <summary>
    ''' Element names are passed in so the one ProviderInfo type can write three distinct elements,
    ''' in the order health, dental, prescription drug.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("dependant_health_info")
            HealthCareProvider.SaveCompElement("healthCareProvider")
            DentalCareProvider.SaveCompElement("dentalCareProvider")
            PresDrugProvider.SaveCompElement("presDrugProvider")
            .WriteEndElement()
        End With
    End Sub

#End Region

#Region " Get Field Value "
    ''' <summary>
    ''' Reached from AdditionalInfo with SubObjName1 set to "DepInfo", so selection uses
    ''' SubObjName2; for example, a lookup of ("DepInfo", "Dental", tag) becomes
    ''' DentalCareProvider("Dental", tag).
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim FieldValue As String = Nothing

            Select Case SubObjName2
                Case "Health"
                    FieldValue = HealthCareProvider(SubObjName2, FieldName)

                Case "Dental"
                    FieldValue = DentalCareProvider(SubObjName2, FieldName)

                Case "PresDrug"
                    FieldValue = PresDrugProvider(SubObjName2, FieldName)

            End Select

            ' Any SubObjName2 other than the three provider names leaves FieldValue as Nothing and
            ' throws with the tag name.
            If FieldValue Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return FieldValue
        End Get
    End Property
#End Region
End Class

#End Region
