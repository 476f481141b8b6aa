' Shows one asset record of a case in an add/edit dialog, bound to an AssetDetail object built
' from a row of the case's asset DataView. init must be called after construction: it obtains the
' data provider and case manager if none are held, points a BindingSource at the asset view, picks
' or creates the row, and binds the controls through MapScreenControls. Prev and Next move the
' BindingSource, ask through goAhead whether to save pending edits, and rebuild the detail object
' for the new row. Saving pushes the detail object into the asset cache, updates it, and sets the
' flag that callers read through CallerNeedRefresh.
Option Explicit On

Imports ElbeZa.CIS.Data
Imports ElbeZa.Registrar
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common
Imports Infragistics.Win

Public Class frmAssetDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The manager passed here is replaced in init whenever no data provider is held yet, which is
    ''' so on the first init call because only init sets the provider.
    ''' </summary>
    Public Sub New(ByVal Manager As CaseManager)
        MyBase.New()
        InitializeComponent()
        CaseManager_ = Manager
    End Sub

    Private RecID_ As Guid
    Private Group_ As AssetGroup


    Private WithEvents tsToolStrip_ As System.Windows.Forms.ToolStrip
    Const mnuPrev As String = "TPrev"
    Const mnuNext As String = "TNext"
    Private bindingSource_ As BindingSource = Nothing
    Private m_bDataChanged As Boolean = False

    ''' <summary>
    ''' True once any save has run with changed data; nothing in this form resets it, so it stays
    ''' True after one save even if later edits are discarded.
    ''' </summary>
    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbNeedRefresh
        End Get
    End Property

    ''' <summary>
    ''' Prepares the form for one record: an ID of Guid.Empty means adding a new asset in the given
    ''' group, and any other ID means editing the asset with that AssetLiabilityID.
    ''' </summary>
    Public Sub init(ByVal group As Common.AssetGroup, ByVal ID As Guid)
        Group_ = group
        RecID_ = ID

        bindingSource_ = New BindingSource
        Dim mstrCaption As String = ""
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = DirectCast(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
            CaseManager_ = moDataProvider_.CaseManager
        End If

        ' The BindingSource created above is always non-null here, so it is disposed and a fresh
        ' one takes its place.
        If Not bindingSource_ Is Nothing Then
            bindingSource_.Dispose()
            bindingSource_ = Nothing
        End If

        bindingSource_ = New BindingSource
        AssetsBO_ = CaseManager_.PartE.Assets
        bindingSource_.DataSource = AssetsBO_.GetDataView()
        Dim dr As DataRow
        ' For a new asset the row comes from NewRow, so it has the table's columns but is not
        ' added to the table here; only GroupID is filled in.
        If RecID_ = Guid.Empty Then
            dr = AssetsBO_.GetDataView().Table.NewRow
            dr("GroupID") = group
            ' MoveLast leaves the binding source on the view's last existing row, since the new
            ' row is not part of the view.
            bindingSource_.MoveLast()
        Else
            ' Find returns the index of the matching row in the view, or -1 when no row has that
            ' AssetLiabilityID.
            bindingSource_.Position = GetPosition(RecID_)
            dr = GetCurrentRow()
            UpdateDetailBO(dr)

            MapScreenControls()
        End If

        ' Whichever branch ran, the detail object is rebuilt here from the row alone, replacing
        ' the one UpdateDetailBO filled, and the controls are bound again to this final object.
        AssetDetailBO_ = New AssetDetail(dr)
        MapScreenControls()
        ' For example, an empty ID with AssetGroup.Vehicles gives the caption "Add Vehicles".
        If ID = Guid.Empty Then
            mstrCaption = "Add " + GetAssetCaption(Group_)
        Else
            mstrCaption = "Edit " + GetAssetCaption(Group_)
        End If
        Me.Text = mstrCaption
    End Sub

    ''' <summary>
    ''' Maps each asset group to its display label; a group not listed falls to Case Else and yields
    ''' an empty string, so the caption becomes just "Add " or "Edit ".
    ''' </summary>
    Private Function GetAssetCaption(ByVal Group As AssetGroup) As String
        Dim results As String = ""
        Select Case Group
            Case AssetGroup.Real_Property
                results = "Real Property"
            Case AssetGroup.Bank_Accounts
                results = "Bank Accounts, CD’s"
            Case AssetGroup.Vehicles
                results = "Vehicles"
            Case AssetGroup.Tangible_Personal_Property
                results = "Tangible Personal Property"
            Case AssetGroup.Stocks_and_Bonds
                results = "Stocks and Bonds"
            Case AssetGroup.Pensions
                results = "Pensions, Profit Sharing, Retirement Plan(s), 401k’s, etc."
            Case AssetGroup.IRAs
                results = "IRAs"
            Case AssetGroup.Business
                results = "Businesses, Partnerships, Professional Practices"
            Case AssetGroup.Life_Insurance
                results = "Life Insurance (cash surrender value)"
            Case AssetGroup.Loan_Receivables
                results = "Loan Receivables"
            Case AssetGroup.Others
                results = "Other (specify)"
            Case Else
        End Select

        Return results
    End Function

    Private Sub InitControls()

    End Sub

    ''' <summary>
    ''' Returns the view index of the record with the given key, as found by BindingSource.Find on
    ''' the AssetLiabilityID column.
    ''' </summary>
    Private Function GetPosition(ByVal ID As Guid) As Integer
        Dim result As Integer = 0

        result = bindingSource_.Find("AssetLiabilityID", ID)

        Return result
    End Function

#Region "Save Row"
    ''' <summary>
    ''' On success the dialog ends with OK; if Save throws, the message is shown and the form stays
    ''' open with its edits, so the user can correct them and retry.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Save()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing unless the detail object reports a change. Otherwise it marks the caller for
    ''' refresh before writing, copies the detail into the asset cache and calls Update; the change
    ''' flag is cleared only after both succeed, so a failure leaves the record still marked as
    ''' changed.
    ''' </summary>
    Public Sub Save()
        If AssetDetailBO_.IsDataChanged Then
            mbNeedRefresh = True
            AssetsBO_.SaveToCache(AssetDetailBO_)
            AssetsBO_.Update()
            AssetDetailBO_.IsDataChanged = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a new detail object from the row and copies each column into it with LoadingData set,
    ''' which the Finally block clears even when a cast fails and the exception is rethrown. A null
    ''' row returns at once and keeps the previous detail object. Only the distribution percentages
    ''' and amounts, current value and subject-to-distribution amount are checked for DBNull; the
    ''' other columns are cast directly and so need values.
    ''' </summary>
    Private Sub UpdateDetailBO(ByVal dr As DataRow)
        If dr Is Nothing Then
            Exit Sub
        End If
        If Not AssetDetailBO_ Is Nothing Then AssetDetailBO_ = Nothing
        AssetDetailBO_ = New AssetDetail(dr)
        With AssetDetailBO_
            Try
                .LoadingData = True
                .GroupID = CType(dr("GroupID"), Integer)
                .Description = CType(dr("Description"), String)
                .Details = CType(dr("Details"), String)
                .TitleID = CType(dr("TitleID"), Integer)
                .Exempt = CType(dr("Exempt"), Boolean)
                .StatusID = CType(dr("StatusID"), Integer)
                .EvalDate = CType(dr("EvalDate"), String)
                .DistributionOption = CType(dr("DistributionOptionID"), Integer)
                If dr("DistribPer_D") IsNot DBNull.Value Then .DistribPer_D = CType(dr("DistribPer_D"), Integer)
                If dr("DistribPer_P") IsNot DBNull.Value Then .DistribPer_P = CType(dr("DistribPer_P"), Integer)
                .Notes = CType(dr("Notes"), String)
                If dr("CurrentValue") IsNot DBNull.Value Then .CurrentValue = dr("CurrentValue")
                If dr("SubToDisAmt") IsNot DBNull.Value Then .SubToDistAmt = dr("SubToDisAmt")
                If dr("DistribAmt_D") IsNot DBNull.Value Then .DistribAmt_D = dr("DistribAmt_D")
                If dr("DistribAmt_P") IsNot DBNull.Value Then .DistribAmt_P = CType(dr("DistribAmt_P"), Integer)
            Catch ex As System.Exception
                Throw
            Finally
                .LoadingData = False
            End Try
        End With
    End Sub
#End Region

#Region "Moving between Data Rows"
    ''' <summary>
    ''' Returns the DataRow behind the BindingSource's current item, or Nothing when the source has
    ''' no current item, as with an empty view.
    ''' </summary>
    Private Function GetCurrentRow() As DataRow
        Dim results As DataRow
        If Not (bindingSource_.Current Is Nothing) Then
            results = CType(bindingSource_.Current, DataRowView).Row
        Else
            results = Nothing
        End If
        Return results
    End Function

    ''' <summary>
    ''' Returns True when nothing changed or the user answers Yes or No. It returns False only on
    ''' Cancel or a failed save, which keep the current record. "No" discards the pending edit
    ''' through the currency manager before the move.
    ''' </summary>
    Private Function goAhead()
        Dim lbln_Yes_No_Return = True
        If AssetDetailBO_.IsDataChanged Then
            Try
                Dim result As DialogResult = MessageBox.Show("Do you want to save the changes ?", "Save", MessageBoxButtons.YesNoCancel)
                If result = DialogResult.Yes Then
                    Save()
                    lbln_Yes_No_Return = True
                ElseIf result = DialogResult.No Then
                    ' CancelCurrentEdit acts on the binding source's pending row edit; the detail
                    ' object is not touched here, because the Prev and Next handlers replace it
                    ' right after.
                    bindingSource_.CurrencyManager.CancelCurrentEdit()
                    lbln_Yes_No_Return = True
                ElseIf (result = DialogResult.Cancel) Then
                    goAhead = False
                    Exit Function
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                lbln_Yes_No_Return = False
            Finally
            End Try
        Else
            Return True
        End If

        Return lbln_Yes_No_Return

    End Function
#End Region

#Region "Load/Save AssetDetailBO_"
    ''' <summary>
    ''' Offers a Yes/No prompt with No as the default; on Yes it saves, and either answer then
    ''' clears the change flag, unless the save throws first, so the edits no longer count as
    ''' pending.
    ''' </summary>
    Private Sub AskForSaveCurrentChanges()

        If AssetDetailBO_.IsDataChanged Then
            If MessageBox.Show("Do you want to save changes before closing?", "Save Changes", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

                SaveChanges()
            End If
        End If
        AssetDetailBO_.IsDataChanged = False
    End Sub


    ''' <summary>
    ''' Same steps as Save: the refresh flag is set first, then the detail is written to the cache,
    ''' Update runs, and the change flag is cleared.
    ''' </summary>
    Private Sub SaveChanges()
        If AssetDetailBO_.IsDataChanged Then
            mbNeedRefresh = True
            AssetsBO_.SaveToCache(AssetDetailBO_)
            AssetsBO_.Update()
            AssetDetailBO_.IsDataChanged = False
        End If
    End Sub
#End Region

#Region "Load screen controls"
    ''' <summary>
    ''' Loads the title holder list once per form, built by the data provider from the plaintiff's
    ''' and defendant's Name1 values. A null list leaves the combo unbound and the cache empty, so
    ''' the next call tries again.
    ''' </summary>
    Private Sub LoadTitleHolderCombo()
        If TitleHolderDT_ Is Nothing Then
            Dim mstrPlaintiffName As String = CaseManager_.PlaintiffInfoBO.Name1
            Dim mstrDefendantName As String = CaseManager_.DefendantInfoBO.Name1
            TitleHolderDT_ = moDataProvider_.GetTitleList(mstrPlaintiffName, mstrDefendantName)
            If Not TitleHolderDT_ Is Nothing Then
                cboTitleHolder.DataSource = TitleHolderDT_
                With cboTitleHolder
                    .DisplayMember = "Description"
                    .ValueMember = "TitleID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadStatusCombo()
        If StatusDT_ Is Nothing Then
            StatusDT_ = moDataProvider_.GetStatusList()
            If Not StatusDT_ Is Nothing Then
                ' DataSource is set before the members, so for a moment SelectedValue is a
                ' DataRowView; the status refresh routines skip that case.
                cboStatus.DataSource = StatusDT_
                With cboStatus
                    .DisplayMember = "Description"
                    .ValueMember = "StatusID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadDistributionOptionCombo()
        If DistributionOptionDT_ Is Nothing Then
            DistributionOptionDT_ = moDataProvider_.GetDistributionOptionList()
            If Not DistributionOptionDT_ Is Nothing Then
                cboDistribOption.DataSource = DistributionOptionDT_
                With cboDistribOption
                    .ValueMember = "DistributionOptionID"
                    .DisplayMember = "Description"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every record change. The lookup combos are filled first so the SelectedValue
    ''' bindings have a value member to match. Each control's bindings are then cleared before
    ''' re-adding, since each record gets a new detail object and a second binding to the same
    ''' control property would throw.
    ''' </summary>
    Private Sub MapScreenControls()
        LoadTitleHolderCombo()
        LoadDistributionOptionCombo()
        LoadStatusCombo()

        '*** Detail ***
        With txtDescription
            .DataBindings.Clear()
            .DataBindings.Add("Text", AssetDetailBO_, "Description")
        End With
        With cboTitleHolder
            .DataBindings.Clear()
            ' Combo and checkbox bindings use OnPropertyChanged, so a pick is written to the
            ' detail object at once; the text and numeric editors use the default mode, which
            ' writes on validation.
            .DataBindings.Add("SelectedValue", AssetDetailBO_, "TitleID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkExempt
            .DataBindings.Clear()
            .DataBindings.Add("Checked", AssetDetailBO_, "Exempt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtDetails
            .DataBindings.Clear()
            .DataBindings.Add("Text", AssetDetailBO_, "Details")
        End With
        With uneCurrentValue
            .DataBindings.Clear()
            .DataBindings.Add("Value", AssetDetailBO_, "CurrentValue")
        End With
        '*** Asset Distribution ***
        With uneSubToDis
            .DataBindings.Clear()
            .DataBindings.Add("Value", AssetDetailBO_, "SubToDistAmt")
        End With

        With cboStatus
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", AssetDetailBO_, "StatusID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtDate
            .DataBindings.Clear()
            .DataBindings.Add("Text", AssetDetailBO_, "EvalDate")
        End With

        ' The _H editors are bound to the _D properties and the _W editors to the _P properties.
        With uneDistribPer_H
            .DataBindings.Clear()
            .DataBindings.Add("Value", AssetDetailBO_, "DistribPer_D")
        End With
        With uneDistribPer_W
            .DataBindings.Clear()
            .DataBindings.Add("Value", AssetDetailBO_, "DistribPer_P")
        End With

        With cboDistribOption
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", AssetDetailBO_, "DistributionOption", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uneDistribAmt_H
            .DataBindings.Clear()
            .DataBindings.Add("Value", AssetDetailBO_, "DistribAmt_D")
        End With
        With uneDistribAmt_W
            .DataBindings.Clear()
            .DataBindings.Add("Value", AssetDetailBO_, "DistribAmt_P")
        End With

        With txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", AssetDetailBO_, "Notes")
        End With

        ' Both flags are cleared last so a freshly mapped record starts unchanged, whatever the
        ' loading and binding steps set.
        m_bDataChanged = False
        AssetDetailBO_.IsDataChanged = False
    End Sub
#End Region

#Region "Form Events"
    ''' <summary>
    ''' When init is called before the form is shown, these run after the bindings exist, so the
    ''' enabled states match the loaded status and exempt values.
    ''' </summary>
    Private Sub frmAssetDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        RefreshGrossValueCtrl()
        RefreshReasonCtrl()
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Goes back one row once goAhead allows it; at the first row MovePrevious does not move, so
    ''' the same row is reloaded. UpdateDetailBO builds the detail, which is then replaced by a
    ''' fresh AssetDetail from the same row before rebinding.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        If goAhead() Then
            bindingSource_.MovePrevious()
            Dim dr As DataRow = GetCurrentRow()
            UpdateDetailBO(dr)
            If Not AssetDetailBO_ Is Nothing Then AssetDetailBO_ = Nothing
            AssetDetailBO_ = New AssetDetail(dr)
            MapScreenControls()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of btnPrev_Click moving forward; at the last row MoveNext stays put and the row is
    ''' reloaded.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If goAhead() Then
            bindingSource_.MoveNext()
            Dim dr As DataRow = GetCurrentRow()
            UpdateDetailBO(dr)
            If Not AssetDetailBO_ Is Nothing Then AssetDetailBO_ = Nothing
            AssetDetailBO_ = New AssetDetail(dr)
            MapScreenControls()
        End If
    End Sub

    ''' <summary>
    ''' A status change raises both SelectedValueChanged and SelectedIndexChanged, and each runs the
    ''' same enable check.
    ''' </summary>
    Private Sub cboStatus_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedValueChanged
        RefreshGrossValueCtrl()
    End Sub

    Private Sub chkExempt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExempt.CheckedChanged
        RefreshReasonCtrl()
    End Sub

    ''' <summary>
    ''' Skips while the combo has no value or still reports a DataRowView. Otherwise the StatusID is
    ''' read as an ALStatusType: Resolved_2200 or LisPens_2300 disable the current value editor, and
    ''' any other status enables it.
    ''' </summary>
    Private Sub RefreshGrossValueCtrl()
        If cboStatus.SelectedValue Is Nothing OrElse cboStatus.SelectedValue.GetType.Name = "DataRowView" Then
            Exit Sub
        End If

        Dim myStauts As ALStatusType = CType(cboStatus.SelectedValue, ALStatusType)
        If myStauts = ALStatusType.Resolved_2200 Or myStauts = ALStatusType.LisPens_2300 Then
            uneCurrentValue.Enabled = False
        Else
            uneCurrentValue.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checking Exempt disables the subject-to-distribution amount editor; unchecking enables it
    ''' again.
    ''' </summary>
    Private Sub RefreshReasonCtrl()
        If chkExempt.Checked Then
            uneSubToDis.Enabled = False
        Else
            uneSubToDis.Enabled = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Selects the editor's whole content on focus so typing replaces it; the call is late bound on
    ''' Object, so every control listed must offer SelectAll.
    ''' </summary>
    Private Sub Amt_OnFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneDistribPer_H.GotFocus, uneDistribPer_W.GotFocus, uneDistribAmt_H.GotFocus, uneDistribAmt_W.GotFocus, uneSubToDis.GotFocus, uneCurrentValue.GotFocus
        sender.SelectAll()
    End Sub

    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
        RefreshCurrentValueCtrl()
    End Sub
    ''' <summary>
    ''' Same check as RefreshGrossValueCtrl, run when the selected index changes.
    ''' </summary>
    Private Sub RefreshCurrentValueCtrl()
        If cboStatus.SelectedValue Is Nothing OrElse cboStatus.SelectedValue.GetType.Name = "DataRowView" Then
            Exit Sub
        End If

        Dim myStauts As ALStatusType = CType(cboStatus.SelectedValue, ALStatusType)
        If myStauts = ALStatusType.Resolved_2200 Or myStauts = ALStatusType.LisPens_2300 Then
            uneCurrentValue.Enabled = False
        Else
            uneCurrentValue.Enabled = True
        End If
    End Sub

#Region "Variables"
    ''' <summary>
    ''' Obtained from the Registrar plugin on the first init and kept for later init calls and the
    ''' combo loads.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager
    Private AssetsBO_ As Asset
    Private AssetDetailBO_ As AssetDetail
    Private mbNeedRefresh As Boolean

    ''' <summary>
    ''' Lookup tables cached for the form's lifetime; each Load routine fills its table once and
    ''' binds it to its combo.
    ''' </summary>
    Private TitleHolderDT_ As DataTable
    Private OwnershipDT_ As DataTable
    Private StatusDT_ As DataTable
    Private DistributionOptionDT_ As DataTable
#End Region
End Class
