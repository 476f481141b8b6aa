' Shows the prior and pending actions summary for the current case: a hosted ucPriorPendingActions
' grid plus Comments and Notes text boxes bound to the case manager's PriorPendingActionsSummary.
' The constructor resolves the data provider, builds the grid control and binds the text boxes.
' RefreshControl refreshes the grid first and then rebinds the text boxes, so both follow whatever
' case manager the provider holds at that moment.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.GUI.Controls
Imports ElbeZa.CIS.GUI.Forms
Imports ElbeZa.CIS.GUI.dsConst
Imports ElbeZa.Utility


Namespace Controls

Public Class PriorPendingActionsSummary
    Implements ICISControl

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        If (moDataProvider_ Is Nothing) Then
            ' The provider is resolved once through the Registrar plugin lookup, but the case
            ' manager is read from it again on every mapping.
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), Data.IDataProvider)
        End If

        InitPriorPendingActionsControl()
        MapScreenControls()
    End Sub

#End Region

#Region " Public Methods "

    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        PriorPendingActionsCtrl_.RefreshControl()
        MapScreenControls()

    End Sub

#End Region

#Region " Private Methods "

    Private Sub InitPriorPendingActionsControl()

        ' Removing any earlier instance keeps the panel from holding two grids if this runs again.
        If Me.pnlPriorPendingActions.Controls.Contains(Me.PriorPendingActionsCtrl_) Then
            Me.pnlPriorPendingActions.Controls.Remove(Me.PriorPendingActionsCtrl_)
        End If

        Me.PriorPendingActionsCtrl_ = New ucPriorPendingActions
        Me.pnlPriorPendingActions.Controls.Add(Me.PriorPendingActionsCtrl_)
        With Me.PriorPendingActionsCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub
    Private Sub MapScreenControls()

        CaseManager_ = moDataProvider_.CaseManager
        ' With no case manager, the text boxes keep whatever bindings they already had.
        If (CaseManager_ Is Nothing) Then
            Exit Sub
        End If

        With Me.txtComments
            ' Clearing first is needed because WinForms rejects a second binding to the same Text
            ' property, which every refresh would otherwise add.
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseManager_.PriorPendingActionsSummary, "Comments")
        End With

        With Me.txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseManager_.PriorPendingActionsSummary, "Notes")
        End With
   
    End Sub

#End Region

#Region " Private Members "

    Private WithEvents PriorPendingActionsCtrl_ As ucPriorPendingActions
    Private moDataProvider_ As Data.IDataProvider
    Private CaseManager_ As CaseManager

#End Region

End Class

End Namespace
