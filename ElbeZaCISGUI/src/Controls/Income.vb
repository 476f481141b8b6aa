' Shows the taxable and non-taxable income of two worksheet parties side by side, with their
' column totals and a notes box. The constructor builds the TaxableIncome and NonTaxableIncome
' child controls with the same worksheet and load type, and places them in their group boxes.
' Setting IsControlActive to True runs MapScreenControls, which picks the two column parties and
' rebinds the notes and totals. After that, the child controls refresh. Later UserNeedRefresh
' events from the income objects rebind only the affected column, and every rebind raises
' RefreshCaption.
Imports ElbeZa.CIS.BO
Namespace Controls
Public Class Income
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl

    Private WorksheetBO_ As ElbeZa.CIS.BO.Worksheet
    Private Col1PartyBO_ As ElbeZa.CIS.BO.Party
    Private Col2PartyBO_ As ElbeZa.CIS.BO.Party
    Public Event RefreshCaption()

    ''' <summary>
    ''' These are WithEvents fields, so assigning a new object in MapCol1TotalControls or
    ''' MapCol2TotalControls moves the UserNeedRefresh handlers onto that object.
    ''' </summary>
    Private WithEvents Col1TaxableIncome_ As ElbeZa.CIS.BO.TaxableIncome
    Private WithEvents Col1NonTaxableIncome_ As ElbeZa.CIS.BO.NonTaxableIncome
    Private WithEvents Col2TaxableIncome_ As ElbeZa.CIS.BO.TaxableIncome
    Private WithEvents Col2NonTaxableIncome_ As ElbeZa.CIS.BO.NonTaxableIncome
    Private TaxableIncomeCtrl_ As TaxableIncome
    Private NonTaxableIncomeCtrl_ As NonTaxableIncome
    Private NotesFldName_ As String = ""
    Private LoadFor_ As LoadType = LoadType.Both
    Private IsControlActive_ As Boolean = False

    Enum LoadType As Integer
        Both = 1
        Custodial = 2
        NonCustodial = 3
    End Enum

    Public Sub New(ByVal WorksheetBO As ElbeZa.CIS.BO.Worksheet, ByVal LoadFor As LoadType)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        WorksheetBO_ = WorksheetBO
        LoadFor_ = LoadFor

        ' The child controls are created after InitializeComponent because the group boxes they
        ' are added to must already exist.
        TaxableIncomeCtrl_ = New ElbeZa.CIS.GUI.Controls.TaxableIncome(WorksheetBO_, LoadFor_)
        TaxableIncomeCtrl_.Dock = DockStyle.Fill
        grpTaxableIncome.Controls.Add(TaxableIncomeCtrl_)

        NonTaxableIncomeCtrl_ = New ElbeZa.CIS.GUI.Controls.NonTaxableIncome(WorksheetBO_, LoadFor_)
        NonTaxableIncomeCtrl_.Dock = DockStyle.Fill
        grpNonTaxableIncome.Controls.Add(NonTaxableIncomeCtrl_)

    End Sub

    Public Property IsControlActive() As Boolean
        Get
            Return IsControlActive_
        End Get
        Set(ByVal Value As Boolean)
            ' Each assignment of True refreshes again, even if the control was already active.
            ' False only stops the event-driven rebinding and leaves the current bindings in
            ' place.
            IsControlActive_ = Value
            If IsControlActive_ Then Me.RefreshControl()
        End Set
    End Property

    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        MapScreenControls()
        ' MapScreenControls runs before the children refresh, so the totals are bound before the
        ' detail controls reload.
        TaxableIncomeCtrl_.RefreshControl()
        NonTaxableIncomeCtrl_.RefreshControl()
    End Sub

    Private Sub MapScreenControls()

        ' With Both, column 1 is the custodial party and column 2 the non-custodial party. With
        ' Custodial, column 1 is that party's OtherDependent and column 2 the custodial party
        ' itself. NonCustodial follows the same pattern.
        Select Case LoadFor_
            Case LoadType.Both
                Col1PartyBO_ = WorksheetBO_.Custodial
                Col2PartyBO_ = WorksheetBO_.NonCustodial
                NotesFldName_ = "Notes"
            Case LoadType.Custodial
                Col1PartyBO_ = WorksheetBO_.Custodial.OtherDependent
                Col2PartyBO_ = WorksheetBO_.Custodial
                NotesFldName_ = "ODDIncome_CP_Notes"
            Case LoadType.NonCustodial
                Col1PartyBO_ = WorksheetBO_.NonCustodial.OtherDependent
                Col2PartyBO_ = WorksheetBO_.NonCustodial
                NotesFldName_ = "ODDIncome_NCP_Notes"
            ' Reached only when a value outside 1 to 3 is cast to LoadType.
            Case Else
                Throw New Exception("Unkown party type. Report this to Fabrikam Labs.")
        End Select

        ' The labels are changed only for the single-party modes and are never set back.
        If LoadFor_ <> LoadType.Both Then
            lblCustodial.Text = "Other Parent"
            lblNonCustodial.Text = "Original Parent"
        End If

        With txtNotes
            ' Clearing first is needed because adding a second binding for the same Text property
            ' throws.
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorksheetBO_, NotesFldName_)
        End With

        MapCol1TotalControls()
        MapCol2TotalControls()

    End Sub

    Private Sub MapCol1TotalControls()
        With Col1PartyBO_
            Col1TaxableIncome_ = .TaxableIncome
            Col1NonTaxableIncome_ = .NonTaxableIncome
        End With

        With uneTaxable_Total_C
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1TaxableIncome_, "GrossIncome", False)
        End With
        With uneNonTaxable_Total_C
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col1NonTaxableIncome_, "GrossIncome", False)
        End With

        ' This event is also raised from MapCol2TotalControls, so one MapScreenControls call
        ' raises it twice.
        RaiseEvent RefreshCaption()
    End Sub

    Private Sub MapCol2TotalControls()
        With Col2PartyBO_
            Col2TaxableIncome_ = .TaxableIncome
            Col2NonTaxableIncome_ = .NonTaxableIncome
        End With

        With uneTaxable_Total_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2TaxableIncome_, "GrossIncome", False)
        End With
        With uneNonTaxable_Total_NC
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2NonTaxableIncome_, "GrossIncome", False)
        End With

        RaiseEvent RefreshCaption()
    End Sub

    Private Sub Col1Income__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles Col1TaxableIncome_.UserNeedRefresh, Col1NonTaxableIncome_.UserNeedRefresh
        ' Changes made while the control is inactive are bound on the next activation, through
        ' RefreshControl.
        If Me.IsControlActive Then
            MapCol1TotalControls()
        End If
    End Sub

    Private Sub Col2Income__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles Col2TaxableIncome_.UserNeedRefresh, Col2NonTaxableIncome_.UserNeedRefresh
        If Me.IsControlActive Then
            MapCol2TotalControls()
        End If
    End Sub
End Class
End Namespace
