' Hosts four tab controls (CaseInfo, Income, Sole, Share) that all share one Worksheet business
' object passed in at construction. Tab selection decides which child control has IsControlActive
' set, so only the visible control reacts to business-object events. The child controls'
' RefreshCaption events are passed up as this control's own RefreshCaption.
Namespace Controls
Public Class ucWorksheet
    Implements IWorksheetControl

    Private WorksheetBO_ As BO.Worksheet

    ''' <summary>
    ''' The member names must match the TabPage Name values, because the Selected handler compares
    ''' e.TabPage.Name with these names as strings.
    ''' </summary>
    Public Enum WorkSheetTab
        tabCaseInfo_
        tabIncome_
        tabSole_
        tabShared_
    End Enum

    Public Event RefreshCaption()

#Region "UserControls"
    WithEvents CaseInfo_ As CaseInfo
    WithEvents Income_ As Income
    WithEvents Sole_ As Sole
    WithEvents Share_ As Share
#End Region

    Private grpAttorney_ As BO.grpAttorney

    ''' <summary>
    ''' LoadAllControls must run before the RefreshControl calls because it creates the child
    ''' controls. CaseInfo_ is activated last, after the other refreshes have run.
    ''' </summary>
    Sub New(ByVal WorksheetBO As BO.Worksheet)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'Assign worksheetBO here only so we do not need to pass it to every control
        WorksheetBO_ = WorksheetBO
        LoadAllControls()

        Me.Income_.RefreshControl()
        Me.Sole_.RefreshControl()
        Me.Share_.RefreshControl()

        'lastly, restore the flag to editable.
        Me.CaseInfo_.IsControlActive = True
    End Sub

    ''' <summary>
    ''' Refreshes all four tabs, including CaseInfo_, which the constructor does not refresh.
    ''' </summary>
    Public Sub RefreshControl(ByVal ChildSupWorksheetsBO As BO.ChildSupportWorksheets) Implements IWorksheetControl.RefreshControl
        'reset values on Tabs
        Me.CaseInfo_.RefreshControl()
        Me.Income_.RefreshControl()
        Me.Sole_.RefreshControl()
        Me.Share_.RefreshControl()
    End Sub

    Private Sub RefreshControls()

    End Sub

    Public Sub SelectTab(ByVal TabName As String)
        ' TabName is looked up as a TabPages key, that is, the page's Name.
        Me.tabCtlWorkSheet_.SelectedTab = Me.tabCtlWorkSheet_.TabPages.Item(TabName)
    End Sub

    Public Sub ChangeTab(ByVal MoveTo As Common.ChangeTabTo)
        ' Moves one tab at a time without wrapping. With four tabs, Back at index 0 and Next at
        ' index 3 do nothing.
        Select Case MoveTo
            Case Common.ChangeTabTo.Back
                If Me.tabCtlWorkSheet_.SelectedIndex > 0 Then
                    Me.tabCtlWorkSheet_.SelectedIndex -= 1
                End If
            Case Common.ChangeTabTo.Next
                If Me.tabCtlWorkSheet_.SelectedIndex < Me.tabCtlWorkSheet_.TabCount - 1 Then
                    Me.tabCtlWorkSheet_.SelectedIndex += 1
                End If
        End Select
    End Sub

#Region "Load All Other Control to Worksheet User Control"

    Private Sub LoadAllControls()
        Me.CaseInfo_ = New CaseInfo(WorksheetBO_)
        Me.CaseInfo_.Dock = DockStyle.Fill
        Me.tabCaseInfo_.Controls.Add(Me.CaseInfo_)

        Me.Income_ = New Income(WorksheetBO_, Income.LoadType.Both)
        Me.Income_.Dock = DockStyle.Fill
        Me.tabIncome_.Controls.Add(Me.Income_)

        Me.Sole_ = New Sole(WorksheetBO_)
        Me.Sole_.Dock = DockStyle.Fill
        Me.tabSole_.Controls.Add(Me.Sole_)

        Me.Share_ = New Share(WorksheetBO_)
        Me.Share_.Dock = DockStyle.Fill
        Me.tabShared_.Controls.Add(Me.Share_)

    End Sub

#End Region

    Public Sub SaveToCache() Implements IWorksheetControl.SaveToCache
        ' Commits any pending bound edit on the shared worksheet object through its binding
        ' manager.
        Me.BindingContext(WorksheetBO_).EndCurrentEdit()
    End Sub

    Private Sub tabCtlWorkSheet__Selected(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.TabControlEventArgs) _
        Handles tabCtlWorkSheet_.Selected

        ' Every child is deactivated first, so after a selection only the selected page's control
        ' is active, or none if the page name matches no member.
        ResetControlActveToFalse()

        Dim TabName As String = e.TabPage.Name

        Select Case TabName
            Case WorkSheetTab.tabCaseInfo_.ToString
                Me.CaseInfo_.IsControlActive = True
            Case WorkSheetTab.tabIncome_.ToString
                Me.Income_.IsControlActive = True
            Case WorkSheetTab.tabShared_.ToString
                Me.Share_.IsControlActive = True
            Case WorkSheetTab.tabSole_.ToString
                Me.Sole_.IsControlActive = True
        End Select
    End Sub

    Private Sub ResetControlActveToFalse()
        Me.CaseInfo_.IsControlActive = False
        Me.Income_.IsControlActive = False
        Me.Share_.IsControlActive = False
        Me.Sole_.IsControlActive = False
    End Sub

    Private Sub CaseInfo__RefreshCaption() _
        Handles Share_.RefreshCaption, Sole_.RefreshCaption, _
        Income_.RefreshCaption, CaseInfo_.RefreshCaption

        ' Any child's RefreshCaption is passed on unchanged as this control's own event.
        RaiseEvent RefreshCaption()
    End Sub

End Class
End Namespace
