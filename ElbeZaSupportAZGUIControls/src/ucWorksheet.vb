Imports ElbeZa.SupportAZ.BO


Public Class ucWorksheet
    Implements IWorksheetControl

    ''' <summary>
    ''' Member order must match the tab pages' order, since ChangeTab compares SelectedIndex with
    ''' these values; the names also match each page's Name.
    ''' </summary>
    Public Enum WorkSheetTab
        tabCaseInfo_
        tabIncome_
        tabMainWksheet_
    End Enum

    Public Event RefreshCaption()

    Private WorksheetBO_ As Worksheet
    Private WithEvents CaseInfo_ As CaseInfo
    Private WithEvents GrossIncome_ As GrossIncome
    Private WithEvents MainWksheet_ As MainWorksheet


    Public Sub New(ByVal WorksheetBO As Worksheet)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        WorksheetBO_ = WorksheetBO

        ' Must run before the refresh calls below, because the child control fields stay Nothing
        ' until it creates them.
        LoadAllControls()

        GrossIncome_.RefreshControl()
        MainWksheet_.RefreshControl()

        ' The first page is selected at start (SelectedIndex 0), so only CaseInfo_ begins active.
        CaseInfo_.IsControlActive = True
    End Sub

    Public Sub RefreshControl(ByVal ChildSupWorksheetsBO As ChildSupportWorksheets) Implements IWorksheetControl.RefreshControl
        CaseInfo_.RefreshControl()
        GrossIncome_.RefreshControl()
        MainWksheet_.RefreshControl()
    End Sub

    Public Sub SelectTab(ByVal TabName As String)
        ' TabName is a page Name key such as "tabIncome_", not its caption "Income".
        tabCtlWorkSheet_.SelectedTab = tabCtlWorkSheet_.TabPages(TabName)
    End Sub

    Public Sub ChangeTab(ByVal MoveTo As ElbeZa.SupportAZ.Common.ChangeTabTo)
        Select Case MoveTo
            Case ElbeZa.SupportAZ.Common.ChangeTabTo.MovePrevious
                ' Stops at index 0, the Basic Info page, so the first page has no previous one.
                If tabCtlWorkSheet_.SelectedIndex > ucWorksheet.WorkSheetTab.tabCaseInfo_ Then
                    tabCtlWorkSheet_.SelectedIndex -= 1
                End If
            Case ElbeZa.SupportAZ.Common.ChangeTabTo.MoveNext
                If tabCtlWorkSheet_.SelectedIndex < tabCtlWorkSheet_.TabCount - 1 Then
                    tabCtlWorkSheet_.SelectedIndex += 1
                End If
        End Select

    End Sub

    ''' <summary>
    ''' All three pages are built on the one WorksheetBO_, so they all read and edit the same
    ''' object.
    ''' </summary>
    Private Sub LoadAllControls()
        CaseInfo_ = New CaseInfo(WorksheetBO_)
        CaseInfo_.Dock = DockStyle.Fill
        tabCaseInfo_.Controls.Add(CaseInfo_)

        GrossIncome_ = New GrossIncome(WorksheetBO_)
        GrossIncome_.Dock = DockStyle.Fill
        tabIncome_.Controls.Add(GrossIncome_)

        MainWksheet_ = New MainWorksheet(WorksheetBO_)
        MainWksheet_.Dock = DockStyle.Fill
        tabMainWksheet_.Controls.Add(MainWksheet_)
    End Sub

    Public Sub SaveToCache() Implements IWorksheetControl.SaveToCache
        ' Explanation
        ' This method is here because child controls may not refresh properly
        ' at certain times in case of CACHE. When user select another case from
        ' some one before selecting user control. Therefore view of the user controls
        ' is refreshed AFTER current worksheet in environment has changed. But
        '   For Cache
        '   We want to preserve last modifications   
        ' so when CACHE POP UPs (child AZ window) CloseAZ child method of the parent
        ' will call SaveToCache method of all worksheet controls. Since there is 
        ' no need to refresh previous worksheet, modifications from the previous
        ' worksheet are preserved this way. Hope this make sense.

        Me.BindingContext(WorksheetBO_).EndCurrentEdit()
    End Sub

    ' Make sure control ActiveChanged is fired always 
    ' Other way we can't tell when user layes user control
    Private Sub tabCtlWorkSheet__Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles tabCtlWorkSheet_.Selected
        ResetControlActveToFalse()
    End Sub

    Private Sub ResetControlActveToFalse()
        ' A tab switch clears every child flag; within this class only the constructor sets one to
        ' True.
        CaseInfo_.IsControlActive = False
        GrossIncome_.IsControlActive = False
        MainWksheet_.IsControlActive = False
    End Sub


End Class
