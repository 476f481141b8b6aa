' Wires the case-info control's text boxes, numeric editors, checkboxes and date pickers to the
' business objects reached through ParentBO_, using two-way bindings that write back on every
' property change. Each mapping method first stores the child object from ParentBO_ in a field and
' then, control by control, clears the old bindings and adds the new one, so calling it again
' moves the controls onto whatever ParentBO_ holds at that moment. MapMiscFieldsControls runs the
' text, number and date mappers, and MapFileTypeSpecificFields binds groups 100, 200 and 700 only
' for HUD files. The event handlers at the end convert between string dates kept in the settlement
' and contract objects and the Value and Checked state of three date pickers.
Imports ElbeZa.HUD.BO
Partial Public Class ucCaseInfo
    Inherits UserControl
    Implements IHUDControl

#Region "Party Info Screen"

#Region "Misc Party Tab Controls Mappings"

    ''' <summary>
    ''' Binds the second misc party's name, firm, address, phone numbers, email, file number and
    ''' invoice amount. ParentBO_ must be set before this runs, because every binding source below
    ''' is read from it.
    ''' </summary>
    Private Sub MapMiscParty2Controls()

        ' The field is kept so the bindings below and other code share one object. If MiscParty2
        ' is Nothing, the member access Misc2PartyBO_.Address further down throws
        ' NullReferenceException.
        Misc2PartyBO_ = ParentBO_.MiscParty2

        With Me.txtMisc2Name
            ' A control can hold only one binding per property, so adding a second "Text" binding
            ' without clearing throws ArgumentException; clearing also detaches the box from the
            ' previous party object.
            .DataBindings.Clear()
            ' With formattingEnabled False no format conversion runs, and OnPropertyChanged writes
            ' Name1 on each keystroke rather than when the box loses focus.
            .DataBindings.Add("Text", Misc2PartyBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtMisc2Firm
            .DataBindings.Clear()
            ' Name2 is the value shown as the party's firm.
            .DataBindings.Add("Text", Misc2PartyBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc2Add1
            .DataBindings.Clear()
            ' Address is read once when this line runs, so the binding stays on that address
            ' object; if the party later gets a new Address object, the box keeps the old one
            ' until this method runs again.
            .DataBindings.Add("Text", Misc2PartyBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc2Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc2City
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc2State
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc2Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc2Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc2Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc2Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc2Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Map File Number control
        With txtMisc2FileNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc2PartyBO_, "FileNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMisc2InvoiceAmt
            .DataBindings.Clear()
            ' Binds the editor's Value rather than its Text, so the number itself is exchanged
            ' with InvoiceAmt instead of its display string.
            .DataBindings.Add("Value", Misc2PartyBO_, "InvoiceAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    ''' <summary>
    ''' Same layout as MapMiscParty2Controls but for MiscParty3 and the Misc3 controls; a field
    ''' added to one party's mapping needs the matching line here to keep the two tabs alike.
    ''' </summary>
    Private Sub MapMiscParty3Controls()

        ' The third party's own object; its Address is read once for the address boxes, as in the
        ' second party mapping.
        Misc3PartyBO_ = ParentBO_.MiscParty3

        With txtMisc3Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc3Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc3Add1
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc3Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc3City
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc3State
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc3Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc3Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc3Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc3Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMisc3Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Map File Number control
        With txtMisc3FileNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc3PartyBO_, "FileNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMisc3InvoiceAmt
            .DataBindings.Clear()
            ' Numeric Value binding, as for the second party's invoice amount.
            .DataBindings.Add("Value", Misc3PartyBO_, "InvoiceAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region

    ''' <summary>
    ''' Binds the firm tab, which carries TIN, county, web site, paralegal and notes on top of the
    ''' fields the misc parties share. Name1 feeds the attorney name box and Name2 the firm name
    ''' box.
    ''' </summary>
    Private Sub MapFirmControls()

        ' If Firm is Nothing, FirmBO_.Address further down throws NullReferenceException.
        FirmBO_ = ParentBO_.Firm

        With txtFirmAttName
            .DataBindings.Clear()
            .DataBindings.Add("Text", FirmBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmName
            .DataBindings.Clear()
            .DataBindings.Add("Text", FirmBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSettleAgentTin
            .DataBindings.Clear()
            ' The firm's TIN is shown in the settlement agent TIN box.
            .DataBindings.Add("Text", FirmBO_, "TIN", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmAdd1
            .DataBindings.Clear()
            ' Street, city, state and zip come from the firm's Address object, read once at this
            ' point.
            .DataBindings.Add("Text", FirmBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", FirmBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", FirmBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmState
            .DataBindings.Clear()
            .DataBindings.Add("Text", FirmBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", FirmBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmCounty
            .DataBindings.Clear()
            ' County is bound on the firm object itself, not on its Address, unlike the other
            ' address parts.
            .DataBindings.Add("Text", FirmBO_, "County", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", FirmBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", FirmBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmCell
            .DataBindings.Clear()
            .DataBindings.Add("Text", FirmBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", FirmBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmWebSite
            .DataBindings.Clear()
            .DataBindings.Add("Text", FirmBO_, "WebSite", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFirmParaName
            .DataBindings.Clear()
            .DataBindings.Add("Text", FirmBO_, "Paralegal", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtYourFirmNotes
            .DataBindings.Clear()
            ' Notes is a plain text binding, written back on every change like the rest.
            .DataBindings.Add("Text", FirmBO_, "Notes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region

#Region "Misc Fields Screen"

#Region "Misc Fields Controls Mapping"

    ''' <summary>
    ''' Each of the three mappers touches its own controls and its own field, so their order here
    ''' has no effect on the result.
    ''' </summary>
    Private Sub MapMiscFieldsControls()
        MapMiscTextControls()
        MapMiscNumberControls()
        MapMiscDateControls()
    End Sub

    Private Sub MapMiscTextControls()
        ' Caches the misc text object; ten text boxes map to Field1 through Field10 by matching
        ' number.
        MiscTextBO_ = ParentBO_.MiscTexts

        With txtMiscText1
            .DataBindings.Clear()
            .DataBindings.Add("Text", MiscTextBO_, "Field1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMiscText2
            .DataBindings.Clear()
            .DataBindings.Add("Text", MiscTextBO_, "Field2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMiscText3
            .DataBindings.Clear()
            .DataBindings.Add("Text", MiscTextBO_, "Field3", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMiscText4
            .DataBindings.Clear()
            .DataBindings.Add("Text", MiscTextBO_, "Field4", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMiscText5
            .DataBindings.Clear()
            .DataBindings.Add("Text", MiscTextBO_, "Field5", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMiscText6
            .DataBindings.Clear()
            .DataBindings.Add("Text", MiscTextBO_, "Field6", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMiscText7
            .DataBindings.Clear()
            .DataBindings.Add("Text", MiscTextBO_, "Field7", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMiscText8
            .DataBindings.Clear()
            .DataBindings.Add("Text", MiscTextBO_, "Field8", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMiscText9
            .DataBindings.Clear()
            .DataBindings.Add("Text", MiscTextBO_, "Field9", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMiscText10
            .DataBindings.Clear()
            .DataBindings.Add("Text", MiscTextBO_, "Field10", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtMiscValuesNotes
            .DataBindings.Clear()
            ' The notes box on the misc fields screen also binds to the misc text object, not to a
            ' separate object.
            .DataBindings.Add("Text", MiscTextBO_, "Notes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub MapMiscNumberControls()
        ' Caches the misc number object; the numeric editors bind Value to Field1 through Field10
        ' by matching number.
        MiscNumBO_ = ParentBO_.MiscNumbers

        With uceMiscNum1
            .DataBindings.Clear()
            ' Value carries the number itself between editor and object.
            .DataBindings.Add("Value", MiscNumBO_, "Field1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMiscNum2
            .DataBindings.Clear()
            .DataBindings.Add("Value", MiscNumBO_, "Field2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMiscNum3
            .DataBindings.Clear()
            .DataBindings.Add("Value", MiscNumBO_, "Field3", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMiscNum4
            .DataBindings.Clear()
            .DataBindings.Add("Value", MiscNumBO_, "Field4", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMiscNum5
            .DataBindings.Clear()
            .DataBindings.Add("Value", MiscNumBO_, "Field5", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMiscNum6
            .DataBindings.Clear()
            .DataBindings.Add("Value", MiscNumBO_, "Field6", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMiscNum7
            .DataBindings.Clear()
            .DataBindings.Add("Value", MiscNumBO_, "Field7", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMiscNum8
            .DataBindings.Clear()
            .DataBindings.Add("Value", MiscNumBO_, "Field8", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMiscNum9
            .DataBindings.Clear()
            .DataBindings.Add("Value", MiscNumBO_, "Field9", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceMiscNum10
            .DataBindings.Clear()
            .DataBindings.Add("Value", MiscNumBO_, "Field10", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    'Map Miscellaneous Date Controls
    '---------------------------------
    Private Sub MapMiscDateControls()
        ' Caches the misc date object; only each picker's Checked state is bound in this method,
        ' to FieldNDateExists, and the picker's Value is not bound here.
        MiscDateBO_ = ParentBO_.MiscDates

        With dtpMiscDate1
            .DataBindings.Clear()
            ' The Binding is built as an object and kept in a field rather than added inline, so
            ' other code can reach it after mapping.
            dtMisc1DtCheckBinder = New Binding("Checked", MiscDateBO_, "Field1DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            ' Adding the stored Binding ties the picker's checkbox to Field1DateExists; the
            ' remaining nine pickers below follow the same pattern with their own fields.
            .DataBindings.Add(dtMisc1DtCheckBinder)
        End With

        With dtpMiscDate2
            .DataBindings.Clear()
            dtMisc2DtCheckBinder = New Binding("Checked", MiscDateBO_, "Field2DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc2DtCheckBinder)
        End With

        With dtpMiscDate3
            .DataBindings.Clear()
            dtMisc3DtCheckBinder = New Binding("Checked", MiscDateBO_, "Field3DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc3DtCheckBinder)
        End With

        With dtpMiscDate4
            .DataBindings.Clear()
            dtMisc4DtCheckBinder = New Binding("Checked", MiscDateBO_, "Field4DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc4DtCheckBinder)
        End With

        With dtpMiscDate5
            .DataBindings.Clear()
            dtMisc5DtCheckBinder = New Binding("Checked", MiscDateBO_, "Field5DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc5DtCheckBinder)
        End With

        With dtpMiscDate6
            .DataBindings.Clear()
            dtMisc6DtCheckBinder = New Binding("Checked", MiscDateBO_, "Field6DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc6DtCheckBinder)
        End With

        With dtpMiscDate7
            .DataBindings.Clear()
            dtMisc7DtCheckBinder = New Binding("Checked", MiscDateBO_, "Field7DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc7DtCheckBinder)
        End With

        With dtpMiscDate8
            .DataBindings.Clear()
            dtMisc8DtCheckBinder = New Binding("Checked", MiscDateBO_, "Field8DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc8DtCheckBinder)
        End With

        With dtpMiscDate9
            .DataBindings.Clear()
            dtMisc9DtCheckBinder = New Binding("Checked", MiscDateBO_, "Field9DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc9DtCheckBinder)
        End With

        With dtpMiscDate10
            .DataBindings.Clear()
            dtMisc10DtCheckBinder = New Binding("Checked", MiscDateBO_, "Field10DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc10DtCheckBinder)
        End With
    End Sub

#End Region

#End Region

#Region "File type Spefic mapping"

    ''' <summary>
    ''' Returns ParentBO_.LoadedFileType as is, so it reflects the parent object at each read.
    ''' </summary>
    Private ReadOnly Property FileLoadedType() As Constants.FileType
        Get
            Return ParentBO_.LoadedFileType
        End Get
    End Property

    ''' <summary>
    ''' Binds controls that exist only for some file types; ParentBO_ must already hold the loaded
    ''' file type.
    ''' </summary>
    Private Sub MapFileTypeSpecificFields()

        ' Only HUD has a case; for any other type nothing in this method runs, so these controls
        ' and the grp fields keep whatever they held before.
        Select Case ParentBO_.LoadedFileType
            Case Constants.FileType.HUD

                'Map TRANS AMOUNT of grp100
                '----------------------------
                grp100BO_ = ParentBO_.Group100
                With uceTransAmt
                    .DataBindings.Clear()
                    ' The transaction amount box shows Line1Amount of group 100.
                    .DataBindings.Add("Value", grp100BO_, "Line1Amount", False, DataSourceUpdateMode.OnPropertyChanged)
                End With

                'Map L-1 Mort Amt of grp200
                '----------------------------
                grp200BO_ = ParentBO_.Group200
                With uceL1MortAmt
                    .DataBindings.Clear()
                    ' The first mortgage amount box shows Line2Amount of group 200.
                    .DataBindings.Add("Value", grp200BO_, "Line2Amount", False, DataSourceUpdateMode.OnPropertyChanged)
                End With

                ' Group 700 controls are bound only inside the HUD branch.
                MapGrp700ScreenControls()

        End Select

    End Sub

    Private Sub MapGrp700ScreenControls()

        grp700BO_ = ParentBO_.Group700

        'Map Concession Percentage Checkbox
        With chkRealtorConcessionPct
            .DataBindings.Clear()
            ' Ties the concession-percentage checkbox to IsConcessionPercentage on the group
            ' object.
            .DataBindings.Add("Checked", grp700BO_, "IsConcessionPercentage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Map sales Price amount
        With uce700Price
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp700BO_, "SalePrice", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Map Rate textbox
        With numBrokerageRate
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp700BO_, "Rate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Map Calculated Total Price Textbox
        With uce700TotalPrice
            .DataBindings.Clear()
            ' TotalBrokerage is bound two-way like the inputs, so edits in this box are written to
            ' the object as well.
            .DataBindings.Add("Value", grp700BO_, "TotalBrokerage", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Map Calculate checkbox
        With chk700Calculate
            .DataBindings.Clear()
            ' Ties the calculate checkbox to AutoCalcBrokerFee on the group object.
            .DataBindings.Add("Checked", grp700BO_, "AutoCalcBrokerFee", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Map 701 Percentage Textbox
        With uce701Pct
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp700BO_, "Percentage701", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Map Line 701 Amount Textbox
        With uce701Amt
            .DataBindings.Clear()
            ' Line amounts and descriptions bind to the Line1 and Line2 sub-objects, each read
            ' once here, not to group 700 itself.
            .DataBindings.Add("Value", grp700BO_.Line1, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Map Line 702 Amount Texbox
        With uce702Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp700BO_.Line2, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Map Line 701 Firm name
        '------------------------
        With txtR1Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp700BO_.Line1, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Map Line 702 Realtor name
        '------------------------
        With txtR2Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp700BO_.Line2, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region

#Region " Event Handlers "
    ''' <summary>
    ''' Runs when the closing date binding pushes data to the picker. It leaves e.Value unchanged
    ''' and uses the event to set the picker's Value from the settlement object's string date.
    ''' grpSettlementBO_ must be assigned before the binding first formats, since it is read here
    ''' directly.
    ''' </summary>
    Private Sub dtClosingDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtClosingDtCheckBinder.Format
        If grpSettlementBO_.SettlementDateExists = True Then
            ' The stored date is a string; CDate parses it with the current culture and throws
            ' InvalidCastException if it cannot be read as a date.
            dtpClosingDate.Value = CDate(grpSettlementBO_.SettlementDate)
        Else
            ' Date.Today already has a midnight time, and the round trip through a short date
            ' string keeps that, so an empty date shows today at midnight.
            dtpClosingDate.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Runs when the picker's value is pushed back to the binding source, and writes the settlement
    ''' date string from the picker's state.
    ''' </summary>
    Private Sub dtClosingDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtClosingDtCheckBinder.Parse
        If dtpClosingDate.Checked = True Then
            ' ToShortDateString drops the time and uses the current culture; a picker at 14:30 is
            ' stored date only, which CDate in the Format handler reads back as midnight of that
            ' day.
            grpSettlementBO_.SettlementDate = dtpClosingDate.Value.ToShortDateString
        Else
            ' An unchecked picker stores the short string of Date.MinValue to mark that no closing
            ' date is set.
            grpSettlementBO_.SettlementDate = Date.MinValue.ToShortDateString
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as the closing date handler, reading ContractDateExists and ContractDate from
    ''' grpBBO_.
    ''' </summary>
    Private Sub dtContractDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtContractDtCheckBinder.Format
        If grpBBO_.ContractDateExists = True Then
            dtpContractDate.Value = CDate(grpBBO_.ContractDate)
        Else
            ' With no contract date the picker shows today at midnight.
            dtpContractDate.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Writes the contract date back as a short date string, or Date.MinValue's string when the
    ''' picker is unchecked.
    ''' </summary>
    Private Sub dtContractDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtContractDtCheckBinder.Parse
        If dtpContractDate.Checked = True Then
            grpBBO_.ContractDate = dtpContractDate.Value.ToShortDateString
        Else
            grpBBO_.ContractDate = Date.MinValue.ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Same pattern again for the contract closing date on grpBBO_.
    ''' </summary>
    Private Sub dtContCloseDtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtContCloseDtCheckBinder.Format
        If grpBBO_.ContCloseDateExists = True Then
            ' CDate throws InvalidCastException if the stored string is not a readable date.
            dtpContCloseDate.Value = CDate(grpBBO_.ContCloseDate)
        Else
            dtpContCloseDate.Value = CDate(Date.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Writes the contract closing date back as a short date string, or Date.MinValue's string when
    ''' unchecked.
    ''' </summary>
    Private Sub dtContCloseDtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtContCloseDtCheckBinder.Parse
        If dtpContCloseDate.Checked = True Then
            grpBBO_.ContCloseDate = dtpContCloseDate.Value.ToShortDateString
        Else
            grpBBO_.ContCloseDate = Date.MinValue.ToShortDateString
        End If
    End Sub

#End Region

End Class
