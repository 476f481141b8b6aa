' Shows and edits a case's children's-expense figures by binding the control's WinForms and
' Infragistics editors to the FinancesChildrensExpense object held by the data provider's case
' manager. The constructor finds the data provider, fills every cost-type combo with its own list
' and puts four grid controls into their host containers. RefreshControl then re-reads the case
' manager, rebinds each tab, refreshes the grids and updates the end-note buttons. Every binding
' is cleared before it is added, so a refresh can run any number of times, because WinForms throws
' if the same property is bound twice. All end-note buttons share one click handler, which keys
' each note by the button name with underscores turned into dots.
Imports ElbeZa.SupportAZ.GUI.Forms
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.GUI.Interfaces


Partial Public Class ucChildrensExpense
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Bound in MapScreenControls to the overall TotalChildExpenses figure.
    ''' </summary>
    Private WithEvents uneChildExpenses_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor

#Region " Constructor "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        If moDataProvider_ Is Nothing Then
            ' The plugin is looked up by name only when no provider is held yet. If the lookup
            ' gives Nothing, the next line throws a NullReferenceException.
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Data.DataProvider")
        End If

        ' Caching these here lets the constructor work. MapScreenControls reads both again on
        ' every refresh, so later changes on the provider's side are still picked up.
        CaseManager_ = moDataProvider_.CaseManager
        FinancesChildExpenses_ = CaseManager_.FinancesChildrensExpense

        ' The combos get their item lists once, here, before any SelectedValue binding exists.
        ' When MapScreenControls binds them later, each bound CostID can then be matched to an
        ' item.
        LoadCostTypeCombos()

        ' Each Init call makes a new grid. The grids are only filled when RefreshControl calls
        ' their own RefreshControl.
        InitHealthInsMembersControl()
        InitDentalInsMembersControl()
        InitChildCareCostMembersControl()
        InitCourtOrderdSupportMembersControl()

    End Sub

#End Region

#Region " Overrides "

    ''' <summary>
    ''' The order matters. MapScreenControls reloads CaseManager_, which SetImages reads to look up
    ''' notes, so the images are set last, from the current case.
    ''' </summary>
    Public Sub RefreshControl()
        MapScreenControls()
        HealthInsMembersCtrl_.RefreshControl()
        DentalInsMembersCtrl_.RefreshControl()
        ChildCareCostMembersCtrl_.RefreshControl()
        CourtOrderdSupportMembersCtrl_.RefreshControl()
        SetImages()
    End Sub

#End Region

#Region " Dynamic Controls "
    ' This region is for dynamically generated controls on the form
    Private WithEvents HealthInsMembersCtrl_ As ucHealthInsGrid

    Private Sub InitHealthInsMembersControl()
        ' If a grid from an earlier call is still in the panel, it is taken out first. Otherwise
        ' calling this again would stack a second grid in the same panel.
        If Me.pnlhealthins.Controls.Contains(
            HealthInsMembersCtrl_) Then
            Me.pnlhealthins.Controls.Remove(
                HealthInsMembersCtrl_)
        End If

        HealthInsMembersCtrl_ = New ucHealthInsGrid()
        Me.pnlhealthins.Controls.Add(
            HealthInsMembersCtrl_)

        With HealthInsMembersCtrl_
            ' Fill plus BringToFront puts the grid at the front of the z-order. WinForms then lays
            ' it out last, so it takes only the space that any other docked sibling leaves.
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub
    ' End Region

    ' This region is for dynamically generated controls on the form
    Private WithEvents DentalInsMembersCtrl_ As ucDentalInsGrid

    Private Sub InitDentalInsMembersControl()
        ' Works like InitHealthInsMembersControl, but for the dental grid in pnlDIGrid.
        If Me.pnlDIGrid.Controls.Contains(
            DentalInsMembersCtrl_) Then
            Me.pnlDIGrid.Controls.Remove(
                DentalInsMembersCtrl_)
        End If

        DentalInsMembersCtrl_ = New ucDentalInsGrid()
        Me.pnlDIGrid.Controls.Add(
            DentalInsMembersCtrl_)

        With DentalInsMembersCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub
    ' End Region


    ' This region is for dynamically generated controls on the form
    Private WithEvents ChildCareCostMembersCtrl_ As ucChildCareCostMembersGrid

    Private Sub InitChildCareCostMembersControl()
        ' Works like the other Init methods, but the host is a group box, not a panel.
        If Me.grpCCCGrid.Controls.Contains(
            ChildCareCostMembersCtrl_) Then
            Me.grpCCCGrid.Controls.Remove(
                ChildCareCostMembersCtrl_)
        End If

        ChildCareCostMembersCtrl_ = New ucChildCareCostMembersGrid()
        Me.grpCCCGrid.Controls.Add(
            ChildCareCostMembersCtrl_)

        With ChildCareCostMembersCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub
    ' End Region

    ' This region is for dynamically generated controls on the form
    Private WithEvents CourtOrderdSupportMembersCtrl_ As ucCourtOrderdSupportMembersGrid

    Private Sub InitCourtOrderdSupportMembersControl()
        ' Same replace, add and dock steps for the court-ordered support grid.
        If Me.grpCOCSGrid.Controls.Contains(
            CourtOrderdSupportMembersCtrl_) Then
            Me.grpCOCSGrid.Controls.Remove(
                CourtOrderdSupportMembersCtrl_)
        End If

        CourtOrderdSupportMembersCtrl_ = New ucCourtOrderdSupportMembersGrid()
        Me.grpCOCSGrid.Controls.Add(
            CourtOrderdSupportMembersCtrl_)

        With CourtOrderdSupportMembersCtrl_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

    End Sub
    ' End Region

#End Region

#Region " Screen Mapping "

    ''' <summary>
    ''' Rebinds everything to the expense object that is current now. Each tab method after this
    ''' clears its own bindings first, so a second call replaces the old bindings and does not add
    ''' to them.
    ''' </summary>
    Private Sub MapScreenControls()
        'reload case manager
        CaseManager_ = moDataProvider_.CaseManager
        FinancesChildExpenses_ = CaseManager_.FinancesChildrensExpense

        ' bind notes and totals
        With Me.txtNotes
            .DataBindings.Clear()
            ' formattingEnabled is False, so the Notes value goes to Text with no format
            ' conversion.
            .DataBindings.Add("Text", FinancesChildExpenses_, "Notes", False)
        End With

        With Me.uneChildExpenses_Total
            .DataBindings.Clear()
            ' The numeric editor's Text is bound, not a numeric value property, so the total
            ' passes through as text.
            .DataBindings.Add("Text", FinancesChildExpenses_, "TotalChildExpenses", False)
        End With


        ' The tab methods run in this order. MapeChildCareCoseControl relies on
        ' FinancesChildExpenses_ already being set by an earlier step.
        MapeHealthInsControl()
        MapeDentalInsControl()
        MapeUnreimbursedExpControl()
        MapeChildCareCoseControl()
        MapeEPPControl()
        MapeCOCSControl()
        MapeAlimonyControl()
        MapeExtraExpControl()

    End Sub

