' Loads the first HUD tab's user control and binds it to the current case each time it loads or is
' refreshed. On load it looks up the data provider plugin if none is held yet, sets up length
' controllers for many text boxes, and then runs MapScreenControls. That method takes the case
' manager and its purchase object from the provider and pushes them into every part of the screen:
' combo lists, two-way data bindings for each form group, misc-item button images, and a fresh set
' of child controls hosted in tabs and panels. RefreshControl runs the same mapping again and then
' selects the first page. The IHudRefControl dirty flags and cache saving are answered by the
' hosted document viewer and tasks/docs controls, so they report nothing until MapScreenControls
' has created them.
Imports ElbeZa.HUD.Data
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD.GUI.CaseManagement
Imports ElbeZa.HUD.GUI.Controls
Imports ElbeZa.Plugin
Imports ElbeZa.Registrar
Imports TextExtentController
Imports ElbeZa.Utility
Imports DataView = System.Data.DataView

Namespace Controls
    Partial Public Class HUD1
        Inherits System.Windows.Forms.UserControl

        Implements IHudRefControl

#Region "Declarations"

        ''' <summary>
        ''' WithEvents lets Handles clauses in the class attach to the events of whichever Binding
        ''' is stored in this field.
        ''' </summary>
        Private WithEvents dtClosingDtCheckBinder As Binding

#End Region
#Region "Implemented Methods"
        ''' <summary>
        ''' RefreshControl() - to Reload the Control's data from backend
        ''' </summary>
        Public Sub RefreshControl() Implements ElbeZa.HUD.GUI.IHudRefControl.RefreshControl
            '' Remap all the items on screen

            MapScreenControls()
            ' Switching to HUDPage1 after the remap means a refresh returns the user to the first
            ' page, whatever tab was open before.
            Me.tabMain.SelectedTab = Me.HUDPage1
            ' Enum ToString yields the member name, so listeners receive the string "HUD1".
            RaiseEvent OnTabChange(Constants.HudTabs.HUD1.ToString)
        End Sub

        ''' <summary>
        ''' Reports unsaved edits in the hosted document viewer.
        ''' </summary>
        Public ReadOnly Property IsSmartDocumentDirty() As Boolean Implements IHudRefControl.IsSmartDocumentDirty

            Get
                ' The viewer is created only by LoadDocViewerControl inside MapScreenControls.
                ' Before that, or when MapScreenControls returned early for lack of a case
                ' manager, there is nothing to be dirty and False is returned.
                If DocVwCtrl_ Is Nothing Then Return False
                Return DocVwCtrl_.DataChanged
            End Get
        End Property

        Public ReadOnly Property IsNotesDirty() As Boolean Implements IHudRefControl.IsNotesDirty

            Get
                ' Same guard as above, for the tasks/docs control created by LoadTasksDocsControl.
                If TaskDocsCtrl_ Is Nothing Then Return False
                Return TaskDocsCtrl_.DataChanged
            End Get
        End Property
        Public Sub SaveDataToCache(ByVal Ctrl As Constants.PushDataControls) Implements IHudRefControl.SaveDataToCache
            ' Before LoadTasksDocsControl has run there is no control to hold the data, so the
            ' request is dropped. After a remap it goes to the newest instance, since the previous
            ' one was disposed.
            If TaskDocsCtrl_ IsNot Nothing Then
                TaskDocsCtrl_.SaveDataToCache(Ctrl)
            End If
        End Sub
