' A user control that shows each worksheet of a child support worksheets object as a tab holding a
' ucWorksheet control, with a toolbar to copy the selected worksheet, delete it, or preview a
' summary. RefreshControl supplies the worksheets object and its list; until then the list field
' is Nothing and the tabs cannot be built. Each tab's Tag carries its worksheet ID, which is the
' key used to find the matching list entry for selection, copy, delete and renaming.
' RefreshCaption events from child controls are forwarded outward. SaveToCache asks each tab's
' worksheet control to save its own data.
Imports ElbeZa.Plugin

Namespace Controls
Public Class ucWorksheetsList
    Inherits System.Windows.Forms.UserControl
    Implements ElbeZa.CIS.GUI.IWorksheetControl

    Public Event OnPrintClick()
    Public Event OnSubmitClick(ByRef Proceed As Boolean)
    Public Event RefreshCaption()

    Private Const MenuAdd As String = "Add"
    Private Const MenuDelete As String = "Delete"
    Private Const MenuSummary As String = "Summary"
    Private WithEvents ToolStripGrid_ As System.Windows.Forms.ToolStrip
    Private WithEvents ChildSupWorksheetsBO_ As ElbeZa.CIS.BO.ChildSupportWorksheets
    Private WithEvents WorksheetsListBO_ As ElbeZa.CIS.BO.WorksheetsList
    Private Manager_ As ElbeZa.CIS.BO.CaseManager
    Private Const c_WorkSheet As String = "WorkSheet "

    Public Sub New(ByVal Manager As BO.CaseManager)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Manager_ = Manager
        InitWorksheetsToolStrip()
    End Sub

    ''' <summary>
    ''' Reads the Tag set in AddNewTab, so it throws when no tab is selected because SelectedTab is
    ''' then Nothing.
    ''' </summary>
    Public ReadOnly Property SelectedWorksheetID() As String
        Get
            Return Me.tabMain_.SelectedTab.Tag.ToString()
        End Get
    End Property

    ''' <summary>
    ''' ItemClicked matches on each button's Name, not its text, so the button labelled "Copy
    ''' Worksheet" is handled as MenuAdd.
    ''' </summary>
    Private Sub InitWorksheetsToolStrip()
        Me.ToolStripGrid_ = New ToolStrip
        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With


        ' add some buttons
        Dim button As ToolStripItem
        Dim Separator As ToolStripSeparator

        button = ToolStripGrid_.Items.Add("Copy Worksheet", ElbeZa.Registrar.Instance.GetImage("imgAdd"))
        button.Name = MenuAdd
        Separator = New System.Windows.Forms.ToolStripSeparator
        ToolStripGrid_.Items.Add(Separator)

        button = ToolStripGrid_.Items.Add("Delete Worksheet", ElbeZa.Registrar.Instance.GetImage("imgDelete"))
        button.Name = MenuDelete
        Separator = New System.Windows.Forms.ToolStripSeparator
        ToolStripGrid_.Items.Add(Separator)

        button = ToolStripGrid_.Items.Add(MenuSummary, ElbeZa.Registrar.Instance.GetImage("imeSummary"))
        button.Name = MenuSummary

        Me.grpWorksheet_.Controls.Add(ToolStripGrid_)
        ' Docked controls are laid out from the back of the z-order, so sending the toolbar back
        ' lets it claim the top edge before the group box's other docked controls.
        Me.ToolStripGrid_.SendToBack()
    End Sub

    Private Sub RefreshTabs()
        Dim Item As Integer = 0
        Try
            ' Any error while clearing is ignored, and the tabs are still rebuilt from the list.
            ClearTabs()
        Catch ex As Exception
        End Try

        ' Tabs are created in the list's enumeration order, and none is selected explicitly here.
        For Each WorksheetBO As BO.Worksheet In WorksheetsListBO_
            AddNewTab(WorksheetBO, WorksheetBO.WorksheetName, False)
        Next
    End Sub

    Private Sub ClearTabs()
        Dim Tab As System.Windows.Forms.TabPage
        For Each Tab In tabMain_.TabPages
            ' Disposing a control removes it from the Controls collection, so counting down keeps
            ' the remaining indexes valid.
            For Index As Integer = Tab.Controls.Count - 1 To 0 Step -1
                Dim OldCtrl As System.Windows.Forms.Control = Tab.Controls(Index)
                If TypeOf (OldCtrl) Is ucWorksheet Then
                    ' Detaching first means a disposed child no longer calls back into this
                    ' control.
                    RemoveHandler DirectCast(OldCtrl, ucWorksheet).RefreshCaption, AddressOf Me.OnRefreshCaption
                End If
                OldCtrl.Dispose()
            Next
            Tab.Controls.Clear()
        Next

        tabMain_.TabPages.Clear()
    End Sub

    Private Sub AddNewWorksheet()
        ' The number comes from the tab count, so with three tabs the copy is named "WorkSheet 4".
        Dim Item As Integer = tabMain_.TabPages.Count + 1
        Dim WorksheetBO As BO.Worksheet = Manager_.AddNewWorkSheet()
        ' The manager creates the new worksheet, and the currently selected tab's worksheet, found
        ' by its ID, is copied into it.
        Dim SelectedWorksheet As BO.Worksheet = Me.WorksheetsListBO_(tabMain_.SelectedTab.Tag.ToString())
        WorksheetBO.CopyCurrentWorkSheetData(SelectedWorksheet)

        Dim tabName As String = c_WorkSheet & Item
        WorksheetBO.WorksheetName = tabName
        AddNewTab(WorksheetBO, tabName, True)
    End Sub

    Private Sub AddNewTab(ByVal WorksheetBO As BO.Worksheet, ByVal TabName As String, ByVal SelectTab As Boolean)
        Dim newTab As New System.Windows.Forms.TabPage
        ' Adding the page through Controls also places it in TabPages.
        tabMain_.Controls.Add(newTab)
        With newTab
            .Name = TabName
            .Text = TabName
            ' This ID is the lookup key used by SelectedWorksheetID, SelectedWorkSheet,
            ' RefreshTabNames, AddNewWorksheet and DeleteWorksheet.
            .Tag = WorksheetBO.WorksheetID
            .UseVisualStyleBackColor = True
            .AutoScroll = True
        End With

        AddWorksheetCtrl(WorksheetBO, newTab)

        ' Only a newly copied worksheet becomes the selected tab, because RefreshTabs passes
        ' False.
        If SelectTab Then
            tabMain_.SelectedTab = newTab
        End If
    End Sub

    Public Sub MoveToTab(ByVal TabName As String)
        SelectedWorkSheet().SelectTab(TabName)
    End Sub

    Public Sub ChangeTab(ByVal MoveTo As Common.ChangeTabTo)
        SelectedWorkSheet().ChangeTab(MoveTo)
    End Sub

    ''' <summary>
    ''' Finds the tab whose Tag equals the selected ID and returns the first ucWorksheet on it, or
    ''' Nothing if there is none; MoveToTab and ChangeTab call through the result directly.
    ''' </summary>
    Private Function SelectedWorkSheet() As ucWorksheet
        Dim SelWorkSheet As ucWorksheet = Nothing
        For Each Tab As System.Windows.Forms.TabPage In tabMain_.TabPages
            If Tab.Tag = SelectedWorksheetID Then
                For Each Ctrl As System.Windows.Forms.Control In Tab.Controls
                    If TypeOf (Ctrl) Is ucWorksheet Then
                        SelWorkSheet = DirectCast(Ctrl, ucWorksheet)
                        Exit For
                    End If
                Next
                Exit For
            End If
        Next

        Return SelWorkSheet
    End Function

    Private Sub RefreshTabNames()

        Dim tabText As String
        For Each worksheet As BO.Worksheet In WorksheetsListBO_
            tabText = ""
            ' A worksheet with an empty name keeps its current tab text.
            If worksheet.WorksheetName.Length > 0 Then

                For Each tabs As TabPage In tabMain_.TabPages

                    If tabs.Tag = worksheet.WorksheetID Then
                        tabs.Text = worksheet.WorksheetName

                    End If
                Next
            End If
        Next
    End Sub

    Private Sub AddWorksheetCtrl(ByVal WorksheetBO As BO.Worksheet, ByVal ParentControl As System.Windows.Forms.TabPage)
        ' BringToFront is called before the control is parented, and the handler is attached after
        ' adding so its caption changes reach this control.
        Dim WorksheetControl As New ucWorksheet(WorksheetBO)
        With WorksheetControl
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

        ParentControl.Controls.Add(WorksheetControl)
        AddHandler WorksheetControl.RefreshCaption, AddressOf Me.OnRefreshCaption
    End Sub

    Private Sub DeleteWorksheet()
        ' Only the list entry is removed; the caller rebuilds the tabs afterwards with
        ' RefreshTabs.
        WorksheetsListBO_.Remove(Me.WorksheetsListBO_(tabMain_.SelectedTab.Tag.ToString()))
    End Sub

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Dim Msg As String = ""

        ' Every action runs the version validation first, and any exception it raises is shown in
        ' a message box and cancels that action.
        Select Case e.ClickedItem.Name
            Case MenuAdd
                Try
                    ValidateCISWorksheetMagicVersion()

                    Msg = "This will create a copy of currently selected worksheet for trying different scenarios." & vbNewLine & _
                            "However, only one worksheet can be marked as 'Default Worksheet' and only default worksheet will print."

                    If MessageBox.Show(Msg, "New Worksheet", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                        AddNewWorksheet()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
            Case MenuDelete
                Try
                    ValidateCISWorksheetMagicVersion()

                    Msg = "Delete selected Worksheet information. Continue?"
                    ' Button2 makes No the default, so pressing Enter does not delete;
                    ' MsgBoxResult.Yes has the same value as DialogResult.Yes.
                    If MessageBox.Show(Msg, MenuDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = MsgBoxResult.Yes Then
                        DeleteWorksheet()
                        RefreshTabs()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try
            Case MenuSummary
                Dim PrintBO As BO.Print = Nothing
                Dim PrintForm As Print.frmTextControl = Nothing
                Dim PrintPreview As ElbeZa.CIS.Print.ucTextControl = Nothing
                Try
                    ValidateCISWorksheetMagicVersion()

                    PrintBO = New BO.Print(Manager_)
                    ' The summary flag is set before the preview is built from this print object.
                    PrintBO.WSSummary = True
                    PrintPreview = New Print.ucTextControl(Manager_, PrintBO)
                    PrintForm = New Print.frmTextControl(PrintPreview, Manager_)
                    PrintForm.ShowDialog()
                    PrintForm.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    ' The form is closed and disposed here even when showing or building it
                    ' failed.
                    If Not PrintForm Is Nothing Then
                        PrintForm.Close()
                        PrintForm.Dispose()
                    End If
                End Try
        End Select

    End Sub

    Friend Sub RefreshControl(ByVal ChildSupWorksheetsBO As BO.ChildSupportWorksheets)
        Me.ChildSupWorksheetsBO_ = ChildSupWorksheetsBO
        ' Assigning through a WithEvents field moves the UserNeedRefresh handler to the new
        ' object.
        Me.WorksheetsListBO_ = Me.ChildSupWorksheetsBO_.WorksheetsList
        RefreshTabs()
    End Sub

    ''' <summary>
    ''' Interface members are implemented privately and forward to the Friend methods, so interface
    ''' callers and assembly callers share one code path.
    ''' </summary>
    Private Sub RefreshControlEx(ByVal ChildSupWorksheetsBO As BO.ChildSupportWorksheets) Implements IWorksheetControl.RefreshControl
        Me.RefreshControl(ChildSupWorksheetsBO)
    End Sub

    Friend Sub SaveToCache()
        For Each tab As System.Windows.Forms.TabPage In Me.tabMain_.TabPages
            For Each Ctrl As System.Windows.Forms.Control In tab.Controls
                If TypeOf (Ctrl) Is ucWorksheet Then

                    Dim ucWS As ucWorksheet = DirectCast(Ctrl, ucWorksheet)
                    ucWS.SaveToCache()

                End If
            Next
        Next
    End Sub

    Private Sub SaveToCacheEx() Implements IWorksheetControl.SaveToCache
        Me.SaveToCache()
    End Sub

    ''' <summary>
    ''' Only the tab texts are updated, and the worksheet controls are not rebuilt.
    ''' </summary>
    Private Sub ChildSupWorksheetsBO__UserNeedRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChildSupWorksheetsBO_.UserNeedRefresh
        RefreshTabNames()
    End Sub

    Private Sub OnRefreshCaption()

        ' Passes a child worksheet's caption change on to this control's own listeners.
        RaiseEvent RefreshCaption()

    End Sub

End Class
End Namespace