#Region " Health Ins Tab "

    Private Sub MapeHealthInsControl()
        ' Reads the expense object again, so this tab binds to the current case even when called
        ' on its own.
        FinancesChildExpenses_ = CaseManager_.FinancesChildrensExpense

        ' The availability and enrollment answers are each shown as a pair of Yes and No check
        ' boxes bound to one YesNo object.
        MapYesNoControl(Me.chkHIavailYes, Me.chkHIavailNo, FinancesChildExpenses_.HI_Available)
        MapYesNoControl(Me.chkHIEnrollYes, Me.chkHIEnrollNo, FinancesChildExpenses_.HI_Enrolled)

        With FinancesChildExpenses_
            ' Each amount control is handed its sub-object from the expense object. The cost type
            ' for that amount is bound separately through the matching combo below.
            Me.uccHIMonthlyCost.MapScreenControls(.HI_TotalMonthlyCost)
            Me.uccHICostForAlone.MapScreenControls(.HI_PrimCost_For_Alone)
            Me.uccHICostForChildren.MapScreenControls(.HI_PrimCost_For_Children)
        End With

        With Me.cboHITotalMonthlyCost
            .DataBindings.Clear()
            ' SelectedValue follows the combo's ValueMember, so HI_TotalMonthlyCost_CT stores a
            ' CostID from the cost-type table, not the text shown.
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "HI_TotalMonthlyCost_CT", False)
        End With

        With Me.cboHICostForAlone
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "HI_PrimCost_For_Alone_CT", False)
        End With

        With Me.cboHICostForChildren
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "HI_PrimCost_For_Children_CT", False)
        End With

        With Me.txtCE_HI_Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FinancesChildExpenses_, "HI_CompanyName", False)
        End With

        With Me.txtCE_HIPoliceNumber
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FinancesChildExpenses_, "HI_PoliceNumber", False)
        End With

    End Sub

