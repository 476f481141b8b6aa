' Binds the HUD1A settlement screen to the purchase business object supplied by the case manager,
' and sets up the text-length controllers, hosted child controls and misc-item buttons around it.
' MapScreenControls is the entry point. It fetches CaseManager_ from moDataProvider_, caches
' PurchaseBO_ and each group BO in fields, and binds every control with OnPropertyChanged so edits
' reach the BOs as they happen. It then rebuilds the tab and panel child controls against the same
' PurchaseBO_ and finally sets the misc-item button images. Every mapping step reads CaseManager_,
' so nothing here works before MapScreenControls has assigned it. SetTextExtent is separate and
' only wires length limits onto the text boxes.
Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.ReleaseTracking
Imports ElbeZa.HUD.GUI.Reports
Imports ElbeZa.HUD.Print
Imports ElbeZa.Plugins
Imports HUDKey
Imports ElbeZa.MailSender
Imports ElbeZa.Utility
Imports DataView = System.Data.DataView

Namespace Controls
Partial Public Class HUD1A
    Inherits System.Windows.Forms.UserControl

#Region " Screen Init - Helper Funtions "

    ''' <summary>
    ''' Builds one TextExtentController per field or field group and gives each a maximum length
    ''' through SetMaxLength. Each call replaces the controller held in the ctr field, so calling it
    ''' again creates fresh controllers over the same text boxes. The numbers are per-field layout
    ''' values and are applied as they stand.
    ''' </summary>
    Private Sub SetTextExtent()
        ctrBorrowerName1 = New TextExtentController.TextExtentController(txtBorrowerName1)
        ctrBorrowerName1.SetMaxLength(33)
        '---
        ctrBorrowerName2 = New TextExtentController.TextExtentController(txtBorrowerName2)
        ctrBorrowerName2.SetMaxLength(33)
        '---
        ctrLenderName1 = New TextExtentController.TextExtentController(txtLenderName1)
        ctrLenderName1.SetMaxLength(33)
        '---
        ctrLenderName2 = New TextExtentController.TextExtentController(txtLenderName2)
        ctrLenderName2.SetMaxLength(33)
        '---
        ctrSettleAgentName = New TextExtentController.TextExtentController(txtSettleAgentName)
        ctrSettleAgentName.SetMaxLength(33)
        '---
        ctrBorrowerSign1 = New TextExtentController.TextExtentController(txtBorrower1)
        ctrBorrowerSign1.SetMaxLength(33)
        '---
        ctrBorrowerSign2 = New TextExtentController.TextExtentController(txtBorrower2)
        ctrBorrowerSign2.SetMaxLength(33)
        '---
        ctrSellerAgent = New TextExtentController.TextExtentController(txtSellerAgent)
        ctrSellerAgent.SetMaxLength(33)
        '---
        ctrBorrowerAddress = New TextExtentController.TextExtentController(txtBorrowerAdd1, txtBorrowerAdd2)
        ctrBorrowerAddress.SetMaxLength(43)
        '---
        ctrLenderAddress = New TextExtentController.TextExtentController(txtLenderAdd1, txtLenderAdd2)
        ctrLenderAddress.SetMaxLength(48)
        '---
        ctrPropertyAddress = New TextExtentController.TextExtentController(txtPropAdd1, txtPropAdd2)
        ctrPropertyAddress.SetMaxLength(43)
        '---
        ctrSettleAgentAddrCityZip = New TextExtentController.TextExtentController(txtSettleAgentAdd1, txtSettleAgentCity, txtSettleAgentZip)
        ctrSettleAgentAddrCityZip.SetMaxLength(48)
        '---
        ctrPlaceOfSettlementAddrCityZip = New TextExtentController.TextExtentController(txtSettleAdd1, txtSettleCity, txtSettleZip)
        ctrPlaceOfSettlementAddrCityZip.SetMaxLength(48)
        '---
        ctrLot = New TextExtentController.TextExtentController(txtPropLotCaption, txtPropLotValue)
        ctrLot.SetMaxLength(32)
        '---
        ctrBlock = New TextExtentController.TextExtentController(txtPropBlockCaption, txtPropBlockValue)
        ctrBlock.SetMaxLength(32)
        '---
        ctr803 = New TextExtentController.TextExtentController(txt803Payor)
        ctr803.SetMaxLength(15)
        '---
        ctr804 = New TextExtentController.TextExtentController(txt804Payor)
        ctr804.SetMaxLength(29)
        '---
        ctr805 = New TextExtentController.TextExtentController(txt805Payor)
        ctr805.SetMaxLength(30)
        '---
        ctr806 = New TextExtentController.TextExtentController(txt806Payor)
        ctr806.SetMaxLength(30)
        '---
        ctr807 = New TextExtentController.TextExtentController(txt807Payor)
        ctr807.SetMaxLength(28)
        '---
        ctr808 = New TextExtentController.TextExtentController(txt808Desc, txt808Payor)
        ctr808.SetMaxLength(41)
        '---
        ctr809 = New TextExtentController.TextExtentController(txt809Desc, txt809Payor)
        ctr809.SetMaxLength(41)
        '---
        ctr810 = New TextExtentController.TextExtentController(txt810Desc, txt810Payor)
        ctr810.SetMaxLength(41)
        '---
        ctr811 = New TextExtentController.TextExtentController(txt811Desc, txt811Payor)
        ctr811.SetMaxLength(41)
        '---
        ctr902 = New TextExtentController.TextExtentController(txt902Payor)
        ctr902.SetMaxLength(38)
        '---
        ctr903 = New TextExtentController.TextExtentController(txt903Payor)
        ctr903.SetMaxLength(39)
        '---
        ctr904 = New TextExtentController.TextExtentController(txt904Desc, txt904Payor)
        ctr904.SetMaxLength(41)
        '---
        ctr905 = New TextExtentController.TextExtentController(txt905Desc, txt905Payor)
        ctr905.SetMaxLength(41)
        '---
        ctr1005 = New TextExtentController.TextExtentController(txt1005Desc)
        ctr1005.SetMaxLength(16)
        '---
        ctr1006 = New TextExtentController.TextExtentController(txt1006Desc)
        ctr1006.SetMaxLength(16)
        '---
        ctr1101 = New TextExtentController.TextExtentController(txt1101Payor)
        ctr1101.SetMaxLength(41)
        '---
        ctr1102 = New TextExtentController.TextExtentController(txt1102Payor)
        ctr1102.SetMaxLength(22)
        '---
        ctr1103 = New TextExtentController.TextExtentController(txt1103Payor)
        ctr1103.SetMaxLength(26)
        '---
        ctr1104 = New TextExtentController.TextExtentController(txt1104Payor)
        ctr1104.SetMaxLength(22)
        '---
        ctr1109 = New TextExtentController.TextExtentController(txt1109Desc, txt1109Payor)
        ctr1109.SetMaxLength(38)
        '---
        ctr1110 = New TextExtentController.TextExtentController(txt1110Desc, txt1110Payor)
        ctr1110.SetMaxLength(38)
        '---
        ctr1111 = New TextExtentController.TextExtentController(txt1111Desc, txt1111Payor)
        ctr1111.SetMaxLength(38)
        '---
        ctr1112 = New TextExtentController.TextExtentController(txt1112Desc, txt1112Payor)
        ctr1112.SetMaxLength(38)
        '---
        ctr1201 = New TextExtentController.TextExtentController(txt1201Payor)
        ctr1201.SetMaxLength(30)
        '---
        ctr1203 = New TextExtentController.TextExtentController(txt1203Payor)
        ctr1203.SetMaxLength(30)
        '---
        ctr1206 = New TextExtentController.TextExtentController(txt1206Desc)
        ctr1206.SetMaxLength(39)
        '---
        ctr1207 = New TextExtentController.TextExtentController(txt1207Desc)
        ctr1207.SetMaxLength(39)
        '---
        ctr1302 = New TextExtentController.TextExtentController(txt1302Desc, txt1302Payor)
        ctr1302.SetMaxLength(38)
        '---
        ctr1303 = New TextExtentController.TextExtentController(txt1303Desc, txt1303Payor)
        ctr1303.SetMaxLength(38)
        '---
        ctr1304 = New TextExtentController.TextExtentController(txt1304Desc, txt1304Payor)
        ctr1304.SetMaxLength(38)
        '---
        ctr1305 = New TextExtentController.TextExtentController(txt1305Desc, txt1305Payor)
        ctr1305.SetMaxLength(38)
        '---
        ctr1306 = New TextExtentController.TextExtentController(txt1306Desc, txt1306Payor)
        ' 1306 uses 50, unlike 1302–1305, which use 38.
        ctr1306.SetMaxLength(50)
        '---
        ctr1501 = New TextExtentController.TextExtentController(txt1501Desc, txt1501Payor)
        ctr1501.SetMaxLength(55)
        '---
        ctr1502 = New TextExtentController.TextExtentController(txt1502Desc, txt1502Payor)
        ctr1502.SetMaxLength(55)
        '---
        ctr1503 = New TextExtentController.TextExtentController(txt1503Desc, txt1503Payor)
        ctr1503.SetMaxLength(55)
        '---
        ctr1504 = New TextExtentController.TextExtentController(txt1504Desc, txt1504Payor)
        ctr1504.SetMaxLength(55)
        '---
        ctr1505 = New TextExtentController.TextExtentController(txt1505Desc, txt1505Payor)
        ctr1505.SetMaxLength(55)
        '---
        ctr1506 = New TextExtentController.TextExtentController(txt1506Desc, txt1506Payor)
        ctr1506.SetMaxLength(55)
        '---
        ctr1507 = New TextExtentController.TextExtentController(txt1507Desc, txt1507Payor)
        ctr1507.SetMaxLength(55)
        '---
        ctr1508 = New TextExtentController.TextExtentController(txt1508Desc, txt1508Payor)
        ctr1508.SetMaxLength(55)
        '---
        ctr1509 = New TextExtentController.TextExtentController(txt1509Desc, txt1509Payor)
        ctr1509.SetMaxLength(55)
        '---
        ctr1510 = New TextExtentController.TextExtentController(txt1510Desc, txt1510Payor)
        ctr1510.SetMaxLength(55)
        '---
        ctr1511 = New TextExtentController.TextExtentController(txt1511Desc, txt1511Payor)
        ctr1511.SetMaxLength(55)
        '---
        ctr1512 = New TextExtentController.TextExtentController(txt1512Desc, txt1512Payor)
        ctr1512.SetMaxLength(55)
        '---
        ctr1513 = New TextExtentController.TextExtentController(txt1513Desc, txt1513Payor)
        ctr1513.SetMaxLength(55)
        '---
        ctr1514 = New TextExtentController.TextExtentController(txt1514Desc, txt1514Payor)
        ctr1514.SetMaxLength(55)
        '---
        ctr1515 = New TextExtentController.TextExtentController(txt1515Desc, txt1515Payor)
        ctr1515.SetMaxLength(55)
    End Sub

