' Hosts the lifestyle analysis screen as a plugin: a navigator panel with a tree of account types,
' account names and statements, and a view whose detail panel holds the analysis control and whose
' grid panel holds statement info and a summary. InitPlugin must run first, because it creates the
' view and panel that InitControls fills. StartPlugin resolves the data provider and business
' object and builds the controls on its first call only, then calls RefreshPlugin to rebuild the
' tree, detail panel and combo binding. Selecting a node passes its NodeTag level and ID to the
' analysis control and enables toolbar buttons for that level. Toolbar clicks open add/edit
' dialogs or delete records, and reload the tree when something changed.
Imports System.Drawing
Imports System.Windows.Forms
Imports ElbeZa.CDF.GUI
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.Enum.CDFEnum
Public Class LifeStyleAnalysis
    Inherits Plugin

    Private moDataProvider_ As IDataProvider
    ''' <summary>
    ''' Reassigned from the case manager on every refresh, so the tree, combo binding and dialogs
    ''' use the current case's analyzer.
    ''' </summary>
    Private WithEvents LifeStyleAnalyzerBO_ As BO.LifeStyleAnalyzer
    Private LSAView_ As View
    Private LSAStatementView_ As View
    Private navigationContainer_ As Panel

    Private WithEvents TreeNav_ As TreeView
    ''' <summary>
    ''' Kept across tree rebuilds only for its tag; LoadTree finds the new node with the same NodeID
    ''' and selects it, because Nodes.Clear discards the old node object.
    ''' </summary>
    Private LastSelectedNode_ As TreeNode = Nothing
    Private ctrlLSAnalysis_ As GUI.ucLifeStyleAnalysis
    Private ctrlLSASummary_ As GUI.ucLSASummary
    Private ctrlStatementsInfo_ As GUI.ucStatementsInfo

    Private WithEvents tsLSA4_ As ToolStrip
    Private WithEvents TSLSACombo4_ As ToolStripComboBox

    Private WithEvents tsTree_ As ToolStrip

    ''' <summary>
    ''' These constants are the item Names that AfterSelect uses to look up toolbar items and that
    ''' the click handler dispatches on, so the two must stay in step.
    ''' </summary>
    Private Const MnuAdd As String = "Add"
    Private Const MnuEdit As String = "Edit"
    Private Const MnuRemove As String = "Remove"

    Friend WithEvents imgLTree_ As New ImageList
    ''' <summary>
    ''' Keys into imgLTree_, used as both image and selected-image keys for nodes.
    ''' </summary>
    Private Const imgATBank As String = "ATBank"
    Private Const imgATCC As String = "ATCC"
    Private Const imgBankName As String = "BankName"
    Private Const imgCCName As String = "CCName"
    Private Const imgST As String = "ST"
    Private ShowtsTreeToolstrip_ As Boolean = True

    Public Overrides Function InitPlugin(ByVal data As Object) As Integer

        imageId_ = "imgAssetliab3"
        LSAView_ = New View
        With LSAView_
            .GridTitle = "Summary"
            .GridToolStrip.Hide()
            .GridHeightPercentage = ".2"
        End With
        navigationContainer_ = New Panel
        navigationContainer_.BackColor = Color.White

        Return 0
    End Function
    Public Overrides Function GetPluginNavigator() As System.Windows.Forms.Control
        Return (navigationContainer_)
    End Function
    ''' <summary>
    ''' The provider is resolved and controls built only while moDataProvider_ is still Nothing, so
    ''' repeated starts only refresh; RefreshPlugin depends on this having run at least once.
    ''' </summary>
    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider"), IDataProvider)

            LifeStyleAnalyzerBO_ = moDataProvider_.CaseManager.LifeStyleAnalyzerBO

            'Initialize Controls
            InitControls()
        End If
        RefreshPlugin(Nothing)
        setParentText(True)
        Return 0
    End Function
    ''' <summary>
    ''' LoadTree runs first, and setting SelectedNode fires AfterSelect, which uses ctrlLSAnalysis_
    ''' and tsTree_, so InitControls must already have run. Any failure is shown in a message box
    ''' and not passed on.
    ''' </summary>
    Public Overrides Sub RefreshPlugin(ByVal data As Object)
        Try
            LifeStyleAnalyzerBO_ = moDataProvider_.CaseManager.LifeStyleAnalyzerBO

            LoadTree()
            LoadDetailPanel()
            MapScreenControls()

            ctrlLSASummary_.RefreshControl()
            ctrlStatementsInfo_.RefreshControl()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub
    Public Overrides Function StopPlugin(ByVal data As Object) As Integer

        Return 0
    End Function
    Public Overrides Function GetWidget() As System.Windows.Forms.Control
        Return LSAView_.Container
    End Function

    ''' <summary>
    ''' Registers as a child of the explorer plugin when the registrar has it; if it is absent,
    ''' nothing is registered.
    ''' </summary>
    Public Overrides Function associate() As Integer
        Dim oPlugin As Plugin
        oPlugin = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Explorer")
        If Not oPlugin Is Nothing Then oPlugin.Childs.Add(Me)
        Return 0
    End Function
    Private Sub setParentText(Optional ByVal NeedFocus As Boolean = False)
        Dim oPlugin As Plugin
        oPlugin = ElbeZa.Registrar.Instance().GetPlugin(Me.Parent)
        ' Ampersands are doubled so a name such as "A&B" shows a literal "&" instead of a mnemonic
        ' underline.
        oPlugin.Text = Me.Name.Replace("&", "&&")
    End Sub
    'Initialize Controls
    Private Sub InitControls()
        'MenuStrips
        InitLSAForToolStrip()
        ' Both toolstrips dock Top in the navigator panel; the tree, added afterwards with Fill,
        ' takes the space left below them.
        InitTreeToolStrip()

        'NavigatorPanel
        InitNavigatorControl()
        'Right Panel
        ctrlLSAnalysis_ = New ucLifeStyleAnalysis(LifeStyleAnalyzerBO_)
        ctrlLSAnalysis_.Dock = DockStyle.Fill

        '<!- DO NOT CHANGE THE SEQUENCE OF THE CONTROL IN THE RIGHT PANEL, tOP CONTROL HAS BEEN ADDED FIRST AND SO ON! -
        InitStatementInfoControl()
        ' Statement info docks Top and the summary docks Fill and is brought to the front, so the
        ' summary fills only the area under statement info.
        InitSummaryGridControl()
        '<!- DO NOT CHANGE THE SEQUENCE OF THE CONTROL IN THE RIGHT PANEL, tOP CONTROL HAS BEEN ADDED FIRST AND SO ON! -

    End Sub
    Private Sub InitNavigatorControl()

        If TreeNav_ Is Nothing Then
            TreeNav_ = New TreeView

            With TreeNav_
                .Dock = DockStyle.Fill
                .HideSelection = False

            End With
            navigationContainer_.Controls.Add(TreeNav_)
            ' Bringing the Fill-docked tree to the front makes layout place it last, so the
            ' top-docked toolstrips are not covered.
            TreeNav_.BringToFront()
        End If
    End Sub

