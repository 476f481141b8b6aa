' Edits one case's data on a user control. On first load it gets a data provider plugin and fills
' every lookup combo from it. It then binds the screen's text boxes, pickers and combos to the
' provider's current case manager through one shared BindingSource, and each binding writes back
' on every property change, so edits reach the case object as they are typed. RefreshControl
' repeats only the binding step, against whatever case manager the provider now returns. The
' custody radio buttons are kept in step with the case's worksheet type by hand, both when mapping
' and whenever an overnight count changes, and the dependant combos show a child tax credit notice
' when the user commits a choice.
Imports ElbeZa.CDF.[Enum]
Imports ElbeZa.CDF.BO

Namespace Controls
Public Class CaseInfo
    Inherits System.Windows.Forms.UserControl
    Implements ICDFControl

#Region " Private Members "

    ''' <summary>
    ''' Set on first Load and then used by every lookup loader and by MapScreenControls; while it is
    ''' Nothing, the control has not loaded.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.CDF.Data.IDataProvider

#End Region

    ''' <summary>
    ''' One BindingSource for the control's lifetime; every binding below goes through it, and only
    ''' its DataSource is swapped when a new case manager arrives.
    ''' </summary>
    Private WithEvents CaseDataBinder_ As BindingSource
    ''' <summary>
    ''' The case being edited, replaced on each MapScreenControls; the radio handlers, the overnight
    ''' handler and the dependant notice read and write it directly rather than through the
    ''' bindings.
    ''' </summary>
    Private CaseManager_ As CaseManager

#Region " Load Screen"

    ''' <summary>
    ''' The order matters: the combos get their DataSource, DisplayMember and ValueMember before
    ''' MapScreenControls binds their SelectedValue, so a bound ID can be matched to a list row when
    ''' the binding first reads the case.
    ''' </summary>
    Private Sub CaseInfo_Load(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles MyBase.Load

        ' A Nothing provider marks the first load, so the plugin lookup and all lookup lists are
        ' fetched once, while the bindings are rebuilt on every pass.
        If moDataProvider_ Is Nothing Then

            ' The plugin is found by this key in the Registrar singleton, and the returned object
            ' is held as the IDataProvider used everywhere else.
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider")
            LoadTaxStateCombo()
            LoadTaxYearCombo()
            LoadPayorStatusCombo()
            LoadTaxFilingStatusCombo()
            LoadAdditionDedCombo()
            LoadGender()
        End If
        MapScreenControls()
    End Sub

#End Region

#Region " ICDFControl Members "


    ''' <summary>
    ''' Fill control values by current data in the database
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub RefreshControl() Implements ICDFControl.RefreshControl
        ' Rebuilds the bindings only; the lookup lists stay as first loaded. It relies on the
        ' provider set by the Load handler, since MapScreenControls calls into it straight away.
        MapScreenControls()
    End Sub

#End Region


#Region " Load Combos "

    Private Sub LoadTaxStateCombo()

        With Me.cboReceiverTaxState
            Dim lodvLookupValue As ElbeZa.CDF.BO.BODataView
            lodvLookupValue = moDataProvider_.GetStates()
            ' States and tax years bind the DataTable. The other lookups bind their table itself.
            .DataSource = lodvLookupValue.DataTable
            .DisplayMember = "ShortDescription"
            ' SelectedValue of the state combos is a StateID, which MapScreenControls binds to
            ' ReceiverStateID here and PayorStateID below.
            .ValueMember = "StateID"
        End With

        With Me.cboPayorTaxState
            Dim lodvLookupValue As ElbeZa.CDF.BO.BODataView
            lodvLookupValue = moDataProvider_.GetStates()
            .DataSource = lodvLookupValue.DataTable
            .DisplayMember = "ShortDescription"
            .ValueMember = "StateID"
        End With

    End Sub

    Private Sub LoadTaxYearCombo()

        With Me.cboCaseYear
            Dim lodvLookupValue As ElbeZa.CDF.BO.BODataView
            lodvLookupValue = moDataProvider_.GetTaxYears()
            .DataSource = lodvLookupValue.DataTable
            ' The year column is both shown and stored, so the value bound to CaseYearID is the
            ' year itself, which the dependant notice later prints after "For Year".
            .DisplayMember = "YearYear"
            .ValueMember = "YearYear"
        End With

    End Sub

    Private Sub LoadGender()

        With Me.cboPayorGender
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetGender()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            ' SelectedValue is the GEN column, so PayorGender and ReceiverGender hold those codes
            ' rather than the description text.
            .ValueMember = "GEN"
        End With

        With Me.cboReceiverGender
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetGender()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "GEN"
        End With
    End Sub

    Private Sub LoadTaxFilingStatusCombo()

        With Me.cboPayorFilingStatus
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetTaxFilingStatusList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            ' TFSID becomes the value written to the case's PayorTaxFillingStatusID and
            ' ReceiverTaxFillingStatusID.
            .ValueMember = "TFSID"
        End With

        With Me.cboReceiverFilingStatus
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetTaxFilingStatusList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "TFSID"
        End With
    End Sub

    Private Sub LoadPayorStatusCombo()

        With Me.cboPayorStatus
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetPayorStatusList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            ' PSID is the value bound to PayorStatusID.
            .ValueMember = "PSID"
        End With
    End Sub

    ''' <summary>
    ''' Every combo filled here takes the same addition-deduction number list with ADNID as its
    ''' value, so the age, blind, disable, education, other and dependant properties of both parties
    ''' all hold ADNID values from one table.
    ''' </summary>
    Private Sub LoadAdditionDedCombo()

        With Me.cboPayorAge
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetAdditionDeductionNumberList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "ADNID"
        End With

        With Me.cboReceiverAge
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetAdditionDeductionNumberList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "ADNID"
        End With

        With Me.cboPayorBlind
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetAdditionDeductionNumberList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "ADNID"
        End With

        With Me.cboReceiverBlind
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetAdditionDeductionNumberList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "ADNID"
        End With

        With Me.cboPayorDisable
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetAdditionDeductionNumberList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "ADNID"
        End With

        With Me.cboReceiverDisable
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetAdditionDeductionNumberList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "ADNID"
        End With

        With Me.cboPayorEducation
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetAdditionDeductionNumberList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "ADNID"
        End With

        With Me.cboReceiverEducation
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetAdditionDeductionNumberList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "ADNID"
        End With

        With Me.cboPayorOther
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetAdditionDeductionNumberList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "ADNID"
        End With

        With Me.cboReceiverOther
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetAdditionDeductionNumberList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "ADNID"
        End With

        With Me.cboPayorDependant
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetAdditionDeductionNumberList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "ADNID"
        End With

        With Me.cboReceiverDependant
            Dim lodvLookupValue As DataTable
            lodvLookupValue = moDataProvider_.GetAdditionDeductionNumberList()
            .DataSource = lodvLookupValue
            .DisplayMember = "Description"
            .ValueMember = "ADNID"
        End With



    End Sub

