' Binds a child support worksheet screen to its business objects and keeps the screen in step with
' them. The constructor stores the worksheet and disables eight calculated editors. RefreshControl
' then takes the case manager and general info from the data provider and calls MapScreenControls.
' That method binds the names, case numbers, child count and custodial-parent radio buttons, and
' through MapCSControls it binds the incomes, shares, allocations and flags of the child support
' object. Each binding is cleared before it is added, so mapping can run again whenever the child
' support object raises CSSheetNeedRefresh.
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.Common

Namespace Controls
    Partial Public Class ucChildSupport
        Inherits System.Windows.Forms.UserControl
        Implements ISupportNYControl

        ' Fields 
        Private mbLoaded As Boolean = False

        Private WithEvents GeneralInfoBO_ As GeneralInfo
        Private WithEvents WorksheetBO_ As SpousalWS
        ''' <summary>
        ''' Because this field is WithEvents, each assignment in MapCSControls moves the
        ''' CSSheetNeedRefresh handler from the old child support object to the new one.
        ''' </summary>
        Private WithEvents ChildSupportBO_ As ChildSupport
        Private WithEvents FatherBO_ As Party
        Private WithEvents MotherBO_ As Party
        Private WithEvents CustodialBO_ As Party
        Private WithEvents NonCustBO_ As Party

        ''' <summary>
        ''' The worksheet passed in must not be Nothing, because MapScreenControls and MapCSControls
        ''' dereference WorksheetBO_ without a check.
        ''' </summary>
        Public Sub New(ByVal WorksheetBO As SpousalWS)
            '
            ' Required for Windows Form Designer support
            '
            InitializeComponent()

            ' The data provider is looked up by name from the registrar only while the field is
            ' still Nothing. RefreshControl later reads its CaseManager, so this lookup must
            ' succeed before RefreshControl is called.
            If moDataProvider_ Is Nothing Then _
              moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider")
            WorksheetBO_ = WorksheetBO
            ' The calculated editors are locked here, once, before any binding exists. The mapping
            ' methods never change their Enabled state.
            SetUneReadOnlyControls()
        End Sub

        Private Sub ucChildSupport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' The poverty figure is joined as CStr output, so it appears without a thousands
            ' separator, for example "$10890". Whether this label and the next are visible is
            ' decided by bindings set up in MapCSControls.
            lblBelowPowertLine_.Text = "(Line T is less than the poverty level $" & CStr(10890) & ")"
            lblAbovePowertLine_.Text = "(Line T is more than the poverty level $" & CStr(10890) & " but less than self-support reserve $" & CStr(14702) & ")"

            ' The CheckedChanged handler of the over-limit checkbox ignores changes until this
            ' flag is set. Before that, MapCSControls sets the editor state itself.
            mbLoaded = True
        End Sub

        ''' <summary>
        ''' Applies the same setup to all eight low-income worksheet editors: red and white go to
        ''' SetControlDisableColor, the size comes from uneWidth and uneHeight, and Enabled is set
        ''' to False. Their values come only from the child support object, through their own
        ''' MapScreenControls calls.
        ''' </summary>
        Private Sub SetUneReadOnlyControls()
            With uneLUPayorIncome_
                .SetControlDisableColor(System.Drawing.Color.Red, System.Drawing.Color.White)
                .SetControlSize(uneWidth, uneHeight)
                .Enabled = False
            End With

            With uneLVSSRAmt_
                .SetControlDisableColor(System.Drawing.Color.Red, System.Drawing.Color.White)
                .SetControlSize(uneWidth, uneHeight)
                .Enabled = False
            End With

            With uneLWBCSAmt_
                .SetControlDisableColor(System.Drawing.Color.Red, System.Drawing.Color.White)
                .SetControlSize(uneWidth, uneHeight)
                .Enabled = False
            End With

            With uneBCSBelowPowertyAmt_
                .SetControlDisableColor(System.Drawing.Color.Red, System.Drawing.Color.White)
                .SetControlSize(uneWidth, uneHeight)
                .Enabled = False
            End With

            With uneLXPayorIncome_
                .SetControlDisableColor(System.Drawing.Color.Red, System.Drawing.Color.White)
                .SetControlSize(uneWidth, uneHeight)
                .Enabled = False
            End With

            With uneLYSSRAmt_
                .SetControlDisableColor(System.Drawing.Color.Red, System.Drawing.Color.White)
                .SetControlSize(uneWidth, uneHeight)
                .Enabled = False
            End With

            With uneLZBCSAmt_
                .SetControlDisableColor(System.Drawing.Color.Red, System.Drawing.Color.White)
                .SetControlSize(uneWidth, uneHeight)
                .Enabled = False
            End With

            With uneBCSAbovePowertyAmt_
                .SetControlDisableColor(System.Drawing.Color.Red, System.Drawing.Color.White)
                .SetControlSize(uneWidth, uneHeight)
                .Enabled = False
            End With

        End Sub

