''' <summary>
''' Shows a navigation tree in the left pane of a split container, and puts a case-log, contact or
''' master-task-list grid, or a "database not available" label, in the right pane. InitTreeView
''' builds the tree, adding child nodes from the data provider's case-type and category views when
''' the user server is available. Selecting a node goes through AfterSelect into LoadControl, which
''' picks a loader by the node's group type. Each grid is created once and reused, and the node's
''' filter is applied to it. LastSelectedNode lets a loader skip rebuilding the pane when the same
''' group is still showing. A contact-grid refresh rebuilds the tree and reselects the matching
''' node.
''' </summary>
Public Class HudDB

    Private moDataProvider_ As Data.IDataProvider

    Private WithEvents tvMain As TreeView

    Private WithEvents CaseLogGrid_ As CaseLogGrid
    Private WithEvents ContactGrid_ As ContactGrid
    Private WithEvents MasterTaskListGrid_ As MasterTaskListGrid

    Private LastSelectedNode As TreeNode

    Public Event OnCaseLogDblClick(ByVal FileType As Integer, ByVal FileName As String)
    Public Event OnDownloadUpdate(ByRef Cancel As Boolean)
    Public Event OnAppActivation()
    Public Event OnSave()

    Private Sub HudDB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The provider must be set before InitTreeView, because building the tree calls
        ' IsUserServerAvailable on it. An instance already assigned is kept.
        If moDataProvider_ Is Nothing Then moDataProvider_ = CType(Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider"), Data.IDataProvider)
        InitTreeView()
    End Sub

    Private Sub tvMain_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMain.AfterSelect
        Try
            LoadControl(e.Node)
        Catch ex As Exception
            ' Any failure while loading, such as a data call or a filter conversion, is shown to
            ' the user instead of escaping the event handler.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub LoadControl(ByVal CurrentNode As TreeNode)

        ' This implicit narrowing cast holds because InitTreeView adds only HudNavNode instances.
        Dim SelectedHudNode As HudNavNode = CurrentNode

        ' The pane's contents are snapshotted before switching so the cleanup below can tell which
        ' controls were removed. An empty pane gives a zero-length array.
        Dim PreviousControls(spMain.Panel2.Controls.Count - 1) As Control
        spMain.Panel2.Controls.CopyTo(PreviousControls, 0)

        ' A group type not listed here leaves the pane unchanged, but the node is still recorded
        ' as last selected.
        Select Case SelectedHudNode.NodeGroupType

            Case Main.GroupType.CaseLog
                If moDataProvider_.IsUserServerAvailable Then
                    LoadCaseLogControl(SelectedHudNode)
                Else
                    LoadNoDataBaseControl()
                End If

            Case Main.GroupType.Contact
                If moDataProvider_.IsUserServerAvailable Then
                    LoadContactControl(SelectedHudNode)
                Else
                    LoadNoDataBaseControl()
                End If

            Case Main.GroupType.PurchaseTaskList, Main.GroupType.RefinanceTaskList
                If moDataProvider_.IsUserServerAvailable Then
                    LoadMasterTaskListControl(SelectedHudNode)
                Else
                    LoadNoDataBaseControl()
                End If

        End Select

        ' Notices taken out of the panel are released; the grids are kept for reuse.
        For Each PreviousControl As Control In PreviousControls
            ' A new label is created on every unavailable selection. Controls.Clear does not
            ' dispose, so each discarded label would otherwise keep its window handle.
            If TypeOf PreviousControl Is Label AndAlso Not spMain.Panel2.Controls.Contains(PreviousControl) Then PreviousControl.Dispose()
        Next

        ' This is recorded after loading, so the next loader compares the new node's group with
        ' the one now on screen.
        LastSelectedNode = CurrentNode

    End Sub

    Private Sub LoadNoDataBaseControl()

        Dim lblNoDatabase As New Label With {.Text = moDataProvider_.ConnectedDataBase & " database Not available.", .Dock = DockStyle.Fill}

        spMain.Panel2.Controls.Clear()
        spMain.Panel2.Controls.Add(lblNoDatabase)

    End Sub

    Private Sub LoadCaseLogControl(ByVal SelectedHUDNode As HudNavNode)

        ' The grid is created lazily and lives until InitTreeView drops it.
        If CaseLogGrid_ Is Nothing Then
            CaseLogGrid_ = New CaseLogGrid
            CaseLogGrid_.Dock = DockStyle.Fill
        End If

        If (LastSelectedNode Is Nothing) Then
            spMain.Panel2.Controls.Clear()
            spMain.Panel2.Controls.Add(CaseLogGrid_)
        Else
            ' The pane is rebuilt only when the group changes or the grid was displaced, for
            ' example by the unavailable label. Moving between two case-type children only changes
            ' the filter.
            If (CType(LastSelectedNode, HudNavNode).NodeGroupType <> SelectedHUDNode.NodeGroupType) OrElse Not spMain.Panel2.Controls.Contains(CaseLogGrid_) Then
                spMain.Panel2.Controls.Clear()
                spMain.Panel2.Controls.Add(CaseLogGrid_)
            End If
        End If

        ' The parent node's empty filter maps to 0. A child's filter holds a CaseTypeID string, so
        ' a filter of "2" becomes case type 2. A non-numeric string throws, and the AfterSelect
        ' handler reports it.
        If String.IsNullOrEmpty(SelectedHUDNode.NodeFilter) Then
            CaseLogGrid_.SetGridFilter(0)
        Else
            CaseLogGrid_.SetGridFilter(CType(SelectedHUDNode.NodeFilter, Constants.CaseType))
        End If

    End Sub

    Private Sub LoadContactControl(ByVal SelectedHUDNode As HudNavNode)

        If ContactGrid_ Is Nothing Then
            ContactGrid_ = New ContactGrid
            ContactGrid_.Dock = DockStyle.Fill
        End If

        If (LastSelectedNode Is Nothing) Then
            spMain.Panel2.Controls.Clear()
            spMain.Panel2.Controls.Add(ContactGrid_)
        Else
            If (CType(LastSelectedNode, HudNavNode).NodeGroupType <> SelectedHUDNode.NodeGroupType) OrElse Not spMain.Panel2.Controls.Contains(ContactGrid_) Then
                spMain.Panel2.Controls.Clear()
                spMain.Panel2.Controls.Add(ContactGrid_)
            End If
        End If

        ' The contact grid takes the filter string unchanged, including the empty one from the
        ' parent node.
        ContactGrid_.SetGridFilter(SelectedHUDNode.NodeFilter)

    End Sub

    Private Sub LoadMasterTaskListControl(ByVal SelectedHUDNode As HudNavNode)

        If MasterTaskListGrid_ Is Nothing Then
            MasterTaskListGrid_ = New MasterTaskListGrid
            MasterTaskListGrid_.Dock = DockStyle.Fill
        End If

        If (LastSelectedNode Is Nothing) Then
            spMain.Panel2.Controls.Clear()
            spMain.Panel2.Controls.Add(MasterTaskListGrid_)

        Else
            If (CType(LastSelectedNode, HudNavNode).NodeGroupType <> SelectedHUDNode.NodeGroupType) OrElse Not spMain.Panel2.Controls.Contains(MasterTaskListGrid_) Then
                spMain.Panel2.Controls.Clear()
                spMain.Panel2.Controls.Add(MasterTaskListGrid_)
            End If
        End If

        ' Task-list nodes always carry a numeric filter, so the Else branch is the usual path
        ' here.
        If String.IsNullOrEmpty(SelectedHUDNode.NodeFilter) Then
            MasterTaskListGrid_.SetGridFilter(0)
        Else
            MasterTaskListGrid_.SetGridFilter(CType(SelectedHUDNode.NodeFilter, Constants.CaseType))
        End If

    End Sub

    ''' <summary>
    ''' The online-closing page is not offered from the case database, and it names no start tab.
    ''' </summary>
    Public ReadOnly Property IsEOCEnable() As Boolean
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property ApplicationStartTab() As String
        Get
            Return ""
        End Get
    End Property

    Public Sub ClearSelectedNode()
        ' With no last node, the next loader always clears and re-adds its grid.
        LastSelectedNode = Nothing
    End Sub

    Public Sub SaveData()
        ' Only the task-list grid is saved. If that grid was never shown, nothing happens.
        If Not MasterTaskListGrid_ Is Nothing Then MasterTaskListGrid_.SaveData()
    End Sub

    Public Sub InitTreeView(Optional ByVal DefaultSelectNode As TreeNode = Nothing)

        ' The tree is created once; later calls clear and refill the same control.
        If tvMain Is Nothing Then
            tvMain = New TreeView()
            tvMain.Dock = DockStyle.Fill
            Me.spMain.Panel1.Controls.Add(tvMain)
        End If

        With tvMain
            .Nodes.Clear()

            ' Disposal is posted through BeginInvoke, so it runs only after the current call
            ' returns. This matters because a TreeNeedRefresh raised by the contact grid reaches
            ' this method while that grid's event is still on the stack. The task-list grid is
            ' kept.
            If CaseLogGrid_ IsNot Nothing Then Me.BeginInvoke(New MethodInvoker(AddressOf CaseLogGrid_.Dispose))
            If ContactGrid_ IsNot Nothing Then Me.BeginInvoke(New MethodInvoker(AddressOf ContactGrid_.Dispose))
            CaseLogGrid_ = Nothing
            ContactGrid_ = Nothing

            .ImageList = imgList

            ' Clear the last selected node, since the tree is now empty/refreshed.
            ClearSelectedNode()

            ' Add nodes.
            Dim caseLog As New HudNavNode(Main.GroupType.CaseLog, String.Empty, "Case Log")
            caseLog.ImageIndex = 1
            caseLog.SelectedImageIndex = 1
            .Nodes.Add(caseLog)
            ' Without the server, the node has no children, and selecting it shows the unavailable
            ' label.
            If moDataProvider_.IsUserServerAvailable Then LoadCaseLogType(caseLog)

            Dim contact As New HudNavNode(Main.GroupType.Contact, String.Empty, "Contact")
            contact.ImageIndex = 3
            contact.SelectedImageIndex = 3
            .Nodes.Add(contact)
            If moDataProvider_.IsUserServerAvailable Then LoadContactChildren(contact)

            ' These keys equal the Desc passed to AddTaskListChild, which uses Desc as its
            ' ImageKey.
            imgList.Images.Add("Refinance Task List", Registrar.Instance.GetImage("imgRefinance"))
            imgList.Images.Add("Purchase Task List", Registrar.Instance.GetImage("imgPurchase"))
            AddTaskListChild(tvMain, Main.GroupType.PurchaseTaskList, Constants.CaseType.HUD, "Purchase Task List")
            AddTaskListChild(tvMain, Main.GroupType.RefinanceTaskList, Constants.CaseType.REF, "Refinance Task List")

            ' A node from before the rebuild is matched to its counterpart in the new tree.
            If DefaultSelectNode IsNot Nothing Then DefaultSelectNode = FindHudNode(.Nodes, CType(DefaultSelectNode, HudNavNode))
            ' This falls back to the case-log root when no node was given or no counterpart exists
            ' after the rebuild.
            If DefaultSelectNode Is Nothing Then DefaultSelectNode = caseLog

            .HideSelection = False
            .ExpandAll()
            ' LastSelectedNode was cleared above, so the loader this triggers re-adds its grid to
            ' the pane.
            .SelectedNode = DefaultSelectNode ' will invoke the AfterSelect event.

        End With

    End Sub

    Private Sub LoadCaseLogType(ByVal ParentNode As TreeNode)
        ' The keys are matched against the case-type Description values used as ImageKey below.
        imgList.Images.Add("Refinance", Registrar.Instance.GetImage("imgRefinance"))
        imgList.Images.Add("Purchase", Registrar.Instance.GetImage("imgPurchase"))

        For Each row As DataRow In CType(moDataProvider_.GetCaseTypeView(), BO.DataView).DataTable.Rows

            ' The filter is the CaseTypeID text, which LoadCaseLogControl converts back to a case
            ' type.
            Dim childNode As TreeNode = New HudNavNode(CType(ParentNode, HudNavNode), row("CaseTypeID").ToString, CStr(row("Description")))
            childNode.ImageKey = row("Description").ToString
            childNode.SelectedImageKey = row("Description").ToString
            ParentNode.Nodes.Add(childNode)
        Next

    End Sub

    Private Sub LoadContactChildren(ByVal ParentNode As TreeNode)

        For Each row As DataRow In CType(moDataProvider_.GetCategoryView(), BO.DataView).DataTable.Rows

            ' The filter is the CategoryID text, passed as is to ContactGrid.SetGridFilter.
            Dim childNode As TreeNode = New HudNavNode(CType(ParentNode, HudNavNode), row("CategoryID").ToString(), CStr(row("Description")))
            childNode.ImageIndex = 2
            childNode.SelectedImageIndex = 2
            ParentNode.Nodes.Add(childNode)

        Next

    End Sub

    Private Sub AddTaskListChild(ByVal tvMain As TreeView, ByVal GroupType As Main.GroupType, ByVal Type As Constants.CaseType, ByVal Desc As String)

        ' The enum goes to an integer and then to a string, so it has the numeric form that
        ' LoadMasterTaskListControl converts back.
        Dim child As TreeNode = New HudNavNode(GroupType, CStr(CType(Type, Integer)), Desc)
        child.ImageKey = Desc
        child.SelectedImageKey = Desc
        tvMain.Nodes.Add(child)

    End Sub

    ''' <summary>
    ''' Searches depth-first, checking each node before its children, and returns the first node
    ''' whose group type and filter both match. For example, a contact child with filter "5" matches
    ''' the new child with that CategoryID; if that category is gone, the result is Nothing.
    ''' </summary>
    Private Function FindHudNode(ByVal Nodes As TreeNodeCollection, ByVal Target As HudNavNode) As TreeNode
        For Each Node As TreeNode In Nodes
            Dim HudNode As HudNavNode = CType(Node, HudNavNode)
            If HudNode.NodeGroupType = Target.NodeGroupType AndAlso HudNode.NodeFilter = Target.NodeFilter Then Return Node
            Dim Found As TreeNode = FindHudNode(Node.Nodes, Target)
            If Found IsNot Nothing Then Return Found
        Next
        Return Nothing
    End Function

    Private Sub ContactGrid__TreeNeedRefresh() Handles ContactGrid_.TreeNeedRefresh
        ' The tree is rebuilt and the node with the same group and filter is reselected, which
        ' reloads its grid.
        InitTreeView(LastSelectedNode)
    End Sub
    Private Sub CaseLogGrid__OnCaseLogDblClick(ByVal FileType As Constants.CaseType, ByVal FileName As String) Handles CaseLogGrid_.OnCaseLogDblClick
        ' The case type is passed on as an integer to the host's listeners.
        RaiseEvent OnCaseLogDblClick(CType(FileType, Integer), FileName)
    End Sub


End Class