#End Region

#Region " Map Screen Controls "

    ''' <summary>
    ''' Runs on every Load and every RefreshControl, so each control's bindings are cleared before
    ''' being added. WinForms throws when a second binding targets the same control property.
    ''' Clearing also drops the old Binding objects with their Parse handlers, so those are never
    ''' attached twice.
    ''' </summary>
    Private Sub MapScreenControls()

        ' Fetched fresh on each call, so a refresh follows whatever case the provider holds now.
        CaseManager_ = moDataProvider_.CaseManager()

        If CaseDataBinder_ Is Nothing Then
            CaseDataBinder_ = New BindingSource()
        End If

        ' A single object rather than a list as DataSource makes the BindingSource expose that one
        ' object as its current item, so each data member below names a property of CaseManager_.
        CaseDataBinder_.DataSource = CaseManager_

        With CaseManager_.DefaultSettingsBO
            ' The child support group is shown only when the default setting converts to True; its
            ' bindings are still made while it is hidden.
            grpChildSupport.Visible = CBool(.DefaultSyncCIS)
        End With


        'Case Info
        With Me.txtDocketNum
            .DataBindings.Clear()
            ' Formatting is off and the mode is OnPropertyChanged, so each change of the text is
            ' written into the case at once instead of waiting for validation.
            .DataBindings.Add("Text", CaseDataBinder_, "DocketNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFileNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "FileNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboPayorStatus
            .DataBindings.Clear()
            ' This SelectedValue binding works because the combo's ValueMember was set in the Load
            ' handler first; the case property holds the PSID value, not the list row.
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "PayorStatusID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtMarriage
            .DataBindings.Clear()
            .DataBindings.Add("Value", CaseDataBinder_, "MarriageDate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtPayorName
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "PayorName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtReceiverName
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "ReceiverName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboPayorGender
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "PayorGender", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboReceiverGender
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "ReceiverGender", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.udtPayorDOB
            .DataBindings.Clear()
            .DataBindings.Add("Value", CaseDataBinder_, "PayorDOB", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.udtReceiverDOB
            .DataBindings.Clear()
            .DataBindings.Add("Value", CaseDataBinder_, "ReceiverDOB", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.cboCaseYear
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "CaseYearID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboPayorTaxState
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "PayorStateID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboReceiverTaxState
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "ReceiverStateID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboPayorFilingStatus
            .DataBindings.Clear()
            ' These data member strings must keep exactly the spelling of the CaseManager_
            ' properties they name; changing a string without the property breaks that binding.
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "PayorTaxFillingStatusID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboReceiverFilingStatus
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "ReceiverTaxFillingStatusID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboPayorDependant
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "PayorNumDepandent", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboReceiverDependant
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "ReceiverNumDepandent", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboPayorAge
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "PayorAge", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboReceiverAge
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "ReceiverAge", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboPayorBlind
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "PayorBlind", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboReceiverBlind
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "ReceiverBlind", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboPayorDisable
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "PayorDisable", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboReceiverDisable
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "ReceiverDisable", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboPayorEducation
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "PayorEducation", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboReceiverEducation
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "ReceiverEducation", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboPayorOther
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "PayorOther", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboReceiverOther
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", CaseDataBinder_, "ReceiverOther", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtCaseNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "CaseNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtNameNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "NameNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtGenderNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "GenderNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtDOBNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "DOBNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFilingStateNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "TFSNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFilingStatusNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "FillingNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtNumDependentNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "DependentsNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtAgeNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "AgeNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtBlindNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "BlindNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtDisableNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "DisableNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtEducationNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "EduNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtOthersNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseDataBinder_, "OthersNotes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        'Child support
        With mskNumChildrenBelow12
            .DataBindings.Clear()
            ' Parse runs when the text is converted back for the case; hooking Count_Parse makes a
            ' cleared box send 0. The handler belongs to this new Binding and goes away with it at
            ' the next Clear.
            AddHandler .DataBindings.Add("Text", CaseDataBinder_, "NumChildrenBelow12", False, DataSourceUpdateMode.OnPropertyChanged).Parse, AddressOf Count_Parse
        End With

        With mskChildrenBetween12And17
            .DataBindings.Clear()
            AddHandler .DataBindings.Add("Text", CaseDataBinder_, "ChildrenBetween12And17", False, DataSourceUpdateMode.OnPropertyChanged).Parse, AddressOf Count_Parse
        End With

        ' The three overnight boxes also raise the TextChanged handler that re-reads the other
        ' counts and resyncs the custody buttons.
        With mskPOverNights
            .DataBindings.Clear()
            AddHandler .DataBindings.Add("Text", CaseDataBinder_, "PayorOverNights", False, DataSourceUpdateMode.OnPropertyChanged).Parse, AddressOf Count_Parse
        End With

        With mskROverNights
            .DataBindings.Clear()
            AddHandler .DataBindings.Add("Text", CaseDataBinder_, "ReceiverOverNights", False, DataSourceUpdateMode.OnPropertyChanged).Parse, AddressOf Count_Parse
        End With

        With mskTotOverNights
            .DataBindings.Clear()
            AddHandler .DataBindings.Add("Text", CaseDataBinder_, "TotalOverNights", False, DataSourceUpdateMode.OnPropertyChanged).Parse, AddressOf Count_Parse
        End With

        ' These controls bind Value rather than Text, so the case receives the control's value,
        ' not its display text.
        With ucePHealthExp
            .DataBindings.Clear()
            .DataBindings.Add("Value", CaseDataBinder_, "PayorPaidHealthExp", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceRHealthExp
            .DataBindings.Clear()
            .DataBindings.Add("Value", CaseDataBinder_, "ReceiverPaidHealthExp", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With ucePChildExp
            .DataBindings.Clear()
            .DataBindings.Add("Value", CaseDataBinder_, "PayorPaidChildExp", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceRChildExp
            .DataBindings.Clear()
            .DataBindings.Add("Value", CaseDataBinder_, "ReceiverPaidChildExp", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With optShared
            .DataBindings.Clear()
            ' Only Enabled is bound for the shared button, and the case supplies it; its Checked
            ' state is set by MapWSTypeControls instead.
            .DataBindings.Add("Enabled", CaseDataBinder_, "EnableShare", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Called last, once the new case is bound, so the buttons show its worksheet type.
        MapWSTypeControls()

    End Sub

    Private Sub MapWSTypeControls()
        ' Any other worksheet type leaves both buttons as they were. Setting Checked raises the
        ' matching CheckedChanged handler, which writes the same type back to the case.
        Select Case CaseManager_.WorkSheetType
            Case CDFEnum.WorkSheetType.SoleCustody
                optSole.Checked = True
            Case CDFEnum.WorkSheetType.SharedCustody
                optShared.Checked = True
        End Select
    End Sub
#End Region

    Private Sub optSole_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSole.CheckedChanged
        ' CheckedChanged also fires when a button is cleared; this test lets only the newly
        ' checked button set the type.
        If optSole.Checked Then
            CaseManager_.WorkSheetType = CDFEnum.WorkSheetType.SoleCustody
        End If
    End Sub

    Private Sub optShared_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShared.CheckedChanged
        ' Same rule as the sole button: only the checked state writes SharedCustody into the case.
        If optShared.Checked Then
            CaseManager_.WorkSheetType = CDFEnum.WorkSheetType.SharedCustody
        End If
    End Sub

    ''' <summary>
    ''' A cleared count (children, overnights) is 0 for the case; the box stays as typed (the empty
    ''' text is no Int32).
    ''' </summary>
    Private Sub Count_Parse(ByVal sender As Object, ByVal e As ConvertEventArgs)
        ' VB string comparison treats Nothing as equal to "", so a Nothing value also becomes 0;
        ' any other value passes on to the binding's normal conversion to the property type.
        If CStr(e.Value) = "" Then e.Value = 0
    End Sub

    ''' <summary>
    ''' Re-syncs the radio buttons with CaseManager_.WorkSheetType whenever an overnight count is
    ''' edited. The count typed is written first (this runs before its binding does), then the
    ''' other counts and the shared button the case derives from it are read again (not the box being
    ''' typed in): Mono's BindingSource reads no other binding again when one writes.
    ''' </summary>
    Private Sub mskROverNights_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskROverNights.TextChanged, mskPOverNights.TextChanged, mskTotOverNights.TextChanged
        ' Example: typing in mskPOverNights puts its bindings first, so PayorOverNights is updated
        ' before the receiver and total boxes and optShared.Enabled are read back from the case. A
        ' read that changes another box's text raises this handler again with that box as sender.
        For Each Bound As Binding In New Control() {sender, mskPOverNights, mskROverNights, mskTotOverNights, optShared}.SelectMany(Function(c) c.DataBindings.Cast(Of Binding)())
            If Bound.Control Is sender Then Bound.WriteValue() Else If Not Bound.Control.Focused Then Bound.ReadValue()
        Next
        ' The counts just written may change the case's worksheet type, so the radio buttons are
        ' set again from it.
        MapWSTypeControls()
    End Sub

    Private Sub uceControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceRHealthExp.GotFocus, uceRChildExp.GotFocus, ucePHealthExp.GotFocus, ucePChildExp.GotFocus
        Try
            ' sender is typed Object, so SelectAll is resolved at run time; the empty Catch
            ' swallows any failure and focus goes on without a selection.
            sender.SelectAll()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted is raised only for a user's choice, not when a binding or code sets
    ''' SelectedValue, so mapping and refresh never show this notice.
    ''' </summary>
    Private Sub cboReceiverDependant_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPayorDependant.SelectionChangeCommitted, cboReceiverDependant.SelectionChangeCommitted
        Try
            ' The & operator turns the year and amount into their default text with no currency
            ' formatting, so an amount of 1000 reads "$1000/child".
            Dim ColumnMSG As String = "For qualified dependant children, ensure to enter Federal Tax Credit in Federal Tax Section." & vbCrLf & "For Year " & CaseManager_.CaseYearID & ", child tax credit is $" & CaseManager_.ChildTaxCreditAmount & "/child. High income phase outs apply."

            MessageBox.Show(ColumnMSG, "Child tax credit", MessageBoxButtons.OK)
        Catch ex As Exception
            ' Any exception while reading the case values or showing the notice is shown in an
            ' error box instead of escaping the event.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Class
End Namespace
