' Shows and edits the general financial details of the current case, binding its combo box, date
' picker, text boxes and check box to the case manager's FinancesGeneralInfo and EndNotes objects
' and hosting two grid controls in panels. The constructor gets the data provider from the
' registrar, fills the statements-for list and creates the grids, but binds no fields.
' RefreshControl has to be called to fetch the case manager again, rebind every field, refresh
' both grids and set the end-note button images. The Format and Parse handlers on the date
' picker's Checked binding carry the statement date to and from the model.
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data
Imports System.Windows.Forms
Imports System.Collections.Generic

Public Class IEGeneralInfo : Inherits System.Windows.Forms.UserControl

    Private CaseManager_ As CaseManager
    Private moDataProvider_ As IDataProvider
    Private StatementsForDT_ As DataTable

    ''' <summary>
    ''' Declared WithEvents so the Format and Parse handlers below attach to it; a new Binding is
    ''' put here on each rebind.
    ''' </summary>
    Private WithEvents dtStatementDtCheckBinder As Binding
    Private WithEvents HouseholdIncomeCtrl_ As ucHouseholdGrid
    Private WithEvents SupportContributionForOtherCtrl_ As ucSupportContributionToOtherGrid
    Private WithEvents FinancesGeneralInfo_ As FinancesGeneralInfo
    Private WithEvents EndNotes_ As EndNotes

    Public Sub New()
        '---- This call is required by the Windows Form Designer.
        InitializeComponent()

        '---- Add any initialization after the InitializeComponent() call.
        If (moDataProvider_ Is Nothing) Then moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), IDataProvider)
        ' The case manager is read here and again in RefreshControl, so the fields only show data
        ' after RefreshControl runs.
        Me.CaseManager_ = moDataProvider_.CaseManager()
        Me.FinancesGeneralInfo_ = CaseManager_.FinancesGeneralInfo

        ' The combo's list has to be loaded before SelectedValue is bound, so the bound value
        ' resolves against StatementsForID.
        LoadStatementsForCombo()

        InitHouseholdInfoControl()
        Call InitSupContribuForOthControl()
    End Sub

    Public Sub RefreshControl()
        ' Picks up whatever case manager the provider now returns, so that MapScreenControls binds
        ' against it.
        CaseManager_ = moDataProvider_.CaseManager()
        Call MapScreenControls()
        Call HouseholdIncomeCtrl_.RefreshControl()
        Call SupportContributionForOtherCtrl_.RefreshControl()
        SetImages()
    End Sub

    Private Sub InitHouseholdInfoControl()
        ' Removing the old instance first means a second call replaces the grid instead of
        ' stacking two grids in the panel.
        If Me.pnlHouseholdInfo.Controls.Contains(Me.HouseholdIncomeCtrl_) Then _
           Me.pnlHouseholdInfo.Controls.Remove(Me.HouseholdIncomeCtrl_)

        HouseholdIncomeCtrl_ = New ucHouseholdGrid
        Me.pnlHouseholdInfo.Controls.Add(HouseholdIncomeCtrl_)
        With HouseholdIncomeCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub InitSupContribuForOthControl()
        If Me.pnlHouseholdInfo1.Controls.Contains(Me.SupportContributionForOtherCtrl_) Then _
           Me.pnlHouseholdInfo1.Controls.Remove(Me.SupportContributionForOtherCtrl_)

        SupportContributionForOtherCtrl_ = New ucSupportContributionToOtherGrid
        Me.pnlHouseholdInfo1.Controls.Add(SupportContributionForOtherCtrl_)
        With SupportContributionForOtherCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

