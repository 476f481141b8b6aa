' Holds the case-level settings of one worksheet: custodial parent, automatic adjustment, default
' status, notes, total overnights, a person count and other household members' net income. Setters
' mark the manager dirty only when a value really changes and raise events so the parent worksheet
' or user interface can refresh. Default status is kept exclusive: making this worksheet default
' clears the flag on every other worksheet in the manager's list, using InternallCall to let the
' otherwise ignored change to False through. SaveData writes the settings as attributes of a
' worksheetCaseInfo element, plus one child element.
Imports ElbeZa.CIS.Common
Imports System.Xml

Public Class WorkSheetCaseInfo
    Implements IWorkSheetsXML
#Region "Declarations"
    Private Manager_ As CaseManager
    ''' <summary>
    ''' New worksheets start with Self as custodial parent.
    ''' </summary>
    Private CustodialParentIs_ As Common.CustodialParentIs = Common.CustodialParentIs.Self
    Private AutomaticAdjust_ As Boolean = True
    Private IsDefault_ As Boolean = False
    ''' <summary>
    ''' A False assignment to IsDefault is ignored unless this is True.
    ''' </summary>
    Private InternallCall_ As Boolean = False
    Private WithEvents NumOfOverNights_Total_ As CISNumericAmount
    Private WithEvents NumOfPPR_Persons_ As CISNumericAmount
    Private WithEvents NetIncomeOfOthers_ As CISCalcAmount
    Private ParentBO_ As Worksheet
    Private Notes_ As String = ""
    Event UserNeedRefresh As System.EventHandler
    Event CustodialParentChanged As System.EventHandler
    Event DefaultChanged(ByVal value As Boolean)
#End Region

#Region "Constructors"
    Friend Sub New(ByVal Manager As CaseManager, ByVal Parent As Worksheet)
        Manager_ = Manager
        ParentBO_ = Parent
        NumOfOverNights_Total_ = New CISNumericAmount(Manager)
        NumOfPPR_Persons_ = New CISNumericAmount(Manager)
        NetIncomeOfOthers_ = New CISCalcAmount(Manager)
        ' The default of 365 is set after the WithEvents field is assigned, so an AmountChanged
        ' raised here reaches the handler below, which copies it to the parent's custodial
        ' overnights unless data is loading.
        NumOfOverNights_Total_.Amount = 365
    End Sub
#End Region