#End Region


    ''' <summary>
    ''' Re-entrant: every binding is cleared before it is added, and every child control is disposed
    ''' and rebuilt, so this can run again when the data provider switches cases. If the provider
    ''' has no case manager, it returns before touching anything, and the screen keeps whatever it
    ''' was bound to before.
    ''' </summary>
    Private Sub MapScreenControls()
        ' Stored in a field because all the Map* helpers and SetMiscItemsButtons read CaseManager_
        ' rather than taking it as a parameter.
        CaseManager_ = moDataProvider_.CaseManager()
        If CaseManager_ Is Nothing Then Exit Sub

        'Get the PurchaseBO
        PurchaseBO_ = CaseManager_.PurchaseBO

        'Show/hide the Unlimited Char
        With Me.chkUnlimitedChar
            ' Visibility is taken once from the BO at mapping time. The binding below only keeps
            ' Checked in sync and does not change Visible later.
            .Visible = PurchaseBO_.UnlimitedCharAllowed
            ' WinForms raises an exception when a second binding is added for a property that is
            ' already bound, so each binding is cleared first to allow remapping.
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PurchaseBO_, "UnlimitedCharAllowed", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Runs after the checkbox is bound, so it sees the BO's current UnlimitedCharAllowed
        ' value.
        SetUnlimitedCharAllowed()

        ' Each group mapper pulls its own child BO from CaseManager_.PurchaseBO into a field and
        ' binds that group's controls. They do not depend on one another's results.
        MapGrpBScreenControls()
        MapBorrowerGrpScreenControls()
        MapLenderGrpScreenControls()
        MapPropertyGrpScreenControls()
        MapSettlementGrpScreenControls()
        MapGrp800ScreenControls()
        MapGrp900ScreenControls()
        MapGrp1000ScreenControls()
        MapGrp1100ScreenControls()
        MapGrp1200ScreenControls()
        MapGrp1300ScreenControls()
        MapGrp1400ScreenControls()
        MapGrp1500ScreenControls()
        MapGrp1600ScreenControls()

        ' Runs after the group bindings and before the hosted controls are rebuilt.
        MapGFEScreenControl()

        'Load - GFE, Ledger and other items.
        LoadLedgerControl()
        LoadGFEControl()
        LoadManualGFEControl()
        LoadLTControl()
        LoadCaseInfoControl()
        LoadDocViewerControl()
        LoadTasksControl()

        ' Last step, because it reads the misc-item data from the same PurchaseBO that was just
        ' mapped.
        SetMiscItemsButtons()
    End Sub

    ' MISC ITEMS
    Private Sub SetMiscItemsButtons()
        ' Every button shown here is set for the Buyer party. Each call pairs a group line with
        ' the button that shows its misc items.
        SetMiscItemsButtons(MiscItems.GroupID.Line801, MiscItems.ItemPartyID.Buyer, btn801BMIs)
        SetMiscItemsButtons(MiscItems.GroupID.Line802, MiscItems.ItemPartyID.Buyer, btn802BMIs)
        SetMiscItemsButtons(MiscItems.GroupID.Line1100, MiscItems.ItemPartyID.Buyer, btn1100ocMIs)
        SetMiscItemsButtons(MiscItems.GroupID.Line1102, MiscItems.ItemPartyID.Buyer, btn1102BMIs)
        SetMiscItemsButtons(MiscItems.GroupID.Line1103, MiscItems.ItemPartyID.Buyer, btn1103BMIs)
        SetMiscItemsButtons(MiscItems.GroupID.Line1104, MiscItems.ItemPartyID.Buyer, btn1104BMIs)
        SetMiscItemsButtons(MiscItems.GroupID.Line1107, MiscItems.ItemPartyID.Buyer, btn1107BMIs)
        SetMiscItemsButtons(MiscItems.GroupID.Line1108, MiscItems.ItemPartyID.Buyer, btn1108BMIs)
        SetMiscItemsButtons(MiscItems.GroupID.Line1109, MiscItems.ItemPartyID.Buyer, btn1109BMIs)
    End Sub

    ''' <summary>
    ''' Picks the button image from whether any misc items exist for the line and party. For
    ''' example, a view with 0 rows gives "EmptyGrid", and a view with 3 rows gives "EditGrid".
    ''' </summary>
    Private Sub SetMiscItemsButtons(ByVal GrpNum As MiscItems.GroupID, ByVal LineFor As MiscItems.ItemPartyID, ByVal BtnCtrl As Button)
        Dim ImageName As String
        Dim oMiscTable As DataView = Nothing

        ImageName = "EmptyGrid"
        ' Count is read without a Nothing check, so GetDataView must return a view even when the
        ' line has no items.
        oMiscTable = CaseManager_.PurchaseBO.GroupMiscItems.GetDataView(GrpNum, LineFor)
        If oMiscTable.Count > 0 Then
            ImageName = "EditGrid"
        End If
        ' Text is blanked so the button shows only the image chosen below.
        BtnCtrl.Text = ""
        ' Images are looked up by name from the Registrar singleton, so the two names must exist
        ' there.
        BtnCtrl.Image = ElbeZa.Registrar.Instance().GetImage(ImageName)


    End Sub

    ''' <summary>
    ''' On the first call LedCtrl_ is not in tbLedger, so the remove-and-dispose branch is skipped.
    ''' On later calls the old ledger is detached and disposed before its replacement is created.
    ''' </summary>
    Private Sub LoadLedgerControl()

        If tbLedger.Controls.Contains(LedCtrl_) Then
            tbLedger.Controls.Remove(LedCtrl_)
            ' Removal comes before Dispose so the tab no longer references a disposed control.
            LedCtrl_.Dispose()
        End If

        ' Unlike the other hosted controls, the ledger is also given the mortgage type, which is
        ' fixed to Purchase on this screen.
        LedCtrl_ = New Ledger(PurchaseBO_, Constants.MortgageType.Purchase)
        tbLedger.Controls.Add(LedCtrl_)

        With LedCtrl_
            ' Fill makes the ledger take the whole tab. BringToFront puts it at the top of the
            ' tab's z-order over any other controls there.
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub


    ''' <summary>
    ''' Same replace-and-dispose pattern as the ledger, hosting the GFE control in pnlGFE_ with only
    ''' PurchaseBO_ passed in.
    ''' </summary>
    Private Sub LoadGFEControl()

        If pnlGFE_.Controls.Contains(GFECtrl_) Then
            pnlGFE_.Controls.Remove(GFECtrl_)
            GFECtrl_.Dispose()
        End If

        GFECtrl_ = New ucGFE(PurchaseBO_)
        pnlGFE_.Controls.Add(GFECtrl_)

        With GFECtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub


    ''' <summary>
    ''' Rebuilds the manual GFE control inside tabManualGFE_ using the same dispose-then-recreate
    ''' steps.
    ''' </summary>
    Private Sub LoadManualGFEControl()

        If tabManualGFE_.Controls.Contains(GFEManualCtrl_) Then
            tabManualGFE_.Controls.Remove(GFEManualCtrl_)
            GFEManualCtrl_.Dispose()
        End If

        GFEManualCtrl_ = New ucGFEManual(PurchaseBO_)
        tabManualGFE_.Controls.Add(GFEManualCtrl_)

        With GFEManualCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' The loan-term control lives in the grpLoanTerm_ group box rather than a tab. Otherwise it is
    ''' handled like the other hosted controls.
    ''' </summary>
    Private Sub LoadLTControl()
        If grpLoanTerm_.Controls.Contains(LTCtrl_) Then
            grpLoanTerm_.Controls.Remove(LTCtrl_)
            LTCtrl_.Dispose()
        End If

        LTCtrl_ = New ucLoanTerm(PurchaseBO_)
        grpLoanTerm_.Controls.Add(LTCtrl_)
        '---
        With LTCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' Replaces the case-info control in tbCaseInfo so it reflects the current PurchaseBO_.
    ''' </summary>
    Private Sub LoadCaseInfoControl()
        If Me.tbCaseInfo.Controls.Contains(CaseInfoCtrl_) Then
            Me.tbCaseInfo.Controls.Remove(CaseInfoCtrl_)
            CaseInfoCtrl_.Dispose()
        End If

        CaseInfoCtrl_ = New ucCaseInfo(PurchaseBO_)
        Me.tbCaseInfo.Controls.Add(CaseInfoCtrl_)
        '---
        With CaseInfoCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub


    ''' <summary>
    ''' Replaces the documents viewer in tbDocs. The old viewer is disposed before the new one is
    ''' added.
    ''' </summary>
    Private Sub LoadDocViewerControl()
        If Me.tbDocs.Controls.Contains(DocVwCtrl_) Then
            Me.tbDocs.Controls.Remove(DocVwCtrl_)
            DocVwCtrl_.Dispose()
        End If

        DocVwCtrl_ = New ucHudDocsViewer(PurchaseBO_)
        Me.tbDocs.Controls.Add(DocVwCtrl_)

        With DocVwCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' Replaces the tasks control in tbTasksDocs, the last of the hosted controls rebuilt during
    ''' mapping.
    ''' </summary>
    Private Sub LoadTasksControl()
        If Me.tbTasksDocs.Controls.Contains(TasksCtrl_) Then
            Me.tbTasksDocs.Controls.Remove(TasksCtrl_)
            TasksCtrl_.Dispose()
        End If

        TasksCtrl_ = New ucDocsTasks(PurchaseBO_)
        Me.tbTasksDocs.Controls.Add(TasksCtrl_)

        With TasksCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub

#Region " Group B Screen Controls "

    ''' <summary>
    ''' Binds the header fields to the GroupB BO. The status combo must be filled before its
    ''' SelectedValue is bound so the StatusID values have a ValueMember to match against.
    ''' </summary>
    Private Sub MapGrpBScreenControls()
        grpBBO_ = CaseManager_.PurchaseBO.GroupB

        LoadStatusCombo()

        'File No
        With Me.txtFileNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "FileNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Loan No
        With Me.txtLoanNum
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "LoanNum", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'CreatedBy
        With Me.txtCreatedBy
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBBO_, "CreatedBy", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        'Status

        With cboStatus
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", grpBBO_, "StatusID", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub LoadStatusCombo()
        ' The status list is fetched only once and cached in StatusDT_, and later remaps reuse it.
        ' If the provider returns Nothing, the cache stays empty and the next call tries again.
        If StatusDT_ Is Nothing Then

            StatusDT_ = moDataProvider_.GetStatusList()
            If Not StatusDT_ Is Nothing Then
                ' DataSource is set before DisplayMember and ValueMember. The combo shows
                ' Description text while SelectedValue carries StatusID to the bound BO.
                cboStatus.DataSource = StatusDT_

                With cboStatus

                    .DisplayMember = "Description"
                    .ValueMember = "StatusID"

                End With
            End If
        End If

    End Sub

#End Region

#Region " Party Screen Controls "

    ''' <summary>
    ''' Names bind to the borrower BO itself, and address parts bind to its nested Address object.
    ''' The Address instance present at this moment is the binding source, so a replaced Address
    ''' object needs a remap to be seen.
    ''' </summary>
    Private Sub MapBorrowerGrpScreenControls()

        grpBorrowerBO_ = CaseManager_.PurchaseBO.Borrower

        'Borrower
        With Me.txtBorrowerName1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBorrowerBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtBorrowerName2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBorrowerBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtBorrowerAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBorrowerBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtBorrowerAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBorrowerBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtBorrowerCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBorrowerBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtBorrowerState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBorrowerBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtBorrowerZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpBorrowerBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    ''' <summary>
    ''' Same layout as the borrower mapping: Name1 and Name2 on the lender BO, and the five address
    ''' parts on its Address object.
    ''' </summary>
    Private Sub MapLenderGrpScreenControls()

        grpLenderBO_ = CaseManager_.PurchaseBO.Lender

        'Lender
        With Me.txtLenderName1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtLenderName2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtLenderAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtLenderAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtLenderCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtLenderState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtLenderZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region

