' A user control that shows and edits the case details of one worksheet: parent names, petitioner,
' county, case numbers, notes, child counts, overnight days and a grid of worksheet alerts. The
' constructor gets the data provider, builds the alert grid, keeps the worksheet and its basic
' info, and fills the two lookup combos. Each time IsControlActive is set to True,
' MapScreenControls reads the current CaseManager from the provider, rebinds every editor to the
' matching business objects, and then rebinds the grid. Events from the basic info object and the
' equal-parenting checkbox enable or disable the two overnight-day editors.
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Common
Imports ElbeZa.SupportAZ.Data
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Public Class CaseInfo
    ''' <summary>
    ''' Set only in MapScreenControls and Nothing before the first activation; the wife, husband and
    ''' general info objects are read from it.
    ''' </summary>
    Private CaseManager_ As CaseManager
    ''' <summary>
    ''' The plugin lookup in the constructor must happen before LoadCountyCombo and
    ''' LoadPetitionerIsCombo, which query this provider.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private IsControlActive_ As Boolean = False
    ''' <summary>
    ''' WithEvents, so the InitializeLayout and InitializeRow handlers below attach to whichever
    ''' grid instance InitWarningGrid last created.
    ''' </summary>
    Private WithEvents grdWarnings_ As UltraGrid
    Private WithEvents WarningBO_ As WarningData
    ''' <summary>
    ''' Created once, on the first RefreshWarningGrid; later refreshes only change its DataSource.
    ''' </summary>
    Private WithEvents WarningDataBinder_ As BindingSource

    ''' <summary>
    ''' Lookup tables are cached: the Load methods query the provider only while these are Nothing.
    ''' </summary>
    Private CountyDT_ As DataTable
    Private PetitionerDT_ As DataTable

    ''' <summary>
    ''' GeneralInfoBO_ stays Nothing until MapScreenControls runs, and
    ''' cboPetitionerIs_SelectedValueChanged tests for that.
    ''' </summary>
    Private WithEvents GeneralInfoBO_ As GeneralInfo
    Private WithEvents WorkSheetBO_ As Worksheet
    Private WithEvents BasicInfoBO_ As WorkSheetBasicInfo
    Private WithEvents HusbandBO_ As Party
    Private WithEvents WifeBO_ As Party

    ''' <summary>
    ''' Source of the name fields; the mother editors (_M) bind to the wife object and the father
    ''' editors (_F) to the husband object.
    ''' </summary>
    Private WifeInfoBO_ As WifeInfo
    Private HusbandInfoBO_ As HusbandInfo


    Public Sub New(ByVal WorksheetBO As Worksheet)
        InitializeComponent()
        ReadBindingsOnNotify(txtCostodialParentIs, txtFirstName_M, txtMiddleName_M, txtLastName_M, txtFirstName_F, txtMiddleName_F, txtLastName_F, cboPetitionerIs, txtOtherName, cboCounty, txtCaseNo, txtATLASNo)
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Data.DataProvider")
        End If
        ' The grid must exist before RefreshWarningGrid assigns its DataSource.
        InitWarningGrid()

        ' The constructor binds no editors; binding waits until the control is activated.
        WorkSheetBO_ = WorksheetBO
        BasicInfoBO_ = WorksheetBO.BasicInfo

        ' Also called from the Load handler; because the tables are cached, the second call does
        ' nothing once the first succeeds.
        LoadCountyCombo()
        LoadPetitionerIsCombo()
    End Sub

    Public Property IsControlActive() As Boolean
        Get
            Return IsControlActive_
        End Get
        Set(ByVal Value As Boolean)
            IsControlActive_ = Value
            ' Each True assignment rebinds everything; setting False leaves the current bindings
            ' in place.
            If IsControlActive_ Then
                RefreshControl()
            End If
        End Set
    End Property

    Public Sub RefreshControl()
        MapScreenControls()
    End Sub

    Private Sub InitWarningGrid()
        ' Removing the old grid first keeps the panel at one grid however often this runs.
        If pnlWarning_.Controls.Contains(grdWarnings_) Then
            pnlWarning_.Controls.Remove(grdWarnings_)
        End If
        grdWarnings_ = New UltraGrid
        InitReadOnlyGrid(grdWarnings_)
        pnlWarning_.Controls.Add(grdWarnings_)

        With grdWarnings_
            ' Only Description is left visible, so that single column stretches to the panel
            ' width.
            .DisplayLayout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True
            .DisplayLayout.Override.HeaderAppearance.FontData.Bold = DefaultableBoolean.True
            .TabStop = False
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    Private Sub RefreshWarningGrid()
        If WarningDataBinder_ Is Nothing Then
            WarningDataBinder_ = New BindingSource
        End If
        ' Read again on every refresh so a WarningData object replaced on the worksheet is picked
        ' up.
        WarningBO_ = WorkSheetBO_.WarningBO
        WarningDataBinder_.DataSource = WarningBO_.WarningDT
        grdWarnings_.DataSource = WarningDataBinder_
    End Sub

    Private Sub grdWarnings__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdWarnings_.InitializeLayout
        With e.Layout.Bands(0)
            Dim col As UltraGridColumn

            ' Hides every column, then shows only Description; a table without a Description
            ' column would make the lookup below fail.
            For Each col In .Columns
                col.Hidden = True
            Next

            With .Columns("Description")
                .Header.Caption = "Worksheet Alerts"
                .Header.VisiblePosition = 0
                .Hidden = False
            End With
        End With
    End Sub

    Private Sub grdWarnings__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdWarnings_.InitializeRow
        Dim oBand As UltraGridBand = grdWarnings_.DisplayLayout.Bands(0)

        ' Colours rows of the first band only; the explicit black branch resets a row that was red
        ' if it is initialized again with another type.
        If e.Row.Band Is oBand Then
            If e.Row.Cells("WarningType").Value = WarningType.Warning Then ' red color alerts
                e.Row.Appearance.ForeColor = Color.Red
            Else
                e.Row.Appearance.ForeColor = Color.Black
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Boolean argument is ignored; the checkbox is simply rebound, and any error is shown to
    ''' the user rather than passed to the caller.
    ''' </summary>
    Private Sub BasicInfoBO__DefaultChanged(ByVal Value As Boolean) Handles BasicInfoBO_.DefaultWSChanged
        Try
            MapDefaultControl()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Disables both overnight editors; they are enabled again only when chkEqualParenting is
    ''' unchecked.
    ''' </summary>
    Private Sub BasicInfoBO__EqualParenting() Handles BasicInfoBO_.EqualParenting
        uneParentingDays_F.Enabled = False
        uneParentingDays_M.Enabled = False
    End Sub

    Public Sub MapScreenControls()
        ' CaseManager_ and GeneralInfoBO_ must be set first because MapBasicInfoControls binds to
        ' objects taken from them; the grid is refreshed last.
        CaseManager_ = moDataProvider_.CaseManager
        GeneralInfoBO_ = CaseManager_.GeneralInfoBO

        MapChildrenInfo()
        MapBasicInfoControls()
        MapOtherControl()
        MapDefaultControl()

        RefreshWarningGrid()
    End Sub

    Private Sub MapBasicInfoControls()
        ' Read again on each call so that bindings follow the case manager's current objects.
        WifeInfoBO_ = CaseManager_.WifeInfoBO
        HusbandInfoBO_ = CaseManager_.HusbandInfoBO

        With txtFirstName_M
            ' Each editor clears its bindings before adding one, because adding a second binding
            ' for the same control property raises an exception on repeated activation.
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "Name1")
        End With

        With txtMiddleName_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "MiddleInitial")
        End With

        With txtLastName_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "Name2")
        End With

        With txtFirstName_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "Name1")
        End With

        With txtMiddleName_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "MiddleInitial")
        End With

        With txtLastName_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "Name2")
        End With

        With cboPetitionerIs
            .DataBindings.Clear()
            ' OnPropertyChanged writes the choice back as soon as it changes, not when the combo
            ' loses focus as the default update mode does.
            .DataBindings.Add("SelectedValue", GeneralInfoBO_, "PetitionerIs", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtOtherName
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "OtherName")
        End With

        With cboCounty
            .DataBindings.Clear()
            ' Bound through Text, so the business object receives the displayed Description, not
            ' the CountyID value member.
            .DataBindings.Add("Text", GeneralInfoBO_, "County", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtCaseNo
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "CaseNo")
        End With

        With txtATLASNo
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "ATLASNo")
        End With

        With txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", BasicInfoBO_, "Notes", False)
        End With

        With txtWorkSheetName
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorkSheetBO_, "WorksheetName")
        End With

        With uneParentingDays_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", BasicInfoBO_, "NumOfOverNights_Total")
        End With
    End Sub

    Private Sub MapChildrenInfo()
        MapOvernightControls()
    End Sub

    ''' <summary>
    ''' Binds an editor's Text to the Amount of the given numeric object; the object passed is the
    ''' one current at mapping time.
    ''' </summary>
    Private Sub MapNumericControl(ByVal uneCtrl As UltraNumericEditor, ByVal NumericBO As SupportAZNumericAmount)
        With uneCtrl
            .DataBindings.Clear()
            .DataBindings.Add("Text", NumericBO, "Amount")
        End With
    End Sub

    Private Sub MapOvernightControls()

        ' Husband and wife are read from the worksheet again so that the bindings follow replaced
        ' party objects.
        HusbandBO_ = WorkSheetBO_.Husband
        WifeBO_ = WorkSheetBO_.Wife

        With uneParentingDays_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeBO_, "NumOfOverNights")
        End With

        With uneParentingDays_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandBO_, "NumOfOverNights")
        End With


        With txtCostodialParentIs
            .DataBindings.Clear()
            .DataBindings.Add("Text", BasicInfoBO_, "DisplayCustodialParentIs")
        End With
    End Sub

    Private Sub MapDefaultControl()
        With chkDefault
            .DataBindings.Clear()
            ' Rebound on each DefaultWSChanged event as well as during full mapping.
            .DataBindings.Add("Checked", BasicInfoBO_, "IsDefault", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub MapOtherControl()
        HusbandBO_ = WorkSheetBO_.Husband
        WifeBO_ = WorkSheetBO_.Wife
        ' The child-count objects are taken as they are now; if the business objects replace them,
        ' the editors stay bound to the old ones until the next mapping.
        MapNumericControl(uneNumOfChildInThisGuidlines, BasicInfoBO_.ChildThisGuidelines)
        MapNumericControl(uneNumOfChildInOver12, BasicInfoBO_.ChildThisGuidelinesOver12)
        MapNumericControl(uneNumOfChildOtherCourtOrder_F, HusbandBO_.ChildOtherCourtOrder)
        MapNumericControl(uneNumOfChildOtherCourtOrder_M, WifeBO_.ChildOtherCourtOrder)
        MapNumericControl(uneNumOfOtherRelChildren_F, HusbandBO_.OtherRelationChildren)
        MapNumericControl(uneNumOfOtherRelChildren_M, WifeBO_.OtherRelationChildren)

        With chkEqualParenting
            .DataBindings.Clear()
            .DataBindings.Add("Checked", BasicInfoBO_, "ISEqualParenting", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub LoadCountyCombo()
        If CountyDT_ Is Nothing Then
            CountyDT_ = moDataProvider_.GetCountyList

            ' If the provider returns Nothing, the combo is left without a source and the cache
            ' stays empty, so the next call queries again.
            If Not (CountyDT_ Is Nothing) Then
                cboCounty.DataSource = CountyDT_
                With cboCounty
                    .DisplayMember = "Description"
                    .ValueMember = "CountyID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadPetitionerIsCombo()
        If PetitionerDT_ Is Nothing Then
            PetitionerDT_ = moDataProvider_.GetPetitioner_IsList

            If Not (PetitionerDT_ Is Nothing) Then
                cboPetitionerIs.DataSource = PetitionerDT_
                With cboPetitionerIs
                    .DisplayMember = "Description"
                    .ValueMember = "Petitioner_IsID"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the combo loading; with both tables already cached this does nothing.
    ''' </summary>
    Private Sub CaseInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        LoadCountyCombo()
        LoadPetitionerIsCombo()

    End Sub

    Private Sub chkEqualParenting_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEqualParenting.CheckedChanged
        ' Checked disables both overnight editors and unchecked enables them, so this handler
        ' alone restores them after the EqualParenting event.
        If chkEqualParenting.Checked Then
            uneParentingDays_F.Enabled = False
            uneParentingDays_M.Enabled = False
        Else
            uneParentingDays_F.Enabled = True
            uneParentingDays_M.Enabled = True
        End If
    End Sub

    Private Sub btnParentingDays_F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParentingDays_F.Click
        Try
            ' The husband is read again so that the dialog edits the worksheet's current party;
            ' Using disposes the form once the modal dialog returns.
            HusbandBO_ = WorkSheetBO_.Husband
            Using frm As New ElbeZa.SupportAZ.GUI.Forms.frmOvernight(HusbandBO_)
                frm.Text = "Parenting Days With Father"
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnParentingDays_M_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParentingDays_M.Click
        Try
            ' Same as the father button, but for the wife's overnight days.
            WifeBO_ = WorkSheetBO_.Wife
            Using frm As New ElbeZa.SupportAZ.GUI.Forms.frmOvernight(WifeBO_)
                frm.Text = "Parenting Days With Mother"
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cboPetitionerIs_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPetitionerIs.SelectedValueChanged
        ' SelectedValueChanged can fire while the combo's DataSource is set in the constructor,
        ' before GeneralInfoBO_ exists; the guard skips those calls.
        If Not GeneralInfoBO_ Is Nothing Then
            ' Plaintiff and Defendant disable the other-name box and Mediator enables it; any
            ' other value, including none, leaves it as it is.
            Select Case cboPetitionerIs.SelectedValue
                Case PetitionerIs.Plaintiff
                    txtOtherName.Enabled = False
                Case PetitionerIs.Defendant
                    txtOtherName.Enabled = False
                Case PetitionerIs.Mediator
                    txtOtherName.Enabled = True
            End Select

        End If
    End Sub

    ''' <summary>
    ''' One handler serves every numeric editor, so focusing any of them selects its whole value and
    ''' typing replaces it.
    ''' </summary>
    Private Sub Amt_OnFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles uneParentingDays_F.GotFocus, _
            uneParentingDays_M.GotFocus, _
            uneNumOfChildInOver12.GotFocus, _
            uneNumOfChildInThisGuidlines.GotFocus, _
            uneNumOfChildOtherCourtOrder_F.GotFocus, _
            uneNumOfChildOtherCourtOrder_M.GotFocus, _
            uneNumOfOtherRelChildren_F.GotFocus, _
            uneNumOfOtherRelChildren_M.GotFocus

        Try
            ' The call is late bound on sender, and any exception it raises is ignored, leaving
            ' focus unaffected.
            sender.SelectAll()
        Catch ex As Exception
        End Try

    End Sub

End Class
