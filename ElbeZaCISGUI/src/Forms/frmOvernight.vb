' Edits a party's overnight counts in a dialog whose controls are data-bound directly to the
' party's overnight calculator. The constructor takes that calculator from the given party and
' tags the title with the load type. Load binds each control to a calculator property, and each
' UserNeedRefresh event rebuilds those bindings so recalculated totals appear. OK commits through
' ApplyChanges and then closes.
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.GUI.Controls
Imports ElbeZa.CIS.Common

Namespace Forms
Public Class frmOvernight

    Private WithEvents ParentBO_ As ElbeZa.CIS.BO.MainParty
    ''' <summary>
    ''' WithEvents lets the refresh handler below subscribe to this calculator's UserNeedRefresh
    ''' event; the constructor sets the field before the form can show.
    ''' </summary>
    Private WithEvents OvernightBO_ As ElbeZa.CIS.BO.OvernightCalculator

    Public Sub New(ByVal ParentBO As ElbeZa.CIS.BO.MainParty, _
                   ByVal LoadFor As ElbeZa.CIS.GUI.Controls.Income.LoadType)
        InitializeComponent()
        ParentBO_ = ParentBO
        OvernightBO_ = ParentBO.Overnight
        ' Only the custodial and non-custodial load types are accepted; any other value throws, so
        ' the form is never built.
        Select Case LoadFor
            Case Income.LoadType.Custodial
                Text &= " (Custodial)"
            Case Income.LoadType.NonCustodial
                Text &= " (Non-Custodial)"
            Case Else
                Throw New Exception("Unkown party type. Report this to Northwind Labs.")
        End Select
    End Sub

#Region "Form Events"

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OvernightBO_.ApplyChanges()
        Me.Close()
    End Sub

    Private Sub frmOvernight_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MapScreenControls()
    End Sub
#End Region

#Region "Overnight Screen Binding"
    Private Sub MapScreenControls()
        With Me.txtNotes
            ' Clearing first matters because this method also runs on every refresh, and adding a
            ' second Text binding to an already bound control would throw.
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.OvernightBO_, "Notes")
        End With

        With Me.uneWeekly
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.OvernightBO_, "WeeklyOvernights")
        End With

        With Me.uneWeekly_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.OvernightBO_, "WeeklyOvernightsAnnualTotal")
        End With

        With Me.uneBiWeekly
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.OvernightBO_, "BiWeeklyOvernights")
        End With

        With Me.uneBiWeekly_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.OvernightBO_, "BiWeeklyOvernightsAnnualTotal")
        End With

        With Me.uneMonthly
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.OvernightBO_, "MonthlyOvernights")
        End With

        With Me.uneMonthly_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.OvernightBO_, "MonthlyOvernightsAnnualTotal")
        End With

        With Me.uneAnnual
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.OvernightBO_, "AddAnnualOvernights")
        End With

        With Me.uneAnnual_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.OvernightBO_, "AddAnnualOvernightsAnnualTotal")
        End With

        With Me.uneTotal
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.OvernightBO_, "Total")
        End With
    End Sub

    ''' <summary>
    ''' Rebuilding the bindings makes every control re-read the calculator and pick up totals it
    ''' changed internally.
    ''' </summary>
    Private Sub OvernightBO__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles OvernightBO_.UserNeedRefresh
        MapScreenControls()
    End Sub

    ''' <summary>
    ''' Selecting all the text on entry lets a typed number replace the old count; the call on
    ''' sender is late-bound.
    ''' </summary>
    Private Sub Amt_OnFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneMonthly.GotFocus, uneBiWeekly.GotFocus, uneWeekly.GotFocus, uneAnnual.GotFocus
        sender.SelectAll()
    End Sub
#End Region

End Class
End Namespace