#End Region

#Region " Dental Ins Tab "

    ''' <summary>
    ''' Mirrors the health insurance tab, using the DI_ properties, minus the Yes/No pair.
    ''' </summary>
    Private Sub MapeDentalInsControl()

        FinancesChildExpenses_ = CaseManager_.FinancesChildrensExpense

        With FinancesChildExpenses_
            Me.uccDIMonthlyCost.MapScreenControls(.DI_TotalMonthlyCost)
            Me.uccDICostForAlone.MapScreenControls(.DI_PrimCost_For_Alone)
            Me.uccDICostForChildren.MapScreenControls(.DI_PrimCost_For_Children)
        End With

        With Me.cboDITotalMonthlyCost
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "DI_TotalMonthlyCost_CT", False)
        End With

        With Me.cboDICostForAlone
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "DI_PrimCost_For_Alone_CT", False)
        End With

        With Me.cboDICostForChildren
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "DI_PrimCost_For_Children_CT", False)
        End With

        With Me.txtCE_DI_Name
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FinancesChildExpenses_, "DI_CompanyName", False)
        End With

        With Me.txtCE_DIPoliceNumber
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FinancesChildExpenses_, "DI_PoliceNumber", False)
        End With

    End Sub

#End Region

#Region " Unreimbursed Expenses Tab "
    ''' <summary>
    ''' Binds the drug and medical supplies amount, plus a named "other" expense with its own cost
    ''' type.
    ''' </summary>
    Private Sub MapeUnreimbursedExpControl()
        FinancesChildExpenses_ = CaseManager_.FinancesChildrensExpense

        With FinancesChildExpenses_
            Me.uccUE_MedicalSupplies.MapScreenControls(.UE_DrugAndMedicalSup)
            Me.uccUE_Other.MapScreenControls(.UE_OtherSup)
        End With

        With Me.cboUE_MedicalSupplies
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "UE_DrugAndMedicalSup_CT", False)
        End With

        With Me.txtUE_Other
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FinancesChildExpenses_, "UE_OtherName", False)
        End With

        With Me.cboUE_Other
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "UE_OtherSup_CT", False)
        End With

        With Me.uneUE_Total
            .DataBindings.Clear()
            ' Unlike the other bindings, which write back on validation by default,
            ' OnPropertyChanged writes UE_Total to the object as soon as the editor's Text
            ' changes.
            .DataBindings.Add("Text", Me.FinancesChildExpenses_, "UE_Total", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region

#Region " Child Care Cost Tab "

    ''' <summary>
    ''' This method does not re-read FinancesChildExpenses_ from the case manager, so it must only
    ''' run after that field has been set, as MapScreenControls does.
    ''' </summary>
    Private Sub MapeChildCareCoseControl()
        uccCCC_Total.MapScreenControls(Me.FinancesChildExpenses_.CCC_Cost)

        With Me.cboCCC_Total
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "CCC_Cost_CT", False)
        End With

        With Me.txtCCC_ProviderDetails1
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FinancesChildExpenses_, "CCC_Provider_NameAndAdd1", False)
        End With
        With Me.txtCCC_ProviderDetails2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FinancesChildExpenses_, "CCC_Provider_NameAndAdd2", False)
        End With
    End Sub

#End Region

#Region " EPP Tab "

    Private Sub MapeEPPControl()
        FinancesChildExpenses_ = CaseManager_.FinancesChildrensExpense
        ' This tab holds only the cafeteria-plan Yes/No pair.
        MapYesNoControl(Me.chkCafeteriaPlan_Yes, Me.chkCafeteriaPlan_No, Me.FinancesChildExpenses_.EPP_Participate)
    End Sub

#End Region

#Region " Court Ordered Child Support Tab "

    ''' <summary>
    ''' Four amounts, each bound to an amount control and to a cost-type combo through the property
    ''' of the same name with _CT added.
    ''' </summary>
    Private Sub MapeCOCSControl()
        FinancesChildExpenses_ = CaseManager_.FinancesChildrensExpense

        With FinancesChildExpenses_
            Me.ucc_COCS_Amt.MapScreenControls(.COCS_Cur_Amt)
            Me.uccCOCS_ArrearsPayment.MapScreenControls(.COCS_Arrears_Payment_Amt)
            Me.uccCOCS_PaidInLast12Month.MapScreenControls(.COCS_PaidLast12Month_PerMon_Amt)
            Me.uccCOCS_CashMedicalSupport.MapScreenControls(.COCS_CashMedicalSupForChild_Amt)
        End With

        With Me.cboCOCS_Amt
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "COCS_Cur_Amt_CT", False)
        End With

        With Me.cboCOCS_ArrearsPayment
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "COCS_Arrears_Payment_Amt_CT", False)
        End With

        With Me.cboCOCS_PaidInLast12Month
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "COCS_PaidLast12Month_PerMon_Amt_CT", False)
        End With

        With Me.cboCOCS_CashMedicalSupport
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "COCS_CashMedicalSupForChild_Amt_CT", False)
        End With

    End Sub

#End Region

#Region " Alimony Tab "

    ''' <summary>
    ''' One amount, paid to a previous spouse, with its cost type.
    ''' </summary>
    Private Sub MapeAlimonyControl()
        FinancesChildExpenses_ = CaseManager_.FinancesChildrensExpense

        With FinancesChildExpenses_
            Me.uccAlimony_PaidPrivious.MapScreenControls(.Alimony_PaymentToPrevSpouse)
        End With

        With Me.cboAlimony_PaidPrivious
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "Alimony_PaymentToPrevSpouse_CT", False)
        End With

    End Sub

