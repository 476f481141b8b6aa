' Hosts two child controls, each built from the same worksheet and docked to fill its own group
' box, and binds a notes box and two party gross-income totals. Setting IsControlActive to true
' calls RefreshControl. That rebinds this control's own fields, refreshes each child in turn, then
' raises RefreshCaption.
Option Strict Off
Option Explicit On

Imports ElbeZa.SupportAZ.BO

Public Class GrossIncome
    Implements ISupportAZControl

    Public Event RefreshCaption()

    Private WorksheetBO_ As Worksheet
    Private Col1PartyBO_ As Party
    Private Col2PartyBO_ As Party
    Private IncomeCtrl_ As Income
    Private IncomeDeductionsCtrl_ As IncomeDeductions
    Private NotesFldName_ As String = ""
    Private IsControlActive_ As Boolean = False

    Public Sub New(ByVal WorksheetBO As Worksheet)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Stored before the child controls are built because both receive it.
        WorksheetBO_ = WorksheetBO

        IncomeCtrl_ = New Income(WorksheetBO_)
        IncomeCtrl_.Dock = DockStyle.Fill
        grpIncome.Controls.Add(IncomeCtrl_)

        IncomeDeductionsCtrl_ = New IncomeDeductions(WorksheetBO_)
        IncomeDeductionsCtrl_.Dock = DockStyle.Fill
        grpDeductions.Controls.Add(IncomeDeductionsCtrl_)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property IsControlActive() As Boolean
        Get
            Return IsControlActive_
        End Get
        Set(ByVal Value As Boolean)
            IsControlActive_ = Value
            ' Only activation refreshes, and deactivating leaves the current bindings untouched.
            If IsControlActive_ = True Then
                ' Refresh the values on tab show
                RefreshControl()
            End If
        End Set
    End Property
    Public Sub RefreshControl() Implements ISupportAZControl.RefreshControl
        ' Rebinds this control's fields before asking each child to refresh itself.
        MapScreenControls()
        IncomeCtrl_.RefreshControl()
        IncomeDeductionsCtrl_.RefreshControl()
    End Sub

    Private Sub MapScreenControls()
        ' Party references are read again on every refresh, so party objects replaced on the
        ' worksheet are picked up here.
        Col1PartyBO_ = WorksheetBO_.Husband
        Col2PartyBO_ = WorksheetBO_.Wife

        With txtNotes
            ' Clearing first prevents adding a second Text binding, which Windows Forms rejects
            ' with an exception.
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_.BasicInfo, "IncomeNotes", False)
        End With
        
        ' Gross Income Totals
        With uneIncome_Total_F
            .DataBindings.Clear()
            ' OnPropertyChanged pushes each edit to the party as it is typed instead of waiting
            ' for validation.
            .DataBindings.Add("Text", Col1PartyBO_, "GrossIncome", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uneIncome_Total_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2PartyBO_, "GrossIncome", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Raised on every refresh, once the bindings above have been rebuilt.
        RaiseEvent RefreshCaption()
    End Sub

End Class
