' Binds the text and numeric editors on the case-information control to the tax office, other
' attorney, realtor, title and miscellaneous party objects held by ParentBO_. Each mapper first
' copies one child object from ParentBO_ into a field. Then, for every editor, it clears the
' existing bindings and adds a fresh one to a property on that child, its Address, or one of its
' sub-objects. Because the child is fetched again on each call, the mappers can be rerun after
' ParentBO_ or its children change, but ParentBO_ must be set before any of them runs. Title
' figures are split between the case title object and the Group1100 object, so both fields are
' filled before any title editor is bound.
Imports ElbeZa.HUD.BO.Order_Details
Imports ElbeZa.HUD.BO.HUDUtils
Imports ElbeZa.HUD.BO.Borrower
Imports ElbeZa.HUD.BO.Chk_Req


Partial Public Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Pulls the tax office from ParentBO_ and rebinds its editors. If ParentBO_ is Nothing, the
    ''' first line throws a NullReferenceException before any binding is touched.
    ''' </summary>
    Private Sub MapTaxOfficeControls()
        TaxOfficeBO_ = ParentBO_.TaxOffice
        With txtTaxOffice_Name
            ' Clearing first is what makes the mapper safe to call again: WinForms throws an
            ' ArgumentException when a second binding targets an already bound property, so
            ' without Clear a second call would fail here.
            .DataBindings.Clear()
            ' False turns off format-string formatting, and OnPropertyChanged writes each edit
            ' into Name2 as Text changes rather than when the box loses focus; typing "Main"
            ' updates the object four times. The tax office shows Name2 as its name, whereas the
            ' parties below put the person in Name1.
            .DataBindings.Add("Text", TaxOfficeBO_, "Name2", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtTaxOffice_Add1
            .DataBindings.Clear()
            ' The Address object is read once, here, and handed to the binding as its source. If
            ' TaxOfficeBO_ later holds a different Address instance, these address boxes stay
            ' attached to the old one until the mapper runs again.
            .DataBindings.Add("Text", TaxOfficeBO_.Address, "Address1", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTaxOffice_Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxOfficeBO_.Address, "Address2", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTaxOffice_City
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxOfficeBO_.Address, "City", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTaxOffice_State
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxOfficeBO_.Address, "State", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTaxOffice_Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxOfficeBO_.Address, "Zip", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTaxOffice_Phone
            .DataBindings.Clear()
            ' Phone, fax, cell and email bind to the tax office object itself, so only street,
            ' city, state and zip come from Address.
            .DataBindings.Add("Text", TaxOfficeBO_, "Phone", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTaxOffice_Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxOfficeBO_, "Fax", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTaxOffice_Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxOfficeBO_, "Cell", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTaxOffice_Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxOfficeBO_, "Email", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTaxOffice_Desc1
            .DataBindings.Clear()
            ' Each description box and the amount editor after it form one row bound to the same
            ' DescAmount object, so the four rows map to DescAmount1 through DescAmount4 in order.
            .DataBindings.Add("Text", TaxOfficeBO_.DescAmount1, "Description", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceTaxOffice_Amt1
            .DataBindings.Clear()
            ' Amounts bind the editor's Value rather than Text, so the Amount property is
            ' exchanged as a value instead of as typed text.
            .DataBindings.Add("Value", TaxOfficeBO_.DescAmount1, "Amount", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTaxOffice_Desc2
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxOfficeBO_.DescAmount2, "Description", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceTaxOffice_Amt2
            .DataBindings.Clear()
            .DataBindings.Add("Value", TaxOfficeBO_.DescAmount2, "Amount", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTaxOffice_Desc3
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxOfficeBO_.DescAmount3, "Description", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceTaxOffice_Amt3
            .DataBindings.Clear()
            .DataBindings.Add("Value", TaxOfficeBO_.DescAmount3, "Amount", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTaxOffice_Desc4
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxOfficeBO_.DescAmount4, "Description", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceTaxOffice_Amt4
            .DataBindings.Clear()
            .DataBindings.Add("Value", TaxOfficeBO_.DescAmount4, "Amount", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceTotalTaxAmount
            .DataBindings.Clear()
            ' This binding uses the short overload, so formatting stays off and the update mode is
            ' the Binding default, OnValidation. TotalAmount is therefore written back only when
            ' the editor validates, unlike every other binding in this method, which updates on
            ' each change.
            .DataBindings.Add("Value", TaxOfficeBO_, "TotalAmount")
        End With
        With txtTaxOfficeInstructions
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxOfficeBO_, "Notes", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    ''' <summary>
    ''' Same pattern for the other attorney: ParentBO_.OtherAttorney goes into AttorneyBO_, then
    ''' each box is rebound, with Name1 feeding the name box and Name2 the firm box.
    ''' </summary>
    Private Sub MapOtherAttorneyControls()
        AttorneyBO_ = ParentBO_.OtherAttorney
        With txtOAName
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyBO_, "Name1", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOAFirm
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyBO_, "Name2", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOAAdd1
            .DataBindings.Clear()
            ' Address fields bind through AttorneyBO_.Address as captured now, so a replaced
            ' Address instance needs another call to this mapper.
            .DataBindings.Add("Text", AttorneyBO_.Address, "Address1", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOAAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyBO_.Address, "Address2", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOACity
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyBO_.Address, "City", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOAState
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyBO_.Address, "State", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOAZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyBO_.Address, "Zip", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOAPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyBO_, "Phone", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOAFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyBO_, "Fax", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOACell
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyBO_, "Cell", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOAEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyBO_, "Email", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOAFileNum
            .DataBindings.Clear()
            ' FileNum and the paralegal name bind here, while the realtor mappers bind neither.
            .DataBindings.Add("Text", AttorneyBO_, "FileNum", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOAParaName
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyBO_, "Paralegal", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtOANotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", AttorneyBO_, "Notes", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    ''' <summary>
    ''' Each realtor has its own set of boxes, so the two calls do not overlap. The one shared notes
    ''' box is bound only by MapRealtor1Controls.
    ''' </summary>
    Private Sub MapRealtorControls()
        Call MapRealtor1Controls()
        Call MapRealtor2Controls()
    End Sub

    Private Sub MapRealtor1Controls()
        ' Realtor1BO_ is refetched from ParentBO_.Realtor1 on every call, so rebinding after the
        ' case object changes attaches the boxes to the new realtor. For example, after this runs,
        ' typing in txtR1City sets Realtor1BO_.Address.City on each change and leaves the second
        ' realtor untouched.
        Realtor1BO_ = ParentBO_.Realtor1
        With txtR1Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor1BO_, "Name1", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR1Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor1BO_, "Name2", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR1Add1
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor1BO_.Address, "Address1", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR1Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor1BO_.Address, "Address2", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR1City
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor1BO_.Address, "City", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR1State
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor1BO_.Address, "State", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR1Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor1BO_.Address, "Zip", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR1Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor1BO_, "Phone", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR1Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor1BO_, "Fax", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR1Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor1BO_, "Cell", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR1Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor1BO_, "Email", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' The realtor notes box binds to Realtor1BO_.Notes, so notes typed there are stored on the
        ' first realtor only; MapRealtor2Controls binds no notes box.
        With txtRealtorNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor1BO_, "Notes", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub MapRealtor2Controls()
        ' Mirrors MapRealtor1Controls for ParentBO_.Realtor2 and the txtR2 boxes, without a notes
        ' binding.
        Realtor2BO_ = ParentBO_.Realtor2
        With txtR2Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor2BO_, "Name1", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR2Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor2BO_, "Name2", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR2Add1
            .DataBindings.Clear()
            ' Realtor 2's address boxes follow the Address instance present at mapping time, as
            ' for realtor 1.
            .DataBindings.Add("Text", Realtor2BO_.Address, "Address1", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR2Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor2BO_.Address, "Address2", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR2City
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor2BO_.Address, "City", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR2State
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor2BO_.Address, "State", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR2Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor2BO_.Address, "Zip", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR2Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor2BO_, "Phone", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR2Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor2BO_, "Fax", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR2Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor2BO_, "Cell", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtR2Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", Realtor2BO_, "Email", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    Private Sub MapTitleControls()
        ' Contact details, policy numbers, totals and notes bind to the CaseTitle object. The firm
        ' name and the policy amounts and premiums bind to Group1100.
        TitleBO_ = ParentBO_.CaseTitle
        ' Group1100 must be fetched before any binding below because the firm box and four policy
        ' editors take their source from grp1100BO_ or its Line objects. A stale field would tie
        ' them to the previous case's values.
        grp1100BO_ = ParentBO_.Group1100
        With txtTitleContName
            .DataBindings.Clear()
            ' On the title object, Name1 is the contact name; no Name2 binding exists for it here.
            .DataBindings.Add("Text", TitleBO_, "Name1", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleFirm
            .DataBindings.Clear()
            ' The firm box edits Line1.Payor in Group1100, so the firm typed here is stored as
            ' that line's payor, not on the title object.
            .DataBindings.Add("Text", grp1100BO_.Line1, "Payor", _
             False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_.Address, "Address1", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_.Address, "Address2", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_.Address, "City", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleState
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_.Address, "State", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_.Address, "Zip", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitlePhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_, "Phone", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_, "Fax", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleCell
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_, "Cell", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleEmail
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_, "Email", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleFileNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_, "FileNum", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceTitleInvAmt
            .DataBindings.Clear()
            ' The invoice amount stays on the title object, unlike the policy amounts further
            ' down.
            .DataBindings.Add("Value", TitleBO_, "InvoiceAmt", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleTransType
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_, "TransType", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleOPNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_, "OwnersPolicyNum", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceTitleOPAmt
            .DataBindings.Clear()
            ' The owner's policy amount binds to Group1100.Line6Amount, and the premium below
            ' binds to Line3.BorrowerAmt, so editing either changes those Group1100 entries
            ' directly.
            .DataBindings.Add("Value", grp1100BO_, "Line6Amount", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceTitleOPPrem
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1100BO_.Line3, "BorrowerAmt", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMortPNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_, "MortPolicyNum", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceMortPAmt
            .DataBindings.Clear()
            ' The mortgage policy pair mirrors the owner's pair, using Line5Amount for the amount
            ' and Line4.BorrowerAmt for the premium.
            .DataBindings.Add("Value", grp1100BO_, "Line5Amount", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceMortPPrem
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp1100BO_.Line4, "BorrowerAmt", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceSimuPolPrem
            .DataBindings.Clear()
            ' Simultaneous premium, total premium, other charges and grand total all bind to
            ' TitleBO_ with per-change updates. The editors show whatever the title object holds
            ' for them, and an edit is written straight back.
            .DataBindings.Add("Value", TitleBO_, "SimultaneousPolicyPremium", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceTotalPrem
            .DataBindings.Clear()
            .DataBindings.Add("Value", TitleBO_, "TotalPremium", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceTotOtherCharges
            .DataBindings.Clear()
            .DataBindings.Add("Value", TitleBO_, "TotalOtherCharges", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceBillGrandTotal
            .DataBindings.Clear()
            .DataBindings.Add("Value", TitleBO_, "GrandTotal", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtTitleNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", TitleBO_, "Notes", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Only the picker's Checked state is bound, to CommitmentDateExists; its date value is not
        ' bound here. The Binding is kept in dtCommitmentDtCheckBinder so it can be reached after
        ' mapping, and Clear above first detaches any earlier binding from the picker.
        With dtpCommitmentDt
            .DataBindings.Clear()
            dtCommitmentDtCheckBinder = New Binding("Checked", TitleBO_, _
                "CommitmentDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtCommitmentDtCheckBinder)
        End With
        With dtpPolicyDate
            .DataBindings.Clear()
            ' Same for the policy date picker: Checked follows PolicyDateExists, and the Binding
            ' is kept in dtPolicyDtCheckBinder.
            dtPolicyDtCheckBinder = New Binding("Checked", TitleBO_, _
                        "PolicyDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtPolicyDtCheckBinder)
        End With
    End Sub


    ''' <summary>
    ''' Calls the party mappers in numeric order; MapMiscParty1Controls also binds the shared notes
    ''' box.
    ''' </summary>
    Private Sub MapMiscPartiesControls()
        Call MapMiscParty1Controls()
        Call MapMiscParty2Controls()
        Call MapMiscParty3Controls()
    End Sub
    Private Sub MapMiscParty1Controls()
        ' Misc1PartyBO_ is refetched from ParentBO_.MiscParty1 on each call, so a rerun follows
        ' the current case.
        Misc1PartyBO_ = ParentBO_.MiscParty1
        With txtMisc1Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_, "Name1", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMisc1Firm
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_, "Name2", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMisc1Add1
            .DataBindings.Clear()
            ' Address boxes bind to the Address instance held by the first party at this moment.
            .DataBindings.Add("Text", Misc1PartyBO_.Address, "Address1", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMisc1Add2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_.Address, "Address2", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMisc1City
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_.Address, "City", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMisc1State
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_.Address, "State", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMisc1Zip
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_.Address, "Zip", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMisc1Phone
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_, "Phone", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMisc1Fax
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_, "Fax", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMisc1Cell
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_, "Cell", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMisc1Email
            .DataBindings.Clear()
            .DataBindings.Add("Text", Misc1PartyBO_, "Email", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMisc1FileNum
            .DataBindings.Clear()
            ' The first party carries a file number, bound like the attorney and title file
            ' numbers.
            .DataBindings.Add("Text", Misc1PartyBO_, "FileNum", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtMiscPartiesNotes
            .DataBindings.Clear()
            ' The shared misc-parties notes box binds to the first party's Notes, so notes entered
            ' there are saved on MiscParty1.
            .DataBindings.Add("Text", Misc1PartyBO_, "Notes", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uceMisc1InvoiceAmt
            .DataBindings.Clear()
            ' The invoice amount binds through Value with per-change updates, in the same way as
            ' the title invoice amount.
            .DataBindings.Add("Value", Misc1PartyBO_, "InvoiceAmt", _
            False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

End Class