#Region "Properties"
    Private WriteOnly Property MarkDirty() As Boolean
        Set(value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the flag directly, so unlike the IsDefault setter it does not mark dirty, refresh
    ''' preparer status or raise DefaultChanged.
    ''' </summary>
    Friend Sub MarkAsDefaultWorkSheet()
        ClearDefaultWorksheet()
        IsDefault_ = True
    End Sub

    Public Property IsDefault() As Boolean
        Get
            Return IsDefault_
        End Get
        Set(value As Boolean)
            ' True always wins, clearing other defaults first; False is applied only during an
            ' internal call. DefaultChanged is raised whenever the value differed, so after an
            ' ignored False it reports the unchanged True.
            If IsDefault_ <> value Then
                If value Then 'New default work sheet can overwrite current default 
                    MarkDirty = True
                    ClearDefaultWorksheet()
                    IsDefault_ = value
                    Manager_.GroupAttorney.UpdatePreparerStatus()
                ElseIf InternallCall_ Then
                    MarkDirty = True
                    IsDefault_ = value
                End If
                RaiseEvent DefaultChanged(IsDefault_)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Exposed as an Integer while stored in the enum field, and saved as its numeric text.
    ''' </summary>
    Public Property CustodialParentIs() As Integer
        Get
            Return CustodialParentIs_
        End Get
        Set(value As Integer)
            If CustodialParentIs_ <> value Then
                MarkDirty = True
                CustodialParentIs_ = value
                Manager_.GroupAttorney.UpdatePreparerStatus()
                RaiseEvent CustodialParentChanged(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property InternallCall() As Boolean
        Get
            Return InternallCall_
        End Get
        Set(value As Boolean)
            If InternallCall_ <> value Then
                MarkDirty = True
                InternallCall_ = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The dirty flag is set even while loading, but UserNeedRefresh is raised only outside
    ''' loading.
    ''' </summary>
    Public Property AutomaticAdjust() As Boolean
        Get
            Return AutomaticAdjust_
        End Get
        Set(value As Boolean)
            If AutomaticAdjust_ <> value Then
                MarkDirty = True
                AutomaticAdjust_ = value
                If Not Manager_.LoadingData Then
                    RaiseEvent UserNeedRefresh(Nothing, Nothing)
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property NumOfOverNights_Total() As CISNumericAmount
        Get
            Return NumOfOverNights_Total_
        End Get
    End Property

    Public ReadOnly Property NumOfPPR_Persons() As CISNumericAmount
        Get
            Return NumOfPPR_Persons_
        End Get
    End Property

    Public ReadOnly Property NetIncomeOfOthers() As CISCalcAmount
        Get
            Return NetIncomeOfOthers_
        End Get
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(value As String)
            If Notes_ <> value Then
                MarkDirty = True
                Notes_ = value
            End If
        End Set
    End Property
#End Region

#Region "Functions/Subroutine"
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        With Manager_.TextWriter
            .WriteStartElement("worksheetCaseInfo")
            ' CStr turns the Booleans into True or False text.
            .WriteAttributeString("Default", CStr(IsDefault))
            .WriteAttributeString("auto_adjust", CStr(AutomaticAdjust))
            .WriteAttributeString("Custodial_Parent_Is", CStr(CustodialParentIs))
            .WriteAttributeString("notes", Notes)
            ' An empty save amount leaves the attribute out entirely.
            If NumOfOverNights_Total_.GetSaveAmount.Length > 0 Then
                .WriteAttributeString("numOvernight_Total", NumOfOverNights_Total_.GetSaveAmount)
            End If

            If NumOfPPR_Persons_.GetSaveAmount.Length > 0 Then
                .WriteAttributeString("num_ppr_Household", NumOfPPR_Persons_.GetSaveAmount)
            End If
            NetIncomeOfOthers_.SaveCompElement("net_income_other_household_members")
            .WriteEndElement()
        End With
    End Sub '(Xml)TextWriter
    ''' <summary>
    ''' Goes through the public setters, so each real change marks dirty and raises its event;
    ''' IsDefault and InternallCall are not copied, so an import never changes default status.
    ''' </summary>
    Friend Sub ImportData(ByVal CaseInfoBO As WorkSheetCaseInfo)
        With CaseInfoBO
            CustodialParentIs = .CustodialParentIs
            AutomaticAdjust = .AutomaticAdjust
            NumOfOverNights_Total.Amount = .NumOfOverNights_Total.Amount
            NumOfPPR_Persons.Amount = .NumOfPPR_Persons.Amount
            NetIncomeOfOthers.ImportData(.NetIncomeOfOthers)
            Notes = .Notes
        End With
    End Sub
    ''' <summary>
    ''' Worksheets are matched by WorksheetID, so this worksheet's own flag is left alone. With A as
    ''' default, making B default sets A's InternallCall, sets A's IsDefault to False, which raises
    ''' A's DefaultChanged(False), then resets InternallCall; each toggle marks the manager dirty.
    ''' </summary>
    Friend Sub ClearDefaultWorksheet()
        'Clear default flag for other worksheets
        If Manager_.ChildSupportWorksheets IsNot Nothing AndAlso _
            Manager_.ChildSupportWorksheets.WorksheetsList IsNot Nothing Then
            For Each CurrWorksheet As Worksheet In Manager_.ChildSupportWorksheets.WorksheetsList
                With CurrWorksheet
                    If .WorksheetID <> ParentBO_.WorksheetID Then
                        If .CaseInfo.IsDefault Then
                            .CaseInfo.InternallCall = True
                            .CaseInfo.IsDefault = False
                            .CaseInfo.InternallCall = False
                        End If
                    End If
                End With
            Next
        End If

    End Sub
#End Region

#Region "Events"
    Private Sub NumOfOverNights_Total__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumOfOverNights_Total_.AmountChanged
        If Not Manager_.LoadingData Then
            ' Only user changes are pushed to the parent's custodial overnights, so loading leaves
            ' the custodial value as it was read.
            ParentBO_.Custodial.NumOfOverNights.Amount = NumOfOverNights_Total_.Amount
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        End If
    End Sub

    Private Sub NetIncomeOfOthers__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NetIncomeOfOthers_.AmountChanged
        ' Refreshes the parent's share directly, with no loading check, unlike the overnights
        ' handler.
        ParentBO_.Share.OnUserNeedRefresh()
    End Sub

    Private Sub NumOfPPR_Persons__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumOfPPR_Persons_.AmountChanged
        ParentBO_.Share.OnUserNeedRefresh()
    End Sub

#End Region

End Class
