' Loads the case-information user control and ties its fields to the purchase business objects.
' The constructor stores the parent Purchase. Load sets up the text-length controllers and the
' payoff calculators. RefreshControl drives MapScreenControl, which fetches the data provider,
' takes each group object from the parent and runs one mapping routine per screen area. Each
' mapping routine fills its lookup combos from the provider, then clears and re-adds every
' control's data binding so the control edits the current group object. Date pickers bind only
' their Checked state, through Binding objects kept in fields.
Imports System.ComponentModel

Partial Public Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl
    Implements IHUDControl

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in this class can take this Binding's events.
    ''' Assigning a new Binding to the field moves those handlers onto the new instance, which
    ''' matters because the date binders below are rebuilt on every mapping pass.
    ''' </summary>
    Private WithEvents dtMisc8DtCheckBinder As Binding
    Private WithEvents dtMisc9DtCheckBinder As Binding
    Private WithEvents dtMisc10DtCheckBinder As Binding

    ''' <summary>
    ''' IHUDControl entry point. It re-runs the full mapping, so calling it after the parent
    ''' Purchase's groups change rebinds every control to the current objects.
    ''' </summary>
    Public Sub RefreshControl() Implements IHUDControl.RefreshControl
        MapScreenControl()
    End Sub

#Region "Constructor & Event Handlers"

    ''' <summary>
    ''' Keeps the parent Purchase in ParentBO_. No binding happens here, so the controls stay
    ''' unbound until RefreshControl runs MapScreenControl.
    ''' </summary>
    Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs after InitializeComponent, so the child controls it reaches through Me already
        ' exist.
        ScreenBuilder.WritePickersWhenLeft(Me)

        'Add any initialization after the InitializeComponent() call.
        ParentBO_ = Parent
    End Sub 'New

    Private Sub ucCaseInfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The text-extent controllers are created here, at Load. A RefreshControl before Load
        ' finds them Nothing, and SetUnlimitedCharAllowed skips them, so the Purchase setting only
        ' reaches them on the first refresh after Load.
        SetTextExtent()

        InitMort1PayOffCalcControl()
        InitMort2PayOffCalcControl()
    End Sub 'ucCaseInfo_Load

#End Region

#Region "Screen Map"

    Private Sub MapScreenControl()
        ' The provider is looked up once by plugin name and cached. Every combo loader reads it,
        ' so this lookup must come before any mapping routine runs.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider")
        End If

        ' Assigned before MapInfoControls because the closing-date picker there binds to this
        ' settlement object.
        grpSettlementBO_ = ParentBO_.SettlementAgent
        SetUnlimitedCharAllowed()

        ' MapInfoControls also sets grpBBO_, grpLenderBO_ and grp200BO_, so any later routine that
        ' reads those fields depends on it running first.
        MapInfoControls()

        MapSellersControls()

        MapPropertyGrpScreenControls()

        MapBuyersControls()

        MapLenderGrpScreenControls()

        MapPaymentScreenControls()

        MapOtherAttorneyControls()

        MapRealtorControls()

        MapTitleControls()

        MapOfficeControls()

        MapFirmControls()

        MapMiscPartiesControls()

        MapMiscFieldsControls()

        MapFileTypeSpecificFields()

    End Sub 'MapScreenControl

#End Region

#Region " Text Extent & Unlimited Character Handlers "

    ''' <summary>
    ''' Limits the buyer names, seller names and lender firm to 33 characters and the title firm to
    ''' 35 through each controller's SetMaxLength. SetUnlimitedCharAllowed later sets
    ''' UnlimitedCharacters on these same controllers from the Purchase.
    ''' </summary>
    Private Sub SetTextExtent()
        ctrBorrowerName1 = New TextExtentController.TextExtentController(Me.txtBuyer1Name1)
        ctrBorrowerName1.SetMaxLength(33)

        ctrBorrowerName2 = New TextExtentController.TextExtentController(Me.txtBuyer1Name2)
        ctrBorrowerName2.SetMaxLength(33)

        ctrSellerName1 = New TextExtentController.TextExtentController(Me.txtSeller1Name1)
        ctrSellerName1.SetMaxLength(33)

        ctrSellerName2 = New TextExtentController.TextExtentController(Me.txtSeller1Name2)
        ctrSellerName2.SetMaxLength(33)

        ctrLenderFirm = New TextExtentController.TextExtentController(Me.TxtL1Firm)
        ctrLenderFirm.SetMaxLength(33)

        ctrTitleCompany = New TextExtentController.TextExtentController(Me.txtTitleFirm)
        ctrTitleCompany.SetMaxLength(35)
    End Sub 'SetTextExtent

    Private Sub SetUnlimitedCharAllowed()

        ' One flag from the Purchase is applied to all six controllers.
        Dim bUnLimitedChar As Boolean = ParentBO_.UnlimitedCharAllowed

        ' Only the first controller of each buyer or seller pair is tested. SetTextExtent creates
        ' both members of a pair together, so either both exist or neither does.
        If (Not ctrBorrowerName1 Is Nothing) Then
            ctrBorrowerName1.UnlimitedCharacters = bUnLimitedChar
            ctrBorrowerName2.UnlimitedCharacters = bUnLimitedChar
        End If

        If (Not ctrSellerName1 Is Nothing) Then
            ctrSellerName1.UnlimitedCharacters = bUnLimitedChar
            ctrSellerName2.UnlimitedCharacters = bUnLimitedChar
        End If


        If (Not ctrLenderFirm Is Nothing) Then
            ctrLenderFirm.UnlimitedCharacters = bUnLimitedChar
        End If

        If (Not ctrTitleCompany Is Nothing) Then
            ctrTitleCompany.UnlimitedCharacters = bUnLimitedChar
        End If

    End Sub 'SetUnlimitedCharAllowed

