' Shows each spousal worksheet of a case on its own tab page, and each tab hosts a
' ucSpousalWorksheet bound to one SpousalWS. RefreshControl must run first. It stores the
' SpousalWorksheets object and its worksheet list, then rebuilds every tab from that list. Each
' tab's Tag holds its worksheet ID, which is how the selected tab is mapped back to its business
' object and its hosted control. A tool strip copies or deletes the selected worksheet and opens a
' summary print preview. Tab changes inside the child controls are re-raised as OnTabClicked, and
' worksheet name changes relabel the tabs.
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Common

Namespace Controls
Public Class ucWsSpousalsList
    Implements IWorksheetControl

#Region "Local Declarations"

    Public Event OnPrintClick()
    Public Event OnSubmitClick(ByRef Proceed As Boolean)
    Public Event OnTabClicked(ByVal TabName As String)

    Const MenuAdd As String = "Add"
    Const MenuDelete As String = "Delete"
    Const MenuSummary As String = "Summary"

    ''' <summary>
    ''' Declared WithEvents so the ItemClicked handler can attach through its Handles clause.
    ''' </summary>
    Private WithEvents ToolStripGrid_ As ToolStrip

    ''' <summary>
    ''' Declared WithEvents so its OnWSNameChanged event reaches RefreshTabNames; it is reassigned
    ''' on every RefreshControl call.
    ''' </summary>
    Private WithEvents SpouseWSsBO_ As SpousalWorksheets
    Private WithEvents WorksheetsListBO_ As SpousalWSsList

    Private Manager_ As CaseManager

    Private Const c_WorkSheet As String = "WorkSheet "

#End Region

#Region "Constructors"

    Public Sub New(ByVal Manager As CaseManager)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Manager_ = Manager

        ' Must follow InitializeComponent, because the strip is added to grpWorksheet_, which that
        ' call creates.
        InitWorksheetsToolStrip()
    End Sub

#End Region


#Region "Other Methods"

    Public ReadOnly Property SelectedWorksheetID() As String
        Get
            ' The Tag was set to the worksheet ID in AddNewTab; a tab must be selected for this to
            ' work.
            Return tabMain_.SelectedTab.Tag.ToString
        End Get
    End Property

    Private Sub InitWorksheetsToolStrip()
        ToolStripGrid_ = New ToolStrip

        With ToolStripGrid_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        'Add Items
        Dim toolItem As ToolStripItem
        Dim separator As ToolStripSeparator
        ' The item Name, not its display text, is what ItemClicked switches on.
        toolItem = ToolStripGrid_.Items.Add("Copy Worksheet", Registrar.Instance().GetImage("imgAdd"))
        toolItem.Name = MenuAdd

        separator = New ToolStripSeparator()
        ToolStripGrid_.Items.Add(separator)

        toolItem = ToolStripGrid_.Items.Add("Delete Worksheet", Registrar.Instance().GetImage("imgDelete"))
        toolItem.Name = MenuDelete

        separator = New ToolStripSeparator()
        ToolStripGrid_.Items.Add(separator)

        toolItem = ToolStripGrid_.Items.Add(MenuSummary, Registrar.Instance().GetImage("imeSummary"))
        toolItem.Name = MenuSummary

        grpWorksheet_.Controls.Add(ToolStripGrid_)
        ' Sending the strip to the back of the z-order makes WinForms dock it first, so it takes
        ' the top edge ahead of the group's other docked controls.
        ToolStripGrid_.SendToBack()
    End Sub

    Private Sub RefreshTabs()

        Dim TabPosition As Integer = 0
        Dim wsCtrl As ucSpousalWorksheet

        'Clear Tabs
        Try
            ' Errors while clearing are ignored so the tabs are still rebuilt from the list.
            ClearTabs()
        Catch ex As Exception
        End Try

        'Add Tabs
        Dim ws As SpousalWS
        For Each ws In WorksheetsListBO_
            AddNewTab(ws, ws.WorksheetName, False)
        Next

        ' With no worksheets there are no tabs, the lookup loop never runs, and this is Nothing.
        wsCtrl = SelectedWorkSheet()
        If Not wsCtrl Is Nothing Then wsCtrl.RefreshControl(SpouseWSsBO_)

    End Sub

    Private Sub ClearTabs()
        Dim tab As TabPage
        ' Pages are copied out first so they can be disposed after the collection is cleared,
        ' rather than while it is being enumerated.
        Dim oldTabs As New System.Collections.Generic.List(Of TabPage)
        For Each tab In tabMain_.TabPages
            oldTabs.Add(tab)
        Next
        tabMain_.TabPages.Clear()
        For Each tab In oldTabs
            tab.Dispose()
        Next
    End Sub

    Private Sub AddNewWorksheet()
        ' The number comes from the tab count, not from existing names; three tabs give "WorkSheet
        ' 4".
        Dim TabIndex As Integer = tabMain_.TabPages.Count + 1
        Dim ws As SpousalWS
        Dim newWs As SpousalWS
        Dim WorksheetName As String

        ' The source for the copy is the worksheet behind the selected tab, looked up by the ID in
        ' its Tag.
        ws = WorksheetsListBO_.Item(tabMain_.SelectedTab.Tag.ToString)
        ' The manager creates and owns the new worksheet object, and the selected one's data is
        ' then copied into it.
        newWs = Manager_.AddNewWorkSheet()
        newWs.CopyCurrentWorkSheetData(ws)

        WorksheetName = c_WorkSheet & TabIndex
        newWs.WorksheetName = WorksheetName

        AddNewTab(newWs, WorksheetName, True)
    End Sub
    Private Sub AddNewTab(ByVal WorksheetBO As SpousalWS, ByVal TabName As String, ByVal SelectTab As Boolean)
        Dim tabNew As New TabPage

        tabMain_.Controls.Add(tabNew)

        With tabNew
            .Name = TabName
            .Text = TabName
            ' This ID is the only link from a tab back to its worksheet; SelectedWorksheetID,
            ' DeleteWorksheet and RefreshTabNames all match on it.
            .Tag = WorksheetBO.WorksheetID
            .UseVisualStyleBackColor = True
            .AutoScroll = True
        End With

        AddWorksheetCtrl(WorksheetBO, tabNew)

        If SelectTab Then
            tabMain_.SelectedTab = tabNew
        End If

    End Sub

    ''' <summary>
    ''' Navigation is delegated to the control on the selected tab.
    ''' </summary>
    Public Sub MoveToTab(ByVal TabName As String) Implements IWorksheetControl.SelectTab
        SelectedWorkSheet().SelectTab(TabName)
    End Sub

    Public Sub ChangeTab(ByVal MoveTo As Common.ChangeTabTo) Implements IWorksheetControl.ChangeTab
        SelectedWorkSheet().ChangeTab(MoveTo)
    End Sub

    Private Function SelectedWorkSheet() As ucSpousalWorksheet

        Dim Worksheet As ucSpousalWorksheet = Nothing

        Dim tab As TabPage
        For Each tab In tabMain_.TabPages
            ' Matches each tab's Tag against the selected tab's ID, so the result is the
            ' ucSpousalWorksheet hosted on the selected tab, or Nothing if it hosts none.
            If tab.Tag = SelectedWorksheetID Then
                Dim ctrl As Control
                For Each ctrl In tab.Controls
                    If TypeOf ctrl Is ucSpousalWorksheet Then
                        Worksheet = CType(ctrl, ucSpousalWorksheet)
                        Exit For
                    End If
                Next
                Exit For
            End If
        Next

        Return Worksheet

    End Function

    Private Sub RefreshTabNames()
        Dim wsName As String
        Dim ws As SpousalWS
        Dim tab As TabPage

        ' Tab text is only updated for worksheets with a non-empty name; tabs of unnamed
        ' worksheets keep their old label.
        For Each ws In WorksheetsListBO_
            wsName = ""

            If ws.WorksheetName.Length > 0 Then
                For Each tab In tabMain_.TabPages
                    If tab.Tag = ws.WorksheetID Then
                        tab.Text = ws.WorksheetName
                    End If
                Next
            End If

        Next
    End Sub

    Private Sub AddWorksheetCtrl(ByVal WorksheetBO As SpousalWS, ByVal ParentControl As TabPage)
        ' Each hosted control is bound to one worksheet object for its lifetime.
        Dim wsCtrl As New ucSpousalWorksheet(WorksheetBO)

        With wsCtrl
            .Dock = DockStyle.Fill
            .BringToFront()
        End With

        ParentControl.Controls.Add(wsCtrl)

        ' Lets tab changes inside the worksheet bubble up through OnTabChange.
        AddHandler wsCtrl.TabChange, AddressOf OnTabChange

        ' The child also gets the whole worksheets collection, not only its own worksheet.
        wsCtrl.RefreshControl(SpouseWSsBO_)
    End Sub

    Private Sub DeleteWorksheet()
        ' Only the business list changes here; the caller must call RefreshTabs afterwards to drop
        ' the tab.
        WorksheetsListBO_.Remove(WorksheetsListBO_.Item(tabMain_.SelectedTab.Tag.ToString))
    End Sub

    Private Sub ToolStripGrid__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripGrid_.ItemClicked
        Select Case e.ClickedItem.Name
            Case MenuAdd
                Dim msg As String = ""
                Try
                    msg = "This will create a copy of currently selected worksheet for trying different scenarios." & vbCrLf & _
                            "However, only one worksheet can be marked as 'Default Worksheet' and only default worksheet will print."
                    ' The copy is made only on OK; Cancel leaves everything unchanged.
                    If MessageBox.Show(msg, "New Worksheet", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                        AddNewWorksheet()
                        Exit Sub
                    Else
                        Exit Sub
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try

            Case MenuDelete
                Dim msg As String = ""
                Try
                    msg = "Delete selected Worksheet information. Continue?"
                    If MessageBox.Show(msg, MenuDelete, _
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        DeleteWorksheet()
                        RefreshTabs()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                End Try


            Case MenuSummary
                Dim xprint As ElbeZa.SupportNY.BO.Print = Nothing
                Dim txtPrintFrm As ElbeZa.SupportNY.Print.frmTextControl = Nothing
                Try
                    xprint = New ElbeZa.SupportNY.BO.Print(Manager_)
                    ' The summary flag is set before the print object is handed to the text
                    ' control.
                    xprint.WSSummary = True

                    Dim PrintTxt As New ElbeZa.SupportNY.Print.ucTextControl(Manager_, xprint)
                    txtPrintFrm = New ElbeZa.SupportNY.Print.frmTextControl(PrintTxt, Manager_)
                    ' The form is shown modally, so the code resumes only after the user closes
                    ' it.
                    txtPrintFrm.ShowDialog()
                    txtPrintFrm.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Finally
                    ' The Finally block also closes and disposes the form when building or showing it throws.
                    If Not txtPrintFrm Is Nothing Then
                        txtPrintFrm.Close()
                        txtPrintFrm.Dispose()
                    End If
                End Try
        End Select
    End Sub


#End Region

#Region "Implemented Methods"

    Public Sub RefreshControl(ByVal SpousalWorksheetsBO As SpousalWorksheets) Implements IWorksheetControl.RefreshControl
        ' Both references are stored before the rebuild, because RefreshTabs reads the list and
        ' passes the collection to each child.
        SpouseWSsBO_ = SpousalWorksheetsBO
        WorksheetsListBO_ = SpouseWSsBO_.WorksheetsList
        RefreshTabs()
    End Sub

    Public Sub SaveToCache() Implements Controls.IWorksheetControl.SaveToCache

        Dim tab As TabPage
        Dim ctrl As Control

        ' Every tab's worksheet is saved, not just the selected one.
        For Each tab In tabMain_.TabPages
            For Each ctrl In tab.Controls
                If TypeOf (ctrl) Is ucSpousalWorksheet Then
                    CType(ctrl, ucSpousalWorksheet).SaveToCache()
                End If
            Next
        Next

    End Sub

#End Region

#Region "Bo Event Handlers"

    ''' <summary>
    ''' Raised when a worksheet name changes; only tab labels are updated, and the tabs are not
    ''' rebuilt.
    ''' </summary>
    Private Sub SpouseWSsBO__UserNeedRefresh() Handles SpouseWSsBO_.OnWSNameChanged
        RefreshTabNames()
    End Sub

#End Region

#Region "Worksheet Event Handlers"

    Private Sub OnTabChange(ByVal TabName As String)
        ' Re-raises the child's tab name to this control's listeners.
        RaiseEvent OnTabClicked(TabName)
    End Sub

#End Region

End Class
End Namespace
