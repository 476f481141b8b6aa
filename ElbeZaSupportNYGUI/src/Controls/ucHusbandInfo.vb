' Binds a WinForms user control to the current case's husband record: his home and birth
' addresses, group insurance and two employers, plus one insurance-provider field kept on the
' case's children record. On the first RefreshControl call it gets the data provider from the
' registrar and fills the locality and insurance-provider combo lists. Every call then reads the
' case manager's current business objects and rebuilds all bindings. Each Map routine clears a
' control's bindings before adding new ones, so repeated refreshes replace them rather than stack
' them. The date-of-birth picker binds only its checkbox and moves the date itself through that
' binding's Format and Parse events.
Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.BO

Namespace Controls
Partial Public Class ucHusbandInfo
    Inherits System.Windows.Forms.UserControl
    Implements ISupportNYControl

    ''' <summary>
    ''' Can be called repeatedly: the provider null check limits one-time setup to the first call.
    ''' The combo lists are filled before MapScreenControls, so their SelectedValue bindings are
    ''' added to combos that already have a data source.
    ''' </summary>
    Public Sub RefreshControl() Implements ISupportNYControl.RefreshControl
        If moDataProvider_ Is Nothing Then
            ' The provider is looked up by its type-name key, and the assignment casts the result
            ' to IDataProvider.
            moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider")
            LoadLocalityCombo()
            LoadInsProviderCombo()
        End If

        MapScreenControls()
    End Sub

    ''' <summary>
    ''' The InsProviderDT_ check means the list is fetched at most once; if the provider returns
    ''' Nothing, the combo is left without a data source.
    ''' </summary>
    Private Sub LoadInsProviderCombo()
        If InsProviderDT_ Is Nothing Then
            InsProviderDT_ = moDataProvider_.GetInsProvidedByList()
            If (Not InsProviderDT_ Is Nothing) Then
                With Me.cboInsProvider_
                    .DataSource = InsProviderDT_
                    ' Shows each row's Description while SelectedValue carries InsProID, the value
                    ' that the binding in MapPartyControls writes to InsProvidedBy.
                    .DisplayMember = "Description"
                    .ValueMember = "InsProID"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads CaseManager from the provider on every call instead of caching it, so a refresh picks
    ''' up whichever business objects the provider currently holds.
    ''' </summary>
    Private Sub MapScreenControls()
        CaseManager_ = moDataProvider_.CaseManager

        Me.HusbandInfoBO_ = CaseManager_.HusbandInfoBO
        Me.ChildrenInfoBO_ = CaseManager_.ChildrenBO

        ' Party bindings need HusbandInfoBO_ and ChildrenInfoBO_ assigned first; the other three
        ' map routines read sub-objects from HusbandInfoBO_ directly.
        MapPartyControls()
        MapGrpInsuranceControls()
        MapEmp1Controls()
        MapEmp2Controls()
    End Sub

    ''' <summary>
    ''' Has no cache check of its own, unlike LoadInsProviderCombo; it runs once because
    ''' RefreshControl calls it only when the provider is first obtained.
    ''' </summary>
    Private Sub LoadLocalityCombo()
        LocalityDT_ = moDataProvider_.GetLocalityList()
        If (Not LocalityDT_ Is Nothing) Then
            Me.cboLocality.DataSource = LocalityDT_
            With Me.cboLocality
                .DisplayMember = "Description"
                .ValueMember = "LocalityID"
            End With
        End If
    End Sub

#Region " PartyBase Controls "
    Private UnemancipatedchildDT_ As DataTable
    Private LocalityDT_ As DataTable
    Private InsProviderDT_ As DataTable

    Private WithEvents HusbandInfoBO_ As HusbandInfo
    Private WithEvents ChildrenInfoBO_ As CaseChildren

    ''' <summary>
    ''' Each control's DataBindings are cleared first because WinForms throws when a second binding
    ''' targets the same control property, which would otherwise happen on every refresh after the
    ''' first.
    ''' </summary>
    Private Sub MapPartyControls()
        ' ----- Grp insurance
        With Me.cboInsProvider_
            .DataBindings.Clear()
            ' This combo writes to the children business object, not the husband one.
            ' OnPropertyChanged pushes each selection change at once instead of waiting for the
            ' control to validate.
            .DataBindings.Add("SelectedValue", ChildrenInfoBO_, "InsProvidedBy", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtHusband_FirstName
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "Name1")
        End With

        With Me.txtHusband_MiddleName
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "MiddleInitial")
        End With

        With Me.txtHusband_LastName
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "Name2")
        End With

        With Me.txtHusbandAddress1
            .DataBindings.Clear()
            ' Address fields bind to the Address sub-object as it exists at mapping time; if the
            ' husband record later replaces that object, only another RefreshControl rebinds to
            ' it.
            .DataBindings.Add("Text", HusbandInfoBO_.Address, "Address1")
        End With

        With Me.txtHusbandAddress2
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_.Address, "Address2")
        End With

        With Me.txtHusbandCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_.Address, "City")
        End With

        With Me.txtHusbandState
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_.Address, "State")
        End With

        With Me.mskHusbandZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_.Address, "Zip")
        End With

        With Me.cboLocality
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", HusbandInfoBO_, "Locality", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtHusbandCounty
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "County")
        End With
        With Me.txtHusbandPhone1
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "Phone")
        End With

        With Me.txtHusbandPhone2
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "Phone2")
        End With

        With Me.txtHusbandCellPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "CellPhone")
        End With

        With Me.txtHusbandFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "Fax")
        End With

        With Me.txtHusbandEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "Email")
        End With

        With Me.dtHusbandDob
            .DataBindings.Clear()
            ' Only Checked is bound. The picker's Value is set by the Format and Parse handlers
            ' below, which is why this Binding is held in a WithEvents field.
            dtHusbandDobCheckBinder = New Binding("Checked", Me.HusbandInfoBO_, "BirthDateExists")
            .DataBindings.Add(dtHusbandDobCheckBinder)
        End With

        With Me.mskSSN
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "SSN")
        End With

        With Me.txtBirthAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_.BirthAddress, "Address1")
        End With

        With Me.txtBirthAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_.BirthAddress, "Address2")
        End With

        With Me.txtBirthCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_.BirthAddress, "City")
        End With

        With Me.txtBirthState
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_.BirthAddress, "State")
        End With

        With Me.mskBirthZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_.BirthAddress, "Zip")
        End With

        With Me.txtHusbandNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "Notes")
        End With
    End Sub

    Private WithEvents dtHusbandDobCheckBinder As Binding
    ''' <summary>
    ''' Runs when BirthDateExists is pushed to the checkbox. It leaves e.Value alone, so Checked
    ''' still receives the flag, while the handler loads the date as a side effect. With no date,
    ''' the picker shows today, assigned as a short date string and converted back to a Date.
    ''' </summary>
    Private Sub dtHusbandDobCheckBinder_Format(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtHusbandDobCheckBinder.Format
        If Me.HusbandInfoBO_.BirthDateExists Then
            Me.dtHusbandDob.Value = Me.HusbandInfoBO_.BirthDate
        Else
            Me.dtHusbandDob.Value = DateTime.Today.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Runs when the checkbox state is written back to BirthDateExists, and also stores the picker
    ''' date as a short date string. For example, an unchecked box stores DateTime.MinValue's short
    ''' date text as BirthDate, and BirthDateExists receives False.
    ''' </summary>
    Private Sub dtHusbandDobCheckBinder_Parse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtHusbandDobCheckBinder.Parse
        If Me.dtHusbandDob.Checked Then
            Me.HusbandInfoBO_.BirthDate = dtHusbandDob.Value.ToShortDateString
        Else
            Me.HusbandInfoBO_.BirthDate = DateTime.MinValue.ToShortDateString
        End If
    End Sub

