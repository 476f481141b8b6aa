' Holds three adjustment amounts for one worksheet, each a CISCalcAmount tied to the case manager,
' and exposes their sum as Total. SaveData writes them as children of an adjusted_gross_income
' element through the manager's TextWriter, and ImportData copies them from another instance. Any
' AmountChanged from the three is funnelled into one DataChanged event, which stays silent while
' the manager is loading data or while UpdateIncometaxWithheld is running.
Imports ElbeZa.CIS.Common
Imports System.Runtime.InteropServices.Marshal


Public Class AGIAdjustments
    Implements IWorkSheetsXML

#Region "Declarations"
    Private Manager_ As CaseManager
    Private ParentBO_ As Worksheet
    Private WithEvents IncometaxWithheld_ As CISCalcAmount
    Private WithEvents PriorChildSupportOrders_ As CISCalcAmount
    Private WithEvents MandatoryUnionDues_ As CISCalcAmount
    ''' <summary>
    ''' True only while UpdateIncometaxWithheld assigns its value; OnIncomeChanged reads it to
    ''' suppress DataChanged for that change.
    ''' </summary>
    Private InternalUpdate_ As Boolean = False
    ''' <summary>
    ''' Raised with no sender and no arguments.
    ''' </summary>
    Friend Event DataChanged As System.EventHandler
#End Region
#Region "Constructors"
    Public Sub New(ByVal Manager As CaseManager, ByVal Parent As Worksheet)
        Manager_ = Manager
        ParentBO_ = Parent
        IncometaxWithheld_ = New CISCalcAmount(Manager)
        PriorChildSupportOrders_ = New CISCalcAmount(Manager)
        MandatoryUnionDues_ = New CISCalcAmount(Manager)
    End Sub

#End Region
#Region "Properties"
    Public ReadOnly Property IncometaxWithheld() As CISCalcAmount
        Get
            Return IncometaxWithheld_
        End Get
    End Property
    Public ReadOnly Property PriorChildSupportOrders() As CISCalcAmount
        Get
            Return PriorChildSupportOrders_
        End Get
    End Property
    Public ReadOnly Property MandatoryUnionDues() As CISCalcAmount
        Get
            Return MandatoryUnionDues_
        End Get
    End Property
    ''' <summary>
    ''' Sums the GetAmount values of the three amounts, e.g. 1200 + 300 + 0 gives 1500.
    ''' </summary>
    Public ReadOnly Property Total() As Integer
        Get
            Dim TotalAmount As Integer = 0
            TotalAmount = IncometaxWithheld_.GetAmount + _
            PriorChildSupportOrders_.GetAmount + _
            MandatoryUnionDues_.GetAmount
            Return TotalAmount
        End Get
    End Property
#End Region
#Region "Functions/Subroutine"
    ''' <summary>
    ''' Only the start and end tags are written here; each amount writes its own child through
    ''' SaveCompElement, in this fixed order.
    ''' </summary>
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        With Manager_.TextWriter
            .WriteStartElement("adjusted_gross_income")
            IncometaxWithheld.SaveCompElement("incometax_withheld")
            PriorChildSupportOrders.SaveCompElement("prior_child_support_orders")
            MandatoryUnionDues.SaveCompElement("mandatory_union_dues")
            .WriteEndElement()
        End With
    End Sub '(Xml)TextWriter

    ''' <summary>
    ''' Each amount is copied through its own ImportData, so any AmountChanged it raises reaches
    ''' OnIncomeChanged and can raise DataChanged unless the manager is loading.
    ''' </summary>
    Public Sub ImportData(ByVal AGIAdjustmentBO As AGIAdjustments)
        With AGIAdjustmentBO
            IncometaxWithheld.ImportData(.IncometaxWithheld)
            PriorChildSupportOrders.ImportData(.PriorChildSupportOrders_)
            MandatoryUnionDues.ImportData(.MandatoryUnionDues)
        End With
    End Sub

    Friend Sub UpdateIncometaxWithheld(ByVal Value As Integer)
        Try
            ' The flag is set before the assignment so an AmountChanged raised during the set is
            ' ignored; Finally clears it even if the set throws, so later changes still raise
            ' DataChanged.
            InternalUpdate_ = True
            IncometaxWithheld.Amount = Value
        Catch ex As Exception
            Throw
        Finally
            InternalUpdate_ = False
        End Try
    End Sub
#End Region

#Region "Events"
    Private Sub OnIncomeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PriorChildSupportOrders_.AmountChanged, MandatoryUnionDues_.AmountChanged, IncometaxWithheld_.AmountChanged
        ' Both conditions are evaluated, and both must be false for the event to fire.
        If Not Manager_.LoadingData And Not InternalUpdate_ Then
            RaiseEvent DataChanged(Nothing, Nothing)
        End If
    End Sub

#End Region



End Class