#Region " Menu, Toolstrip Stuff "

    Public Property ShowtsTreeToolstrip() As Boolean
        Get
            Return Me.ShowtsTreeToolstrip_
        End Get
        Set(ByVal Value As Boolean)
            Me.ShowtsTreeToolstrip_ = Value
        End Set
    End Property

    ''' <summary>
    ''' The combo uses DropDownList so only list entries can be chosen; its list and binding are set
    ''' later in MapScreenControls.
    ''' </summary>
    Private Sub InitLSAForToolStrip()
        Dim oToolStripLabel As ToolStripLabel
        tsLSA4_ = New ToolStrip
        With tsLSA4_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With
        TSLSACombo4_ = New ToolStripComboBox
        With TSLSACombo4_
            .DropDownStyle = ComboBoxStyle.DropDownList
            .AutoSize = False
        End With
        oToolStripLabel = New ToolStripLabel
        With oToolStripLabel
            .Text = "Analysis For:"
        End With
        With tsLSA4_.Items
            .Clear()
            .Add(oToolStripLabel)
            .AddRange(New ToolStripItem() {TSLSACombo4_})
        End With

        navigationContainer_.Controls.Add(tsLSA4_)
    End Sub
    ''' <summary>
    ''' Edit and Remove start disabled until AfterSelect enables them for the selected level. The
    ''' Add item shows "Add New" but is named MnuAdd, and the Name is what the handlers use.
    ''' </summary>
    Private Sub InitTreeToolStrip()
        Dim oToolStripItem As ToolStripItem
        tsTree_ = New ToolStrip
        With tsTree_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With
        With tsTree_.Items
            oToolStripItem = .Add("Add New", Registrar.Instance().GetImage("imgAdd"))
            oToolStripItem.Name = MnuAdd

            oToolStripItem = .Add(MnuEdit, Registrar.Instance().GetImage("imgEdit"))
            With oToolStripItem
                .Name = MnuEdit
                .Enabled = False
            End With

            oToolStripItem = .Add(MnuRemove, Registrar.Instance().GetImage("imgRemove"))
            With oToolStripItem
                .Name = MnuRemove
                .Enabled = False
            End With
        End With
        navigationContainer_.Controls.Add(tsTree_)
    End Sub

