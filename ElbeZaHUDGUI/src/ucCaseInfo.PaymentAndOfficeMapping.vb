' Binds the case-info user control's editors to sub-objects of ParentBO_: the second lender, the
' two mortgage companies and the recording office. Each Map routine first stores its sub-object in
' a field, then clears and re-adds the binding on every control, so calling it again after
' ParentBO_ changes rebinds the controls cleanly. The two payoff calculator controls are created
' and disabled by the Init routines. The payment mappers bind their inner editors only when the
' matching calculator field is set, so an Init routine must run before its mapper for those
' editors to be bound. Most bindings use OnPropertyChanged, which writes each change straight into
' the object.
#Region " Imports "

Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD.BO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports HUDPOCKey


#End Region

Partial Public Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl
    Implements ElbeZa.HUD.GUI.IHUDControl

#Region " Screen Mapping "
#Region " Right Top Screen Mapping "

    ''' <summary>
    ''' Reads ParentBO_.CaseLender2 once into CaseLenderBO_, and every binding below targets that
    ''' instance. If ParentBO_ later holds a different CaseLender2, the controls keep editing the
    ''' old one until this routine runs again.
    ''' </summary>
    Private Sub MapCaseLender2Controls()
        CaseLenderBO_ = ParentBO_.CaseLender2

        ''Name
        With TxtL2Name
            ' Clearing first matters because WinForms rejects a second binding to the same control
            ' property with an ArgumentException. Without it, a second call to this routine would
            ' fail on the first Add.
            .DataBindings.Clear()
            ' formattingEnabled is False, so no format or parse events reshape the value.
            ' OnPropertyChanged copies the text into CaseDataName on every keystroke rather than
            ' when focus leaves the box.
            .DataBindings.Add("Text", CaseLenderBO_, "CaseDataName", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ''Address
        With TxtL2Firm
            .DataBindings.Clear()
            ' The lender's firm box takes Name1, while the mortgage company mappers below put
            ' Name1 in the contact box and Name2 in the firm box. Which name field holds what
            ' therefore differs by object.
            .DataBindings.Add("Text", CaseLenderBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With TxtL2Add1
            .DataBindings.Clear()
            ' Address is read now, so the binding holds that Address object, and a replaced
            ' Address needs a remap.
            .DataBindings.Add("Text", CaseLenderBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' The second address line follows the same pattern, bound to the Address object captured
        ' when this routine ran.
        With TxtL2Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseLenderBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With TxtL2City
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseLenderBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With TxtL2State
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseLenderBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Zip is bound as Text, so whatever the user types is passed to the Address property as a
        ' string with no numeric parsing here.
        With TxtL2Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseLenderBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Phone
        With txtL2Phone
            ' Phone, fax, cell and email bind to the lender object itself, not to its Address, so
            ' they survive an Address replacement without a remap.
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseLenderBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Fax
        With txtL2Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseLenderBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Cell
        With txtL2Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseLenderBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Email
        With txtL2Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseLenderBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ''Loan No
        With txtL2LoanNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseLenderBO_, "LoanNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ''Mortgage 
        ''Rate
        With numL2MortIntRate
            .DataBindings.Clear()
            ' Numeric and currency editors bind their Value property rather than Text. The object
            ' then receives a typed number instead of a string it would have to parse.
            .DataBindings.Add("Value", CaseLenderBO_, "MortIntRate", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Years
        With numL2MortYears
            .DataBindings.Clear()
            .DataBindings.Add("Value", CaseLenderBO_, "MortYears", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Amount
        With uceL2MortAmt
            .DataBindings.Clear()
            ' MortAmount, MortIntRate and MortYears are bound independently. Nothing in this
            ' routine computes one from the others or the monthly payment from them.
            .DataBindings.Add("Value", CaseLenderBO_, "MortAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ''Monthly
        ''Payment Amount
        With uceL2MonthPayment
            .DataBindings.Clear()
            ' MonthlyAmount is a two-way binding like the others, so a value typed here is stored
            ' as is and not derived from the mortgage fields.
            .DataBindings.Add("Value", CaseLenderBO_, "MonthlyAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Instruction
        With txtL2Phrase
            .DataBindings.Clear()
            .DataBindings.Add("Text", CaseLenderBO_, "Phrase", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region
#Region "Payment Screen Mapping"

#Region " PayMort Screen Init "

    Private Sub InitMort1PayOffCalcControl()
        ' Builds a payoff calculator for mortgage company 1, passing both that company object and
        ' the parent. The result is kept in MortCo1PayOffCalc_, which MapPayment1Controls checks
        ' before binding the calculator's editors.
        MortCo1PayOffCalc_ = New ucMortPayoffCalc(ParentBO_.CaseMortgageCompany1, ParentBO_)

        ' Dock Fill sizes the calculator to the whole group box. Each call adds another instance
        ' to grpMortPayoff1, and BringToFront puts the newest one on top, where it is the visible
        ' one.
        MortCo1PayOffCalc_.Dock = DockStyle.Fill
        grpMortPayoff1.Controls.Add(MortCo1PayOffCalc_)
        ' Disabling happens here, before any mapping, so the calculator starts read-only whether
        ' or not its editors get bound later.
        DisableMortPayOffCalcControl(MortCo1PayOffCalc_)

        MortCo1PayOffCalc_.BringToFront()
    End Sub

    Private Sub InitMort2PayOffCalcControl()
        ' Same setup as the first calculator but for CaseMortgageCompany2. Its field is what
        ' MapPayment2Controls tests before binding the calculator editors.
        MortCo2PayOffCalc_ = New ucMortPayoffCalc(ParentBO_.CaseMortgageCompany2, ParentBO_)

        MortCo2PayOffCalc_.Dock = DockStyle.Fill
        grpMortPayoff2.Controls.Add(MortCo2PayOffCalc_)
        DisableMortPayOffCalcControl(MortCo2PayOffCalc_)

        MortCo2PayOffCalc_.BringToFront()
    End Sub

    ''' <summary>
    ''' Disables only the direct children of the calculator; the For Each does not recurse. Controls
    ''' nested deeper still appear disabled because WinForms treats children of a disabled container
    ''' as disabled. The calculator control itself stays enabled.
    ''' </summary>
    Private Sub DisableMortPayOffCalcControl(ByVal MortCoPayOffCalcCtrl As ucMortPayoffCalc)
        With MortCoPayOffCalcCtrl
            Dim Ctrl As Control
            For Each Ctrl In MortCoPayOffCalcCtrl.Controls
                Ctrl.Enabled = False
            Next
        End With
    End Sub

