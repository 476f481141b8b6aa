Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.Common
Imports System.Windows.Forms
Namespace Controls
Public Class CommissionSummary
    Implements ICISControl

    ''' *****************************************************************************************
    ''' <summary>
    ''' DataProvider for this Form
    ''' </summary>
    ''' *****************************************************************************************
    Private moDataProvider_ As IDataProvider

    ''' *****************************************************************************************
    ''' <summary>
    ''' Interface to business logic: control cases and fee splitting information
    ''' </summary>
    ''' *****************************************************************************************
    Private CaseManager_ As CaseManager

    ''' *****************************************************************************************
    ''' <summary>
    ''' This method is just place holder in case the child class
    ''' needs additional code other than the triggering of the UIHandlers
    ''' </summary>
    ''' *****************************************************************************************
    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        MapScreenControls()
    End Sub

    ''' *****************************************************************************************
    ''' <summary>
    ''' Main Constructor
    ''' </summary>
    ''' *****************************************************************************************
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If (moDataProvider_ Is Nothing) Then
            ' The registrar must return an IDataProvider here. MapScreenControls uses the provider
            ' without checking for Nothing.
            moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
        End If

        ' Set up screen controls
        MapScreenControls()

    End Sub

    ''' *****************************************************************************************
    ''' <summary>
    ''' MapControls
    ''' </summary>
    ''' *****************************************************************************************
    Private Sub MapScreenControls()

        ' The case manager is re-read on every refresh, so the bindings follow the current case
        ' rather than the one present at construction.
        CaseManager_ = moDataProvider_.CaseManager()
        'skip binding when there is no current case
        If CaseManager_ Is Nothing Then
            ' When there is no current case, the earlier bindings are removed and the boxes
            ' are emptied.
            txtCommissionBonus.DataBindings.Clear()
            txtCommissionBonus.Text = String.Empty
            txtComments.DataBindings.Clear()
            txtComments.Text = String.Empty
            txtNotes.DataBindings.Clear()
            txtNotes.Text = String.Empty
            Exit Sub
        End If

        With txtCommissionBonus
            ' The old binding must be cleared first, because binding the same "Text" property a
            ' second time throws ArgumentException.
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseManager_.CommissionSummary, "CommissionAndBonus")
        End With

        With txtComments
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseManager_.CommissionSummary, "Comments")
        End With

        With txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseManager_.CommissionSummary, "Notes")
        End With

    End Sub

End Class
End Namespace
