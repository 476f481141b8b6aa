' Binds one release-track business object to the fields of this user control, so that edits reach
' the object as the user types. The constructor stores the object, then calls MapScreenControls.
' That method fills the two lookup combos once, sets which fields are enabled from the object's
' flags, and rebinds every field. The object's RefreshPayOffEntity and RefreshRecordingMoney
' events run that mapping again. The two date pickers bind only their Checked state to the
' object's "exists" flags. Their binding events copy the dates to and from the object as
' short-date strings. SaveToCache commits pending edits for the object's own bindings.
Imports ElbeZa.HUD.BO

Imports ElbeZa.HUD.Common

Public Class ucTrack
    Implements IRTrackControl

    ''' <summary>
    ''' Declared WithEvents, so assigning it in the constructor also hooks the two refresh events
    ''' handled near the end of the class.
    ''' </summary>
    Private WithEvents TrackBO_ As Track

    ''' <summary>
    ''' Lookup tables for the two combos, kept after the first load so that later remaps reuse them
    ''' instead of fetching again.
    ''' </summary>
    Private LenderFundTransTYpeDT_ As DataTable = Nothing
    Private LenderStateDT_ As DataTable = Nothing


#Region " ========== Constructor(s) =================================================================== "
    ''' <summary>
    ''' Constructor for class {ucTrack}
    ''' </summary>
    ''' <param name="TrackBO">Release Track BO</param>
    Public Sub New(ByVal TrackBO As Track)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetControlProperties()
        ' The object must be stored before RefreshControl runs, because MapScreenControls
        ' dereferences it on its first line.
        Me.TrackBO_ = TrackBO
        ' Map Screen Controls
        Me.RefreshControl(Nothing)
    End Sub