#End Region

        Private Sub HUD1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' The provider is looked up from the registrar only when none is held, so later Load
            ' events reuse it. The two X positions are recorded in the same branch and so keep the
            ' layout seen on that first pass.
            If moDataProvider_ Is Nothing Then
                moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider"), Data.IDataProvider)

                ActualXPos = uce1101Amt_B.Location.X
                IncludeXPos = uce1100OtherCharges.Location.X
            End If

            ' SetTextExtent must run before MapScreenControls, because SetUnlimitedCharAllowed
            ' inside it sets a flag on the ctr... controllers that SetTextExtent creates.
            ' RefreshControl skips this step and reuses the controllers made here.
            SetTextExtent()
            MapScreenControls()
        End Sub
        Private Sub LoadJurisdictionCombo()
            ' The jurisdiction list is fetched and attached once and cached in JurisdictionDT_. If
            ' the provider returns Nothing, the combo stays without a data source and the next
            ' call tries again.
            If JurisdictionDT_ Is Nothing Then
                JurisdictionDT_ = moDataProvider_.GetStateJurisdictionList()

                If JurisdictionDT_ IsNot Nothing Then
                    With cboJurisdiction
                        .DataSource = JurisdictionDT_
                        .DisplayMember = "Description"
                        .ValueMember = "HUDStateID"
                    End With
                End If
            End If

            ' The selection is set on every call, even when the list was already cached, so a
            ' remap shows the current case's state. The value is matched against the HUDStateID
            ' column: the row whose HUDStateID equals CurrentState is selected and its Description
            ' is shown.
            cboJurisdiction.SelectedValue = PurchaseBO_.Group1200.CurrentState
        End Sub
        Private Sub LoadStatusCombo()
            ' Uses the same fetch-once caching as the jurisdiction list. MapGrpBScreenControls
            ' calls this before binding cboStatus.SelectedValue, so the list the binding selects
            ' from is already attached.
            If StatusDT_ Is Nothing Then
                StatusDT_ = moDataProvider_.GetStatusList()

                If StatusDT_ IsNot Nothing Then
                    With cboStatus
                        .DataSource = StatusDT_
                        .DisplayMember = "Description"
                        .ValueMember = "StatusID"
                    End With
                End If
            End If
        End Sub
        Private Sub MapScreenControls()

            ' The case manager is read again on every remap, so a refresh picks up whatever case
            ' the provider now holds. When there is none, the method returns before touching any
            ' control, leaving the previous bindings and hosted controls as they were.
            CaseManager_ = moDataProvider_.CaseManager

            If CaseManager_ Is Nothing Then
                Exit Sub
            End If

            ' PurchaseBO_ must be set before the calls below. SetUnlimitedCharAllowed,
            ' LoadJurisdictionCombo and the Load...Control methods all read it, while the group
            ' mappers read CaseManager_.PurchaseBO directly.
            PurchaseBO_ = CaseManager_.PurchaseBO

            Call SetUnlimitedCharAllowed()
            LoadJurisdictionCombo()
            ' MapGrpBScreenControls, MapBorrowerGrpScreenControls and MapSellerGrpScreenControls
            ' clear each control's bindings before adding new ones. Running this sequence again on
            ' refresh therefore replaces the links to the previous case instead of adding to them.
            MapGrpBScreenControls()
            MapBorrowerGrpScreenControls()
            MapSellerGrpScreenControls()
            MapLenderGrpScreenControls()
            MapPropertyGrpScreenControls()
            MapSettlementGrpScreenControls()
            MapGrp100ScreenControls()
            MapGrp200ScreenControls()
            MapGrp300ScreenControls()
            MapGrp400ScreenControls()
            MapGrp500ScreenControls()
            MapGrp600ScreenControls()
            MapGrp700ScreenControls()
            MapGrp800ScreenControls()
            MapGrp900ScreenControls()
            MapGrp1000ScreenControls()
            MapGrp1100ScreenControls()
            MapGrp1200ScreenControls()
            MapGrp1300ScreenControls()
            MapGrp1400ScreenControls()
            MapGFEScreenControl()

            '<--- MI Controls --------->

            LoadLedgerControl()
            ' Like the ledger load above, each Load...Control call disposes the control it created
            ' last time and builds a new one around PurchaseBO_, so every hosted control works on
            ' the case read above.
            Load1099sControl()
            LoadReleaseTrackControl()
            LoadGFEControl()
            LoadManualGFEControl()
            LoadLTControl()
            LoadCaseInfoControl()
            LoadDocViewerControl()
            ' The parameterless overload refreshes the image on each misc-items button from the
            ' current purchase object's GroupMiscItems.
            SetMiscItemsButtons()
            ' The tasks/docs control built here is the instance that IsNotesDirty and
            ' SaveDataToCache talk to until the next remap.
            LoadTasksDocsControl()

            ' by default showing the Borrowers GFE info
            optBorrower.Checked = True

        End Sub
        Private Sub SetMiscItemsButtons()
            ' All nine buttons look up the Borrower party's items; each call pairs one group ID
            ' with the button for that line.
            SetMiscItemsButtons(MiscItems.GroupID.Group801, MiscItems.ItemPartyID.Borrower, btn801BMIs)
            SetMiscItemsButtons(MiscItems.GroupID.Group802, MiscItems.ItemPartyID.Borrower, btn802BMIs)
            SetMiscItemsButtons(MiscItems.GroupID.Group1100, MiscItems.ItemPartyID.Borrower, btn1100ocMIs)
            SetMiscItemsButtons(MiscItems.GroupID.Group1102, MiscItems.ItemPartyID.Borrower, btn1102BMIs)
            SetMiscItemsButtons(MiscItems.GroupID.Group1103, MiscItems.ItemPartyID.Borrower, btn1103BMIs)
            SetMiscItemsButtons(MiscItems.GroupID.Group1104, MiscItems.ItemPartyID.Borrower, btn1104BMIs)
            SetMiscItemsButtons(MiscItems.GroupID.Group1107, MiscItems.ItemPartyID.Borrower, btn1107BMIs)
            SetMiscItemsButtons(MiscItems.GroupID.Group1108, MiscItems.ItemPartyID.Borrower, btn1108BMIs)
            SetMiscItemsButtons(MiscItems.GroupID.Group1109, MiscItems.ItemPartyID.Borrower, btn1109BMIs)
        End Sub
        Private Sub SetMiscItemsButtons(ByVal GrpNum As MiscItems.GroupID, _
                        ByVal LineFor As MiscItems.ItemPartyID, ByVal BtnCtrl As System.Windows.Forms.Button)

            Dim ImageName As String
            Dim dv As DataView = Nothing

            ' This is the default image, kept when the group has no misc items for the given
            ' party.
            ImageName = "EmptyGrid"

            dv = CaseManager_.PurchaseBO.GroupMiscItems.GetDataView(GrpNum, LineFor)

            ' Any row at all switches the image. For example, two Group801 borrower rows give the
            ' view a Count of 2, so btn801BMIs shows "EditGrid".
            If dv.Count > 0 Then
                ImageName = "EditGrid"
            End If

            ' The text is blanked so the button shows only the image, which the registrar looks up
            ' by name.
            BtnCtrl.Text = ""
            BtnCtrl.Image = Registrar.Instance.GetImage(ImageName)

        End Sub
        Private Sub LoadLedgerControl()
            ' Removing and disposing the previous ledger before creating a new one keeps a single
            ' ledger in tbLedger and releases the old control. On the first call the field has not
            ' been added to the tab, so this branch is skipped.
            If tbLedger.Controls.Contains(Me.LedCtrl_) Then
                tbLedger.Controls.Remove(Me.LedCtrl_)
                Me.LedCtrl_.Dispose()
            End If

            ''---------------------------------------------------------''
            LedCtrl_ = New Ledger(PurchaseBO_, Constants.MortgageType.Bwer)
            ''---------------------------------------------------------''

            tbLedger.Controls.Add(Me.LedCtrl_)

            ' Fill docking sizes the ledger to the whole tab, and BringToFront puts it at the top
            ' of the z-order above the tab's other children.
            With LedCtrl_
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub
        Private Sub Load1099sControl()
            ' This is the same replace-and-dispose cycle as the ledger, hosted in tb1099s.
            If tb1099s.Controls.Contains(Me.s1099Ctrl_) Then
                tb1099s.Controls.Remove(Me.s1099Ctrl_)
                Me.s1099Ctrl_.Dispose()
            End If
            ''---------------------------------------------------------''
            s1099Ctrl_ = New _1099s(PurchaseBO_)
            ''---------------------------------------------------------''
            tb1099s.Controls.Add(Me.s1099Ctrl_)

            With Me.s1099Ctrl_
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub
        Private Sub LoadReleaseTrackControl()
            If tbReleaseTrack.Controls.Contains(Me.ReleaseTrackCtrl_) Then
                tbReleaseTrack.Controls.Remove(Me.ReleaseTrackCtrl_)
                Me.ReleaseTrackCtrl_.Dispose()
            End If
            ''---------------------------------------------------------''
            ReleaseTrackCtrl_ = New ReleaseTrack(PurchaseBO_)
            ''---------------------------------------------------------''
            tbReleaseTrack.Controls.Add(Me.ReleaseTrackCtrl_)

            With Me.ReleaseTrackCtrl_
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub
        Private Sub LoadGFEControl()
            ' The GFE control lives in a panel rather than a tab page, but the cycle is the same.
            If pnlGFE_.Controls.Contains(Me.GFECtrl_) Then
                pnlGFE_.Controls.Remove(Me.GFECtrl_)
                Me.GFECtrl_.Dispose()
            End If

            ''---------------------------------------------------------''
            GFECtrl_ = New ucGFE(PurchaseBO_)
            ''---------------------------------------------------------''
            pnlGFE_.Controls.Add(Me.GFECtrl_)

            With Me.GFECtrl_
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub
        Private Sub LoadManualGFEControl()
            ' The manual GFE control is replaced the same way inside its own tab page.
            If tabManualGFE_.Controls.Contains(Me.GFEManualCtrl_) Then
                tabManualGFE_.Controls.Remove(Me.GFEManualCtrl_)
                Me.GFEManualCtrl_.Dispose()
            End If

            ''---------------------------------------------------------''
            GFEManualCtrl_ = New ucGFEManual(PurchaseBO_)
            ''---------------------------------------------------------''
            tabManualGFE_.Controls.Add(Me.GFEManualCtrl_)

            With Me.GFEManualCtrl_
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub
        Private Sub LoadLTControl()
            ' The loan-term control is hosted inside a group box, with the same remove, dispose,
            ' recreate and dock steps.
            If grpLoanTerm_.Controls.Contains(Me.LTCtrl_) Then
                grpLoanTerm_.Controls.Remove(Me.LTCtrl_)
                Me.LTCtrl_.Dispose()
            End If

            ''---------------------------------------------------------''
            LTCtrl_ = New ucLoanTerm(PurchaseBO_)
            ''---------------------------------------------------------''
            grpLoanTerm_.Controls.Add(Me.LTCtrl_)

            With Me.LTCtrl_
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub
        Private Sub LoadDocViewerControl()
            ' After this runs, IsSmartDocumentDirty reads DataChanged from the new viewer, so
            ' changes held only by the disposed one are no longer reported.
            If tbDocs.Controls.Contains(Me.DocVwCtrl_) Then
                tbDocs.Controls.Remove(Me.DocVwCtrl_)
                Me.DocVwCtrl_.Dispose()
            End If

            ''---------------------------------------------------------''
            DocVwCtrl_ = New ucHudDocsViewer(PurchaseBO_)
            ''---------------------------------------------------------''
            tbDocs.Controls.Add(Me.DocVwCtrl_)

            With Me.DocVwCtrl_
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub
        Private Sub LoadCaseInfoControl()
            ' The case info control is rebuilt on each remap in the same way.
            If tbCaseInfo.Controls.Contains(Me.CaseInfoCtrl_) Then
                tbCaseInfo.Controls.Remove(Me.CaseInfoCtrl_)
                Me.CaseInfoCtrl_.Dispose()
            End If

            ''---------------------------------------------------------''
            CaseInfoCtrl_ = New ucCaseInfo(PurchaseBO_)
            ''---------------------------------------------------------''
            tbCaseInfo.Controls.Add(Me.CaseInfoCtrl_)

            With Me.CaseInfoCtrl_
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub
        Private Sub LoadTasksDocsControl()
            ' After this runs, IsNotesDirty and SaveDataToCache work with the new instance; the
            ' disposed one no longer receives cache saves.
            If tbTasksDocs.Controls.Contains(Me.TaskDocsCtrl_) Then
                tbTasksDocs.Controls.Remove(Me.TaskDocsCtrl_)
                Me.TaskDocsCtrl_.Dispose()
            End If

            ''---------------------------------------------------------''
            TaskDocsCtrl_ = New ucDocsTasks(PurchaseBO_)
            ''---------------------------------------------------------''
            tbTasksDocs.Controls.Add(Me.TaskDocsCtrl_)

            With Me.TaskDocsCtrl_
                .Dock = DockStyle.Fill
                .BringToFront()
            End With
        End Sub
        Private Sub SetUnlimitedCharAllowed()
            Dim unlimitedCharSet As Boolean
            ' One flag from the purchase object is copied to every controller below, so they all
            ' switch between limited and unlimited together. ctrLot, ctrBlock and the city/zip
            ' controllers from SetTextExtent are not in this list and are not given the flag here.
            unlimitedCharSet = PurchaseBO_.UnlimitedCharAllowed
            ' Each ctr... field must already hold a controller created by SetTextExtent when this
            ' runs, which HUD1_Load ensures by calling SetTextExtent first.
            Me.ctrBorrowerName1.UnlimitedCharacters = unlimitedCharSet
            Me.ctrBorrowerName2.UnlimitedCharacters = unlimitedCharSet
            Me.ctrBorrowerSign1.UnlimitedCharacters = unlimitedCharSet
            Me.ctrBorrowerSign2.UnlimitedCharacters = unlimitedCharSet
            Me.ctrSellerName1.UnlimitedCharacters = unlimitedCharSet
            Me.ctrSellerName2.UnlimitedCharacters = unlimitedCharSet
            Me.ctrSellerSign1.UnlimitedCharacters = unlimitedCharSet
            Me.ctrSellerSign2.UnlimitedCharacters = unlimitedCharSet
            Me.ctrLenderName1.UnlimitedCharacters = unlimitedCharSet
            Me.ctrLenderName2.UnlimitedCharacters = unlimitedCharSet
            Me.ctrSettleAgentName.UnlimitedCharacters = unlimitedCharSet
            Me.ctrSellerAgent.UnlimitedCharacters = unlimitedCharSet

            Me.ctr701.UnlimitedCharacters = unlimitedCharSet
            Me.ctr702.UnlimitedCharacters = unlimitedCharSet
            Me.ctr703.UnlimitedCharacters = unlimitedCharSet
            Me.ctr704.UnlimitedCharacters = unlimitedCharSet
            Me.ctr801.UnlimitedCharacters = unlimitedCharSet
            Me.ctr803.UnlimitedCharacters = unlimitedCharSet
            Me.ctr804.UnlimitedCharacters = unlimitedCharSet
            Me.ctr805.UnlimitedCharacters = unlimitedCharSet
            Me.ctr806.UnlimitedCharacters = unlimitedCharSet
            Me.ctr807.UnlimitedCharacters = unlimitedCharSet
            Me.ctr808.UnlimitedCharacters = unlimitedCharSet
            Me.ctr809.UnlimitedCharacters = unlimitedCharSet
            Me.ctr810.UnlimitedCharacters = unlimitedCharSet
            Me.ctr813.UnlimitedCharacters = unlimitedCharSet

            Me.ctr902.UnlimitedCharacters = unlimitedCharSet
            Me.ctr903.UnlimitedCharacters = unlimitedCharSet
            Me.ctr904.UnlimitedCharacters = unlimitedCharSet
            Me.ctr905.UnlimitedCharacters = unlimitedCharSet

            Me.ctr1005.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1006.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1101.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1102.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1103.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1104.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1109.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1110.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1111.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1201.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1203.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1206.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1207.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1302.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1303.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1304.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1305.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1306.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1307.UnlimitedCharacters = unlimitedCharSet
            Me.ctr1308.UnlimitedCharacters = unlimitedCharSet

        End Sub
        Private Sub SetTextExtent()
            ''Borrower name field
            ctrBorrowerName1 = New TextExtentController.TextExtentController(txtBorrowerName1)
            ' Each controller is built around its text box and given a length limit. All the party
            ' name and signature fields share the limit of 33.
            ctrBorrowerName1.SetMaxLength(33)

            ctrBorrowerName2 = New TextExtentController.TextExtentController(txtBorrowerName2)
            ctrBorrowerName2.SetMaxLength(33)

            ''Seller name
            ctrSellerName1 = New TextExtentController.TextExtentController(txtSellerNAme1)
            ctrSellerName1.SetMaxLength(33)

            ctrSellerName2 = New TextExtentController.TextExtentController(txtSellerName2)
            ctrSellerName2.SetMaxLength(33)

            ctrLenderName1 = New TextExtentController.TextExtentController(txtLenderName1)
            ctrLenderName1.SetMaxLength(33)

            ctrLenderName2 = New TextExtentController.TextExtentController(txtLenderName2)
            ctrLenderName2.SetMaxLength(33)

            ctrSettleAgentName = New TextExtentController.TextExtentController(txtSettleAgentName)
            ctrSettleAgentName.SetMaxLength(33)

            ctrBorrowerSign1 = New TextExtentController.TextExtentController(txtBorrower1)
            ctrBorrowerSign1.SetMaxLength(33)

            ctrBorrowerSign2 = New TextExtentController.TextExtentController(txtBorrower2)
            ctrBorrowerSign2.SetMaxLength(33)

            ctrSellerSign1 = New TextExtentController.TextExtentController(txtSeller1)
            ctrSellerSign1.SetMaxLength(33)

            ctrSellerSign2 = New TextExtentController.TextExtentController(txtSeller2)
            ctrSellerSign2.SetMaxLength(33)

            ctrSellerAgent = New TextExtentController.TextExtentController(txtSellerAgent)
            ctrSellerAgent.SetMaxLength(33)

            ' A two-argument controller takes a pair of boxes, here the lot caption and value,
            ' under one SetMaxLength call with a limit of 32.
            ctrLot = New TextExtentController.TextExtentController(txtPropLotCaption, txtPropLotValue)
            ctrLot.SetMaxLength(32)

            ctrBlock = New TextExtentController.TextExtentController(txtPropBlockCaption, txtPropBlockValue)
            ctrBlock.SetMaxLength(32)

            ''City , State, zip
            ctrBorrowerCityZip = New TextExtentController.TextExtentController(txtBorrowerCity, txtBorrowerZip)
            ' Every city/zip pair below uses the same limit of 28.
            ctrBorrowerCityZip.SetMaxLength(28)

            ctrSellerCityZip = New TextExtentController.TextExtentController(txtSellerCity, txtSellerZip)
            ctrSellerCityZip.SetMaxLength(28)

            ctrLenderCityZip = New TextExtentController.TextExtentController(txtLenderCity, txtLenderZip)
            ctrLenderCityZip.SetMaxLength(28)

            ctrPropCityZip = New TextExtentController.TextExtentController(txtPropCity, txtPropZip)
            ctrPropCityZip.SetMaxLength(28)

            ctrSettleAgentCityZip = New TextExtentController.TextExtentController(txtSettleAgentCity, txtSettleAgentZip)
            ctrSettleAgentCityZip.SetMaxLength(28)

            ctrSettleCityZip = New TextExtentController.TextExtentController(txtSettleCity, txtSettleZip)
            ctrSettleCityZip.SetMaxLength(28)

            ' Grp 700
            ' ''701	 Payments To 110 
            ctr701 = New TextExtentController.TextExtentController(txt701Payor)
            ' Limits in the line-item groups differ per line, from 23 for the 1005 and 1006
            ' descriptions up to 73 for the 704 pair.
            ctr701.SetMaxLength(57)

            ' ''702	 Payments To 130 
            ctr702 = New TextExtentController.TextExtentController(txt702Payor)
            ctr702.SetMaxLength(57)

            ' ''703	 Payments To 120 
            ctr703 = New TextExtentController.TextExtentController(txt703Payor)
            ctr703.SetMaxLength(53)

            ' ''704	 Payments for Other (please list) 
            ctr704 = New TextExtentController.TextExtentController(txt704Desc, txt704Payor)
            ctr704.SetMaxLength(73)

            ' Grp 800

            ''801	 Finance Charge Borrower
            ctr801 = New TextExtentController.TextExtentController(txt801Note)
            ctr801.SetMaxLength(30)

            ''803	 Appraisal Fee Borrower
            ctr803 = New TextExtentController.TextExtentController(txt803Payor)
            ctr803.SetMaxLength(34)

            ''804	 Credit Report
            ctr804 = New TextExtentController.TextExtentController(txt804Payor)
            ctr804.SetMaxLength(49)

            ''805	 Lender's Inspection Fee
            ctr805 = New TextExtentController.TextExtentController(txt805Payor)
            ctr805.SetMaxLength(50)

            ''806	 Mortgage Insurance
            ctr806 = New TextExtentController.TextExtentController(txt806Payor)
            ctr806.SetMaxLength(50)

            ''807	 Assumption Fee
            ctr807 = New TextExtentController.TextExtentController(txt807Payor)
            ctr807.SetMaxLength(48)

            ' Others are not required
            ctr808 = New TextExtentController.TextExtentController(txt808Desc, txt808Payor)
            ctr808.SetMaxLength(63)

            ctr809 = New TextExtentController.TextExtentController(txt809Desc, txt809Payor)
            ctr809.SetMaxLength(63)

            ctr810 = New TextExtentController.TextExtentController(txt810Desc, txt810Payor)
            ctr810.SetMaxLength(63)

            '''811	 Flood Zone Determination (Include)
            ctr813 = New TextExtentController.TextExtentController(txt811Desc, txt811Payor)
            ' The field named ctr813 wraps the 811 boxes, and SetUnlimitedCharAllowed reaches
            ' these boxes through ctr813.
            ctr813.SetMaxLength(63)

            ''902	 Mortgage Insurance Premium
            ctr902 = New TextExtentController.TextExtentController(txt902Payor)
            ctr902.SetMaxLength(25)

            ''903	 Hazard Insurance Premium
            ctr903 = New TextExtentController.TextExtentController(txt903Payor)
            ctr903.SetMaxLength(29)

            ''904	 Tax Insurance (Conform)
            ctr904 = New TextExtentController.TextExtentController(txt904Desc, txt904Payor)
            ctr904.SetMaxLength(63)

            ''905	 Extended Tax Case (FHA)
            ctr905 = New TextExtentController.TextExtentController(txt905Desc, txt905Payor)
            ctr905.SetMaxLength(63)

            ' ''1005	
            ctr1005 = New TextExtentController.TextExtentController(txt1005Desc)
            ' The 1005 and 1006 controllers wrap only the description box; no payor box is passed.
            ctr1005.SetMaxLength(23)

            ctr1006 = New TextExtentController.TextExtentController(txt1006Desc)
            ctr1006.SetMaxLength(23)

            ''Grp 1100
            ' ''1101	 Title Services and Lender's Title Insurance
            ctr1101 = New TextExtentController.TextExtentController(txt1101Payor)
            ctr1101.SetMaxLength(35)

            ''1102	 Settlement or Closing Fee
            ctr1102 = New TextExtentController.TextExtentController(txt1102Payor)
            ctr1102.SetMaxLength(40)

            ''1103	 Owner's title Insurance
            ctr1103 = New TextExtentController.TextExtentController(txt1103Payor)
            ctr1103.SetMaxLength(41)

            ''1104	 Lenders Title Insurance to BWR
            ctr1104 = New TextExtentController.TextExtentController(txt1104Payor)
            ctr1104.SetMaxLength(40)

            ' Other
            ctr1109 = New TextExtentController.TextExtentController(txt1109Desc, txt1109Payor)
            ctr1109.SetMaxLength(57)

            ctr1110 = New TextExtentController.TextExtentController(txt1110Desc, txt1110Payor)
            ctr1110.SetMaxLength(57)

            ctr1111 = New TextExtentController.TextExtentController(txt1111Desc, txt1111Payor)
            ctr1111.SetMaxLength(57)

            ''1201	 Recording Fee (Include)
            ctr1201 = New TextExtentController.TextExtentController(txt1201Payor)
            ctr1201.SetMaxLength(36)

            ''1203	 Transfer Taxes (Include)
            ctr1203 = New TextExtentController.TextExtentController(txt1203Payor)
            ctr1203.SetMaxLength(40)

            ''1206	 Other (Include)
            ctr1206 = New TextExtentController.TextExtentController(txt1206Desc)
            ctr1206.SetMaxLength(53)

            ctr1207 = New TextExtentController.TextExtentController(txt1207Desc)
            ctr1207.SetMaxLength(53)

            ''Grp 1300
            ' ''1302	 Pest Inspection (BWR includes)
            ctr1302 = New TextExtentController.TextExtentController(txt1302Desc, txt1302Payor)
            ctr1302.SetMaxLength(57)

            ' ''1303	 Survey (BWR includes)
            ctr1303 = New TextExtentController.TextExtentController(txt1303Desc, txt1303Payor)
            ctr1303.SetMaxLength(57)

            ' ''1304	 Escrow Fee (Include)
            ctr1304 = New TextExtentController.TextExtentController(txt1304Desc, txt1304Payor)
            ctr1304.SetMaxLength(57)

            ' ''1305	 Mortgage Insurance Application Fee (Include)
            ctr1305 = New TextExtentController.TextExtentController(txt1305Desc, txt1305Payor)
            ctr1305.SetMaxLength(57)

            ' ''1306	 Assignment Recording Fee (Include)
            ctr1306 = New TextExtentController.TextExtentController(txt1306Desc, txt1306Payor)
            ctr1306.SetMaxLength(57)

            ' ''1307	 Notary Fees (Include)
            ctr1307 = New TextExtentController.TextExtentController(txt1307Desc, txt1307Payor)
            ctr1307.SetMaxLength(57)

            ' ''1308	 Express Mail Fees (Include)
            ctr1308 = New TextExtentController.TextExtentController(txt1308Desc, txt1308Payor)
            ctr1308.SetMaxLength(72)


        End Sub
        Private Sub MapGrpBScreenControls()
            ' GroupB is read from CaseManager_.PurchaseBO on each remap and kept in grpBBO_; the
            ' bindings below hold this object.
            grpBBO_ = CaseManager_.PurchaseBO.GroupB

            ' The status list is attached before cboStatus is bound further down, so its StatusID
            ' values are available to the SelectedValue binding.
            LoadStatusCombo()

            ' One option is checked for each listed loan type. A LoanType value not listed here
            ' leaves all the options as they are.
            Select Case grpBBO_.LoanType
                Case Constants.LoanType.FHA
                    optFHA.Checked = True
                Case Constants.LoanType.RHS
                    optRHS.Checked = True
                Case Constants.LoanType.Conv_Unins
                    optConvUnins.Checked = True
                Case Constants.LoanType.VA
                    optVA.Checked = True
                Case Constants.LoanType.Conv_Ins
                    optConvIns.Checked = True
                Case Constants.LoanType.None
                    optNone.Checked = True
            End Select

            With Me.txtFileNum
                ' Clear comes first because adding a second binding for the same Text property
                ' throws, so a remap replaces the old binding instead. False turns off formatting,
                ' and OnPropertyChanged writes each edit into grpBBO_ as the text changes rather
                ' than when the box is validated.
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpBBO_, "FileNum", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtLoanNum
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpBBO_, "LoanNum", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            With Me.txtCreatedBy
                .DataBindings.Clear()
                ' CreatedBy is bound two-way like the other fields, so text typed here is written
                ' back to grpBBO_.
                .DataBindings.Add("Text", grpBBO_, "CreatedBy", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtMortInsNum
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpBBO_, "MortInsCaseNum", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.cboStatus
                .DataBindings.Clear()
                ' SelectedValue is bound to StatusID and matched against the StatusID column that
                ' LoadStatusCombo set as the ValueMember.
                .DataBindings.Add("SelectedValue", grpBBO_, "StatusID", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

        End Sub
        Private Sub MapBorrowerGrpScreenControls()
            ' Name fields bind to the borrower object itself, and address fields bind to its
            ' Address sub-object.
            grpBorrowerBO_ = CaseManager_.PurchaseBO.Borrower

            With Me.txtBorrowerName1
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpBorrowerBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtBorrowerName2
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpBorrowerBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtBorrowerAdd1
                .DataBindings.Clear()
                ' The binding holds the Address object that exists now, so replacing it later
                ' leaves this box bound to the old one.
                .DataBindings.Add("Text", grpBorrowerBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtBorrowerAdd2
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpBorrowerBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtBorrowerCity
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpBorrowerBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtBorrowerState
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpBorrowerBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtBorrowerZip
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpBorrowerBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End Sub
        Private Sub MapSellerGrpScreenControls()
            ' The seller is read from CaseManager_.PurchaseBO on each remap, so all the bindings
            ' below point at the current case's seller.
            grpSellerBO_ = CaseManager_.PurchaseBO.Seller

            With Me.txtSellerNAme1
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpSellerBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtSellerName2
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpSellerBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtSellerAdd1
                .DataBindings.Clear()
                ' Seller address boxes follow the same binding rules as the borrower's.
                .DataBindings.Add("Text", grpSellerBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtSellerAdd2
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpSellerBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtSellerCity
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpSellerBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtSellerState
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpSellerBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtSellerZip
                .DataBindings.Clear()
                .DataBindings.Add("Text", grpSellerBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
            With Me.txtSellerTIN
                .DataBindings.Clear()
                ' TIN is bound to the seller object itself rather than to its Address, unlike the
                ' four fields above it.
                .DataBindings.Add("Text", grpSellerBO_, "TIN", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End Sub

    End Class
End Namespace
