' A user control that shows and edits the wife's personal details, her birth address, group health
' insurance and two employers by binding form controls to business objects held by the case
' manager. RefreshControl is the entry point. On its first call it gets the data provider from the
' plugin registrar and fills the locality and insurance-provider lookups once. On every call it
' re-reads the case manager's objects and rebinds every control. The date-of-birth picker uses
' Format and Parse handlers on its Checked binding to keep the BirthDate string in step with the
' calendar.
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.Plugin
Imports ElbeZa.SupportNY.Data

Namespace Controls
Public Class ucWifeInfo
    Implements ISupportNYControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Set lazily by the first RefreshControl call. Every other member that reads it assumes that
    ''' call has already happened.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager
    Private UnemancipatedchildDT_ As DataTable
    Private LocalityDT_ As DataTable
    Private InsProviderDT_ As DataTable

    'Properties
    Private WithEvents WifeInfoBO_ As WifeInfo
    Private WithEvents ChildrenInfoBO_ As CaseChildren

    'Bindings
    Private WithEvents dtWifeDobCheckBinder As Binding

#Region " ISupportNYControl Members "

    ''' <summary>
    ''' The lookups are loaded before MapScreenControls so that each combo's DataSource and
    ''' ValueMember are in place when its SelectedValue is bound. Later calls skip the lookups and
    ''' only rebind.
    ''' </summary>
    Public Sub RefreshControl() Implements ISupportNYControl.RefreshControl

        'Get the DataProvider
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), ElbeZa.SupportNY.Data.IDataProvider)
            LoadLocalityCombo()
            LoadInsProviderCombo()
        End If

        ' Runs on every refresh, so the controls follow whatever objects the case manager holds at
        ' that moment.
        MapScreenControls()
    End Sub

#End Region

