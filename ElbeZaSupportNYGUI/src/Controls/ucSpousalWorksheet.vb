' Hosts a spousal support worksheet in a tab control, where each of five tab pages holds a child
' control built on the same SpousalWS object. The constructor stores that object, builds and docks
' the child controls, then refreshes them. After that, the host can refresh the pages, jump to a
' page by name or section key, step back or forward one page, and commit pending edits. Selecting
' the children page also remaps that control's radio options.
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Common

Namespace Controls
Public Class ucSpousalWorksheet
    Implements IWorksheetControl

    Public Event TabChange(ByVal TabName As String)

    ''' <summary>
    ''' All five child controls get this one instance, so an edit made on any tab lands in the same
    ''' worksheet object.
    ''' </summary>
    Private WorksheetBO_ As BO.SpousalWS
    Private WithEvents CaseInfo_ As ucWsCaseInfo
    Private IncomeCtrl_ As ucWsIncome
    Private DeductionsCtrl_ As ucWsDeduction
    Private ChildSupCtrl_ As ucChildSupport
    Private TempMaintenanceCtrl_ As ucSpousalTempMaintenanceCalc

    Public Sub New(ByVal WorksheetBO As BO.SpousalWS)

        InitializeComponent()

        Me.WorksheetBO_ = WorksheetBO

        ' This must run before the refresh calls below, because it creates the controls they use.
        ' Case info is not refreshed here, only in RefreshControl.
        LoadAllControls()

        IncomeCtrl_.RefreshControl()
        DeductionsCtrl_.RefreshControl()
        ChildSupCtrl_.RefreshControl()
        TempMaintenanceCtrl_.RefreshControl()

    End Sub


    ''' <summary>
    ''' The SpousalWorksheetsBO argument is not used. Each child re-reads the worksheet it was given
    ''' at construction.
    ''' </summary>
    Public Sub RefreshControl(ByVal SpousalWorksheetsBO As ElbeZa.SupportNY.BO.SpousalWorksheets) Implements IWorksheetControl.RefreshControl

        CaseInfo_.RefreshControl()
        IncomeCtrl_.RefreshControl()
        DeductionsCtrl_.RefreshControl()
        ChildSupCtrl_.RefreshControl()
        TempMaintenanceCtrl_.RefreshControl()

    End Sub


    Public Sub SelectTab(ByVal TabName As String) Implements IWorksheetControl.SelectTab

        ' TabName is matched against a page's Name, such as "tabIncome_", not against its caption
        ' text.
        ' A WorksheetsSection key from the navigation names its page.
        Dim Pages() As String = {"tabCaseInfo_", "tabIncome_", "tabDeductions_", "tabChildrenWksheet_", "tabSpousalWksheet_", "tabChildrenWksheet_"}
        ' The section member's numeric value indexes Pages, so a member whose value is 1 selects
        ' tabIncome_. Positions 3 and 5 both hold tabChildrenWksheet_, so two section values open
        ' the same page.
        If [Enum].IsDefined(GetType(WorksheetsSection), TabName) Then TabName = Pages(CInt([Enum].Parse(GetType(WorksheetsSection), TabName)))
        Me.tabCtlWorkSheet_.SelectedTab = Me.tabCtlWorkSheet_.TabPages.Item(TabName)

    End Sub

    Public Sub ChangeTab(ByVal MoveTo As ChangeTabTo) Implements IWorksheetControl.ChangeTab


        Select Case MoveTo

            Case ChangeTabTo.BackTab

                ' Back on the first page (index 0) does nothing rather than wrapping to the last
                ' page.
                If Me.tabCtlWorkSheet_.SelectedIndex > 0 Then

                    Me.tabCtlWorkSheet_.SelectedIndex = Me.tabCtlWorkSheet_.SelectedIndex - 1

                End If


            Case ChangeTabTo.NextTab

                ' Next on the last page, index TabCount - 1, does nothing.
                If Me.tabCtlWorkSheet_.SelectedIndex < Me.tabCtlWorkSheet_.TabCount - 1 Then

                    Me.tabCtlWorkSheet_.SelectedIndex = Me.tabCtlWorkSheet_.SelectedIndex + 1

                End If

        End Select


    End Sub

    ''' <summary>
    ''' Each child control gets the shared worksheet object and fills its page.
    ''' </summary>
    Private Sub LoadAllControls()

        '**** Case Info ****
        CaseInfo_ = New ucWsCaseInfo(Me.WorksheetBO_)
        CaseInfo_.Dock = DockStyle.Fill
        Me.tabCaseInfo_.Controls.Add(CaseInfo_)


        '**** Income ****
        IncomeCtrl_ = New ucWsIncome(WorksheetBO_)
        IncomeCtrl_.Dock = DockStyle.Fill
        Me.tabIncome_.Controls.Add(IncomeCtrl_)


        '**** Deduction ****
        DeductionsCtrl_ = New ucWsDeduction(WorksheetBO_)
        DeductionsCtrl_.Dock = DockStyle.Fill
        Me.tabDeductions_.Controls.Add(DeductionsCtrl_)


        '**** Child Support ****
        ChildSupCtrl_ = New ucChildSupport(Me.WorksheetBO_)
        ChildSupCtrl_.Dock = DockStyle.Fill
        Me.tabChildrenWksheet_.Controls.Add(ChildSupCtrl_)


        '**** Spousal Support Calculations ****
        TempMaintenanceCtrl_ = New ucSpousalTempMaintenanceCalc(Me.WorksheetBO_)
        TempMaintenanceCtrl_.Dock = DockStyle.Fill
        Me.tabSpousalWksheet_.Controls.Add(TempMaintenanceCtrl_)

    End Sub

    Public Sub SaveToCache() Implements IWorksheetControl.SaveToCache

        ' Ends the current edit on the binding manager for WorksheetBO_, so values typed into
        ' bound fields are written into the object before it is saved.
        Me.BindingContext.Item(WorksheetBO_).EndCurrentEdit()

    End Sub

    Private Sub tabCtlWorkSheet__Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles tabCtlWorkSheet_.Selected

        Select Case e.TabPage.Name

            Case tabChildrenWksheet_.Name

                ' This runs each time the page is selected, not only the first time.
                ChildSupCtrl_.MapRadioOptionControls()

        End Select

    End Sub

    Private Sub tabCtlWorkSheet__SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabCtlWorkSheet_.SelectedIndexChanged

    End Sub
End Class
End Namespace