#End Region

#Region " Extra Expenses Tab "

    ''' <summary>
    ''' Two amounts, for the children and for self. Each has a cost type and a free-text
    ''' explanation.
    ''' </summary>
    Private Sub MapeExtraExpControl()
        FinancesChildExpenses_ = CaseManager_.FinancesChildrensExpense

        With FinancesChildExpenses_
            Me.uccEE_ForChildren.MapScreenControls(.EE_ForChild)
            Me.uccEE_ForSelf.MapScreenControls(.EE_ForSelf)
        End With

        With Me.cboEE_ForChildren
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "EE_ForChild_CT", False)
        End With
        With Me.txtEE_ExplainForChildren
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FinancesChildExpenses_, "EE_ForChild_Explain", False)
        End With

        With Me.cboEE_ForSelf
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", Me.FinancesChildExpenses_, "EE_ForSelf_CT", False)
        End With
        With Me.txtEE_ExplainForSelf
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.FinancesChildExpenses_, "EE_ForSelf_Explain", False)
        End With
    End Sub


#End Region

    ''' <summary>
    ''' Binds the Checked state of two check boxes to the Yes and No properties of the same YesNo
    ''' object. OnPropertyChanged sends each tick to the object right away, not only when the check
    ''' box loses focus.
    ''' </summary>
    Private Sub MapYesNoControl(ByVal CheckBoxYes As CheckBox,
                                ByVal CheckBoxNo As CheckBox,
                                ByVal YesNo_BO As YesNo)
        With CheckBoxYes
            .DataBindings.Clear()
            .DataBindings.Add("Checked", YesNo_BO, "Yes", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With CheckBoxNo
            .DataBindings.Clear()
            .DataBindings.Add("Checked", YesNo_BO, "No", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    ''' <summary>
    ''' Each call asks the provider for a new table. If combos shared one DataTable in the same
    ''' BindingContext, they would share a CurrencyManager, and choosing in one combo would change
    ''' the others.
    ''' </summary>
    Private Sub LoadCostTypeCombo(ByVal cbo As ComboBox)
        Dim ldt As DataTable

        ' load cost type combo

        ldt = moDataProvider_.GetCostType()

        With cbo
            ' DataSource is set before ValueMember and DisplayMember. The combo then shows
            ' Description while SelectedValue reads and writes CostID.
            .DataSource = ldt
            .ValueMember = "CostID"
            .DisplayMember = "Description"
        End With

    End Sub

    ''' <summary>
    ''' Each combo whose SelectedValue is bound in the mapping methods needs its list loaded here
    ''' first. Otherwise the bound CostID has no item to select.
    ''' </summary>
    Private Sub LoadCostTypeCombos()

        LoadCostTypeCombo(Me.cboHITotalMonthlyCost)
        LoadCostTypeCombo(Me.cboHICostForAlone)
        LoadCostTypeCombo(Me.cboHICostForChildren)

        LoadCostTypeCombo(Me.cboDITotalMonthlyCost)
        LoadCostTypeCombo(Me.cboDICostForAlone)
        LoadCostTypeCombo(Me.cboDICostForChildren)

        LoadCostTypeCombo(Me.cboUE_MedicalSupplies)
        LoadCostTypeCombo(Me.cboUE_Other)
        LoadCostTypeCombo(Me.cboCCC_Total)
        LoadCostTypeCombo(Me.cboCOCS_ArrearsPayment)

        LoadCostTypeCombo(Me.cboCOCS_Amt)
        LoadCostTypeCombo(Me.cboCOCS_PaidInLast12Month)
        LoadCostTypeCombo(Me.cboCOCS_CashMedicalSupport)

        LoadCostTypeCombo(Me.cboCOCS_Amt)
        LoadCostTypeCombo(Me.cboCOCS_ArrearsPayment)
        LoadCostTypeCombo(Me.cboCOCS_PaidInLast12Month)

        LoadCostTypeCombo(Me.cboAlimony_PaidPrivious)

        LoadCostTypeCombo(Me.cboEE_ForChildren)
        LoadCostTypeCombo(Me.cboEE_ForSelf)

    End Sub

