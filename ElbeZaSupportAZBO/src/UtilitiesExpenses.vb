' Tracks a household's monthly utility expenses in eight categories, each held as a
' SupportAZCalcAmount paired with an integer cost-type code, plus a free-text description for the
' "other" category. Any category's AmountChanged event leads to OnHEChanged, which re-sums all
' eight amounts into UE_Total unless the CaseManager reports it is loading data, and then raises
' PropertyChanged and UE_TotalChanged. Cost-type and description setters only flag the shared
' CaseManager as dirty when the value actually changes. Save writes everything as one element
' through the manager's shared XmlTextWriter, and the default GetFieldData property turns field
' tags into printable strings.
Option Explicit On 

Imports System.Xml
Imports ElbeZa.Data
Imports System.Data.SqlClient
Imports System.IO
Imports ElbeZa.FileSecurity
Imports System.ComponentModel

Imports ElbeZa.SupportAZ.Common

''' <summary>
''' Callers reach it through INotifyPropertyChanged for UE_Total and through UE_TotalChanged, which
''' is always raised with Nothing as both sender and arguments.
''' </summary>
Public Class UtilitiesExpenses
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' The owning case, shared with every amount object; it supplies the dirty flag, the
    ''' LoadingData flag and the XML writer used by Save.
    ''' </summary>
    Dim Manager_ As CaseManager

    ''' <summary>
    ''' Declared WithEvents so that OnHEChanged's Handles clause is attached as soon as the
    ''' constructor assigns it; reassigning any of these fields would move the handler to the new
    ''' object.
    ''' </summary>
    Dim WithEvents Water_Sewer_Garbage_ As SupportAZCalcAmount
    ''' <summary>
    ''' Each _CT_ field stores a CostTypeList value as a plain Integer and starts as NotProvided,
    ''' which GetFieldData prints as an empty string.
    ''' </summary>
    Dim Water_Sewer_Garbage_CT_ As Integer = CostTypeList.NotProvided
    Dim WithEvents Electricity_ As SupportAZCalcAmount
    Dim Electricity_CT_ As Integer = CostTypeList.NotProvided
    Dim WithEvents Gas_ As SupportAZCalcAmount
    Dim Gas_CT_ As Integer = CostTypeList.NotProvided
    Dim WithEvents Telephone_ As SupportAZCalcAmount
    Dim Telephone_CT_ As Integer = CostTypeList.NotProvided
    Dim WithEvents MobilePhone_ As SupportAZCalcAmount
    Dim MobilePhone_CT_ As Integer = CostTypeList.NotProvided
    Dim WithEvents InternetProvider_ As SupportAZCalcAmount
    Dim InternetProvider_CT_ As Integer = CostTypeList.NotProvided
    Dim WithEvents Cable_SatelliteTvProvider_ As SupportAZCalcAmount
    Dim Cable_SatelliteTvProvider_CT_ As Integer = CostTypeList.NotProvided
    Dim WithEvents Other_ As SupportAZCalcAmount
    Dim Other_CT_ As Integer = CostTypeList.NotProvided
    ''' <summary>
    ''' Raised after every recalculation and also when Other_CT changes.
    ''' </summary>
    Public Event UE_TotalChanged As EventHandler

    ''' <summary>
    ''' Starts as "" rather than Nothing, so a fresh object prints and saves an empty description.
    ''' </summary>
    Dim OtherDesc_ As String = ""

    ''' <summary>
    ''' Stays 0 until CalculateUETotal runs at least once.
    ''' </summary>
    Dim UE_Total_ As Integer = 0

    ''' <summary>
    ''' Every amount gets the same manager, so all of them consult the one case for dirty and
    ''' loading state.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)

        Manager_ = Manager

        Water_Sewer_Garbage_ = New SupportAZCalcAmount(Manager)
        Electricity_ = New SupportAZCalcAmount(Manager)
        Gas_ = New SupportAZCalcAmount(Manager)
        Telephone_ = New SupportAZCalcAmount(Manager)
        MobilePhone_ = New SupportAZCalcAmount(Manager)
        InternetProvider_ = New SupportAZCalcAmount(Manager)
        Cable_SatelliteTvProvider_ = New SupportAZCalcAmount(Manager)
        Other_ = New SupportAZCalcAmount(Manager)

    End Sub

    ''' <summary>
    ''' Write-only forwarder; setting it only assigns the manager's flag and keeps no state here.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property

#Region " INotifyProperty Support "

    Public Event PropertyChanged(ByVal obj As Object, ByVal info As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged

    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

#End Region

#Region " Monthly Rent Subsidy "

    Public ReadOnly Property Water_Sewer_Garbage() As SupportAZCalcAmount
        Get
            Return Water_Sewer_Garbage_
        End Get
    End Property

    ''' <summary>
    ''' Each cost-type setter compares before assigning, so writing back the same code leaves the
    ''' case clean.
    ''' </summary>
    Public Property Water_Sewer_Garbage_CT() As Integer
        Get
            Return Water_Sewer_Garbage_CT_
        End Get
        Set(ByVal Value As Integer)
            If Water_Sewer_Garbage_CT_ <> Value Then
                MarkDirty = True
                Water_Sewer_Garbage_CT_ = Value
            End If
        End Set
    End Property

#End Region

#Region " Utility Expense (Home Energy) This is the household expense used to calculate the HEA/LIHEAP benefit "

    Public ReadOnly Property Electricity() As SupportAZCalcAmount
        Get
            Return Electricity_
        End Get
    End Property

    Public Property Electricity_CT() As Integer
        Get
            Return Electricity_CT_
        End Get
        Set(ByVal Value As Integer)
            If Electricity_CT_ <> Value Then
                MarkDirty = True
                Electricity_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Gas() As SupportAZCalcAmount
        Get
            Return Gas_
        End Get
    End Property

    Public Property Gas_CT() As Integer
        Get
            Return Gas_CT_
        End Get
        Set(ByVal Value As Integer)
            If Gas_CT_ <> Value Then
                MarkDirty = True
                Gas_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Telephone() As SupportAZCalcAmount
        Get
            Return Telephone_
        End Get
    End Property

    Public Property Telephone_CT() As Integer
        Get
            Return Telephone_CT_
        End Get
        Set(ByVal Value As Integer)
            If Telephone_CT_ <> Value Then
                MarkDirty = True
                Telephone_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property MobilePhone() As SupportAZCalcAmount
        Get
            Return MobilePhone_
        End Get
    End Property

    Public Property MobilePhone_CT() As Integer
        Get
            Return MobilePhone_CT_
        End Get
        Set(ByVal Value As Integer)
            If MobilePhone_CT_ <> Value Then
                MarkDirty = True
                MobilePhone_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property InternetProvider() As SupportAZCalcAmount
        Get
            Return InternetProvider_
        End Get
    End Property

    Public Property InternetProvider_CT() As Integer
        Get
            Return InternetProvider_CT_
        End Get
        Set(ByVal Value As Integer)
            If InternetProvider_CT_ <> Value Then
                MarkDirty = True
                InternetProvider_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Cable_SatelliteTvProvider() As SupportAZCalcAmount
        Get
            Return Cable_SatelliteTvProvider_
        End Get
    End Property

    Public Property Cable_SatelliteTvProvider_CT() As Integer
        Get
            Return Cable_SatelliteTvProvider_CT_
        End Get
        Set(ByVal Value As Integer)
            If Cable_SatelliteTvProvider_CT_ <> Value Then
                MarkDirty = True
                Cable_SatelliteTvProvider_CT_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Other() As SupportAZCalcAmount
        Get
            Return Other_
        End Get
    End Property

    Public Property Other_CT() As Integer
        Get
            Return Other_CT_
        End Get
        Set(ByVal Value As Integer)
            ' Unlike the other cost-type setters, this one also raises UE_TotalChanged, though
            ' UE_Total itself is not recomputed here.
            If Other_CT_ <> Value Then
                MarkDirty = True
                Other_CT_ = Value
                RaiseEvent UE_TotalChanged(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property OtherDesc() As String
        Get
            Return OtherDesc_
        End Get
        Set(ByVal Value As String)
            ' VB's string <> treats Nothing and "" as equal, so switching between them does not
            ' mark the case dirty.
            If OtherDesc_ <> Value Then
                MarkDirty = True
                OtherDesc_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter is private, so the only way to change the total from outside is CalculateUETotal.
    ''' </summary>
    Public Property UE_Total() As Integer
        Get
            Return UE_Total_
        End Get
        Private Set(ByVal Value As Integer)
            ' Assigning always notifies, even when the new total equals the old one.
            UE_Total_ = Value
            NotifyPropertyChanged("UE_Total")
            RaiseEvent UE_TotalChanged(Nothing, Nothing)
        End Set
    End Property

    Friend Sub CalculateUETotal()
        ' Plain sum of the eight GetAmount results; for example electricity 120, gas 45 and every
        ' other amount 0 give a total of 165. Cost-type codes play no part in the sum.
        UE_Total = Water_Sewer_Garbage.GetAmount + Electricity_.GetAmount + Gas_.GetAmount + Telephone_.GetAmount + MobilePhone_.GetAmount + InternetProvider_.GetAmount + Cable_SatelliteTvProvider.GetAmount + Other.GetAmount
        ' The UE_Total setter has just raised both notifications, so this call raises them a
        ' second time and handlers run twice per recalculation.
        NotifyPropertyChanged("UE_Total")
        RaiseEvent UE_TotalChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' A single handler serves all eight amount objects; it ignores which one fired because it
    ''' always re-sums everything.
    ''' </summary>
    Private Sub OnHEChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Other_.AmountChanged, MobilePhone_.AmountChanged, Cable_SatelliteTvProvider_.AmountChanged, Electricity_.AmountChanged, Gas_.AmountChanged, Water_Sewer_Garbage_.AmountChanged, InternetProvider_.AmountChanged, Telephone_.AmountChanged
        ' While the manager is loading, each restored amount would otherwise trigger a full
        ' recalculation and events; skipped here, UE_Total keeps its old value until
        ' CalculateUETotal is called.
        If Not Manager_.LoadingData Then
            CalculateUETotal()
        End If
    End Sub