#Region " UI manipulation "

    Private Sub LoadInsProviderCombo()
        ' Guarded so the provider list is fetched only once per control. If the provider returns
        ' Nothing, the combo is left without a data source.
        If InsProviderDT_ Is Nothing Then
            InsProviderDT_ = moDataProvider_.GetInsProvidedByList()
            If Not InsProviderDT_ Is Nothing Then
                With cboInsProvider_
                    .DataSource = InsProviderDT_
                    .DisplayMember = "Description"
                    .ValueMember = "InsProID"
                End With
            End If
        End If
    End Sub

    Private Sub MapScreenControls()

        ' The business objects are fetched again on each refresh rather than cached, so the
        ' bindings attach to the case manager's current objects.
        CaseManager_ = moDataProvider_.CaseManager
        WifeInfoBO_ = CaseManager_.WifeInfoBO
        ChildrenInfoBO_ = CaseManager_.ChildrenBO

        MapPartyControls()
        MapGrpInsuranceControls()
        MapEmp1Controls()
        MapEmp2Controls()

    End Sub

    ''' <summary>
    ''' Has no guard of its own. It is reached only from the one-time branch in RefreshControl.
    ''' </summary>
    Private Sub LoadLocalityCombo()
        LocalityDT_ = moDataProvider_.GetLocalityList
        If Not LocalityDT_ Is Nothing Then
            cboLocality.DataSource = LocalityDT_
            With cboLocality
                .DisplayMember = "Description"
                .ValueMember = "LocalityID"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each control clears its bindings before adding one, so repeated refreshes replace the old
    ''' binding instead of adding another to the same property, which would throw.
    ''' </summary>
    Private Sub MapPartyControls()

        With cboInsProvider_
            .DataBindings.Clear()
            ' This combo is bound to the children object, not the wife object. OnPropertyChanged
            ' writes the selected InsProID back as soon as the selection changes, whereas the text
            ' boxes below use the default update mode, which writes back on validation.
            .DataBindings.Add("SelectedValue", ChildrenInfoBO_, "InsProvidedBy", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtWife_FirstName
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "Name1")
        End With

        With txtWife_MiddleName
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "MiddleInitial")
        End With

        With txtWife_LastName
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "Name2")
        End With

        With txtWifeAddress1
            .DataBindings.Clear()
            ' Address fields bind to the nested Address object as it is at bind time. If
            ' WifeInfoBO_.Address is later replaced, these controls keep the old object until the
            ' next refresh.
            .DataBindings.Add("Text", WifeInfoBO_.Address, "Address1")
        End With

        With txtWifeAddress2
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_.Address, "Address2")
        End With

        With txtWifeCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_.Address, "City")
        End With

        With txtWifeState
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_.Address, "State")
        End With

        With mskWifeZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_.Address, "Zip")
        End With

        With cboLocality
            .DataBindings.Clear()
            ' Stores the selected LocalityID, which is the ValueMember set in LoadLocalityCombo,
            ' into Locality as soon as the selection changes.
            .DataBindings.Add("SelectedValue", WifeInfoBO_, "Locality", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtWifeCounty
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "County")
        End With

        With txtWifePhone1
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "Phone")
        End With

        With txtWifePhone2
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "Phone2")
        End With

        With txtWifeCellPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "CellPhone")
        End With

        With txtWifeFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "Fax")
        End With

        With txtWifeEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "Email")
        End With

        With dtWifeDob
            .DataBindings.Clear()

            ' Only the Checked state is bound directly. The picker's date is moved by the Format
            ' and Parse handlers of this binding.
            dtWifeDobCheckBinder = New Binding("Checked", WifeInfoBO_, "BirthDateExists")
            .DataBindings.Add(dtWifeDobCheckBinder)
        End With

        With mskSSN
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "SSN")
        End With

        With txtWifeMaidenName
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "MaidenName")
        End With

        With txtBirthAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_.BirthAddress, "Address1")
        End With

        With txtBirthAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_.BirthAddress, "Address2")
        End With

        With txtBirthCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_.BirthAddress, "City")
        End With

        With txtBirthState
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_.BirthAddress, "State")
        End With

        With mskBirthZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_.BirthAddress, "Zip")
        End With

        With txtWifeNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "Notes")
        End With

    End Sub

    Private Sub MapGrpInsuranceControls()

        ' The group insurance object is read once here, and all five bindings below share that
        ' same instance.
        Dim oGrpInsBO As GrpInsurance = WifeInfoBO_.GroupInsurance

        With txtGrpHealthPlan
            .DataBindings.Clear()
            .DataBindings.Add("Text", oGrpInsBO, "Plan")
        End With

        With txtAddress
            .DataBindings.Clear()
            .DataBindings.Add("Text", oGrpInsBO, "Address")
        End With

        With txtIDNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", oGrpInsBO, "ID_No")
        End With

        With txtPlanAdmin
            .DataBindings.Clear()
            .DataBindings.Add("Text", oGrpInsBO, "Administrator")
        End With

        With txtCoverageType
            .DataBindings.Clear()
            .DataBindings.Add("Text", oGrpInsBO, "CoverageType")
        End With


    End Sub

    Private Sub MapEmp1Controls()

        ' Employer1 and its Address are read when binding happens. An employer object swapped in
        ' later is picked up only by the next refresh.
        Dim oEmp1BO As Employer = WifeInfoBO_.Employer1

        With txtEmployer1Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp1BO, "Name1")
        End With

        With txtEmployer1Address1
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp1BO.Address, "Address1")
        End With

        With txtEmployer1Address2
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp1BO.Address, "Address2")
        End With

        With txtEmployer1City
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp1BO.Address, "City")
        End With

        With txtEmployer1State
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp1BO.Address, "State")
        End With

        With mskEmployer1Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp1BO.Address, "Zip")
        End With

        With txtEmployer1Phone1
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp1BO, "Phone")
        End With

        With txtEmployer1Phone2
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp1BO, "Phone2")
        End With

    End Sub

    Private Sub MapEmp2Controls()

        ' Same pattern as MapEmp1Controls, applied to the second employer's controls.
        Dim oEmp2BO As Employer = WifeInfoBO_.Employer2

        With txtEmployer2Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp2BO, "Name1")
        End With

        With txtEmployer2Address1
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp2BO.Address, "Address1")
        End With

        With txtEmployer2Address2
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp2BO.Address, "Address2")
        End With

        With txtEmployer2City
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp2BO.Address, "City")
        End With

        With txtEmployer2State
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp2BO.Address, "State")
        End With

        With mskEmployer2Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp2BO.Address, "Zip")
        End With

        With txtEmployer2Phone1
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp2BO, "Phone")
        End With

        With txtEmployer2Phone2
            .DataBindings.Clear()
            .DataBindings.Add("Text", oEmp2BO, "Phone2")
        End With

    End Sub

    'Custom date Formatting on Calendar and Checkbox
    Private Sub dtWifeDobCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtWifeDobCheckBinder.Format
        ' Format runs when BirthDateExists is pushed into Checked. e.Value is left alone, so
        ' Checked still gets the flag, and this handler also positions the calendar. BirthDate is
        ' converted with CDate, so it must parse as a date in the current culture.
        If WifeInfoBO_.BirthDateExists Then
            dtWifeDob.Value = CDate(WifeInfoBO_.BirthDate)
        Else
            ' With no birth date, the picker shows today. The round trip through ToShortDateString
            ' drops the time, so 3:45 PM today becomes midnight today.
            dtWifeDob.Value = CDate(System.DateTime.Today.ToShortDateString())
        End If
    End Sub

    ''' <summary>
    ''' Parse runs when the Checked state is written back. As in Format, e.Value is passed through
    ''' unchanged and BirthDate is set as a side effect.
    ''' </summary>
    Private Sub dtWifeDobCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtWifeDobCheckBinder.Parse
        If dtWifeDob.Checked Then
            ' Only the date part is kept, as a short date string in the current culture. For
            ' example, a picked 15 March 1980 becomes "3/15/1980" under an en-US culture.
            WifeInfoBO_.BirthDate = dtWifeDob.Value.ToShortDateString()
        Else
            ' Unchecking stores Date.MinValue in short date form, for example "1/1/0001" under
            ' en-US, rather than clearing the field.
            WifeInfoBO_.BirthDate = Date.MinValue.ToShortDateString()
        End If
    End Sub
#End Region

End Class
End Namespace