#End Region

#Region " End Notes "

    ''' <summary>
    ''' Sets the icon of every end-note button on the control from the current case's notes. Because
    ''' it reads CaseManager_, it must run after that field has been set.
    ''' </summary>
    Private Sub SetImages()

        RefreshButtonImage(Me.HInsAvail_EN)
        RefreshButtonImage(Me.HInsEnroll_EN)

        RefreshButtonImage(Me.HITotalCost_EN)
        RefreshButtonImage(Me.HICostForAlone_EN)
        RefreshButtonImage(Me.HICostForChildren_EN)

        RefreshButtonImage(Me.HIName_EN)
        RefreshButtonImage(Me.HIPoliceNumber_EN)

        RefreshButtonImage(Me.DITotalCost_EN)
        RefreshButtonImage(Me.DICostForAlone_EN)
        RefreshButtonImage(Me.DICostOfChild_EN)

        RefreshButtonImage(Me.DIName_EN)
        RefreshButtonImage(Me.DIPoliceNumber_EN)

        RefreshButtonImage(Me.MedicalSupplies_EN)
        RefreshButtonImage(Me.UNEOther_EN)
        RefreshButtonImage(Me.CUETotal_EN)

        RefreshButtonImage(Me.CCCTotal_EN)
        RefreshButtonImage(Me.CCCNameOfChilds_EN)

        RefreshButtonImage(Me.EPPCafeteriaPlan_EN)

        RefreshButtonImage(Me.COCSArrearsPayment_EN)
        RefreshButtonImage(Me.COCSAmt_EN)
        RefreshButtonImage(Me.COCSPaidInLast12Month_EN)
        RefreshButtonImage(Me.COCSGrid_EN)

        RefreshButtonImage(Me.AlimonyPaidPrivious_EN)

        RefreshButtonImage(Me.EEForChildren_EN)
        RefreshButtonImage(Me.EEForSelf_EN)


        RefreshButtonImage(Me.HIGrID_EN)
        RefreshButtonImage(Me.CEDIGrID_EN)

        RefreshButtonImage(Me.COCSCashMedicalSupport_EN)
        RefreshButtonImage(Me.ChildExpensesTotal_EN)

    End Sub

    ''' <summary>
    ''' One handler serves every end-note button. The clicked button's Name is the only thing that
    ''' tells the notes apart.
    ''' </summary>
    Private Sub OnButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles EEForChildren_EN.Click, _
        EEForSelf_EN.Click, _
        COCSAmt_EN.Click, _
        CCCNameOfChilds_EN.Click, _
        CCCTotal_EN.Click, _
        COCSArrearsPayment_EN.Click, _
        AlimonyPaidPrivious_EN.Click, _
        COCSPaidInLast12Month_EN.Click, _
        COCSCashMedicalSupport_EN.Click, _
        COCSGrid_EN.Click, _
        HInsAvail_EN.Click, _
        HInsEnroll_EN.Click, _
        HITotalCost_EN.Click, _
        HICostForAlone_EN.Click, _
        HICostForChildren_EN.Click, _
        HIName_EN.Click, _
        HIPoliceNumber_EN.Click, _
        DITotalCost_EN.Click, _
        DICostForAlone_EN.Click, _
        DICostOfChild_EN.Click, _
        DIName_EN.Click, _
        DIPoliceNumber_EN.Click, _
        UNEOther_EN.Click, _
        MedicalSupplies_EN.Click, _
        CUETotal_EN.Click, _
        EPPCafeteriaPlan_EN.Click, _
        HIGrID_EN.Click, _
        CEDIGrID_EN.Click, _
        ChildExpensesTotal_EN.Click


        ' A cast is enough here because every listed event comes from a Button. RefreshButtonImage
        ' takes the same controls as Button.
        Dim lButton As Button = DirectCast(sender, Button)

        Me.AddEditEndNote(lButton.Name.ToString, lButton)

    End Sub


    ''' <summary>
    ''' Opens the end-note editor for one note as a modal dialog. For example, a button named
    ''' HInsAvail_EN edits the note keyed "HInsAvail.EN".
    ''' </summary>
    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)

        Try
            ' The same underscore-to-dot change is made in RefreshButtonImage, so both methods
            ' agree on the note key for a button.
            Dim lName As String = Name.Replace("_", ".")
            Using myEndNote As New frmEndNote
                With myEndNote
                    myEndNote.init(lName)
                    ' The icon is refreshed only when the dialog returns OK. A cancelled edit
                    ' leaves the button image as it was.
                    If .ShowDialog = DialogResult.OK Then
                        RefreshButtonImage(btn)
                    End If
                End With
            End Using

        Catch loEx As Exception
            ' Any exception raised while opening or using the dialog is shown to the user and not
            ' passed on to the click event. Nothing on the control changes after it.
            MessageBox.Show(loEx.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try
    End Sub


    ''' <summary>
    ''' Gives the "edit" icon when the case already holds a note for the button's key, and the "new"
    ''' icon otherwise.
    ''' </summary>
    Private Sub RefreshButtonImage(ByVal btn As Button)
        Dim lName As String = btn.Name.Replace("_", ".")

        ' Trim means a note of only spaces counts as empty. For example, "   " trims to length 0,
        ' so the button shows the new-note icon.
        If CaseManager_.EndNotes().GetNote(lName).Trim.Length > 0 Then
            btn.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
        Else
            btn.Image = Registrar.Instance.GetImage("imgEndNoteNew")
        End If
    End Sub

#End Region

End Class