#End Region

#Region " Right Panel Control Instantiation Functions "
    ''' <summary>
    ''' Any earlier instance is removed from the grid panel before a new one is added, so calling
    ''' this again does not stack duplicates.
    ''' </summary>
    Private Sub InitStatementInfoControl()

        If LSAView_.PanelGrid.Controls.Contains(ctrlStatementsInfo_) Then
            LSAView_.PanelGrid.Controls.Remove(ctrlStatementsInfo_)
        End If
        ctrlStatementsInfo_ = New ucStatementsInfo()
        LSAView_.PanelGrid.Controls.Add(ctrlStatementsInfo_)
        With ctrlStatementsInfo_
            .Dock = DockStyle.Top
        End With
    End Sub
    Private Sub InitSummaryGridControl()
        If LSAView_.PanelGrid.Controls.Contains(ctrlLSASummary_) Then
            LSAView_.PanelGrid.Controls.Remove(ctrlLSASummary_)
        End If
        ctrlLSASummary_ = New ucLSASummary()
        LSAView_.PanelGrid.Controls.Add(ctrlLSASummary_)
        With ctrlLSASummary_
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub
#End Region

#Region " Data Handling Functions "
    ''' <summary>
    ''' The list source is assigned only once, but the binding is cleared and re-added on every
    ''' refresh because the analyzer object may be a new instance. OnPropertyChanged writes a new
    ''' selection into LSAnalysis4 as soon as it changes.
    ''' </summary>
    Private Sub MapScreenControls()
        With TSLSACombo4_.ComboBox
            If .DataSource Is Nothing Then
                .DataSource = moDataProvider_.GetLSA4List
                .DisplayMember = "Description"
                .ValueMember = "ID"
            End If

            .DataBindings.Clear()

            .DataBindings.Add("SelectedValue", LifeStyleAnalyzerBO_, "LSAnalysis4", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from the account type table, then restores the previous selection by
    ''' searching all levels for a node whose key equals the old tag's NodeID; the first match wins.
    ''' If nothing matches (for example after a delete), the first root is selected. Either
    ''' assignment raises AfterSelect.
    ''' </summary>
    Private Sub LoadTree()
        Dim oSQLDatatable As DataTable
        Dim NodeParent As TreeNode = Nothing
        Dim KeyFldName As String = ""

        Dim oNodeTag As NodeTag = Nothing
        oSQLDatatable = LifeStyleAnalyzerBO_.AccountType()

        TreeNav_.Nodes.Clear()
        LoadChildren(Nothing, oSQLDatatable.DefaultView, "AccountTypeID", LifeStyleTreeLevel.AccountTypeLevel)

        If LastSelectedNode_ IsNot Nothing Then
            If TypeOf LastSelectedNode_.Tag Is NodeTag Then
                Dim nodes() As TreeNode = TreeNav_.Nodes.Find(CType(LastSelectedNode_.Tag, NodeTag).NodeID, True)
                If nodes.Length > 0 Then
                    TreeNav_.SelectedNode = nodes(0)
                End If
            End If
        End If

        If TreeNav_.SelectedNode Is Nothing Then
            If TreeNav_.Nodes.Count > 0 Then
                TreeNav_.SelectedNode = TreeNav_.Nodes(0)
            End If
        End If
        TreeNav_.Focus()
        TreeNav_.ExpandAll()
    End Sub
    ''' <summary>
    ''' Builds one level per call and recurses. With no parent, each row becomes an account type
    ''' root, and its children come from GetAccountView keyed by "AccountNameID" at account name
    ''' level. With a parent, children come from GetStatementView keyed by "StatementID" at
    ''' statement level. This also holds for statement nodes, which query GetStatementView with
    ''' their own ID, so recursion stops only when a view has no rows.
    ''' </summary>
    Private Sub LoadChildren(ByVal ParentNode As TreeNode, ByVal MyRowsView As DataView, ByVal KeyFldID As String, ByVal TreeLevel As LifeStyleTreeLevel)

        Dim TreeLevel2 As LifeStyleTreeLevel
        Dim Node As TreeNode = Nothing
        Dim KeyFld As String = ""
        Dim NodeText As String
        Dim oNodeTag As NodeTag = Nothing
        Dim KeyFldID2 As String = ""
        Dim SelectedImageKey As String = ""

        ' The image list is cleared and refilled on every call, recursive ones included, before
        ' any node references these keys.
        With imgLTree_.Images
            .Clear()
            .Add(imgATBank, Registrar.Instance().GetImage("main_bank"))
            .Add(imgATCC, Registrar.Instance().GetImage("cc_main"))
            .Add(imgBankName, Registrar.Instance().GetImage("sub_bank"))
            .Add(imgCCName, Registrar.Instance().GetImage("sub_cc"))
            .Add(imgST, Registrar.Instance().GetImage("statement"))
        End With


        TreeNav_.ImageList = imgLTree_
        If MyRowsView.Count > 0 Then

            Dim oSQLDataRow As DataRow = Nothing
            For I As Integer = 0 To MyRowsView.Count - 1
                oSQLDataRow = MyRowsView(I).Row
                'KeyFld = currently we are passing AccountTYPEID,\AccountNameID,StatementID in the functioncall
                KeyFld = oSQLDataRow(KeyFldID).ToString()
                'IF the Value which has been passed this function in the ParentNOde is Nothing, it means you are adding nodes in
                'treeview, we have Account Name nodes (AccountType was root noe which was added twice)

                If ParentNode Is Nothing Then
                    'Following command will add node in treeview
                    If KeyFld = BO.LifeStyleAnalyzer.AccountTypeID.BankAccount.ToString() Then
                        SelectedImageKey = imgATBank
                    Else
                        SelectedImageKey = imgATCC
                    End If

                    ' The record ID is used as the node key, which is what LoadTree's Find
                    ' searches on.
                    Node = TreeNav_.Nodes.Add(KeyFld, oSQLDataRow("Description").ToString(), SelectedImageKey, SelectedImageKey) 'put a node in treeview with Account Type Name
                Else
                    NodeText = ""
                    If TreeLevel = LifeStyleTreeLevel.StatementLevel Then
                        SelectedImageKey = imgST
                        ' CDate throws if StatementDate is DBNull; the exception reaches
                        ' RefreshPlugin's handler.
                        NodeText = CDate(oSQLDataRow("StatementDate")).ToShortDateString

                    Else
                        'this else part of the if statement will run for account Name Nodes
                        NodeText = oSQLDataRow("Description").ToString()
                        ' The parent always has a NodeTag here because each tag is set before
                        ' recursing. The image depends on whether the parent account type is the
                        ' bank account type.
                        If Not ParentNode.Tag Is Nothing Then
                            If TypeOf ParentNode.Tag Is NodeTag Then
                                If CType(ParentNode.Tag, NodeTag).NodeID = BO.LifeStyleAnalyzer.AccountTypeID.BankAccount.ToString() Then
                                    SelectedImageKey = imgBankName
                                Else
                                    SelectedImageKey = imgCCName
                                End If
                            End If
                        End If

                    End If

                    Node = ParentNode.Nodes.Add(KeyFld, NodeText, SelectedImageKey, SelectedImageKey)

                End If

                ' The tag carries the key and level that AfterSelect, the toolbar handler and
                ' LoadTree all read back.
                oNodeTag = New NodeTag(KeyFld, TreeLevel)
                Node.Tag = oNodeTag

                'Next to add Child Node of every NODE added we have to check if there are any records in the SQLDatatable which have a parent TransactionTypeID
                'as the ID of that node. for example, if there are records which belong to account which is not yet added in treeview, this loop will
                'set variable for calling itself again to enter any Account Name which belongs to this account Type .......


                Dim sChildRowsView As DataView = Nothing
                If ParentNode Is Nothing Then
                    'Then it means we are making account name nodes now

                    sChildRowsView = LifeStyleAnalyzerBO_.GetAccountView(KeyFld)
                    KeyFldID2 = "AccountNameID"
                    TreeLevel2 = LifeStyleTreeLevel.AccountNameLevel

                Else
                    sChildRowsView = LifeStyleAnalyzerBO_.GetStatementView(KeyFld)
                    KeyFldID2 = "StatementID"
                    TreeLevel2 = LifeStyleTreeLevel.StatementLevel

                End If
                LoadChildren(Node, sChildRowsView, KeyFldID2, TreeLevel2)

            Next 'CHECK IF THERE ARE MORE RECORDS IN THE SQL DATATABLE FOR ADDING INTO TREEEVIEW
        End If
    End Sub

    'After loading the Tree , Load View that has Analysis controls
    Private Sub LoadDetailPanel()
        With LSAView_
            .PanelDetails.Controls.Clear()
            .GridHeightPercentage = 0.2

        End With
        LSAView_.PanelDetails.Controls.Add(ctrlLSAnalysis_)
        ctrlLSAnalysis_.RefreshControl()
        ctrlLSASummary_.RefreshControl()
    End Sub