#End Region

    ''' <summary>
    ''' Runs the full remap; the BO.ReleaseTrack argument is not read here, and the constructor
    ''' passes Nothing.
    ''' </summary>
    Public Sub RefreshControl(ByVal _1099sBO As BO.ReleaseTrack) Implements IRTrackControl.RefreshControl
        Me.MapScreenControls()
    End Sub

    Private Sub SetControlProperties()

    End Sub


    Private Sub MapScreenControls()
        ' A non-blank confirmation ID disables the whole control; this method only ever sets
        ' Enabled to False.
        If TrackBO_.ConfirmationID.Trim.Length > 0 Then
            Me.Enabled = False
        End If
        Me.LoadLenderFundDisburseTypeCombo()
        Me.LoadStateCombo()

        ' These enabled states are worked out only when mapping runs, which is why the object's
        ' refresh events trigger a remap.
        Me.txtLienHolder.Enabled = Not TrackBO_.OrgLienHolderSameAsCurrentFlag

        Me.uceRecordingAmt.Enabled = TrackBO_.RecordingMoneyToValdaLor

        With Me.txtConfirmationNum
            ' Clearing first is needed because this method runs again on each refresh event, and
            ' WinForms rejects a second binding to the same control property.
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_, "ConfirmationID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtLienHolder
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_, "LienHolder", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtPayoffAddress1
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_.LienHolderAddress, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtPayoffAddress2
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_.LienHolderAddress, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtPayoffCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_.LienHolderAddress, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboPayoffState
            .DataBindings.Clear()
            ' When nothing is selected, SelectedValue is null and the address State receives an
            ' empty string instead.
            .DataBindings.Add(New Binding("SelectedValue", TrackBO_.LienHolderAddress, "State", False, DataSourceUpdateMode.OnPropertyChanged) With {.DataSourceNullValue = ""})
        End With

        With Me.mskPayoffZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_.LienHolderAddress, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtpLienDate
            .DataBindings.Clear()
            ' Only the checkbox state is bound to LienDateExists; the Format and Parse handlers
            ' below move the date itself.
            dtLienDtCheckBinder = New System.Windows.Forms.Binding("Checked", TrackBO_, "LienDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtLienDtCheckBinder)
        End With

        With Me.txtVolume
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_, "Volume", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtPage
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_, "Page", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtDocumentNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_, "DocumentNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtAssignInfo
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_, "AssignInfo", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtpPayoffDate
            .DataBindings.Clear()
            dtPayoffDtCheckBinder = New System.Windows.Forms.Binding("Checked", TrackBO_, "PayoffDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtPayoffDtCheckBinder)
        End With

        With Me.txtPayoffEntity
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_, "PayoffEntity", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.ucePayoffAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", TrackBO_, "PayoffAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtLoanNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_, "LoanNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.chkRecordMoneyToES
            .DataBindings.Clear()
            .DataBindings.Add("Checked", TrackBO_, "RecordingMoneyToValdaLor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uceRecordingAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", TrackBO_, "RecordingAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.chkSameAsLienHolder
            .DataBindings.Clear()
            .DataBindings.Add("Checked", TrackBO_, "OrgLienHolderSameAsCurrentFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboLenderFundDisburseType
            .DataBindings.Clear()
            ' With no selection, FundToLenderViaID receives 0 rather than null. Both combos are
            ' loaded above before their SelectedValue bindings are added, so a data source exists
            ' when the bindings take effect.
            .DataBindings.Add(New Binding("SelectedValue", TrackBO_, "FundToLenderViaID", False, DataSourceUpdateMode.OnPropertyChanged) With {.DataSourceNullValue = 0})
        End With

        With Me.txtAddInfoNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", TrackBO_, "AdditionalInfo", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub LoadStateCombo()
        ' Loads and attaches the list only on the first call; later remaps keep the existing data
        ' source and selection list.
        If LenderStateDT_ Is Nothing Then
            LenderStateDT_ = Common.Get1099sStateList(False)

            With cboPayoffState
                .DataSource = LenderStateDT_
                .DisplayMember = "StateID"
                .ValueMember = "StateID"
            End With
        End If
    End Sub
    Private Sub LoadLenderFundDisburseTypeCombo()
        If LenderFundTransTYpeDT_ Is Nothing Then
            LenderFundTransTYpeDT_ = Common.GetLenderFundTransferTypeList()

            ' If the lookup returns Nothing, the combo is left without a data source and the field
            ' stays Nothing, so the next remap tries the load again.
            If LenderFundTransTYpeDT_ IsNot Nothing Then
                Me.cboLenderFundDisburseType.DataSource = LenderFundTransTYpeDT_

                With Me.cboLenderFundDisburseType
                    .DisplayMember = "Description"
                    .ValueMember = "LFTTID"
                End With
            End If

        End If
    End Sub
    ''' <summary>
    ''' WithEvents lets the handlers below attach to whichever Binding object the latest remap
    ''' created.
    ''' </summary>
    Private WithEvents dtLienDtCheckBinder As System.Windows.Forms.Binding
    ''' <summary>
    ''' Runs when the binding pushes LienDateExists into the checkbox; e.Value is left alone. As a
    ''' side effect, the picker shows the stored LienDate string converted by CDate, or today's date
    ''' when no lien date exists.
    ''' </summary>
    Private Sub dtLienDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtLienDtCheckBinder.Format
        If TrackBO_.LienDateExists Then
            Me.dtpLienDate.Value = CDate(TrackBO_.LienDate)
        Else
            Me.dtpLienDate.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub
    ''' <summary>
    ''' Runs when the checkbox state flows back to LienDateExists. A checked picker showing 3 March
    ''' stores that date as a short-date string. An unchecked picker stores Date.MinValue's
    ''' short-date string instead.
    ''' </summary>
    Private Sub dtLienDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtLienDtCheckBinder.Parse
        If Me.dtpLienDate.Checked Then
            TrackBO_.LienDate = Me.dtpLienDate.Value.ToShortDateString
        Else
            TrackBO_.LienDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    Private WithEvents dtPayoffDtCheckBinder As System.Windows.Forms.Binding
    ''' <summary>
    ''' Same scheme as the lien date handlers, applied to PayoffDateExists and PayoffDate.
    ''' </summary>
    Private Sub dtPayoffDtCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPayoffDtCheckBinder.Format
        If TrackBO_.PayoffDateExists Then
            Me.dtpPayoffDate.Value = CDate(TrackBO_.PayoffDate)
        Else
            Me.dtpPayoffDate.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub
    ''' <summary>
    ''' Checked stores the picker's date as a short-date string; unchecked stores Date.MinValue's
    ''' short-date string.
    ''' </summary>
    Private Sub dtPayoffDtCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtPayoffDtCheckBinder.Parse
        If Me.dtpPayoffDate.Checked Then
            TrackBO_.PayoffDate = Me.dtpPayoffDate.Value.ToShortDateString
        Else
            TrackBO_.PayoffDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    Friend Sub SaveToCache()
        ' Ends the current edit for bindings whose source is TrackBO_ itself; the address fields
        ' bind to LienHolderAddress, which has its own binding manager.
        BindingContext(TrackBO_).EndCurrentEdit()
    End Sub

    Private Sub IRTrackControl_SaveToCache() Implements IRTrackControl.SaveToCache
        SaveToCache()
    End Sub

    ''' <summary>
    ''' Both refresh events rerun the full mapping, which updates the enabled states and rebuilds
    ''' every binding.
    ''' </summary>
    Private Sub TrackBO__RefreshPayOffEntity() Handles TrackBO_.RefreshPayOffEntity
        Me.MapScreenControls()
    End Sub

    Private Sub TrackBO__RefreshRecordingMoney() Handles TrackBO_.RefreshRecordingMoney
        Me.MapScreenControls()
    End Sub

    ''' <summary>
    ''' Shows fixed guidance on entering assignment details; it does not read or change the object.
    ''' </summary>
    Private Sub btnAssignHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAssignHelp.Click
        Dim msg As String
        msg = "If lien has been reassigned, from title binder, provide information about Lender Name," & System.Environment.NewLine & _
        "Date of Assignment, Volume, Page/Instrument#/Misc Info for EACH assignment."

        MessageBox.Show(msg, "Release Track Order", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