#Region " Binding Operations "

    Private Sub MapScreenControls()
        Me.FinancesGeneralInfo_ = Me.CaseManager_.FinancesGeneralInfo
        Me.EndNotes_ = Me.CaseManager_.EndNotes
        Me.MapDetailsControls()
    End Sub


    Private Sub MapDetailsControls()
        Me.FinancesGeneralInfo_ = Me.CaseManager_.FinancesGeneralInfo

        With Me.FinancesGeneralInfo_
            Me.ucAttFeesPaid.MapScreenControls(.AttFee)
        End With

        With cboStatementsFor
            ' Clearing first lets RefreshControl run more than once; binding the same property
            ' twice raises an exception.
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesGeneralInfo_, "StatementsFor", False)
        End With

        With Me.dtpStatementDate
            .DataBindings.Clear()
            ' Only Checked is bound. The picker's Value is set and read in this Binding's Format
            ' and Parse handlers.
            Me.dtStatementDtCheckBinder = New Binding("Checked", Me.FinancesGeneralInfo_, "StatementDateExists")
            .DataBindings.Add(Me.dtStatementDtCheckBinder)
        End With

        With Me.txtSourceOfFound
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FinancesGeneralInfo_, "SourceOfFound")
        End With

        With Me.txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FinancesGeneralInfo_, "Notes", False)
        End With

        With Me.chkPrintEndNotes
            .DataBindings.Clear()
            ' OnPropertyChanged writes the flag as soon as the box is ticked, without waiting for
            ' validation.
            .DataBindings.Add("Checked", Me.EndNotes_, "PrintEndNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub


    Private Sub LoadStatementsForCombo()
        StatementsForDT_ = moDataProvider_.GetStatementsForList()
        If Not StatementsForDT_ Is Nothing Then
            ' If the provider returns Nothing, the combo stays without a data source.
            cboStatementsFor.DataSource = StatementsForDT_
            With cboStatementsFor
                .DisplayMember = "Description"
                .ValueMember = "StatementsForID"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Runs when StatementDateExists is pushed into Checked. It shows the stored date, or today's
    ''' date when none exists, and the short-date string is converted back to a Date.
    ''' </summary>
    Private Sub dtStatementDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtStatementDtCheckBinder.Format
        If Me.FinancesGeneralInfo_.StatementDateExists Then
            dtpStatementDate.Value = FinancesGeneralInfo_.StatementDate
        Else
            dtpStatementDate.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Runs when Checked is written back. Checked stores the picker's date part as a short-date
    ''' string, and unchecked stores Date.MinValue in the same form.
    ''' </summary>
    Private Sub dtStatementDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtStatementDtCheckBinder.Parse
        If Me.dtpStatementDate.Checked Then
            Me.FinancesGeneralInfo_.StatementDate = dtpStatementDate.Value.ToShortDateString
        Else
            Me.FinancesGeneralInfo_.StatementDate = Date.MinValue.ToShortDateString
        End If
    End Sub
    Private Sub SetImages()
        RefreshButtonImage(FinBasicInfo_AttFee_EN)
        RefreshButtonImage(FinBasicInfo_SourceOfFound_EN)
    End Sub
    ''' <summary>
    ''' Both end-note buttons share this handler, and each button's name encodes its end-note id.
    ''' </summary>
    Private Sub OnButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinBasicInfo_AttFee_EN.Click, FinBasicInfo_SourceOfFound_EN.Click
        Dim btn As Button = CType(sender, Button)
        AddEditEndNote(btn.Name.ToString, btn)
    End Sub
    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)

        Try
            ' For example, "FinBasicInfo_AttFee_EN" becomes the id "FinBasicInfo.AttFee.EN".
            Dim endNoteId As String = Name.Replace("_", ".")
            Using ctrl As New frmEndNote
                With ctrl
                    .init(endNoteId)
                    ' The button image is refreshed only when the dialog closes with OK.
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        RefreshButtonImage(btn)
                    End If
                End With
            End Using
        Catch ex As Exception
            ' Any error from opening or running the dialog is shown to the user and not rethrown.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try
    End Sub


    Private Sub RefreshButtonImage(ByVal btn As Button)
        Dim endNoteId As String = btn.Name.Replace("_", ".")
        ' A note that is empty or only whitespace gets the "new" image, and any other text gets
        ' the "edit" image.
        If Not CaseManager_.EndNotes.GetNote(endNoteId).Trim().Length > 0 Then
            btn.Image = ElbeZa.Registrar.Instance().GetImage("imgEndNoteNew")
        Else
            btn.Image = ElbeZa.Registrar.Instance().GetImage("imgEndNoteEdit")
        End If
    End Sub

#End Region
End Class