#End Region

#Region "GroupInsurance Controls"
    Private Sub MapGrpInsuranceControls()
        ' Bindings attach to this GrpInsurance instance, so the group fields track the insurance
        ' object the husband record held when mapping ran.
        Dim grpInsurance As GrpInsurance = Me.HusbandInfoBO_.GroupInsurance

        Me.txtGrpHealthPlan.DataBindings.Clear()
        Me.txtGrpHealthPlan.DataBindings.Add("Text", grpInsurance, "Plan")

        Me.txtAddress.DataBindings.Clear()
        Me.txtAddress.DataBindings.Add("Text", grpInsurance, "Address")

        Me.txtIDNum.DataBindings.Clear()
        Me.txtIDNum.DataBindings.Add("Text", grpInsurance, "ID_No")

        Me.txtPlanAdmin.DataBindings.Clear()
        Me.txtPlanAdmin.DataBindings.Add("Text", grpInsurance, "Administrator")

        Me.txtCoverageType.DataBindings.Clear()
        Me.txtCoverageType.DataBindings.Add("Text", grpInsurance, "CoverageType")
    End Sub
#End Region

#Region "Employer1 Controls"
    ''' <summary>
    ''' Name and phones bind to the employer itself, and address lines to its Address sub-object.
    ''' </summary>
    Private Sub MapEmp1Controls()
        Dim employer1 As Employer = Me.HusbandInfoBO_.Employer1

        Me.txtEmployer1Name.DataBindings.Clear()
        Me.txtEmployer1Name.DataBindings.Add("Text", employer1, "Name1")

        Me.txtEmployer1Address1.DataBindings.Clear()
        Me.txtEmployer1Address1.DataBindings.Add("Text", employer1.Address, "Address1")

        Me.txtEmployer1Address2.DataBindings.Clear()
        Me.txtEmployer1Address2.DataBindings.Add("Text", employer1.Address, "Address2")

        Me.txtEmployer1City.DataBindings.Clear()
        Me.txtEmployer1City.DataBindings.Add("Text", employer1.Address, "City")

        Me.txtEmployer1State.DataBindings.Clear()
        Me.txtEmployer1State.DataBindings.Add("Text", employer1.Address, "State")

        Me.mskEmployer1Zip.DataBindings.Clear()
        Me.mskEmployer1Zip.DataBindings.Add("Text", employer1.Address, "Zip")

        Me.txtEmployer1Phone1.DataBindings.Clear()
        Me.txtEmployer1Phone1.DataBindings.Add("Text", employer1, "Phone")

        Me.txtEmployer1Phone2.DataBindings.Clear()
        Me.txtEmployer1Phone2.DataBindings.Add("Text", employer1, "Phone2")
    End Sub
#End Region

#Region "Employer2 Controls"
    ''' <summary>
    ''' Mirrors MapEmp1Controls for the second employer's control set, so a change to one routine's
    ''' field list usually needs the same change in the other.
    ''' </summary>
    Private Sub MapEmp2Controls()
        Dim employer2 As Employer = Me.HusbandInfoBO_.Employer2

        Me.txtEmployer2Name.DataBindings.Clear()
        Me.txtEmployer2Name.DataBindings.Add("Text", employer2, "Name1")

        Me.txtEmployer2Address1.DataBindings.Clear()
        Me.txtEmployer2Address1.DataBindings.Add("Text", employer2.Address, "Address1")

        Me.txtEmployer2Address2.DataBindings.Clear()
        Me.txtEmployer2Address2.DataBindings.Add("Text", employer2.Address, "Address2")

        Me.txtEmployer2City.DataBindings.Clear()
        Me.txtEmployer2City.DataBindings.Add("Text", employer2.Address, "City")

        Me.txtEmployer2State.DataBindings.Clear()
        Me.txtEmployer2State.DataBindings.Add("Text", employer2.Address, "State")

        Me.mskEmployer2Zip.DataBindings.Clear()
        Me.mskEmployer2Zip.DataBindings.Add("Text", employer2.Address, "Zip")

        Me.txtEmployer2Phone1.DataBindings.Clear()
        Me.txtEmployer2Phone1.DataBindings.Add("Text", employer2, "Phone")

        Me.txtEmployer2Phone2.DataBindings.Clear()
        Me.txtEmployer2Phone2.DataBindings.Add("Text", employer2, "Phone2")
    End Sub
#End Region

    ''' <summary>
    ''' Stays Nothing until the first RefreshControl, which uses that as its signal to run one-time
    ''' setup.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

End Class
End Namespace
