' Hosts five child panels for federal tax data: adjustments, itemized deductions, tax credits and
' alternative minimum tax on tabs, plus a summary in a group box. It also binds a notes text box
' to the case data. The constructor creates and docks each child. RefreshControl refreshes every
' child and then rebinds the notes. When a cell is updated in one of the four tab panels, the
' other panels and the summary are refreshed so that dependent figures stay in step.
#Region " Imports "

Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.BO
Imports ElbeZa.Registrar
Imports ElbeZa.CDF.GUI.Helpers.UI
Imports ElbeZa.CDF.GUI.Helpers
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CDF.GUI.Data

#End Region

Namespace Controls

Partial Public Class FedTax
    Inherits System.Windows.Forms.UserControl

    Implements ICDFControl

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The Init calls must follow InitializeComponent because each one adds its child to a
    ''' designer-created tab or group box. The event handlers below use all five fields, so those
    ''' fields must be set here.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call 

        InitAdjustmentGridControl()
        InitItemDedGridControl()
        InitTaxCreditGridControl()
        InitAltMinTaxGridControl()
        InitSummaryGridControl()

    End Sub

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Looked up on the first MapScreenControls call and reused after that.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private mbDataChanged As Boolean = False

#End Region

#Region " Properties "

    Private WithEvents FedAdjustmentGridCtrl_ As ucFedAdjustmentGrid
    Private WithEvents FedItemDedGridCtrl_ As ucFedItemDeduction
    Private WithEvents FedTaxCreditGridCtrl_ As ucFedTaxCredit
    Private WithEvents AMTCtrl_ As AMT
    Private WithEvents SummaryGridCtrl_ As ucFedSummary

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' The children are refreshed before the notes binding is rebuilt against the current case
    ''' manager object.
    ''' </summary>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl

        FedAdjustmentGridCtrl_.RefreshControl()
        FedItemDedGridCtrl_.RefreshControl()
        FedTaxCreditGridCtrl_.RefreshControl()
        AMTCtrl_.RefreshControl()
        SummaryGridCtrl_.RefreshControl()

        MapScreenControls()


    End Sub

#End Region

#Region " Private Methods "

    Private Sub MapScreenControls()

        ' If the registered plugin does not implement IDataProvider, CType raises an
        ' InvalidCastException.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.CDF.Data.DataProvider"), IDataProvider)
        End If

        With txtNotes
            ' Clearing is required because RefreshControl can run many times, and adding a second
            ' binding for the same "Text" property throws an ArgumentException.
            .DataBindings.Clear()
            ' OnPropertyChanged writes each edit to FedTaxNotes immediately rather than waiting
            ' for validation.
            .DataBindings.Add("Text", moDataProvider_.CaseManager(), "FedTaxNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub InitAdjustmentGridControl()

        ' Removing any earlier instance lets this method rerun without leaving a stale copy in the
        ' tab. On the constructor's call the field is still Nothing, so nothing is removed.
        If Me.tabAdjustment.Controls.Contains(FedAdjustmentGridCtrl_) Then
            Me.tabAdjustment.Controls.Remove(FedAdjustmentGridCtrl_)
        End If

        FedAdjustmentGridCtrl_ = New ucFedAdjustmentGrid

        Me.tabAdjustment.Controls.Add(FedAdjustmentGridCtrl_)

        With FedAdjustmentGridCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub InitItemDedGridControl()

        If Me.tabItemDed.Controls.Contains(FedItemDedGridCtrl_) Then
            Me.tabItemDed.Controls.Remove(FedItemDedGridCtrl_)
        End If

        FedItemDedGridCtrl_ = New ucFedItemDeduction

        Me.tabItemDed.Controls.Add(FedItemDedGridCtrl_)

        With FedItemDedGridCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub InitTaxCreditGridControl()

        If Me.tabTaxCredit.Controls.Contains(FedTaxCreditGridCtrl_) Then
            Me.tabTaxCredit.Controls.Remove(FedTaxCreditGridCtrl_)
        End If

        FedTaxCreditGridCtrl_ = New ucFedTaxCredit

        Me.tabTaxCredit.Controls.Add(FedTaxCreditGridCtrl_)

        With FedTaxCreditGridCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    Private Sub InitAltMinTaxGridControl()

        If Me.tabAltMinTax.Controls.Contains(AMTCtrl_) Then
            Me.tabAltMinTax.Controls.Remove(AMTCtrl_)
        End If

        AMTCtrl_ = New AMT

        Me.tabAltMinTax.Controls.Add(AMTCtrl_)

        With AMTCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' The summary sits in a group box rather than a tab, so it stays on screen whichever tab is
    ''' selected, except where the tab handler hides it.
    ''' </summary>
    Private Sub InitSummaryGridControl()

        If Me.grpSummary.Controls.Contains(SummaryGridCtrl_) Then
            Me.grpSummary.Controls.Remove(SummaryGridCtrl_)
        End If

        SummaryGridCtrl_ = New ucFedSummary

        Me.grpSummary.Controls.Add(SummaryGridCtrl_)

        With SummaryGridCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()

        End With

    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Every panel except the sender is refreshed. The summary raises no handled event here, so it
    ''' only ever receives refreshes.
    ''' </summary>
    Private Sub FedAdjustmentGridCtrl__AfterCellUpdate() Handles FedAdjustmentGridCtrl_.AfterCellUpdate
        FedItemDedGridCtrl_.RefreshControl()
        FedTaxCreditGridCtrl_.RefreshControl()
        AMTCtrl_.RefreshControl()
        SummaryGridCtrl_.RefreshControl()
    End Sub

    Private Sub FedItemDedGridCtrl__AfterCellUpdate() Handles FedItemDedGridCtrl_.AfterCellUpdate
        FedAdjustmentGridCtrl_.RefreshControl()
        FedTaxCreditGridCtrl_.RefreshControl()
        AMTCtrl_.RefreshControl()
        SummaryGridCtrl_.RefreshControl()
    End Sub

    Private Sub FedTaxCreditGridCtrl__AfterCellUpdate() Handles FedTaxCreditGridCtrl_.AfterCellUpdate
        FedAdjustmentGridCtrl_.RefreshControl()
        FedItemDedGridCtrl_.RefreshControl()
        AMTCtrl_.RefreshControl()
        SummaryGridCtrl_.RefreshControl()
    End Sub
    ''' <summary>
    ''' Like the other grid handlers, this leaves out the sender (the AMT panel) and refreshes the
    ''' rest.
    ''' </summary>
    Private Sub AMTCtrl__AfterCellUpdate() Handles AMTCtrl_.AfterCellUpdate
        FedAdjustmentGridCtrl_.RefreshControl()
        FedItemDedGridCtrl_.RefreshControl()
        FedTaxCreditGridCtrl_.RefreshControl()
        SummaryGridCtrl_.RefreshControl()
    End Sub

    Private Sub tabMain__SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabMain_.SelectedTabChanged
        ' The summary is hidden only while the tab keyed "tabAltMinTax" is selected. The string
        ' comparison is exact, so the key must match the designer's tab key.
        Me.grpSummary.Visible = Not (e.Tab.Key = "tabAltMinTax")
        Me.tabMain_.BringToFront()
    End Sub

#End Region

End Class

End Namespace