#End Region


#Region " Ts Tree and Main Menu Events "
    ''' <summary>
    ''' Add uses the selected node's ID as the parent and leaves ID empty for a new record. Edit
    ''' uses the parent node's ID and parses the selected node's ID as a Guid. For example, Edit on
    ''' a statement under account X passes X's ID and the statement's Guid; X's AccountTypeID then
    ''' picks "Edit Bank Statement" or "Edit CC Statement". Dialogs report through clientReferesh
    ''' whether the tree must be reloaded.
    ''' </summary>
    Private Sub tsTree__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsTree_.ItemClicked
        Dim Parentid As String = ""
        Dim ID As Guid = Guid.Empty
        Dim DloadType As LifeStyleTreeLevel = CType(TreeNav_.SelectedNode.Tag, NodeTag).TreeLevel
        Dim NeedRefresh As Boolean = False
        Select Case e.ClickedItem.Name
            Case MnuAdd, MnuEdit
                Try
                    If e.ClickedItem.Name = MnuAdd Then
                        Parentid = CType(TreeNav_.SelectedNode.Tag, NodeTag).NodeID
                    End If
                    'if it is Bank name added as a child node of the an account nME in TREE AND THEN START MODIFYING ITS NAME
                    If e.ClickedItem.Name = MnuEdit Then

                        Parentid = CType(TreeNav_.SelectedNode.Parent.Tag, NodeTag).NodeID
                        ID = New Guid(CType(TreeNav_.SelectedNode.Tag, NodeTag).NodeID)
                    End If


                    Dim oAccountName As DataTable = LifeStyleAnalyzerBO_.AccountName()
                    Dim AccountTypeID As String = ""
                    Dim oRow As DataRow
                    If oAccountName.Rows.Count > 0 Then
                        ' Rows.Find needs the table to have a primary key. When Parentid is an
                        ' account type ID (Add at type level), no row is found and AccountTypeID
                        ' stays empty.
                        oRow = oAccountName.Rows.Find(Parentid)
                        If Not oRow Is Nothing Then
                            AccountTypeID = CType(oRow("AccountTypeID"), String)
                        End If
                    End If


                    Select Case DloadType
                        Case LifeStyleTreeLevel.AccountTypeLevel

                            ' At account type level only Add opens a dialog: a company name form
                            ' with an empty ID, which creates a new account name under that type.
                            If e.ClickedItem.Name = MnuAdd Then

                                Dim FrmCompany As frmCompanyName

                                'Added on 20-05-09 
                                FrmCompany = Nothing
                                FrmCompany = New frmCompanyName(LifeStyleAnalyzerBO_, ID, Parentid)

                                FrmCompany.ShowDialog()
                                NeedRefresh = FrmCompany.clientReferesh
                                FrmCompany.Dispose()
                            End If
                        Case LifeStyleTreeLevel.AccountNameLevel

                            ' At account name level, Edit reopens the company name form for this
                            ' account; Add opens a new statement form whose parent is this
                            ' account.
                            If e.ClickedItem.Name = MnuEdit Then

                                Dim FrmCompany As frmCompanyName

                                'Added on 20-05-09
                                FrmCompany = Nothing

                                FrmCompany = New frmCompanyName(LifeStyleAnalyzerBO_, ID, Parentid)

                                FrmCompany.ShowDialog()
                                NeedRefresh = FrmCompany.clientReferesh
                                FrmCompany.Dispose()
                            Else
                                Dim FrmStatement As frmStatement

                                'Added on 20-05-09
                                FrmStatement = Nothing

                                FrmStatement = New frmStatement(LifeStyleAnalyzerBO_, ID, New Guid(Parentid))
                                ' The check compares against the enum's member name, the stored key.
                                If AccountTypeID = BO.LifeStyleAnalyzer.AccountTypeID.BankAccount.ToString() Then
                                    FrmStatement.Text = "Enter New Bank Statement"
                                Else
                                    FrmStatement.Text = "Enter New CC Statement"
                                End If
                                FrmStatement.ShowDialog()
                                NeedRefresh = FrmStatement.clientReferesh
                                FrmStatement.Dispose()
                                'End Statement Enter/Edit Form
                            End If
                        Case LifeStyleTreeLevel.StatementLevel
                            ' At statement level only Edit does anything, because AfterSelect
                            ' disables Add for statements.
                            If e.ClickedItem.Name = MnuEdit Then

                                Dim FrmStatement As frmStatement

                                'Added on 20-05-09 
                                FrmStatement = Nothing

                                FrmStatement = New frmStatement(LifeStyleAnalyzerBO_, ID, New Guid(Parentid))
                                If AccountTypeID = BO.LifeStyleAnalyzer.AccountTypeID.BankAccount.ToString() Then
                                    FrmStatement.Text = "Edit Bank Statement"
                                Else
                                    FrmStatement.Text = "Edit CC Statement"
                                End If
                                FrmStatement.ShowDialog()
                                NeedRefresh = FrmStatement.clientReferesh
                                FrmStatement.Dispose()
                            End If
                    End Select
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid")
                End Try

            ' Confirmation defaults to No. Any answer other than Yes leaves the Select without
            ' deleting and without a refresh. Account types are never deleted.
            Case MnuRemove
                Try
                    Dim oNodeTag As NodeTag = CType(TreeNav_.SelectedNode.Tag, NodeTag)
                    ctrlLSAnalysis_.DataLoadType = oNodeTag.TreeLevel
                    Dim sID As String = oNodeTag.NodeID
                    Dim sMsg As String
                    If ctrlLSAnalysis_.DataLoadType = LifeStyleTreeLevel.StatementLevel Then
                        sMsg = "Removing statement will remove statement and ALL transactions of this statement. Continue?"
                        If MessageBox.Show(sMsg, "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Select
                        LifeStyleAnalyzerBO_.DeleteStatement(New Guid(sID))
                        NeedRefresh = True

                    ElseIf ctrlLSAnalysis_.DataLoadType = LifeStyleTreeLevel.AccountNameLevel Then
                        sMsg = "Removing bank will remove bank, all statements of the bank and all transactions of the bank. Contine?"
                        If MessageBox.Show(sMsg, "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Select
                        LifeStyleAnalyzerBO_.DeleteAccountName(New Guid(sID))

                        NeedRefresh = True
                    Else
                        MessageBox.Show("Account Type can not be deleted")
                    End If


                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid")
                End Try
            Case Else

        End Select
        ' Reloading restores the selection by ID; a deleted node's ID is no longer found, so the
        ' first root becomes selected.
        If NeedRefresh Then
            LoadTree()
        End If
    End Sub

#End Region

#Region " Catching control events "

    ''' <summary>
    ''' Passes the node's level and ID to the analysis control before refreshing it. Toolbar state
    ''' per level: account type allows only Add, account name allows Add, Edit and Remove, and
    ''' statement allows Edit and Remove.
    ''' </summary>
    Private Sub TreeNav__AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeNav_.AfterSelect
        Try
            Dim oNodeTag As NodeTag = CType(TreeNav_.SelectedNode.Tag, NodeTag)
            With ctrlLSAnalysis_
                .DataLoadType = oNodeTag.TreeLevel
                .ParentID = oNodeTag.NodeID
                .RefreshControl()
            End With

            LastSelectedNode_ = e.Node
            Select Case oNodeTag.TreeLevel
                Case LifeStyleTreeLevel.AccountTypeLevel
                    tsTree_.Items(MnuAdd).Enabled = True
                    tsTree_.Items(MnuEdit).Enabled = False
                    tsTree_.Items(MnuRemove).Enabled = False
                Case LifeStyleTreeLevel.AccountNameLevel
                    tsTree_.Items(MnuAdd).Enabled = True
                    tsTree_.Items(MnuEdit).Enabled = True
                    tsTree_.Items(MnuRemove).Enabled = True
                Case LifeStyleTreeLevel.StatementLevel
                    tsTree_.Items(MnuAdd).Enabled = False
                    tsTree_.Items(MnuEdit).Enabled = True
                    tsTree_.Items(MnuRemove).Enabled = True
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid")
        End Try
    End Sub

#End Region

End Class