#Region " Mapping and Unmapping "


        ''' <summary>
        ''' The spouse info fields are assigned first because MapCSControls also binds the custodial
        ''' status labels to them. GeneralInfoBO_ must already be set by RefreshControl.
        ''' </summary>
        Private Sub MapScreenControls()
            ' Get the reference to relevant BO classes 
            WifeInfoBO_ = CaseManager_.WifeInfoBO
            HusbandInfoBO_ = CaseManager_.HusbandInfoBO

            ' Mapping of General Info 
            With txtFirstName_M
                ' WinForms rejects a second binding to the same control property, so every binding
                ' in this file is cleared before it is added. This lets mapping run more than
                ' once. It also leaves exactly one binding per control, which the ReadValue calls
                ' rely on.
                .DataBindings.Clear()
                .DataBindings.Add("Text", WifeInfoBO_, "Name1")
            End With
            With txtMiddleName_M
                .DataBindings.Clear()
                .DataBindings.Add("Text", WifeInfoBO_, "MiddleInitial")
            End With
            With txtLastName_M
                .DataBindings.Clear()
                .DataBindings.Add("Text", WifeInfoBO_, "Name2")
            End With

            With txtFirstName_F
                .DataBindings.Clear()
                .DataBindings.Add("Text", HusbandInfoBO_, "Name1")
            End With
            With txtMiddleName_F
                .DataBindings.Clear()
                .DataBindings.Add("Text", HusbandInfoBO_, "MiddleInitial")
            End With
            With txtLastName_F
                .DataBindings.Clear()
                .DataBindings.Add("Text", HusbandInfoBO_, "Name2")
            End With


            With txtIndexNo
                .DataBindings.Clear()
                .DataBindings.Add("Text", GeneralInfoBO_, "IndexNo")
            End With

            With txtDocketNo
                .DataBindings.Clear()
                .DataBindings.Add("Text", GeneralInfoBO_, "DocketNo")
            End With

            ' Number of Children 
            With lblNumOfChildren_
                .DataBindings.Clear()
                ' The label shows the child count through the GetAmount property. The editor bound
                ' on the next line uses Amount on the same object.
                .DataBindings.Add("Text", WorksheetBO_.NumOfChildren, "GetAmount")
            End With
            MapNumericControl(uneNumOfChildren, WorksheetBO_.NumOfChildren)

            ' Mapping of Radio Button controls 
            MapRadioOptionControls()

            ' Child support mapping runs last, after the radio buttons reflect the worksheet's
            ' custodial parent.
            MapCSControls()
        End Sub

        ''' <summary>
        ''' Only the mother and father values check a radio button. For any other value both buttons
        ''' keep their current state.
        ''' </summary>
        Friend Sub MapRadioOptionControls()
            Select Case CType(WorksheetBO_.CustodialParentIs, Common.CustodialParentIs)
                Case Common.CustodialParentIs.mother
                    optMother.Checked = True
                Case Common.CustodialParentIs.father
                    optFather.Checked = True
            End Select
        End Sub

        Private Sub MapCSControls()
            ' These five references are read again on every call, so a replaced child support or
            ' party object is picked up when the sheet is remapped.
            ChildSupportBO_ = WorksheetBO_.ChildSupportBO
            FatherBO_ = ChildSupportBO_.FatherBO
            MotherBO_ = ChildSupportBO_.MotherBO
            CustodialBO_ = ChildSupportBO_.CustodialBO
            NonCustBO_ = ChildSupportBO_.NonCustBO

            ' Father's Income 
            With uneTotMand_F
                .DataBindings.Clear()
                .DataBindings.Add("Text", FatherBO_.SpousalIncome, "TotalMandatory")
            End With
            With uneTotNonMand_F
                .DataBindings.Clear()
                .DataBindings.Add("Text", FatherBO_.SpousalIncome, "TotalNonMandatory")
            End With
            With uneGrossIncome_F
                .DataBindings.Clear()
                .DataBindings.Add("Text", FatherBO_.SpousalIncome, "Total")
            End With

            ' Total Deduction 
            With uneTotDed_F
                .DataBindings.Clear()
                .DataBindings.Add("Text", FatherBO_.SpousalDeduction, "Total")
            End With

            'Total Income
            With uneIncome_Total_F
                .DataBindings.Clear()
                .DataBindings.Add("Text", FatherBO_, "NetIncome")
            End With

            ' Mother's Income 
            With uneTotMand_M
                .DataBindings.Clear()
                .DataBindings.Add("Text", MotherBO_.SpousalIncome, "TotalMandatory")
            End With
            With uneTotNonMand_M
                .DataBindings.Clear()
                .DataBindings.Add("Text", MotherBO_.SpousalIncome, "TotalNonMandatory")
            End With
            With uneGrossIncome_M
                .DataBindings.Clear()
                .DataBindings.Add("Text", MotherBO_.SpousalIncome, "Total")
            End With

            ' Total Deduction 
            With uneTotDed_M
                .DataBindings.Clear()
                .DataBindings.Add("Text", MotherBO_.SpousalDeduction, "Total")
            End With

            'Total Income
            With uneIncome_Total_M
                .DataBindings.Clear()
                .DataBindings.Add("Text", MotherBO_, "NetIncome")
            End With

            '' Custodial / non-custodial status 
            With lblFatherCNCStatus_
                .DataBindings.Clear()
                .DataBindings.Add("Text", HusbandInfoBO_, "CP_NCP_Status")
            End With
            With lblMotherCNCStatus_
                .DataBindings.Clear()
                .DataBindings.Add("Text", WifeInfoBO_, "CP_NCP_Status")
            End With


            'Combined Income -7.1
            With uneIncome_Total_Comb
                .DataBindings.Clear()
                ' Combined net income comes from the worksheet itself, not from the child support
                ' object.
                .DataBindings.Add("Text", WorksheetBO_, "NetConbinedIncome")
            End With

            'Child Support percent -7.2
            With lblCSPctUsed_
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildSupportBO_, "CSPercentageUsed")
            End With

            'Combined Child Support Amount-7.3
            With uneCombCSAmt
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildSupportBO_, "CombinedCSAmount")
            End With

            'Non Custodial parents income
            With lblNonCustodialLine_
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildSupportBO_, "NonCustodialLine")
            End With
            'Per Share of Total Income
            With ucePerShareOfIncome_NCP
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustBO_, "IncomePercentage")
            End With
            'Non-Cust Parent’s Share of CS Amount up to the combined Income Limit
            With uneNCP_CS_UptoCombIncomeLimit_
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildSupportBO_, "NCP_CS_UptoCombIncomeLimit")
            End With

            ' The value is formatted once per mapping call. With "#,##0;(-#,##0)", 1234 shows as
            ' "1,234" and -2500 shows as "(-2,500)", because the second section is used for
            ' negatives and carries its own literal minus sign.
            lblExcessIncome_.Text = Format(ChildSupportBO_.ExcessIncomeOverCombCSIncomeLimit, "#,##0;(-#,##0)")

            'Check to calculate Non-Cust Parent's share of CS for income over the maximum CS Guideline Income Limit 
            With chkCalcNCP_CS_OverCombIncomeLimitlag_
                .DataBindings.Clear()
                ' OnPropertyChanged pushes the checkbox state into the business object as soon as
                ' it changes, rather than when the control is validated. The four education
                ' checkboxes and the two work checkboxes below use the same mode.
                .DataBindings.Add("Checked", ChildSupportBO_, "CalcNCP_CS_OverCombIncomeLimitFlag", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Non-Cust Parent’s Share of CS Amount over the maximum CS Guideline Income Limit

            With uneNCP_CS_OverCombIncomeLimit_
                .DataBindings.Clear()
                ' This editor, like the expense editors below, binds on Value rather than Text.
                ' Its Enabled state is controlled by SetOverCombIncomeLimitControlProperties.
                .DataBindings.Add("Value", ChildSupportBO_, "NCP_CS_OverCombIncomeLimit")
            End With

            'Non-Cust Parent’s Combined Share of CS Amount
            With uneNCP_CS_Share_
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildSupportBO_, "NCP_CS_Share")
            End With

            'Add: Child Care Allocation
            With uneChildCareExp_
                .DataBindings.Clear()
                .DataBindings.Add("Value", ChildSupportBO_, "ChildCareExp")
            End With

            'Add: Child Care Allocation - Non-Cust Pert Share
            With uneChildCareShare_
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildSupportBO_, "ChildCareShare")
            End With

            'Add: Health Care Allocation
            With uneHealthCareExp_
                .DataBindings.Clear()
                .DataBindings.Add("Value", ChildSupportBO_, "HealthCareExp")
            End With

            'Add: Health Care Allocation - Non-Cust Pert Share
            With uneHealthCareShare_
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildSupportBO_, "HealthCareShare")
            End With

            'Add: Education Expenses - Non-Cust Parent
            With uneEduExpNCP_
                .DataBindings.Clear()
                .DataBindings.Add("Value", ChildSupportBO_, "EduExpNCP")
            End With

            'Non-Cust Parent’s Net Income
            With uneIncome_Total_NCP
                .DataBindings.Clear()
                .DataBindings.Add("Text", NonCustBO_, "NetIncome")
            End With

            'Calculated Basic Child Support Amount (After Infants)
            With uneCalcBCSAmt_
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildSupportBO_, "CalculatedBasicCSAmount")
            End With

            'Non-Custodial Parents Income after Basic CS (Line F less m)
            With uneNCP_IncomeAfterCalcBCS_
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildSupportBO_, "IncomeAfterCalcBasicCSAmount")
            End With

            'Low income adjustment message
            With lblLowIncomeMsg
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildSupportBO_, "LowIncomeAdjustmentApplicable")
            End With

            ' display text for low income adjustment according to poverty level 
            With lblBelowPowertLine_
                .DataBindings.Clear()
                ' The two poverty-line labels are shown or hidden by boolean properties of the
                ' child support object, not by code in this control.
                .DataBindings.Add("Visible", ChildSupportBO_, "IsLowIncomeBelowPowertyLine")
            End With

            'Basic Child Support Amount Below Poverty guideline message
            uneLUPayorIncome_.MapScreenControls(ChildSupportBO_.LUPayorIncome)
            uneLVSSRAmt_.MapScreenControls(ChildSupportBO_.LVSelfSupportReserveAmount)
            uneLWBCSAmt_.MapScreenControls(ChildSupportBO_.LWBCSAmt)
            uneBCSBelowPowertyAmt_.MapScreenControls(ChildSupportBO_.BCSBelowPowertyAmt)

            'Basic Child Support Amount Below Poverty
            With lblISBCSBelow300_
                .DataBindings.Clear()
                .DataBindings.Add("Visible", ChildSupportBO_, "ISBCSBelowPowerty")
            End With

            With lblAbovePowertLine_
                .DataBindings.Clear()
                .DataBindings.Add("Visible", ChildSupportBO_, "IsLowIncomeAbovePowertyLine")
            End With

            'Basic Child Support Amount Above Poverty
            uneLXPayorIncome_.MapScreenControls(ChildSupportBO_.LXPayorIncome)
            uneLYSSRAmt_.MapScreenControls(ChildSupportBO_.LYSelfSupportReserveAmount)
            uneLZBCSAmt_.MapScreenControls(ChildSupportBO_.LZBCSAmt)
            uneBCSAbovePowertyAmt_.MapScreenControls(ChildSupportBO_.BCSAbovePowertyAmt)

            'Basic Child Support Amount Above Poverty message
            With lblISBCSBelow600_
                .DataBindings.Clear()
                .DataBindings.Add("Visible", ChildSupportBO_, "ISBCSAbovePowerty")
            End With

            'Comments
            With txtComments
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildSupportBO_, "Comments")
            End With

            'Notes
            With txtNotes
                .DataBindings.Clear()
                .DataBindings.Add("Text", ChildSupportBO_, "Notes")
            End With
            'Seeking Work

            With chkSeekingWork
                .DataBindings.Clear()
                .DataBindings.Add("Checked", ChildSupportBO_, "SeekingWorkFlag", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'working
            With chkWorking
                .DataBindings.Clear()
                .DataBindings.Add("Checked", ChildSupportBO_, "WorkingFlag", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Elementary Education
            With chkElementaryEdu
                .DataBindings.Clear()
                .DataBindings.Add("Checked", ChildSupportBO_, "ElementaryEduFlag", False, DataSourceUpdateMode.OnPropertyChanged)
            End With


            'Secondary Education
            With chkSecondaryEdu
                .DataBindings.Clear()
                .DataBindings.Add("Checked", ChildSupportBO_, "SecondaryEduFlag", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            'Higher Education
            With chkHigherEdu
                .DataBindings.Clear()
                .DataBindings.Add("Checked", ChildSupportBO_, "HigherEduFlag", False, DataSourceUpdateMode.OnPropertyChanged)
            End With


            'Vocational Training
            With chkVocationalTraining
                .DataBindings.Clear()
                .DataBindings.Add("Checked", ChildSupportBO_, "VocationalTrainingFlag", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

            ' The over-limit amount editor is enabled only while the calculate flag is off. For
            ' example, a flag of True gives bEnable False and locks the editor. Running this at
            ' the end of every mapping keeps the editor state right even before Load sets
            ' mbLoaded.
            SetOverCombIncomeLimitControlProperties(Not ChildSupportBO_.CalcNCP_CS_OverCombIncomeLimitFlag)

        End Sub

        Private Sub SetOverCombIncomeLimitControlProperties(ByVal bEnable As Boolean)
            uneNCP_CS_OverCombIncomeLimit_.Enabled = bEnable
        End Sub

        ''' <summary>
        ''' Any numeric amount object can be bound this way through its Amount property. The binding
        ''' is cleared first so the same editor can be remapped.
        ''' </summary>
        Private Sub MapNumericControl(ByVal uneCtrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor, _
                                                    ByVal NumericBO As SupportNYNumericAmount)
            With uneCtrl
                .DataBindings.Clear()
                .DataBindings.Add("Text", NumericBO, "Amount")
            End With
        End Sub

        Private Sub chkCalcNCP_CS_OverCombIncomeLimitlag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCalcNCP_CS_OverCombIncomeLimitlag_.CheckedChanged
            If mbLoaded Then
                ' This uses the checkbox's own Checked value, so the editor state changes
                ' immediately, in the same direction as the rule applied during mapping.
                SetOverCombIncomeLimitControlProperties(Not chkCalcNCP_CS_OverCombIncomeLimitlag_.Checked)
            End If
        End Sub


#End Region

        ''' <summary>
        ''' The business object asks for the sheet to be redrawn, so all child support bindings are
        ''' rebuilt. This also refreshes lblExcessIncome_, which is set as plain text and is not
        ''' data-bound. The number of children, bound once, is read again (Mono's binding does not
        ''' read it when Basic Info changes it).
        ''' </summary>
        Private Sub ChildSupportBO__CSSheetNeedRefresh() Handles ChildSupportBO_.CSSheetNeedRefresh
            MapCSControls()
            ' Index 0 is valid because MapScreenControls leaves exactly one binding on each of
            ' these controls. This handler needs MapScreenControls to have run at least once.
            lblNumOfChildren_.DataBindings(0).ReadValue() : uneNumOfChildren.DataBindings(0).ReadValue()
        End Sub

        ''' <summary>
        ''' The parties' names and the index and docket numbers, bound once, are read again whenever this tab
        ''' is shown (Mono's binding does not read them when Case Info changes them, and a Tab here would
        ''' write the old ones back).
        ''' </summary>
        Private Sub ucChildSupport_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
            ' WifeInfoBO_ stays Nothing until MapScreenControls has run. Without this check,
            ' DataBindings(0) would fail on controls that have no bindings yet.
            If Not Visible OrElse WifeInfoBO_ Is Nothing Then Return
            For Each Box As Control In New Control() {txtFirstName_M, txtMiddleName_M, txtLastName_M, txtFirstName_F, txtMiddleName_F, txtLastName_F, txtIndexNo, txtDocketNo}
                ' ReadValue pulls the current business object value into the control and writes
                ' nothing back.
                Box.DataBindings(0).ReadValue()
            Next
        End Sub

        ''' <summary>
        ''' This is the entry point used through ISupportNYControl. It reloads the case manager and
        ''' general info from the provider before any binding, because MapScreenControls reads both.
        ''' </summary>
        Public Sub RefreshControl() Implements ISupportNYControl.RefreshControl
            CaseManager_ = moDataProvider_.CaseManager
            GeneralInfoBO_ = CaseManager_.GeneralInfoBO

            ' This rebuilds every binding on the screen, including the child support section
            ' through MapCSControls.
            MapScreenControls()
        End Sub
    End Class
End Namespace
