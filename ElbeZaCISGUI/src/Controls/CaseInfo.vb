' Shows and edits the case-level details of one worksheet in a Windows Forms user control: docket
' number, county, party names, custodial side, child and overnight counts, notes, and a grid of
' worksheet alerts. The constructor loads the lookup combos through the data provider plugin and
' keeps the worksheet's case-info, party-group and shared objects, but nothing is bound to the
' screen until the host sets IsControlActive to True. That call runs MapScreenControls, which
' fetches the current case manager and rebinds every section. While the control is active, change
' events from the business objects call back into the same mapping methods. Buttons open the
' overnight, allocation and help dialogs, import children, and swap the custodial and
' non-custodial values.
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data

Namespace Controls
    Public Class CaseInfo : Implements ICISControl

        Public Event RefreshCaption()                 ' this to sync CIS caption with deafault worPKsheet 

#Region " Variables"
        ''' <summary>
        ''' Replaced on every MapScreenControls call, so code that reads it (county binding,
        ''' overnight allocation) sees the manager from the latest mapping.
        ''' </summary>
        Private CaseManager_ As CaseManager
        Private moDataProvider_ As IDataProvider
        ''' <summary>
        ''' Because these fields are WithEvents, assigning a new object to one moves its Handles
        ''' subscriptions from the old object to the new one.
        ''' </summary>
        Private WithEvents WorkSheetBO_ As Worksheet
        Private WithEvents CustodialBO_ As MainParty
        Private WithEvents NonCustodialBO_ As MainParty
        Private WithEvents DefendantInfoBO_ As DefendantInfo
        Private WithEvents PlaintiffInfoBO_ As PlaintiffInfo
        Private WithEvents CaseInfoBO_ As WorkSheetCaseInfo
        Private WithEvents GrpPartyBO_ As GrpParty
        Private TitleDT_ As DataTable
        Private CountyDT_ As DataTable
        Private WithEvents grpAttorney_ As grpAttorney
        Private WithEvents grdWarnings_ As Infragistics.Win.UltraWinGrid.UltraGrid
        Private WithEvents WarningBO_ As WarningData
        Private WithEvents WarningDataBinder_ As BindingSource
        Private WithEvents SharedBO_ As BO.Share
        ''' <summary>
        ''' Every business-object event handler below checks this flag, so an inactive control
        ''' ignores change notifications; activating it remaps everything, so nothing is missed.
        ''' </summary>
        Private IsControlActive_ As Boolean = False
#End Region

#Region " Constructor"
        Public Sub New(ByVal WorksheetBO As Worksheet)
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            If moDataProvider_ Is Nothing Then
                ' The provider must be set before the two combo loaders run, because both query
                ' it.
                moDataProvider_ = DirectCast(Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
                LoadCountyCombo()
                LoadPlaintiffIsCombo()
            End If

            ' The grid must exist before any mapping, since RefreshWarningGrid assigns its
            ' DataSource.
            InitWarningGrid()

            ' Instantite local BO
            WorkSheetBO_ = WorksheetBO
            ' These objects are fixed for the control's lifetime, so their event handlers stay
            ' wired to this worksheet's case info, party group and shared data.
            CaseInfoBO_ = WorksheetBO.CaseInfo
            GrpPartyBO_ = WorkSheetBO_.CustNonCustGrp
            SharedBO_ = WorkSheetBO_.Share
        End Sub
#End Region

#Region " Properties and Methods"
        Public Sub RefreshControl() Implements ICISControl.RefreshControl
            MapScreenControls()
        End Sub

        Public Property IsControlActive() As Boolean
            Get
                Return IsControlActive_
            End Get
            Set(ByVal Value As Boolean)
                ' Setting True remaps the screen even if the control was already active, so the
                ' host can use it to force a refresh.
                IsControlActive_ = Value
                If IsControlActive_ Then
                    RefreshControl()
                End If
            End Set
        End Property
#End Region

#Region "Private Methods"
        Private Sub InitWarningGrid()
            ' Removing any earlier grid first means a repeat call replaces the grid instead of
            ' stacking a second one in the panel.
            If pnlWarning_.Controls.Contains(grdWarnings_) Then
                pnlWarning_.Controls.Remove(grdWarnings_)
            End If

            grdWarnings_ = New Infragistics.Win.UltraWinGrid.UltraGrid
            InitReadOnlyGrid(grdWarnings_)

            pnlWarning_.Controls.Add(grdWarnings_)
            With grdWarnings_
                .DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
                .DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
                .DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                ' Filling the panel and moving to the front keeps the grid over any
                ' designer-placed children of the panel.
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub

        Private Sub LoadCountyCombo()
            ' The county list is queried only once; if the provider returns Nothing, the combo
            ' stays unbound and a later call would query again.
            If CountyDT_ Is Nothing Then
                CountyDT_ = moDataProvider_.GetCountyList()
                If Not CountyDT_ Is Nothing Then
                    cboCounty.DataSource = CountyDT_
                    With cboCounty
                        .DisplayMember = "Description"
                        .ValueMember = "CountyID"
                    End With
                End If
            End If
        End Sub

        Private Sub LoadPlaintiffIsCombo()
            If TitleDT_ Is Nothing Then
                TitleDT_ = moDataProvider_.GetPlaintiff_IsList()
                If Not TitleDT_ Is Nothing Then
                    cboPlaintiffIs.DataSource = TitleDT_
                    With cboPlaintiffIs
                        .DisplayMember = "Description"
                        .ValueMember = "Plaintiff_IsID"
                    End With
                End If
            End If
        End Sub

        ''' <summary>
        ''' The BindingSource is created once and reused; only its DataSource is switched to the
        ''' worksheet's current warning table.
        ''' </summary>
        Private Sub RefreshWarningGrid()
            If WarningDataBinder_ Is Nothing Then
                WarningDataBinder_ = New BindingSource
            End If

            ' Reassigning the WithEvents field also follows the worksheet if it has swapped in a
            ' new warning object.
            WarningBO_ = WorkSheetBO_.WarningBO
            WarningDataBinder_.DataSource = WarningBO_.WarningDT
            grdWarnings_.DataSource = WarningDataBinder_
            ' The host is told after every warning reload, including reloads started by child or
            ' party changes through MapChildrenInfo.
            RaiseEvent RefreshCaption()
        End Sub
        Private Sub MapScreenControls()
            ' The managers and party objects must be assigned first, because MapCaseInfoControls
            ' binds to grpAttorney_ and CaseManager_.AttorneyInfoBO.
            CaseManager_ = moDataProvider_.CaseManager()
            grpAttorney_ = CaseManager_.GroupAttorney
            DefendantInfoBO_ = CaseManager_.DefendantInfoBO
            PlaintiffInfoBO_ = CaseManager_.PlaintiffInfoBO

            ' Case info controls
            MapCaseInfoControls()

            MapChildrenInfo()
            MapDefaultControl()
            MapDefendantAddress()
            MapPlaintiffAddress()
        End Sub

        Private Sub MapDefendantAddress()
            With txtHusband_FirstName
                ' Clearing first is needed because WinForms throws when a second binding targets
                ' the same control property, and these mappers run again on every refresh event.
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "Name1")
            End With

            With txtHusband_MiddleName
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "MiddleInitial")
            End With

            With txtHusband_LastName
                .DataBindings.Clear()
                .DataBindings.Add("Text", DefendantInfoBO_, "Name2")
            End With
        End Sub
        Private Sub MapPlaintiffAddress()
            With txtWife_FirstName
                .DataBindings.Clear()
                .DataBindings.Add("Text", PlaintiffInfoBO_, "Name1")
            End With

            With txtWife_MiddleName
                .DataBindings.Clear()
                .DataBindings.Add("Text", PlaintiffInfoBO_, "MiddleInitial")
            End With

            With txtWife_LastName
                .DataBindings.Clear()
                .DataBindings.Add("Text", PlaintiffInfoBO_, "Name2")
            End With
        End Sub

        Private Sub MapCaseInfoControls()
            ' If the stored value is neither Plaintiff nor Defendant, neither option button is
            ' changed and both keep their previous state.
            Select Case CType(CaseInfoBO_.CustodialParentIs, Common.PlaintiffIs)
                Case Common.PlaintiffIs.Plaintiff
                    ' Checking a button raises its CheckedChanged handler, which writes the same
                    ' value back to CaseInfoBO_.
                    optPlaintiff.Checked = True
                Case Common.PlaintiffIs.Defendant
                    optDefendant.Checked = True
            End Select

            With txtDocketNo
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpAttorney_, "DocketNo")
            End With

            ' county
            With cboCounty
                .DataBindings.Clear()
                ' OnPropertyChanged pushes a new selection into the business object at once,
                ' without waiting for the combo to lose focus.
                .DataBindings.Add("SelectedValue", CaseManager_.AttorneyInfoBO, "CaseCounty", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Title
            With cboPlaintiffIs
                .DataBindings.Clear()
                .DataBindings.Add("SelectedValue", grpAttorney_, "PlaintiffIs", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With chkAutoAdjust
                .DataBindings.Clear()
                .DataBindings.Add("Checked", CaseInfoBO_, "AutomaticAdjust", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With txtNotes
                .DataBindings.Clear()
                ' This uses the default update mode, so note edits reach the business object only
                ' when the text box validates, usually on leaving it.
                .DataBindings.Add("Text", CaseInfoBO_, "Notes", False)
            End With

            With txtWorkSheetName
                .DataBindings.Clear()
                .DataBindings.Add("Text", WorkSheetBO_, "WorksheetName")
            End With
            ' The total overnights field binds to case info, while the per-party counts are bound
            ' in MapOvernightControls.
            MapNumericControl(uneNumOvernights_Total, CaseInfoBO_.NumOfOverNights_Total)
        End Sub

        Private Sub MapChildrenInfo()
            MapNumericControl(uneNumOfChildren, GrpPartyBO_.NumOfChildren)
            MapNumericControl(uneNumOfChildrenOver12, GrpPartyBO_.ChildrenOver12)
            MapNumericControl(uneTotalPPRPersons, CaseInfoBO_.NumOfPPR_Persons)
            uccNetIncomeOfOthers.MapScreenControls(CaseInfoBO_.NetIncomeOfOthers)

            MapOvernightControls()
            ' Reloading warnings here lets changes to children or overnights show their alerts
            ' straight away.
            RefreshWarningGrid()
        End Sub

        Private Sub MapNumericControl(ByVal uneCtrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor, ByVal NumericBO As CISNumericAmount)
            With uneCtrl
                .DataBindings.Clear()
                ' Only the Amount property of the numeric wrapper is bound; the editor text is
                ' written back on validation.
                .DataBindings.Add("Text", NumericBO, "Amount")
            End With
        End Sub

        Private Sub MapOvernightControls()
            ' The dialog buttons use these fields, so the parties they edit are the ones picked up
            ' by the last mapping.
            CustodialBO_ = WorkSheetBO_.Custodial
            NonCustodialBO_ = WorkSheetBO_.NonCustodial
            MapNumericControl(uneNumOvernights_CP, CustodialBO_.NumOfOverNights)
            MapNumericControl(uneNumOvernights_NCP, NonCustodialBO_.NumOfOverNights)
        End Sub

        Private Sub MapDefaultControl()
            With chkDefault
                .DataBindings.Clear()
                .DataBindings.Add("Checked", CaseInfoBO_, "IsDefault", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End Sub

        Private Sub btnOvernight_CP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOvernight_CP.Click
            Try
                ShowOvernightDialog(CustodialBO_, Income.LoadType.Custodial)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        Private Sub ShowOvernightDialog(ByVal ParentBO As ElbeZa.CIS.BO.MainParty, ByVal LoadFor As Income.LoadType)
            ' The Using block disposes the form once the modal dialog closes.
            Using overnightForm As New Forms.frmOvernight(ParentBO, LoadFor)
                overnightForm.ShowDialog()
            End Using
        End Sub

        Private Sub btnOvernight_NCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOvernight_NCP.Click
            Try
                ShowOvernightDialog(NonCustodialBO_, Income.LoadType.NonCustodial)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        Private Sub btnOrvernightAllocation__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrvernightAllocation_.Click
            Try
                Dim AllocatorForm As New frmOvernightAllocator
                With AllocatorForm
                    .ShowDialog()

                    ' Changes are applied only when the dialog sets ApplyOvernightChanges; closing
                    ' it any other way leaves the children's overnights unchanged.
                    If .ApplyOvernightChanges Then
                        CaseManager_.PartA.Children.ApplyOvernights(WorkSheetBO_)
                    End If
                End With
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        Private Sub optPlaintiff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPlaintiff.CheckedChanged
            ' CheckedChanged also fires for the button being unchecked, so the test keeps that
            ' event from writing a value.
            If optPlaintiff.Checked Then
                CaseInfoBO_.CustodialParentIs = Common.PlaintiffIs.Plaintiff
            End If
        End Sub

        Private Sub optDefendant_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDefendant.CheckedChanged
            If optDefendant.Checked Then
                CaseInfoBO_.CustodialParentIs = Common.PlaintiffIs.Defendant
            End If
        End Sub

        Private Sub CaseInfoBO__CustodialParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaseInfoBO_.CustodialParentChanged
            ' Like the other handlers below, this remaps only while the control is shown;
            ' activating it later remaps everything anyway.
            If IsControlActive Then
                MapCaseInfoControls()
            End If
        End Sub

        Private Sub CaseInfoBO__DefaultChanged(ByVal value As Boolean) Handles CaseInfoBO_.DefaultChanged
            Try
                If IsControlActive Then
                    MapDefaultControl()
                    ' The caption is refreshed only when this worksheet becomes the default, not
                    ' when the flag is cleared.
                    If value Then
                        RaiseEvent RefreshCaption()
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Custodial and non-custodial refresh requests share this handler because both only need
        ''' the child, overnight and warning sections remapped.
        ''' </summary>
        Private Sub MainPartyNeedRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustodialBO_.UserNeedRefresh, NonCustodialBO_.UserNeedRefresh
            If IsControlActive Then
                MapChildrenInfo()
            End If
        End Sub

        Private Sub SharedBO__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles SharedBO_.UserNeedRefresh
            If IsControlActive Then
                RefreshWarningGrid()
            End If
        End Sub

        Private Sub CaseInfoBO__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaseInfoBO_.UserNeedRefresh
            If IsControlActive Then
                MapCaseInfoControls()
            End If
        End Sub

        Private Sub GrpPartyBO__InvalidNumOfChildrenOver12Warning(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrpPartyBO_.InvalidNumOfChildrenOver12Warning
            If IsControlActive Then
                ' The business object raises the check; this control only shows the message, and
                ' only while it is visible.
                MessageBox.Show("# of Children Over 12 exceeds total # of Children", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Sub

        Private Sub GrpPartyBO__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrpPartyBO_.UserNeedRefresh
            If IsControlActive Then
                MapChildrenInfo()
            End If
        End Sub

        Private Sub WorkSheetBO__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles WorkSheetBO_.UserNeedRefresh
            If IsControlActive Then
                ' A worksheet-level refresh rebuilds every binding, including fetching the case
                ' manager again.
                MapScreenControls()
            End If
        End Sub

        Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
            Try
                Dim helpForm As New Forms.frmHelp(Forms.frmHelp.HelpType.AppIX_A)
                helpForm.ShowDialog()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        Private Sub Amt_OnFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneNumOfChildren.GotFocus, uneNumOfChildrenOver12.GotFocus, uneTotalPPRPersons.GotFocus, uneNumOvernights_CP.GotFocus, uneNumOvernights_NCP.GotFocus, uneNumOvernights_Total.GotFocus
            ' sender is typed Object, so SelectAll is resolved at run time on whichever numeric
            ' editor got focus.
            sender.SelectAll()
        End Sub

        Private Sub btnImportChildren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportChildren.Click
            GrpPartyBO_.ImportChildrenFromPartA()
            ' Rebinding after the import shows the imported counts and reloads the warnings that
            ' depend on them.
            MapChildrenInfo()
        End Sub

        Private Sub btnFlipCP_NCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlipCP_NCP.Click
            Dim msg As String

            msg = "This option will attempt to switch CP values with NCP values (income/deductions/expenses/ODD etc)." + vbCrLf
            msg += "Carefully review worksheets to ensure all required values got switched. Continue?"

            Try
                ' This runs before the confirmation prompt; if it throws, the message is shown in
                ' the Catch block and the flip is skipped.
                ValidateCISWorksheetMagicVersion()
                If MessageBox.Show(msg, "Flip CP Values with NCP", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Cursor.Current = Cursors.WaitCursor
                    WorkSheetBO_.FlipCP_NCP()
                End If
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Finally restores the normal cursor whether the flip succeeds, throws, or the
                ' user answers No.
                Cursor.Current = Cursors.Default
            End Try
        End Sub

        Private Sub grdWarnings__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdWarnings_.InitializeLayout

            With e.Layout.Bands(0)
                Dim col As Infragistics.Win.UltraWinGrid.UltraGridColumn
                ' Every column of the warning table starts hidden, so only the Description column
                ' set up below is shown.
                For Each col In .Columns
                    col.Hidden = True
                Next

                ' The layout depends on the warning table having a Description column.
                With .Columns("Description")
                    .Header.Caption = "Worksheet Alerts"
                    .Header.VisiblePosition = 0
                    .Hidden = False
                End With
            End With
        End Sub

        Private Sub grdWarnings__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdWarnings_.InitializeRow

            ' Only rows of the top band get colored; rows from any other band keep their
            ' appearance.
            Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand = grdWarnings_.DisplayLayout.Bands(0)

            ' make sure that we're initializing a row...
            '
            If e.Row.Band Is band Then
                ' Rows whose WarningType equals Warning turn red; any other type is set back to
                ' black, which matters when a row is initialized again after its values change.
                If e.Row.Cells("WarningType").Value = Common.WarningType.Warning Then
                    e.Row.Appearance.ForeColor = Color.Red
                Else
                    e.Row.Appearance.ForeColor = Color.Black
                End If
            End If
        End Sub

#End Region

    End Class
End Namespace
