#Region " Imports "

Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinEditors

Imports CIS200.Windows

Imports ElbeZa.Registrar
Imports ElbeZa.Plugin.Windows
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.GUI.Forms


Imports CISCalcAmountCtl
Imports CISAmountCtl

Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.CIS.Common


#End Region

Namespace Controls
Partial Public Class PartC1ToC4
    Inherits System.Windows.Forms.UserControl


#Region " Variables "

    Implements ICISControl

#Region " System Objects "

#End Region

#Region " Data Objects "


#End Region

#End Region

#Region " ICISControl "
    ''' <summary>
    ''' Entry point for ICISControl. It rebuilds the unearned income control, rebinds every part of
    ''' the screen to the objects the case manager holds now, and then repaints the end-note icons.
    ''' Callers can run it as often as they like, because each binding step clears before it adds.
    ''' </summary>
    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        ' Order matters: MapScreenControls calls UnEarnedIncomeCtrl_.RefreshControl, so the new
        ' unearned income control must exist first. On the first refresh the field is still
        ' Nothing before this call.
        InitUnEarnedIncomeControl()
        MapScreenControls()
        ' SetImages reads CaseManager_, which MapScreenControls has just refreshed. Before any
        ' case is loaded, RefreshButtonImage exits early, so each button keeps its designer image.
        SetImages()

    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' The provider is also checked in PartC1ToC4_Load. Both places fill moDataProvider_ only when
    ''' it is still Nothing, so whichever runs first supplies it.
    ''' </summary>
    Public Sub New()
        ''
        '' This Call is required by the Windows Form Designer.
        ''
        InitializeComponent()

        ''
        '' Add any initialization after the InitializeComponent() call.
        ''
        If moDataProvider_ Is Nothing Then
            ' The provider is fetched only if the field is not already set, and is looked up by
            ' name through the registrar.
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
        End If

    End Sub

    ''' <summary>
    ''' Each call throws away the old ucUnearnedIncome and builds a fresh one. On the first call the
    ''' field is Nothing, so Contains is false and nothing is removed.
    ''' </summary>
    Private Sub InitUnEarnedIncomeControl()
        ' RefreshControl can run many times. Removing the previous instance keeps only one
        ' unearned income control in the panel.
        If pnlUnearnedIncome.Controls.Contains(UnEarnedIncomeCtrl_) Then
            pnlUnearnedIncome.Controls.Remove(UnEarnedIncomeCtrl_)
            ' The old control is disposed once it leaves the panel, so its handle and bindings do
            ' not outlive it after the field is reassigned below.
            UnEarnedIncomeCtrl_.Dispose()
        End If

        Me.UnEarnedIncomeCtrl_ = New ucUnearnedIncome
        pnlUnearnedIncome.Controls.Add(UnEarnedIncomeCtrl_)
        With UnEarnedIncomeCtrl_
            .Dock = DockStyle.Fill
            ' Fill makes the new control take the whole panel. BringToFront puts it at the top of
            ' the panel's z-order, so no other child of the panel covers it.
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Reads the current case, binds the notes, then binds parts C1, C2 and C3 in turn. It finishes
    ''' with the unearned income control and its total. With no case, nothing below runs.
    ''' </summary>
    Private Sub MapScreenControls()
        CaseManager_ = moDataProvider_.CaseManager

        ' With no case loaded, nothing is rebound and the controls keep whatever bindings they had
        ' from the last case.
        If CaseManager_ Is Nothing Then Exit Sub
        PartC_BO_ = CaseManager_.PartC

        With txtNotes
            ' Every refresh clears bindings before adding them. DataBindings.Add throws if the
            ' same control property is already bound.
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC_BO_, "Notes")
        End With

        ' Each MapPartCn method reassigns its own PartCn_BO_ field from CaseManager_.PartC. These
        ' fields raise UserNeedRefresh through Handles clauses, so reassigning a field moves the
        ' event hookup to the new case's object.
        MapPartC1ScreenControls()
        MapPartC2ScreenControls()
        MapPartC3ScreenControls()
        ' Must be assigned before MapTotalControl, which binds the total to this object.
        UnEarnedIncomeBO_ = CaseManager_.PartC.UnEarnedIncome
        UnEarnedIncomeCtrl_.RefreshControl()
        MapTotalControl()
    End Sub

    ''' <summary>
    ''' Also called from UnEarnedIncomeBO__TotalChanged. Clearing first lets it rebind any number of
    ''' times, and each rebind makes the editor read TotalCurrentValue again.
    ''' </summary>
    Private Sub MapTotalControl()

        With uneGrossUnEarnedIncome
            .DataBindings.Clear()
            .DataBindings.Add("Value", UnEarnedIncomeBO_, "TotalCurrentValue")

        End With


    End Sub

#Region " PartC2 Methods "

    Private Sub btnW2Calc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnW2Calc.Click
        ' W-2 Income Tax COntrols Calculations
        Dim IncomeTaxCtrl As New frmIncomeTaxCalc()
        ' Modal. This dialog is opened without any case object.
        With IncomeTaxCtrl
            ' ShowDialog does not dispose the form when it closes, so the explicit Dispose after
            ' it releases the form.
            .ShowDialog()
            .Dispose()

        End With

    End Sub
    ''' <summary>
    ''' Uses PartC2_BO_, which only MapPartC2ScreenControls sets. The button needs at least one
    ''' refresh with a case loaded before it is clicked.
    ''' </summary>
    Private Sub btnIncomeCalcYours_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIncomeCalcYours.Click
        ' Pop open the Income calculations form with the coorect values
        Dim IncomeTaxCtrl As New frmIncomeCalculations(PartC2_BO_.YourIncomeCalc)
        With IncomeTaxCtrl
            .ShowDialog()
            .Dispose()
        End With


    End Sub
    Private Sub btnIncomeCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIncomeCalc.Click
        ' Same as the party's button, but passes the spouse's calculation object.
        Dim IncomeTaxCtrl As New frmIncomeCalculations(PartC2_BO_.SpouseIncomeCalc)
        With IncomeTaxCtrl
            .ShowDialog()
            .Dispose()
        End With

    End Sub

#End Region

#Region " PartC1 Methods "

    Private Sub LoadYearCombo()
        ' The year list is loaded once and reused on later refreshes. If the provider returns
        ' Nothing, the field stays Nothing, so the load is tried again on the next refresh.
        If YearDT_ Is Nothing Then
            YearDT_ = moDataProvider_.GetCalYearList
            If YearDT_ Is Nothing Then Exit Sub
            With cboC1_CalYear
                ' "Description" is the column shown in the list and "YearID" is the value column.
                ' The C1 binding below uses Text, so only Description matters for matching Year.
                .DataSource = YearDT_
                .DisplayMember = "Description"
                .ValueMember = "YearID"
            End With
        End If
    End Sub

    Private Sub LoadNumOfDepCombo()
        ' Same caching as the year list: loaded once, and retried while the provider returns
        ' Nothing.
        If NumOfDepDT_ Is Nothing Then
            NumOfDepDT_ = moDataProvider_.GetNumOfDepList
            If NumOfDepDT_ Is Nothing Then Exit Sub
            ' Unlike the year combo, this one is bound on SelectedValue in
            ' MapPartC3ScreenControls. NumOfDependents is therefore matched against NumOfDepID,
            ' not the Description shown.
            With cboC3_NumDep
                .DataSource = NumOfDepDT_
                .DisplayMember = "Description"
                .ValueMember = "NumOfDepID"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Also runs when PartC1_BO_ raises UserNeedRefresh. LoadYearCombo comes first so the combo has
    ''' its list before the Year text is bound.
    ''' </summary>
    Private Sub MapPartC1ScreenControls()
        LoadYearCombo()

        PartC1_BO_ = CaseManager_.PartC.PartC1

        With cboC1_CalYear
            .DataBindings.Clear()
            ' Bound on Text rather than the value member, so Year is matched against the
            ' Description shown, not YearID.
            .DataBindings.Add("Text", PartC1_BO_, "Year")
        End With

        ' Each amount control binds itself to the Yours, Joint or Spouse amount passed in.
        ucaC1_EarnedIncome_Y.MapScreenControls(PartC1_BO_.EarnedIncome.Yours)

        ' The amount controls form a grid: rows for earned, unearned and total income, and columns
        ' for Yours (_Y), Joint (_J) and Spouse (_S). Each column passes the matching part of the
        ' row object.
        ucaC1_EarnedIncome_J.MapScreenControls(PartC1_BO_.EarnedIncome.Joint)

        ucaC1_EarnedIncome_S.MapScreenControls(PartC1_BO_.EarnedIncome.Spouse)

        ucaC1_UnEarnedIncome_Y.MapScreenControls(PartC1_BO_.UnEarnedIncome.Yours)

        ucaC1_UnEarnedIncome_J.MapScreenControls(PartC1_BO_.UnEarnedIncome.Joint)

        ucaC1_UnEarnedIncome_S.MapScreenControls(PartC1_BO_.UnEarnedIncome.Spouse)

        ucaC1_TotalIncomeTaxes_Y.MapScreenControls(PartC1_BO_.TotalIncome.Yours)

        ucaC1_TotalIncomeTaxes_J.MapScreenControls(PartC1_BO_.TotalIncome.Joint)

        ucaC1_TotalIncomeTaxes_S.MapScreenControls(PartC1_BO_.TotalIncome.Spouse)

        ' Net income uses plain editors bound to Amount with the default update mode. An edit here
        ' reaches the object when the editor is validated, not on each change.
        With uneC1_NetIncome_Y
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartC1_BO_.NetIncome.Yours, "Amount")
        End With

        With uneC1_NetIncome_J
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartC1_BO_.NetIncome.Joint, "Amount")
        End With

        With uneC1_NetIncome_S
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartC1_BO_.NetIncome.Spouse, "Amount")
        End With

        With chkC1_FedTaxReturn
            .DataBindings.Clear()
            ' OnPropertyChanged writes the flag to the object as soon as the box is clicked,
            ' rather than waiting for the control to be validated.
            .DataBindings.Add("Checked", PartC1_BO_, "FedTaxReturnFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC1_OtherTaxReturn
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC1_BO_, "OtherFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC1_StateTaxReturn
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC1_BO_, "StateTaxReturnFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC1_W2
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC1_BO_, "W2ReturnFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

#End Region

#Region " PartC2 Methods "

    ''' <summary>
    ''' Also runs when PartC2_BO_ raises UserNeedRefresh. Every binding below is cleared before it
    ''' is added, so repeat calls stay valid.
    ''' </summary>
    Private Sub MapPartC2ScreenControls()

        ' Part C2 has only Yours and Spouse columns. Unlike Part C1, there is no Joint amount.
        PartC2_BO_ = CaseManager_.PartC.PartC2

        ' The bonus options are set here, not data-bound. A BonusType outside these three cases
        ' leaves whichever option was already checked.
        Select Case PartC2_BO_.BonusType
            ' Setting Checked raises optC2_CheckedChanged. Because PartC2_BO_ is already assigned,
            ' that handler writes the same BonusType straight back. For example, Included sets
            ' optC2_Included, and the handler stores Included again.
            Case Common.BonusType.Included
                optC2_Included.Checked = True
            Case Common.BonusType.NotIncluded
                optC2_NotIncluded.Checked = True
            Case Common.BonusType.NotPaidToYou
                optC2_NotPaidToYou.Checked = True

        End Select

        ' Income and Deductions each bind a Yours and a Spouse amount control. Net income below
        ' follows the same two columns.
        ucaC2_Income_Y.MapScreenControls(PartC2_BO_.Income.Yours)

        ucaC2_Income_S.MapScreenControls(PartC2_BO_.Income.Spouse)

        ucaC2_Deductions_Y.MapScreenControls(PartC2_BO_.Deductions.Yours)

        ucaC2_Deductions_S.MapScreenControls(PartC2_BO_.Deductions.Spouse)

        With uneC2_NetIncome_Y
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartC2_BO_.NetIncome.Yours, "Amount")
        End With

        With uneC2_NetIncome_S
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartC2_BO_.NetIncome.Spouse, "Amount")
        End With

        ' The five deduction-type flags use OnPropertyChanged like the C1 flags, so each click is
        ' stored at once.
        With chkC2_Fed_Ded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC2_BO_, "FederalFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC2_FICA_Ded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC2_BO_, "FicaFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC2_State_Ded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC2_BO_, "StateFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC2_SUI_Ded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC2_BO_, "SUIFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkC2_Other_Ded
            .DataBindings.Clear()
            .DataBindings.Add("Checked", PartC2_BO_, "OtherFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The three comment boxes use the default update mode, so text is written to the object
        ' when the box is validated.
        With txtC2_Bonus_Comments
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC2_BO_, "BonusComments")
        End With

        With txtC2_Ded_Comments
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC2_BO_, "DedComments")
        End With

        With txtC2_Net_Comments
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC2_BO_, "NetIncomeComments")
        End With

    End Sub

#End Region


#Region " PartC3 Methods "

    ''' <summary>
    ''' Binds Part C3 (year-to-date income) to the current case: the dependants combo, the period
    ''' dates (their check boxes through dtFrom/dtToDtCheckBinder), the amounts and the totals.
    ''' </summary>
    Private Sub MapPartC3ScreenControls()
        ' The list is loaded before the SelectedValue binding is added, so the combo already has
        ' its DataSource and ValueMember when the bound value is pushed in.
        LoadNumOfDepCombo()
        PartC3_BO_ = CaseManager_.PartC.PartC3

        With cboC3_NumDep
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", PartC3_BO_, "NumOfDependents", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With dtpC3_From
            .DataBindings.Clear()
            ' The Binding is kept in a field so its Format and Parse events reach the handlers at
            ' the end of this class. A new Binding on each refresh moves those handlers to the
            ' current case's object.
            dtFromDtCheckBinder = New Binding("Checked", PartC3_BO_, "FromDateExists")
            .DataBindings.Add(dtFromDtCheckBinder)
        End With
        With dtpC3_To
            .DataBindings.Clear()
            dtToDtCheckBinder = New Binding("Checked", PartC3_BO_, "ToDateExists")
            .DataBindings.Add(dtToDtCheckBinder)
        End With

        ucaC3_GrossEarnedIncome.MapScreenControls(PartC3_BO_.GrossEarnedIncome)
        ' Nine tax deduction lines (A to I) and ten other deduction lines (A to J). Array position
        ' i becomes letter ChrW(65 + i). For example, i = 8 gives 73, which is "I".
        Dim TaxDed() As AmtTXTAndDesc = {PartC3_BO_.TaxDeductions.A, PartC3_BO_.TaxDeductions.B, PartC3_BO_.TaxDeductions.C, PartC3_BO_.TaxDeductions.D, PartC3_BO_.TaxDeductions.E, PartC3_BO_.TaxDeductions.F, PartC3_BO_.TaxDeductions.G, PartC3_BO_.TaxDeductions.H, PartC3_BO_.TaxDeductions.I}
        Dim OtherDed() As AmtTXTDescAndMandatory = {PartC3_BO_.OtherDeductions.A, PartC3_BO_.OtherDeductions.B, PartC3_BO_.OtherDeductions.C, PartC3_BO_.OtherDeductions.D, PartC3_BO_.OtherDeductions.E, PartC3_BO_.OtherDeductions.F, PartC3_BO_.OtherDeductions.G, PartC3_BO_.OtherDeductions.H, PartC3_BO_.OtherDeductions.I, PartC3_BO_.OtherDeductions.J}
        For i As Integer = 0 To TaxDed.Length - 1
            ' For i = 2 the letter is "C", so MapC3Item looks up ucaC3TaxDed_C_Amt,
            ' txtC3TaxDed_C_Desc and txtC3TaxDed_C_TXT.
            MapC3Item("TaxDed", ChrW(AscW("A"c) + i), TaxDed(i))
        Next
        For i As Integer = 0 To OtherDed.Length - 1
            ' Other deductions wrap the same amount, text and description item in AmtTxtAndDesc
            ' and add a Mandatory flag. That flag is bound just below.
            MapC3Item("OtherDed", ChrW(AscW("A"c) + i), OtherDed(i).AmtTxtAndDesc)
            ' The check box name is built from the same letter. For example, i = 9 gives
            ' "chkC3OtherDed_J_Flag".
            With CType(FindControl("chkC3OtherDed_" & ChrW(AscW("A"c) + i) & "_Flag"), CheckBox)
                .DataBindings.Clear()
                .DataBindings.Add("Checked", OtherDed(i), "Mandatory", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        Next

        ' Each pair names an editor and the PartC3 property its Value shows. All five use the
        ' default update mode.
        For Each pair As KeyValuePair(Of Control, String) In New KeyValuePair(Of Control, String)() {
                New KeyValuePair(Of Control, String)(uceC3_NumWeeks, "NumOfWeeks"),
                New KeyValuePair(Of Control, String)(uceC3GrossIncNetTaxes, "GrossIncNetTaxes"),
                New KeyValuePair(Of Control, String)(uceC3_NetYTDEarnedIncome, "NetYTDIncome"),
                New KeyValuePair(Of Control, String)(uceC3_NetAvIncPerMo, "NetIncomePerMo"),
                New KeyValuePair(Of Control, String)(uceC3_NetAvIncPerWeek, "NetIncomePerWk")}
            pair.Key.DataBindings.Clear()
            pair.Key.DataBindings.Add("Value", PartC3_BO_, pair.Value)
        Next
        ' The totals bind to the TaxDeductions and OtherDeductions group objects themselves, not
        ' to a line inside them.
        With uceC3TaxDed_Total
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartC3_BO_.TaxDeductions, "Total")
        End With
        With uceC3OtherDed_Total
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartC3_BO_.OtherDeductions, "Total")
        End With
        With txtC3_Net_YTD_Comments
            .DataBindings.Clear()
            .DataBindings.Add("Text", PartC3_BO_, "NetYTDComments")
        End With
    End Sub

    ''' <summary>Binds one deduction line (amount, description and, where the screen has it, text) of Part C3.</summary>
    Private Sub MapC3Item(ByVal Group As String, ByVal Letter As String, ByVal Item As AmtTXTAndDesc)
        ' The control name is built from the group and letter, e.g. "ucaC3OtherDed_B_Amt". It is
        ' found anywhere in the control tree, because FindControl searches nested containers.
        CType(FindControl("ucaC3" & Group & "_" & Letter & "_Amt"), CISAmountCtl.ucAmount).MapScreenControls(Item.Amount)
        ' Both text boxes are optional per line. _Desc binds to Description and _TXT binds to TXT.
        ' A box that is absent is skipped, so a line without a TXT box still gets its description
        ' bound.
        For Each pair As KeyValuePair(Of String, String) In New KeyValuePair(Of String, String)() {
                New KeyValuePair(Of String, String)("_Desc", "Description"), New KeyValuePair(Of String, String)("_TXT", "TXT")}
            Dim txt As Control = FindControl("txtC3" & Group & "_" & Letter & pair.Key)
            If txt IsNot Nothing Then
                txt.DataBindings.Clear()
                txt.DataBindings.Add("Text", Item, pair.Value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Controls.Find with searchAllChildren = True walks every nested panel and tab. If two
    ''' controls share a name, the first match is returned. If none exists, Nothing is returned.
    ''' </summary>
    Private Function FindControl(ByVal Name As String) As Control
        Dim Found() As Control = Me.Controls.Find(Name, True)
        If Found.Length = 0 Then Return Nothing
        Return Found(0)
    End Function

#End Region

#End Region

#Region " Events "

    ''' <summary>
    ''' The cast to IDataProvider makes the lookup's result type explicit. It runs only if the
    ''' constructor left the field empty.
    ''' </summary>
    Private Sub PartC1ToC4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
        End If
    End Sub

    ''' <summary>Shows the end-note icon of each end-note button: a note or none.</summary>
    Private Sub SetImages()
        ' Covers the same 32 buttons as the Handles clause of OnEndNoteButtonClick. A new end-note
        ' button has to be added to both lists.
        For Each btn As Button In EndNoteButtons()
            RefreshButtonImage(btn)
        Next
    End Sub

    Private Function EndNoteButtons() As Button()
        Return New Button() {PartC1_AttachBen_EN, PartC1_AttachTax_EN, PartC1_EarnedIncome_EN, PartC1_TotalIncome_EN, PartC1_UnEarnedIncome_EN,
            PartC2_AttachBasis_EN, PartC2_AttachStatement_EN, PartC2_Deduction_EN, PartC2_Income_EN, PartC2_Net_EN,
            PartC3_GrossEarnedIncome_EN, PartC3_NumOfDep_EN, PartC3_OtherDed_A_EN, PartC3_OtherDed_B_EN, PartC3_OtherDed_C_EN,
            PartC3_OtherDed_D_EN, PartC3_OtherDed_E_EN, PartC3_OtherDed_F_EN, PartC3_OtherDed_G_EN, PartC3_OtherDed_H_EN,
            PartC3_OtherDed_I_EN, PartC3_OtherDed_J_EN, PartC3_TaxDed_A_EN, PartC3_TaxDed_B_EN, PartC3_TaxDed_C_EN,
            PartC3_TaxDed_D_EN, PartC3_TaxDed_E_EN, PartC3_TaxDed_F_EN, PartC3_TaxDed_G_EN, PartC3_TaxDed_H_EN,
            PartC3_TaxDed_I_EN, UnEarnedIncome_Total_EN}
    End Function

    ''' <summary>
    ''' The note key swaps "_" for ".", e.g. "PartC3_TaxDed_A_EN" becomes "PartC3.TaxDed.A.EN". Trim
    ''' means a note holding only spaces shows the "new" icon.
    ''' </summary>
    Private Sub RefreshButtonImage(ByVal btn As Button)
        If CaseManager_ Is Nothing Then Exit Sub
        If CaseManager_.EndNotes.GetNote(btn.Name.Replace("_", ".")).Trim.Length > 0 Then
            btn.Image = ElbeZa.Registrar.Instance().GetImage("imgEndNoteEdit")
        Else
            btn.Image = ElbeZa.Registrar.Instance().GetImage("imgEndNoteNew")
        End If
    End Sub

    ''' <summary>One handler for every end-note button: the note's key is the button name with "_" as ".".</summary>
    Private Sub OnEndNoteButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            PartC1_AttachBen_EN.Click, PartC1_AttachTax_EN.Click, PartC1_EarnedIncome_EN.Click, PartC1_TotalIncome_EN.Click, PartC1_UnEarnedIncome_EN.Click,
            PartC2_AttachBasis_EN.Click, PartC2_AttachStatement_EN.Click, PartC2_Deduction_EN.Click, PartC2_Income_EN.Click, PartC2_Net_EN.Click,
            PartC3_GrossEarnedIncome_EN.Click, PartC3_NumOfDep_EN.Click, PartC3_OtherDed_A_EN.Click, PartC3_OtherDed_B_EN.Click, PartC3_OtherDed_C_EN.Click,
            PartC3_OtherDed_D_EN.Click, PartC3_OtherDed_E_EN.Click, PartC3_OtherDed_F_EN.Click, PartC3_OtherDed_G_EN.Click, PartC3_OtherDed_H_EN.Click,
            PartC3_OtherDed_I_EN.Click, PartC3_OtherDed_J_EN.Click, PartC3_TaxDed_A_EN.Click, PartC3_TaxDed_B_EN.Click, PartC3_TaxDed_C_EN.Click,
            PartC3_TaxDed_D_EN.Click, PartC3_TaxDed_E_EN.Click, PartC3_TaxDed_F_EN.Click, PartC3_TaxDed_G_EN.Click, PartC3_TaxDed_H_EN.Click,
            PartC3_TaxDed_I_EN.Click, UnEarnedIncome_Total_EN.Click
        ' The cast holds because this handler is wired only to the Click events of buttons.
        Dim btn As Button = CType(sender, Button)
        Try
            Dim frmEN As New frmEndNote()
            ' The key is built the same way as in RefreshButtonImage, so the icon repainted after
            ' OK reflects the note just edited.
            frmEN.init(btn.Name.Replace("_", "."))
            ' Only OK repaints the icon. A cancelled dialog leaves the button as it was.
            If frmEN.ShowDialog = DialogResult.OK Then RefreshButtonImage(btn)
        Catch ex As Exception
            ' Any failure while opening or saving the note is shown to the user and not rethrown.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds only Part C1. Because MapPartC1ScreenControls reads CaseManager_.PartC again, the
    ''' screen follows whatever object the case manager now holds.
    ''' </summary>
    Private Sub PartC1_BO__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartC1_BO_.UserNeedRefresh
        MapPartC1ScreenControls()
    End Sub

    Private Sub PartC2_BO__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartC2_BO_.UserNeedRefresh
        MapPartC2ScreenControls()
    End Sub

    Private Sub PartC3_BO__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartC3_BO_.UserNeedRefresh
        MapPartC3ScreenControls()
    End Sub

    ''' <summary>
    ''' Rebinding makes uneGrossUnEarnedIncome read TotalCurrentValue again after the total changes.
    ''' </summary>
    Private Sub UnEarnedIncomeBO__TotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnEarnedIncomeBO_.TotalChanged
        MapTotalControl()
    End Sub

    ''' <summary>The picker shows the BO's date; without one it holds today while unchecked.</summary>
    Private Sub dtFromDtCheckBinder_Format(ByVal sender As Object, ByVal e As ConvertEventArgs) Handles dtFromDtCheckBinder.Format
        ' Runs when the Checked binding pushes FromDateExists to the picker. The date is loaded by
        ' converting the FromDate string with CDate. e.Value is left alone, so Checked still
        ' receives FromDateExists.
        dtpC3_From.Value = If(PartC3_BO_.FromDateExists, CDate(PartC3_BO_.FromDate), DateTime.Today)
    End Sub

    Private Sub dtFromDtCheckBinder_Parse(ByVal sender As Object, ByVal e As ConvertEventArgs) Handles dtFromDtCheckBinder.Parse
        ' Only Checked is bound, so FromDate is written here when the Checked binding writes back.
        ' It is stored as a short date string in the current culture, and DateTime.MinValue is
        ' used when the box is unchecked.
        PartC3_BO_.FromDate = If(dtpC3_From.Checked, dtpC3_From.Value, DateTime.MinValue).ToShortDateString
    End Sub

    Private Sub dtToDtCheckBinder_Format(ByVal sender As Object, ByVal e As ConvertEventArgs) Handles dtToDtCheckBinder.Format
        ' Same as the From date: the picker shows ToDate when ToDateExists, otherwise today.
        dtpC3_To.Value = If(PartC3_BO_.ToDateExists, CDate(PartC3_BO_.ToDate), DateTime.Today)
    End Sub

    Private Sub dtToDtCheckBinder_Parse(ByVal sender As Object, ByVal e As ConvertEventArgs) Handles dtToDtCheckBinder.Parse
        ' Same as the From date: ToDate is stored as a short date string, or DateTime.MinValue's
        ' short date when unchecked.
        PartC3_BO_.ToDate = If(dtpC3_To.Checked, dtpC3_To.Value, DateTime.MinValue).ToShortDateString
    End Sub

    Private Sub btnC2_ImportIncomeFromWS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnC2_ImportIncomeFromWS.Click
        ' This handler only calls the business object. It does no rebinding of its own.
        PartC2_BO_.ImportIncomeFromWS()
    End Sub

    Private Sub btnC3_ImportIncomeFromWS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnC3_ImportIncomeFromWS.Click
        PartC3_BO_.ImportIncomeFromWS()
    End Sub

    ''' <summary>Part C1's tax allocation in an OK/Cancel dialog; OK applies the changes.</summary>
    Private Sub btnTaxAllocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxAllocation.Click
        Dim Ctrl As New ucTaxAllocation(PartC1_BO_.TaxAllocation)
        ' Using disposes the form on exit, and with it Ctrl and the buttons it contains.
        Using frm As New Form With {.Text = "Income Tax Allocation", .StartPosition = FormStartPosition.CenterScreen, .MinimizeBox = False, .MaximizeBox = False}
            Dim pnlButtons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 34}
            Dim btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
            Dim btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            ' With RightToLeft flow, Cancel sits at the right edge and OK to its left.
            pnlButtons.Controls.AddRange(New Control() {btnCancel, btnOK})
            frm.Controls.Add(Ctrl)
            ' Ctrl is added before pnlButtons. The bottom-docked panel claims its 34-pixel strip,
            ' and the filled Ctrl gets the space above it.
            frm.Controls.Add(pnlButtons)
            ' Centred on the screen, no higher than it leaves room for: the allocation scrolls in the rest.
            frm.ClientSize = New Size(Ctrl.Width + SystemInformation.VerticalScrollBarWidth, Math.Min(Ctrl.Height + pnlButtons.Height, Screen.FromControl(Me).WorkingArea.Height - 100))
            ' Dock is set only after sizing, so Ctrl.Width and Ctrl.Height above are the control's
            ' own size and not the docked size.
            Ctrl.Dock = DockStyle.Fill
            ' Enter acts as OK and Esc as Cancel.
            frm.AcceptButton = btnOK
            frm.CancelButton = btnCancel
            If frm.ShowDialog() = DialogResult.OK Then PartC1_BO_.TaxAllocation.ApplyChanges()
        End Using
    End Sub

    ''' <summary>
    ''' A radio button raises CheckedChanged both when it is checked and when it is cleared.
    ''' Switching from Included to NotIncluded fires twice: Included (unchecked, exits) and
    ''' NotIncluded (stores NotIncluded). The Nothing test covers events raised before any case is
    ''' bound.
    ''' </summary>
    Private Sub optC2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optC2_Included.CheckedChanged, optC2_NotIncluded.CheckedChanged, optC2_NotPaidToYou.CheckedChanged
        If PartC2_BO_ Is Nothing OrElse Not CType(sender, RadioButton).Checked Then Exit Sub
        If sender Is optC2_Included Then PartC2_BO_.BonusType = Common.BonusType.Included
        If sender Is optC2_NotIncluded Then PartC2_BO_.BonusType = Common.BonusType.NotIncluded
        If sender Is optC2_NotPaidToYou Then PartC2_BO_.BonusType = Common.BonusType.NotPaidToYou
    End Sub

#End Region

End Class
End Namespace
