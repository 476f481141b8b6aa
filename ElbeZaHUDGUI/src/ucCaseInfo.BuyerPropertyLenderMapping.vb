' Binds the case screen's controls to the business objects reached through ParentBO_: the
' borrower, the property, the title, the survey, the lender and the lender's mortgage broker. Each
' mapping method first copies the child objects it needs from ParentBO_ into fields, then loads
' any lookup combos, then binds each control. Every binding block clears the control's bindings
' before adding new ones, so a method can run again after ParentBO_ or its children are replaced.
' ParentBO_ must be set before any of these methods run. The lender tab is mapped through one
' entry method that calls the main-lender mapping and then the second-lender mapping.
Option Strict Off
Imports ElbeZa.HUD.BO

Partial Public Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl
    Implements IHUDControl


#Region "Map Controls to BO Fields"

    ''' <summary>
    ''' Points grpBuyerBO_ at the current borrower and binds the borrower tab to it. Each Add
    ''' captures the object reference at that moment, so replacing ParentBO_.Borrower later has no
    ''' effect on these controls until this method runs again.
    ''' </summary>
    Private Sub MapBuyersControls()

        ' BORROWER
        ' NAME GROUP
        grpBuyerBO_ = ParentBO_.Borrower

        ' The combos are filled before they are bound, so their item lists are already in place
        ' when the bindings below push the stored values into them.
        LoadMaritalStatusCombo(Me.cboB1MaritalStatus)
        LoadTaxTypeCombo(Me.cboBuyer1TaxIDType)
        LoadTaxTypeCombo(Me.cboB1N2TaxIDType)
        LoadEntityTypeCombo(Me.cboB1EntityType)
        LoadTitleTypeCombo(Me.cboB1EntitySignTitle)
        LoadTitleTypeCombo(Me.cboBuyer2WitTitle)

        'DATA-BIND BORROWER 1 CONTROL VALUES TO BUYER BO                                    
        With txtBuyer1Name1
            ' Clear comes first because WinForms throws if a second binding is added for the same
            ' property. That makes repeated calls to this method possible.
            .DataBindings.Clear()
            ' formattingEnabled is False, so the text moves as-is with no format or parse step.
            ' OnPropertyChanged writes to the object on every change to Text, not only when the
            ' control is validated.
            .DataBindings.Add("Text", grpBuyerBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtBuyer1Name2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' ADDRESS GROUP
        With txtBuyer1Add1
            .DataBindings.Clear()
            ' The Address object is the data source here, so the binding keeps this Address
            ' instance. If the buyer later gets a new Address object, these boxes keep editing
            ' the old one until this method runs again.
            .DataBindings.Add("Text", grpBuyerBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtBuyer1Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtBuyer1City
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtBuyer1State
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtBuyer1Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' PHONE GROUP
        With Me.txtBuyer1Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtBuyer1Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtBuyer1Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtBuyer1Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' TIN GROUP
        With txtBuyer1TaxID
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "TIN", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtB1N2TaxID
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "TaxID2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The tax ID type and marital status combos bind SelectedValue, so the object receives the
        ' combo's value member. The entity type and title combos further down bind Text, so they
        ' store whatever text is shown or typed.
        With cboBuyer1TaxIDType
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", grpBuyerBO_, "TinType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With cboB1N2TaxIDType
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", grpBuyerBO_, "TaxID2Type", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With cboB1MaritalStatus
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", grpBuyerBO_, "MaritalStatus", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        ' The entity radio buttons are not bound. They are set once from IsEntity each time this
        ' method runs, and nothing here writes a click on them back to IsEntity.
        If Me.grpBuyerBO_.IsEntity = True Then
            optB1EntityYes.Checked = True
        Else
            optB1EntityNo.Checked = True
        End If
        ' Because this binds Text rather than SelectedValue, a value that is not in the loaded
        ' list can still be typed and stored in EntityType.
        With Me.cboB1EntityType
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "EntityType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtB1EntitySignName
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "SignatoryName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.cboB1EntitySignTitle
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "SignatoryTitle", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' MaidenName, WitnessName and WitnessTitle live on the same borrower object as borrower
        ' 1's fields, even though the control names refer to the second name or buyer.
        With txtBName2MaidenName
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "MaidenName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtBuyer2WitName
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "WitnessName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With cboBuyer2WitTitle
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "WitnessTitle", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        ' If the form is being saved whilst the focus lies within the DateTimePicker control,
        ' then the Checked property of that control does not get updated. Hence, we are creating
        ' a new Binding and adding it to the dtpicker. Since the Checked property was not bound
        ' in the Designer, we can clear the entire set of added bindings.
        With dtpBMarriageDate
            .DataBindings.Clear()
            ' The Binding is kept in a field so the class still holds a reference to it after
            ' mapping. Only Checked is bound to MarriageDateExists. The picker's date value gets
            ' no binding in this method.
            dtBMarriageDtCheckBinder = New Binding( _
                "Checked", grpBuyerBO_, _
                "MarriageDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtBMarriageDtCheckBinder)
        End With

        ' Borrower notes bind to grpBuyerBO_.Notes. The property, title and lender notes each bind
        ' to their own object's Notes further down.
        With txtBuyerNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBuyerBO_, "Notes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub


    ''' <summary>
    ''' Points four fields at the current property, title, survey and 1100-group objects, then binds
    ''' the property tab. The tab covers the property location, the deed and recording details from
    ''' the title object, and the surveyor's details.
    ''' </summary>
    Private Sub MapPropertyGrpScreenControls()

        ' All four fields are assigned before any binding is added, so every block below binds to
        ' this refresh's objects and not to ones left from an earlier call.
        grpPropBO_ = ParentBO_.PropertyLocation
        TitleBO_ = ParentBO_.CaseTitle
        SurveyBO_ = ParentBO_.Survey
        grp1100BO_ = ParentBO_.Group1100

        ' The use-type list is loaded first, but cboUseType binds Text, so UseType receives the
        ' displayed text and not a list value.
        LoadUseTypeCombo()

        ' PROPERTY FIELDS
        With txtPropAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The lot and block text boxes feed LotDescription and BlockDescription on the property
        ' object, not the address.
        With txtPropLotValue
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "LotDescription", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropBlockValue
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "BlockDescription", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtCounty
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "County", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtIDNO
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "IDNO", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboUseType
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "UseType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' PROPERTY FIELDS FORM BOTTOM
        With uceAssessedValue
            .DataBindings.Clear()
            ' This binds the control's Value property rather than Text, so the amount passes as
            ' the control's value object, and the AssessedValue property must accept that type.
            .DataBindings.Add("Value", grpPropBO_, "AssessedValue", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With chkNewConstruction
            .DataBindings.Clear()
            ' IsNewConstruction follows the check box directly. Each click writes through at once
            ' because of OnPropertyChanged.
            .DataBindings.Add("Checked", grpPropBO_, "IsNewConstruction", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtPropertyNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "Notes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' TITLE FORM
        With txtGrantor
            .DataBindings.Clear()
            ' Grantor, book and page sit on the property tab but bind to TitleBO_, so they are
            ' saved with the title object, not with grpPropBO_.
            .DataBindings.Add("Text", TitleBO_, "Grantor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtBookNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_, "BookNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtDeedPageNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_, "DeedPageNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' If the form is being saved whilst the focus lies within the DateTimePicker control,
        ' then the Checked property of that control does not get updated. Hence, we are creating
        ' a new Binding and adding it to the dtpicker. Since the Checked property was not bound
        ' in the Designer, we can clear the entire set of added bindings.
        With dtpDeedDate
            .DataBindings.Clear()
            ' This is the same Checked-only pattern as the marriage date. DeedDateExists follows
            ' whether the picker is checked, and the Binding is held in a field.
            dtDeedDtCheckBinder = New Binding( _
                "Checked", TitleBO_, _
                "DeedDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtDeedDtCheckBinder)
        End With
        With dtpRecordingDate
            .DataBindings.Clear()
            ' RecordingDateExists gets its own stored Binding on the title object, separate from
            ' the deed date's.
            dtRecordingDtCheckBinder = New Binding( _
                "Checked", TitleBO_, _
                "RecordingDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtRecordingDtCheckBinder)
        End With

        ' SURVEY FORM
        With txtSurveyName
            .DataBindings.Clear()
            ' For the survey object, Name1 is fed by the survey name box and Name2 by the firm
            ' box. The lender below uses a different split, so Name1 does not mean the same thing
            ' on every object.
            .DataBindings.Add("Text", SurveyBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtSurveyFirmName
            .DataBindings.Clear()
            .DataBindings.Add("Text", SurveyBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSurveyAdd1
            .DataBindings.Clear()
            ' The survey address binds to the Address instance that SurveyBO_ holds at this
            ' moment, just like the buyer address.
            .DataBindings.Add("Text", SurveyBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtSurveyAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", SurveyBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSurveyCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", SurveyBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtSurveyState
            .DataBindings.Clear()
            .DataBindings.Add("Text", SurveyBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtSurveyZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", SurveyBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSurveyPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", SurveyBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtSurveyFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", SurveyBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtSurveyCell
            .DataBindings.Clear()
            .DataBindings.Add("Text", SurveyBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtSurveyEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", SurveyBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSurveyFileNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", SurveyBO_, "FileNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceSurveyInvAmt
            .DataBindings.Clear()
            ' InvoiceAmt binds Value, like the assessed value, so it receives the control's value
            ' object and not its text.
            .DataBindings.Add("Value", SurveyBO_, "InvoiceAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleNotes
            .DataBindings.Clear()
            ' txtTitleNotes is grouped with the survey fields, but it binds to TitleBO_.Notes. No
            ' survey notes field is bound here.
            .DataBindings.Add("Text", TitleBO_, "Notes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub


    ''' <summary>
    ''' Entry point for the lender tab. It only delegates, main lender first, so any new lender
    ''' binding belongs in one of the two called methods.
    ''' </summary>
    Private Sub MapLenderGrpScreenControls()

        MapMainLenderControls()

        MapCaseLender2Controls()

    End Sub

    ''' <summary>
    ''' Points grpLenderBO_ at the case's lender and grpMortBrokerBO_ at that lender's broker, then
    ''' binds the lender and broker controls to them.
    ''' </summary>
    Private Sub MapMainLenderControls()
        'MAP LENDER CONTROLS TO LENDER BO

        'LENDER InformationGROUP
        grpLenderBO_ = ParentBO_.Lender
        ' The broker is read from grpLenderBO_, so this line must follow the lender assignment. If
        ' the lender's MortgageBroker is replaced later, the broker controls stay on the old
        ' object until this method runs again.
        grpMortBrokerBO_ = grpLenderBO_.MortgageBroker

        With TxtL1Name
            .DataBindings.Clear()
            ' For the lender, the name box maps to CaseDataName and the firm box maps to Name1.
            ' For the survey and broker objects, the name box maps to Name1 and the firm box to
            ' Name2.
            .DataBindings.Add("Text", grpLenderBO_, "CaseDataName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With TxtL1Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' ADDRESS GROUP
        With TxtL1Add1
            .DataBindings.Clear()
            ' The lender address binds to grpLenderBO_.Address as it stands now, the same way the
            ' buyer and survey addresses are handled.
            .DataBindings.Add("Text", grpLenderBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With TxtL1Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With TxtL1City
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With TxtL1State
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With TxtL1Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' PHONE GROUP
        With Me.txtL1Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtL1Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtL1Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtL1Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With numL1MortIntRate
            .DataBindings.Clear()
            ' The rate, term, amount and monthly payment are each bound on their own. This method
            ' does not compute MonthlyAmount from the other three.
            .DataBindings.Add("Value", grpLenderBO_, "MortIntRate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With numL1MortYears
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpLenderBO_, "MortYears", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceL1MortAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpLenderBO_, "MortAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceL1MonthPayment
            .DataBindings.Clear()
            .DataBindings.Add("Value", grpLenderBO_, "MonthlyAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtL1Phrase
            .DataBindings.Clear()
            ' Phrase and Notes are plain text bindings on the lender object, updated on each edit.
            .DataBindings.Add("Text", grpLenderBO_, "Phrase", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtLenderNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_, "Notes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMortBrokerName
            .DataBindings.Clear()
            ' The broker fields bind to the grpMortBrokerBO_ reference captured above, not to
            ' grpLenderBO_.MortgageBroker as it is read later.
            .DataBindings.Add("Text", grpMortBrokerBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMortBrokerFirm
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpMortBrokerBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMortBrokerAdd1
            .DataBindings.Clear()
            ' The broker's address boxes hold the broker's Address instance that existed when this
            ' method ran.
            .DataBindings.Add("Text", grpMortBrokerBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMortBrokerAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpMortBrokerBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMortBrokerCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpMortBrokerBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMortBrokerState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpMortBrokerBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMortBrokerZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpMortBrokerBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtMortBrokerPhone
            .DataBindings.Clear()
            ' The broker's phone, fax, cell and email bind straight to the broker object, the same
            ' way as the lender contact fields.
            .DataBindings.Add("Text", grpMortBrokerBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtMortBrokerFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpMortBrokerBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtMortBrokerCell
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpMortBrokerBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtMortBrokerEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpMortBrokerBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region  '' Map Controls to BO Fields

End Class