#End Region

#Region " Map PayOff Screen Controls "

    ''' <summary>
    ''' The two mappers share no state, so their order does not change the result. Each one re-reads
    ''' its mortgage company from ParentBO_.
    ''' </summary>
    Private Sub MapPaymentScreenControls()
        MapPayment1Controls()
        MapPayment2Controls()
    End Sub

    Private Sub MapPayment1Controls()
        ' Captures CaseMortgageCompany1; the address bindings below read its Address once, and a
        ' replacement Address object needs a remap.
        PaymentMC1BO_ = ParentBO_.CaseMortgageCompany1
        ''Contact Name
        With txtMort1ContactName
            .DataBindings.Clear()
            ' For mortgage companies, Name1 is shown as the contact name and Name2 as the firm
            ' name.
            .DataBindings.Add("Text", PaymentMC1BO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ''Firm 
        With txtMort1Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC1BO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ''Address
        With txtMort1Add1
            .DataBindings.Clear()
            ' The Address object read here is the one the address fields keep editing.
            .DataBindings.Add("Text", PaymentMC1BO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMort1Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC1BO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMort1City
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC1BO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMort1State
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC1BO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMort1Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC1BO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '' Phone
        With txtMort1Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC1BO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Fax
        With txtMort1Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC1BO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Cell
        With txtMort1Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC1BO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '' Email
        With txtMort1Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC1BO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        '' Account Number
        With txtMort1Act1Num
            ' Only the first account number and amount pair is mapped for this company.
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC1BO_, "Account1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '' Account Amount
        With uceMort1Act1Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", PaymentMC1BO_, "Acct1Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        '' Mort1 Pay Off Instruction Screen Controls Map
        With txtMtgPayOffNotes
            ' The payoff notes box is bound to company 1's Notes alone. MapPayment2Controls binds
            ' no notes field for company 2.
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC1BO_, "Notes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' When InitMort1PayOffCalcControl has not yet run, the calculator editors stay unbound and
        ' the rest of the screen is still mapped. Calling this routine again after Init binds
        ' them.
        If Not MortCo1PayOffCalc_ Is Nothing Then
            With MortCo1PayOffCalc_
                '' Statement Amount
                With .uceMortStmtAmt
                    .DataBindings.Clear()
                    ' The calculator's editors were disabled at creation, so in practice these
                    ' bindings show the company's values more than accept input.
                    .DataBindings.Add("Value", PaymentMC1BO_, "StmtAmt", False, DataSourceUpdateMode.OnPropertyChanged)
                End With

                '' Per Diem Amount
                With .ucePerDiem
                    .DataBindings.Clear()
                    .DataBindings.Add("Value", PaymentMC1BO_, "PerDiem", False, DataSourceUpdateMode.OnPropertyChanged)
                End With

                '' Request Date
                With .dtpMortPayOffReqDt
                    .DataBindings.Clear()
                    ' The date picker binds Checked, its check-box state, to RequestDateExists;
                    ' the date value itself is not bound in this routine. The new Binding is first
                    ' stored on the calculator so that the calculator holds a reference to the
                    ' exact Binding that is then added to the picker.
                    MortCo1PayOffCalc_.dtMortReqDtCheckBinder = New Binding("Checked", PaymentMC1BO_, "RequestDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
                    .DataBindings.Add(MortCo1PayOffCalc_.dtMortReqDtCheckBinder)
                End With

                '' Good ThroughDate
                With .dtpMortPayOffGoodThruDt
                    .DataBindings.Clear()
                    ' Each remap creates a new Binding and overwrites the stored reference, so
                    ' after this line the calculator's field points at the binding currently in
                    ' the picker's collection.
                    MortCo1PayOffCalc_.dtMortGoodThruDtCheckBinder = New Binding("Checked", PaymentMC1BO_, "GoodthroughDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
                    .DataBindings.Add(MortCo1PayOffCalc_.dtMortGoodThruDtCheckBinder)
                End With

                '' Payment Receipt Date
                With .dtpPaymentReceiptDt
                    .DataBindings.Clear()
                    ' Same pattern for the payment receipt date: the check state tracks
                    ' PaymentReceiptDateExists, and the Binding is shared with the calculator
                    ' through its field.
                    MortCo1PayOffCalc_.dtPaymentReceiptDtCheckBinder = New Binding("Checked", PaymentMC1BO_, "PaymentReceiptDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
                    .DataBindings.Add(MortCo1PayOffCalc_.dtPaymentReceiptDtCheckBinder)
                End With

                '' Final Amount
                With .uceFinalAmount
                    .DataBindings.Clear()
                    ' FinalAmt is bound like the other amounts; nothing here computes it from the
                    ' statement amount or the per diem.
                    .DataBindings.Add("Value", PaymentMC1BO_, "FinalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
                End With

            End With
        End If

    End Sub

    Private Sub MapPayment2Controls()
        ' Mirrors MapPayment1Controls for CaseMortgageCompany2, capturing it in PaymentMC2BO_ so
        ' that all bindings in this routine target that instance.
        PaymentMC2BO_ = ParentBO_.CaseMortgageCompany2
        ''Contact Name
        With txtMort2ContactName
            .DataBindings.Clear()
            ' As for company 1, Name1 feeds the contact box and Name2 the firm box.
            .DataBindings.Add("Text", PaymentMC2BO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ''Firm 
        With txtMort2Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC2BO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ''Address
        With txtMort2Add1
            .DataBindings.Clear()
            ' The Address object is read once here, so the five address boxes stay tied to it
            ' until this routine runs again.
            .DataBindings.Add("Text", PaymentMC2BO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMort2Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC2BO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMort2City
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC2BO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMort2State
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC2BO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMort2Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC2BO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '' Phone
        With txtMort2Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC2BO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Fax
        With txtMort2Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC2BO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Cell
        With txtMort2Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC2BO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        '' Email
        With txtMort2Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", PaymentMC2BO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        '' Account Number
        With txtMort2Act1Num
            .DataBindings.Clear()
            ' As for company 1, only Account1 and Acct1Amount are mapped.
            .DataBindings.Add("Text", PaymentMC2BO_, "Account1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '' Account Amount
        With uceMort2Act1Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", PaymentMC2BO_, "Acct1Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '' Mort2 PayOff Instruction Screen
        If Not MortCo2PayOffCalc_ Is Nothing Then
            ' Reached only after InitMort2PayOffCalcControl has set the field. Otherwise the
            ' second calculator's editors keep whatever bindings they had, or none.
            With MortCo2PayOffCalc_
                '' Statement Amount
                With .uceMortStmtAmt
                    .DataBindings.Clear()
                    .DataBindings.Add("Value", PaymentMC2BO_, "StmtAmt", False, DataSourceUpdateMode.OnPropertyChanged)
                End With


                '' Per Diem Amount
                With .ucePerDiem
                    .DataBindings.Clear()
                    .DataBindings.Add("Value", PaymentMC2BO_, "PerDiem", False, DataSourceUpdateMode.OnPropertyChanged)
                End With

                '' Request Date
                With .dtpMortPayOffReqDt
                    .DataBindings.Clear()
                    ' The Binding is created and stored on the second calculator before being
                    ' added, matching the company 1 pattern, so that calculator can reach its own
                    ' binding.
                    MortCo2PayOffCalc_.dtMortReqDtCheckBinder = New Binding("Checked", PaymentMC2BO_, "RequestDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
                    .DataBindings.Add(MortCo2PayOffCalc_.dtMortReqDtCheckBinder)
                End With

                '' Good ThroughDate
                With .dtpMortPayOffGoodThruDt
                    .DataBindings.Clear()
                    MortCo2PayOffCalc_.dtMortGoodThruDtCheckBinder = New Binding("Checked", PaymentMC2BO_, "GoodthroughDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
                    .DataBindings.Add(MortCo2PayOffCalc_.dtMortGoodThruDtCheckBinder)
                End With

                '' Payment Receipt Date
                With .dtpPaymentReceiptDt
                    .DataBindings.Clear()
                    ' The payment receipt check state tracks company 2's PaymentReceiptDateExists
                    ' through a binding shared with the calculator.
                    MortCo2PayOffCalc_.dtPaymentReceiptDtCheckBinder = New Binding("Checked", PaymentMC2BO_, "PaymentReceiptDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
                    .DataBindings.Add(MortCo2PayOffCalc_.dtPaymentReceiptDtCheckBinder)
                End With

                '' Final Amount
                With .uceFinalAmount
                    .DataBindings.Clear()
                    .DataBindings.Add("Value", PaymentMC2BO_, "FinalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
                End With

            End With
        End If

    End Sub

#End Region
#End Region

#Region " Office Screen Mapping "

    ''' <summary>
    ''' Maps the recording office first, then calls MapTaxOfficeControls.
    ''' </summary>
    Private Sub MapOfficeControls()
        MapRecordingOfficeControls()
        MapTaxOfficeControls()
    End Sub

    Private Sub MapRecordingOfficeControls()
        ' Captures ParentBO_.RecordingOffice. The Address and the four DescAmount objects below
        ' are read from it once, so the bindings hold those instances until the next remap.
        RecordingOfficeBO_ = ParentBO_.RecordingOffice

        ''Name
        With txtRecOffice_Name
            .DataBindings.Clear()
            ' The office name box uses Name2; Name1 is not bound for the recording office.
            .DataBindings.Add("Text", RecordingOfficeBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Address
        With txtRecOffice_Add1
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecordingOfficeBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtRecOffice_Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecordingOfficeBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtRecOffice_City
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecordingOfficeBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtRecOffice_State
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecordingOfficeBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtRecOffice_Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecordingOfficeBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        ''Various
        ''Phone
        With txtRecOffice_Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecordingOfficeBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Fax
        With txtRecOffice_Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecordingOfficeBO_, "Fax", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Cell
        With txtRecOffice_Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecordingOfficeBO_, "Cell", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Email
        With txtRecOffice_Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecordingOfficeBO_, "Email", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        ''Description Amount1
        With txtRecOffice_Desc1
            .DataBindings.Clear()
            ' Each description and amount pair binds to its own DescAmount object, with slots 1 to
            ' 4 bound in the same way. A description and its amount must come from the same
            ' object, or the rows would mix data.
            .DataBindings.Add("Text", RecordingOfficeBO_.DescAmount1, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceRecOffice_Amt1
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecordingOfficeBO_.DescAmount1, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Description Amount2
        With txtRecOffice_Desc2
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecordingOfficeBO_.DescAmount2, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceRecOffice_Amt2
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecordingOfficeBO_.DescAmount2, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Description Amount3
        With txtRecOffice_Desc3
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecordingOfficeBO_.DescAmount3, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceRecOffice_Amt3
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecordingOfficeBO_.DescAmount3, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ''Description Amount4
        With txtRecOffice_Desc4
            .DataBindings.Clear()
            .DataBindings.Add("Text", RecordingOfficeBO_.DescAmount4, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceRecOffice_Amt4
            .DataBindings.Clear()
            .DataBindings.Add("Value", RecordingOfficeBO_.DescAmount4, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ''Total Rec Amount
        With uceTotalRecAmount
            .DataBindings.Clear()
            ' This is the only binding that uses the short Add overload, so formatting is off and
            ' the update mode is the default OnValidation. An edit reaches TotalAmount when the
            ' editor validates, not on every change, and the value is not summed from the four
            ' amounts here.
            .DataBindings.Add("Value", RecordingOfficeBO_, "TotalAmount")
        End With

        ''Instruction
        With txtRecOfficeInstructions
            .DataBindings.Clear()
            ' Instructions are stored in the recording office's own Notes, separate from the
            ' mortgage company Notes bound on the payment screen.
            .DataBindings.Add("Text", RecordingOfficeBO_, "Notes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region
#End Region


End Class