#Region " Property Screen Controls "

    ''' <summary>
    ''' Street, city, state and zip bind through the property BO's Address. The lot and block
    ''' caption and description boxes bind directly to the property BO.
    ''' </summary>
    Private Sub MapPropertyGrpScreenControls()

        grpPropBO_ = CaseManager_.PurchaseBO.PropertyLocation

        'Property
        With Me.txtPropAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtPropAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtPropCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtPropState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtPropZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtPropLotCaption
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "LotCaption", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtPropLotValue
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "LotDescription", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtPropBlockCaption
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "BlockCaption", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtPropBlockValue
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "BlockDescription", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

#End Region

#Region " Settlement Screen Controls "

    ''' <summary>
    ''' Agent name, TIN, phone and agent address come from the settlement-agent BO. The
    ''' place-of-settlement address comes from its separate SettlementPlace object. Both are bound
    ''' with the same per-field pattern.
    ''' </summary>
    Private Sub MapSettlementGrpScreenControls()

        grpSettlementBO_ = CaseManager_.PurchaseBO.SettlementAgent

        With Me.txtSettleAgentName
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtSettleAgentTin
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_, "TIN", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.mskSettleAgentPhone
            ' The masked phone box binds its Text, so the BO's Phone value passes through the mask
            ' as text.
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtSettleAgentAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtSettleAgentCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtSettleAgentState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtSettleAgentZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        '---
        With Me.txtSettleAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.SettlementPlace, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtSettleCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.SettlementPlace, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtSettleState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.SettlementPlace, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.txtSettleZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.SettlementPlace, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        '---
        With Me.dtpSettlementDate
            .DataBindings.Clear()
            ' Only the picker's Checked state is bound, to SettlementDateExists. The Binding
            ' object is kept in a field so it stays reachable after mapping.
            dtSettleDtCheckBinder = New Binding("Checked", grpSettlementBO_, "SettlementDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtSettleDtCheckBinder)
        End With
        '---
        With Me.dtpFundingDate
            .DataBindings.Clear()
            ' Same as the settlement date: Checked follows FundingDateExists through a Binding
            ' held in dtFundDtCheckBinder.
            dtFundDtCheckBinder = New Binding("Checked", grpSettlementBO_, "FundingDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtFundDtCheckBinder)
        End With

    End Sub

#End Region

#Region " Other Group Screen Controls "


#Region " 800 Screen Control "

    ''' <summary>
    ''' Caches the Group800 BO in grp800BO_ before delegating, so the range mappers and
    ''' Set800LastLine, called in that order, can use the field.
    ''' </summary>
    Private Sub MapGrp800ScreenControls()
        grp800BO_ = CaseManager_.PurchaseBO.Group800

        Map801To806ScreenControls()
        Map807To813ScreenControls()
        Set800LastLine()
    End Sub

#End Region

#End Region
End Class
End Namespace