#End Region

#Region "Load Combo"

    ''' <summary>
    ''' Each combo loader fills its list only while DataSource is Nothing. Repeated refreshes
    ''' therefore keep the existing list instead of querying the provider again. Each loader shows
    ''' Description and stores ID as the value.
    ''' </summary>
    Private Sub LoadTaxTypeCombo(ByVal cboCtrl As System.Windows.Forms.ComboBox)

        If (cboCtrl.DataSource Is Nothing) Then
            cboCtrl.DataSource = moDataProvider_.GetTaxIDTypeList
            With cboCtrl
                .DisplayMember = "Description"
                .ValueMember = "ID"
            End With
        End If

    End Sub 'LoadTaxTypeCombo

    Private Sub LoadMaritalStatusCombo(ByVal cboCtrl As System.Windows.Forms.ComboBox)

        If (cboCtrl.DataSource Is Nothing) Then
            cboCtrl.DataSource = moDataProvider_.GetMaritalStatusList
            With cboCtrl
                .DisplayMember = "Description"
                .ValueMember = "ID"
            End With
        End If

    End Sub 'LoadMaritalStatusCombo


    Private Sub LoadEntityTypeCombo(ByVal cboCtrl As System.Windows.Forms.ComboBox)
        If (cboCtrl.DataSource Is Nothing) Then
            cboCtrl.DataSource = moDataProvider_.GetEntityTypeList
            With cboCtrl
                .DisplayMember = "Description"
                .ValueMember = "ID"
            End With
        End If

    End Sub
    Private Sub LoadTitleTypeCombo(ByVal cboCtrl As System.Windows.Forms.ComboBox)
        If (cboCtrl.DataSource Is Nothing) Then
            cboCtrl.DataSource = moDataProvider_.GetTitleTypeList
            With cboCtrl
                .DisplayMember = "Description"
                .ValueMember = "ID"
            End With
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other loaders, this one targets cboUseType directly instead of taking the combo
    ''' as a parameter.
    ''' </summary>
    Private Sub LoadUseTypeCombo()

        If (cboUseType.DataSource Is Nothing) Then
            cboUseType.DataSource = moDataProvider_.GetPropUseTypeList
            With cboUseType
                .DisplayMember = "Description"
                .ValueMember = "ID"
            End With
        End If

    End Sub

#End Region

#Region "Info Controls"

    ''' <summary>
    ''' Takes the general, lender and Group200 objects from the parent. It loads the two combos
    ''' before their SelectedValue bindings are added, so the bound IDs have items to match, then
    ''' binds each info control.
    ''' </summary>
    Private Sub MapInfoControls()

        grpBBO_ = ParentBO_.GroupB
        grpLenderBO_ = ParentBO_.Lender
        grp200BO_ = ParentBO_.Group200

        LoadTransTypeCombo()

        LoadRepresentTypeCombo()

        With Me.txtFileTitle
            ' Clearing before adding keeps a refresh from adding a second binding to the same
            ' property, which WinForms rejects with an ArgumentException. OnPropertyChanged writes
            ' each edit into the business object as soon as the control's value changes, rather
            ' than on validation.
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "FileTitle", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboTransType
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", grpBBO_, "TransactionType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboRepresenting
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", grpBBO_, "RepresentType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtFileNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "FileNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtMortInsNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "MortInsCaseNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtpContractDate
            .DataBindings.Clear()

            ' Only the picker's Checked state is bound, to a ...Exists flag. A new Binding is
            ' built on each pass and stored in the field, replacing the previous one.
            dtContractDtCheckBinder = New Binding("Checked", grpBBO_, "ContractDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtContractDtCheckBinder)
        End With

        With Me.dtpContCloseDate
            .DataBindings.Clear()

            dtContCloseDtCheckBinder = New Binding("Checked", grpBBO_, "ContCloseDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtContCloseDtCheckBinder)
        End With

        With Me.uceTransAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpBBO_, "TransactionAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uceInitialDeposit
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpBBO_, "InitialAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtpInitialDepositDate
            .DataBindings.Clear()

            dtInitDepDtCheckBinder = New Binding("Checked", grpBBO_, "InitialDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtInitDepDtCheckBinder)
        End With

        With Me.uceSecDeposit
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpBBO_, "SecondDepositAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtpSecDepositDate
            .DataBindings.Clear()

            dtSecDeposiDtCheckBinder = New Binding("Checked", grpBBO_, "SecondDepositDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtSecDeposiDtCheckBinder)
        End With

        With Me.uceTotalDeposit
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpBBO_, "TotalDeposit", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uceL1MortAmount
            .DataBindings.Clear()
            ' This amount comes from Group200's Line2Amount, not from the GroupB object that the
            ' neighbouring fields use, so an edit here changes the Group200 value.
            .DataBindings.Add("Value", grp200BO_, "Line2Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uceBalDueAtClosing
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpBBO_, "BalDueAtClosing", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtEscrowAgent
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "EscrowAgent", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.uceSellerConcession
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpBBO_, "SellerConcession", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.chkSellerConcessionPct
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grpBBO_, "IsConcessionPercentage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtpMortContDt
            .DataBindings.Clear()

            dtMortContDtCheckBinder = New Binding("Checked", grpBBO_, "MortContingDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMortContDtCheckBinder)
        End With

        With Me.dtpPropInspDate
            .DataBindings.Clear()

            dtPropInspectionDtCheckBinder = New Binding("Checked", grpBBO_, "InspectionDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtPropInspectionDtCheckBinder)
        End With

        With Me.txtDesc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "DetailDescription", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtPreparedBy
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "PreparedBy", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtPrepairerTitle
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "PrepairerTitle", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtPrepairerInitials
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "PrepairerInitials", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtNotaryName
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "NotaryName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtNotaryTitle
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "NotaryTitle", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Case 1686
        With Me.dtpClosingDate
            .DataBindings.Clear()

            ' Bound to the settlement object, which MapScreenControl assigns just before calling
            ' this routine. If that order changes, this binding would use a stale or Nothing
            ' source.
            dtClosingDtCheckBinder = New Binding("Checked", grpSettlementBO_, "SettlementDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtClosingDtCheckBinder)
        End With

        With Me.txtL1LoanNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "LoanNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtInfoNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "Notes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub LoadTransTypeCombo()
        ' TransTypeDT_ caches the list and is fetched only while the field is Nothing. If the
        ' provider returns Nothing, the combo is left without a source and the next refresh tries
        ' again.
        If TransTypeDT_ Is Nothing Then
            TransTypeDT_ = moDataProvider_.GetCaseTransTypeList
            If Not TransTypeDT_ Is Nothing Then
                Me.cboTransType.DataSource = TransTypeDT_
                With Me.cboTransType
                    .DisplayMember = "Description"
                    ' This list's key column is CaseTransTypeID, not ID as in the other combos, so
                    ' the bound TransactionType value must match that column.
                    .ValueMember = "CaseTransTypeID"
                    ' Once Case Info has been shown (File > New or Open after it), the combo picks its first
                    ' item here. With none picked, binding a case's 0, which no item matches, changes nothing
                    ' instead of writing an empty value into the Integer.
                    .SelectedIndex = -1
                End With
            End If
        End If
    End Sub

    Private Sub LoadRepresentTypeCombo()
        If cboRepresenting.DataSource Is Nothing Then
            cboRepresenting.DataSource = moDataProvider_.GetRepresentTypeList
            With cboRepresenting
                .DisplayMember = "Description"
                .ValueMember = "ID"
            End With
        End If

    End Sub

#End Region

#Region "Sellers Info Controls"

    ''' <summary>
    ''' Takes the Seller object and loads all six seller combos before any binding is added. Name,
    ''' contact and tax fields bind to the seller itself, and the address fields bind to its Address
    ''' and ForwardingAddress sub-objects.
    ''' </summary>
    Private Sub MapSellersControls()

        grpSellerBO_ = ParentBO_.Seller
        LoadMaritalStatusCombo(Me.cboS1MaritalStatus)

        LoadTaxTypeCombo(Me.cboSeller1TaxIDType)

        ' The second name has its own tax-ID type combo, bound to TaxID2Type below, while the
        ' first name uses TinType.
        LoadTaxTypeCombo(Me.cboS1N2TaxIDType)

        LoadEntityTypeCombo(Me.cboS1EntityType)
        LoadTitleTypeCombo(Me.cboS1EntitySignTitle)

        LoadTitleTypeCombo(Me.cboSeller2WitTitle)

        With Me.txtSeller1Name1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSeller1Name2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSeller1Add1
            .DataBindings.Clear()
            ' Binds to the Address object held at mapping time. If the seller's Address is later
            ' replaced, these fields stay on the old object until the next refresh.
            .DataBindings.Add("Text", grpSellerBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSeller1Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSeller1City
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSeller1State
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSeller1Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSeller1Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSeller1Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSeller1Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSeller1Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.txtSeller1TaxID
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "TIN", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtS1N2TaxID
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "TaxID2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboS1MaritalStatus
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", grpSellerBO_, "MaritalStatus", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The SelectedValue bindings on these combos work only because their lists were loaded at
        ' the top of this routine. Binding with no DataSource gives no item for a stored ID to
        ' match.
        With Me.cboSeller1TaxIDType
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", grpSellerBO_, "TinType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboS1N2TaxIDType
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", grpSellerBO_, "TaxID2Type", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The entity yes/no options are set from IsEntity once per mapping rather than bound, so
        ' this code copies the value only toward the screen.
        If (grpSellerBO_.IsEntity) Then
            optS1EntityYes.Checked = True
        Else
            optS1EntityNo.Checked = True
        End If
        With Me.cboS1EntityType
            .DataBindings.Clear()
            ' The entity-type and signatory-title combos bind Text rather than SelectedValue, so
            ' the seller stores the shown text, not an ID. The same applies to the witness title
            ' below.
            .DataBindings.Add("Text", grpSellerBO_, "EntityType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtS1EntitySignName
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "SignatoryName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboS1EntitySignTitle
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "SignatoryTitle", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSName2MaidenName
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "MaidenName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With Me.txtSeller2WitName
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "WitnessName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.cboSeller2WitTitle
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "WitnessTitle", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.dtpSMarriageDate
            .DataBindings.Clear()


            ' Same pattern as the info dates: only Checked is bound, here to the seller's
            ' MarriageDateExists, through a binder rebuilt on each pass.
            dtSMarriageDtCheckBinder = New Binding("Checked", grpSellerBO_, "MarriageDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtSMarriageDtCheckBinder)
        End With

        With Me.txtSellerForwardAdd1
            .DataBindings.Clear()
            ' The forwarding address is a separate object from the seller's main Address, so the
            ' two sets of fields are edited independently.
            .DataBindings.Add("Text", grpSellerBO_.ForwardingAddress, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSellerForwardAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_.ForwardingAddress, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSellerForwardCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_.ForwardingAddress, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSellerForwardState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_.ForwardingAddress, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSellerForwardZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_.ForwardingAddress, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtSellerNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSellerBO_, "Notes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


    End Sub

#End Region

End Class 'ucCaseInfo