#End Region

    Public Sub Save()
        Dim xwriter As XmlTextWriter

        ' Save does not create or close the writer; it must already be positioned inside the
        ' parent element, and this element is appended at that point.
        xwriter = Manager_.TextWriter

        With xwriter
            ' All attributes are written before any amount's SaveCompElement call, because
            ' XmlTextWriter does not allow attributes once child content has started.
            .WriteStartElement("utilities_expenses")

            ' The integer codes are written as their decimal text, not as CostTypeList names.
            .WriteAttributeString("water_sewer_garbage_ct", Water_Sewer_Garbage_CT)
            .WriteAttributeString("electricity_ct", Electricity_CT)
            .WriteAttributeString("gas_ct", Gas_CT)
            .WriteAttributeString("telephone_ct", Telephone_CT)
            .WriteAttributeString("mobilephone_ct", MobilePhone_CT)
            .WriteAttributeString("internetprovider_ct", InternetProvider_CT)
            .WriteAttributeString("cable_satellitetvprovider_ct", Cable_SatelliteTvProvider_CT)
            .WriteAttributeString("other_ct", Other_CT)
            ' The attribute is named "other1_desc", which differs from the property name, so any
            ' reader must look for this exact name.
            .WriteAttributeString("other1_desc", OtherDesc)

            ' Each amount is asked to save itself under its own tag, in this fixed order, before
            ' the element is closed below.
            Water_Sewer_Garbage.SaveCompElement("water_sewer_garbage")
            Electricity.SaveCompElement("electricity")
            Gas.SaveCompElement("gas")
            Telephone.SaveCompElement("telephone")
            MobilePhone.SaveCompElement("mobilephone")
            InternetProvider.SaveCompElement("internetprovider")
            Cable_SatelliteTvProvider.SaveCompElement("cable_satellitetvprovider")
            Other.SaveCompElement("other")

            ' Closes utilities_expenses, so whatever the amounts wrote through the shared writer
            ' stays inside it.
            .WriteEndElement()
        End With
    End Sub

    '
    '   Object properties
    '
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            ' Staying Nothing marks an unmatched tag. SubObjName is not used, and matching on
            ' FieldName is case-sensitive, so "uetotal" would not match "UETOTAL".
            Dim FieldValue As String = Nothing

            Select Case FieldName
                Case "WaterSewerGarbage"
                    FieldValue = Water_Sewer_Garbage.GetPrintAmount
                Case "WaterSewerGarbageCT"
                    ' Casting to CostTypeList yields the member's name; a code with no defined
                    ' member prints as its number instead.
                    FieldValue = CType(Water_Sewer_Garbage_CT, CostTypeList).ToString
                    ' A code still at NotProvided (the default) prints as an empty string instead
                    ' of the member name.
                    If FieldValue = CostTypeList.NotProvided.ToString Then
                        FieldValue = ""
                    End If
                Case "Electricity"
                    FieldValue = Electricity.GetPrintAmount
                Case "ElectricityCT"
                    FieldValue = CType(Electricity_CT, CostTypeList).ToString
                    If FieldValue = CostTypeList.NotProvided.ToString Then
                        FieldValue = ""
                    End If
                Case "Gas"
                    FieldValue = Gas.GetPrintAmount
                Case "GasCT"
                    FieldValue = CType(Gas_CT, CostTypeList).ToString
                    If FieldValue = CostTypeList.NotProvided.ToString Then
                        FieldValue = ""
                    End If
                Case "Telephone"
                    FieldValue = Telephone.GetPrintAmount
                Case "TelephoneCT"
                    FieldValue = CType(Telephone_CT, CostTypeList).ToString
                    If FieldValue = CostTypeList.NotProvided.ToString Then
                        FieldValue = ""
                    End If
                Case "MobilePhone"
                    FieldValue = MobilePhone.GetPrintAmount
                Case "MobilePhoneCT"
                    FieldValue = CType(MobilePhone_CT, CostTypeList).ToString
                    If FieldValue = CostTypeList.NotProvided.ToString Then
                        FieldValue = ""
                    End If
                Case "InternetProvider"
                    FieldValue = InternetProvider.GetPrintAmount
                Case "InternetProviderCT"
                    FieldValue = CType(InternetProvider_CT, CostTypeList).ToString
                    If FieldValue = CostTypeList.NotProvided.ToString Then
                        FieldValue = ""
                    End If
                Case "CableSatelliteTvProvider"
                    FieldValue = Cable_SatelliteTvProvider.GetPrintAmount
                Case "CableSatelliteTvProviderCT"
                    FieldValue = CType(Cable_SatelliteTvProvider_CT, CostTypeList).ToString
                    If FieldValue = CostTypeList.NotProvided.ToString Then
                        FieldValue = ""
                    End If
                Case "OtherDesc"
                    FieldValue = OtherDesc
                Case "Other"
                    FieldValue = Other.GetPrintAmount
                Case "OtherCT"
                    FieldValue = CType(Other_CT, CostTypeList).ToString
                    If FieldValue = CostTypeList.NotProvided.ToString Then
                        FieldValue = ""
                    End If
                ' Reports the stored total; it does not re-sum the amounts, so it reflects the
                ' last CalculateUETotal call.
                Case "UETOTAL"
                    FieldValue = UE_Total.ToString
            End Select

            ' Any tag not matched above reaches this check with Nothing and throws, naming the bad
            ' tag in the message, instead of returning an empty field.
            If FieldValue Is Nothing Then
                Throw New Exception(FieldName + " Not a valid field tag.")
            Else
                Return FieldValue
            End If
        End Get
    End Property

End Class
