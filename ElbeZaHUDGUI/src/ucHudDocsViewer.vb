' Shows a tree of RTF templates in three groups: system templates under the Templates folder
' beside the executable, user templates in a configured folder, and documents stored with the
' purchase business object under File Docs. Selecting a node loads that template or stored
' document into a template viewer hosted in the right split panel, and turns toolstrip actions on
' or off to match. Edits in the viewer set a changed flag, which is checked before any selection
' change, refresh, edit or close so the user can store the content as a document of the purchase.
' SelectedNode_ is the shared state that save, edit, new and refresh act on. The Load event must
' run before any tree work, since it fetches the data provider, and the viewer exists only after
' the first RefreshControl call.
Imports HUDKey
Imports ElbeZa.HUD.Common

Public Class ucHudDocsViewer
    Implements IHUDControl

#Region " Member "
    ''' <summary>
    ''' Root captions. LoadTemplateNodes, LoadSelectingNodeTemplate and tsNew__Click test them as
    ''' prefixes of TreeNode.FullPath to decide a node's group, so renaming a caption changes how
    ''' nodes are classified.
    ''' </summary>
    Private Const SysNodeText As String = "System Templates"
    Private Const UserNodeText As String = "User Templates"
    Private Const FileNodeText As String = "File Docs"
    ''' <summary>
    ''' Subfolder of the system Templates folder that LoadSystemTemplates lists whatever the default
    ''' state is.
    ''' </summary>
    Private Const COMMON_FOLDER As String = "Common"


    ''' <summary>
    ''' Keys into imgLTree_; LoadTreeView registers them before any node refers to them.
    ''' </summary>
    Private Const imgFolder As String = "Folder"
    Private Const imgRTF As String = "RTF"
    Private Const imgST As String = "ST"
    Private Const imgUT As String = "UT"
    Private Const imgFT As String = "FT"

    ''' <summary>
    ''' Toolstrip item names. LoadSelectingNodeTemplate looks up items by these keys and ItemClicked
    ''' dispatches on ClickedItem.Name, so an item's displayed text may differ from its key.
    ''' </summary>
    Private Const MnuPrint As String = "Print"
    Private Const MnuSave As String = "Save"
    Private Const MnuRemove As String = "Remove"
    Private Const MnuClose As String = "Close"
    Private Const MnuSpellCheck As String = "SpellCheck"
    Private Const MnuFindReplace As String = "FindReplace"
    Private Const MnuPDF As String = "mnuPDF"
    Private Const MnuEmailPDF As String = "mnuEmailPDF"
    Private Const MnuRtf As String = "mnuRtf"
    Private Const mnuHelp As String = "mnuHelp"

    Private moDataProvider_ As ElbeZa.HUD.Data.IDataProvider
    Private ParentBO_ As ElbeZa.HUD.BO.Purchase
    ''' <summary>
    ''' Replaced as a whole by InitViewer; being WithEvents, the data-changed and zoom handlers
    ''' follow each new instance.
    ''' </summary>
    Private WithEvents templateViewer_ As ElbeZa.HUD.ucTemplateViewer
    Private WithEvents tsTempViewer_ As System.Windows.Forms.ToolStrip

    ''' <summary>
    ''' Indexes of the three root nodes, recorded as LoadTreeView adds them; the Load* methods find
    ''' their root by these positions.
    ''' </summary>
    Private SystemNodePos As Integer
    Private UserNodePos As Integer
    Private FileNodePos As Integer
    ''' <summary>
    ''' Configured user template folder, read in LoadTreeView; it is also the key of the User root
    ''' node and the base path for copying new templates.
    ''' </summary>
    Private UserTemplateLoc_ As String = ""
    ''' <summary>
    ''' Configured state name that picks a second system subfolder; the NONE value suppresses that
    ''' folder.
    ''' </summary>
    Private DefaultTemplateState_ As String = ""
    ''' <summary>
    ''' Last node reported by AfterSelect; save, edit, new, refresh and the post-rebuild reselection
    ''' all act on it.
    ''' </summary>
    Private SelectedNode_ As TreeNode = Nothing
    ''' <summary>
    ''' Node that was right-clicked, kept because a right-click does not change the tree selection.
    ''' </summary>
    Private NodeToRemove_ As TreeNode = Nothing
    ''' <summary>
    ''' Set by the viewer's OnDataChanged event and cleared after a load, a save or a "No" to the
    ''' save prompt.
    ''' </summary>
    Private mbDataChanged_ As Boolean = False
    ''' <summary>
    ''' Zoom percentage carried over whenever InitViewer builds a new viewer.
    ''' </summary>
    Private ZoomFactor_ As Integer = 100

#End Region

    ''' <summary>
    ''' Edit and New stay disabled until LoadSelectingNodeTemplate enables them for a suitable node;
    ''' the toolstrip is built here so its items exist before any selection looks them up.
    ''' </summary>
    Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase)
        InitializeComponent()
        ParentBO_ = Parent

        tsEdit_.Enabled = False
        tsNew_.Enabled = False

        InitTempViewerToolStrip()
    End Sub

    Private Sub ucHudDocsViewer_Load(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles Me.Load

        ' The provider is fetched from the Registrar plugin only when none is set yet;
        ' LoadTreeView needs it for the default settings.
        If (moDataProvider_ Is Nothing) Then
            moDataProvider_ = _
             CType(Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"),  _
             ElbeZa.HUD.Data.IDataProvider)
        End If

        ' ClearTemplateView acts only once a viewer exists, so on a first load before
        ' RefreshControl this leaves the panel as is.
        ClearTemplateView()
        LoadTreeView()
    End Sub

    Public ReadOnly Property DataChanged() As Boolean
        Get
            Return mbDataChanged_
        End Get
    End Property

#Region " Properties "
    ''' <summary>
    ''' Appends the folder name with exactly one separator, e.g. a startup path C:\App gives
    ''' C:\App\Templates, and C:\App\ gives the same result.
    ''' </summary>
    Private ReadOnly Property SystemTemplateFolder() As String
        Get
            Dim sTemplateFolder_ As String = System.Windows.Forms.Application.StartupPath
            If (sTemplateFolder_.EndsWith("\")) Then
                sTemplateFolder_ += "Templates"
            Else
                sTemplateFolder_ += "\Templates"
            End If

            Return sTemplateFolder_
        End Get
    End Property

    ''' <summary>
    ''' Same joining rule one level deeper, e.g. C:\App\Templates\Common.
    ''' </summary>
    Private ReadOnly Property SystemCommonTemplateFolder() As String
        Get
            Dim temp As String = SystemTemplateFolder
            If (temp.EndsWith("\")) Then
                temp += COMMON_FOLDER
            Else
                temp += "\" & COMMON_FOLDER
            End If

            Return temp
        End Get
    End Property
#End Region

    ''' <summary>
    ''' The first call creates the viewer; later calls reload the selected node with
    ''' CheckTemplateInFile False, so no "already exists in file" prompt appears.
    ''' </summary>
    Public Sub RefreshControl() Implements IHUDControl.RefreshControl 'You can put new Case or new BO ref then refresh control.
        If (templateViewer_ Is Nothing) Then
            InitViewer()
        Else
            LoadSelectingNodeTemplate(SelectedNode_, False)
        End If
    End Sub

#Region " Private Methods "
    ''' <summary>
    ''' Disposes any existing viewer and builds a new one from the current parent object and zoom,
    ''' which is how ClearTemplateView discards previous content completely.
    ''' </summary>
    Private Sub InitViewer()
        If (Not templateViewer_ Is Nothing) Then
            If (splMain_.Panel2.Controls.Contains(templateViewer_)) Then
                splMain_.Panel2.Controls.Remove(templateViewer_)
            End If
            templateViewer_.Dispose()
        End If
        templateViewer_ = New ElbeZa.HUD.ucTemplateViewer(ParentBO_, ZoomFactor_)
        templateViewer_.Dock = DockStyle.Fill
        splMain_.Panel2.Controls.Add(templateViewer_)
        ' The toolstrip was added to Panel2 first and docks Top; bringing the fill-docked viewer
        ' to the front makes it lay out last, so it fills the space below the toolstrip.
        templateViewer_.BringToFront()
    End Sub

    ''' <summary>
    ''' Builds the viewer toolstrip once. Save, Remove, Print and the three export items start
    ''' disabled and are enabled by LoadSelectingNodeTemplate; SpellCheck, FindReplace, Close and
    ''' Help stay enabled throughout.
    ''' </summary>
    Private Sub InitTempViewerToolStrip()
        tsTempViewer_ = New ToolStrip
        With tsTempViewer_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        ' Items.Add(text, image) returns the new item; its Name is set separately because lookups
        ' and dispatch use the Name.
        Dim Item As ToolStripItem = tsTempViewer_.Items.Add(MnuSave, ElbeZa.Registrar.Instance().GetImage("imgSave"))
        Item.Name = MnuSave
        Item.Enabled = False

        Item = tsTempViewer_.Items.Add(MnuRemove, ElbeZa.Registrar.Instance().GetImage("imgDelete"))
        Item.Name = MnuRemove
        Item.Enabled = False

        Dim Seperator As ToolStripSeparator = New ToolStripSeparator
        tsTempViewer_.Items.Add(Seperator)

        Item = tsTempViewer_.Items.Add(MnuSpellCheck, ElbeZa.Registrar.Instance().GetImage(MnuSpellCheck))
        Item.Name = MnuSpellCheck

        Item = tsTempViewer_.Items.Add(MnuFindReplace, ElbeZa.Registrar.Instance().GetImage("imgFind"))
        Item.Name = MnuFindReplace

        Seperator = New ToolStripSeparator
        tsTempViewer_.Items.Add(Seperator)

        Item = tsTempViewer_.Items.Add(MnuClose)
        Item.Name = MnuClose

        Seperator = New ToolStripSeparator
        tsTempViewer_.Items.Add(Seperator)
        Item = tsTempViewer_.Items.Add(MnuPrint, ElbeZa.Registrar.Instance().GetImage("imgPrint"))
        Item.Name = MnuPrint
        Item.Enabled = False

        ' The export items show descriptive text but are keyed by MnuPDF, MnuEmailPDF and MnuRtf.
        Item = tsTempViewer_.Items.Add("Save as PDF", ElbeZa.Registrar.Instance().GetImage("pdf"))
        Item.Name = MnuPDF
        Item.Enabled = False

        Item = tsTempViewer_.Items.Add("Save as PDF & Email", ElbeZa.Registrar.Instance().GetImage("Email"))
        Item.Name = MnuEmailPDF
        Item.Enabled = False

        Item = tsTempViewer_.Items.Add("Save as Word", ElbeZa.Registrar.Instance().GetImage("word"))
        Item.Name = MnuRtf
        Item.Enabled = False

        Seperator = New ToolStripSeparator
        tsTempViewer_.Items.Add(Seperator)

        Item = tsTempViewer_.Items.Add("Help", ElbeZa.Registrar.Instance().GetImage("imgHelp"))
        ' Help shows only its image; its text remains as the tooltip.
        Item.DisplayStyle = ToolStripItemDisplayStyle.Image
        Item.Name = mnuHelp

        splMain_.Panel2.Controls.Add(tsTempViewer_)

    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree: the image list is reset, the three roots are added in fixed order,
    ''' each group is filled, and the previous selection is restored by its key.
    ''' </summary>
    Private Sub LoadTreeView()
        Dim defaultSettings As ElbeZa.HUD.BO.DefaultSettings

        tvDocs_.Nodes.Clear()

        With imgLTree_.Images
            .Clear()
            .Add(imgFolder, My.Resources.HUD.RedFolder)
            .Add(imgRTF, My.Resources.HUD.word2)
            .Add(imgST, My.Resources.HUD.SystemTemplates)
            .Add(imgUT, My.Resources.HUD.UserTemplates)
            .Add(imgFT, My.Resources.HUD.FileTemplates)
        End With

        tvDocs_.ImageList = imgLTree_

        Dim tmpNode As TreeNode = Nothing

        ' The root's key is the system folder path, which is why SelectNode(SystemTemplateFolder)
        ' selects this root.
        tmpNode = tvDocs_.Nodes.Add(SystemTemplateFolder, SysNodeText, imgST, imgST)
        SystemNodePos = tmpNode.Index

        ' Settings are reread on every rebuild, so a changed user folder or state shows up after a
        ' refresh.
        defaultSettings = moDataProvider_.CaseManager().DefaultSettingsBO()
        UserTemplateLoc_ = defaultSettings.UserDocsTemplateLocation
        DefaultTemplateState_ = defaultSettings.REDocsDefaultState

        ' The key may be empty when no user folder is configured, so the root is later found by
        ' UserNodePos rather than by key.
        tmpNode = tvDocs_.Nodes.Add(UserTemplateLoc_, UserNodeText, imgUT, imgUT)
        UserNodePos = tmpNode.Index

        ' File Docs has no key and is reached only through FileNodePos.
        tmpNode = tvDocs_.Nodes.Add("", FileNodeText, imgFT, imgFT)
        FileNodePos = tmpNode.Index

        LoadSystemTemplates()
        LoadUserTemplates()
        LoadFileTemplates()

        SelectLastNode()
    End Sub

    ''' <summary>
    ''' Searches by the stored template file path, which is the key of system and user template
    ''' nodes; File Docs nodes are keyed by their document key instead. Nothing happens when no node
    ''' was selected or it has no TemplateNode tag.
    ''' </summary>
    Private Sub SelectLastNode()
        If Not SelectedNode_ Is Nothing Then
            If Not SelectedNode_.Tag Is Nothing Then
                If TypeOf (SelectedNode_.Tag) Is TemplateNode Then
                    Dim tmpNode As TemplateNode = CType(SelectedNode_.Tag, TemplateNode)
                    SelectNode(tmpNode.TemplateFullPath)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Nodes.Find matches node keys at every depth and the first match is used. Setting
    ''' SelectedNode raises BeforeSelect, where the save prompt can cancel the change, and then
    ''' AfterSelect, which loads the node.
    ''' </summary>
    Private Sub SelectNode(ByVal NodeKey As String)
        Dim Nodes() As TreeNode = tvDocs_.Nodes.Find(NodeKey, True)
        If Nodes.Length > 0 Then
            tvDocs_.SelectedNode = Nodes(0)
            tvDocs_.Select()
        End If
    End Sub


    ''' <summary>
    ''' The Common folder node is always added; the state folder is added unless the state is NONE,
    ''' e.g. state S gives a node captioned S for ...\Templates\S.
    ''' </summary>
    Private Sub LoadSystemTemplates()
        Dim currentNode As TreeNode = tvDocs_.Nodes(SystemNodePos)
        Dim folder As String = SystemTemplateFolder

        currentNode.Nodes.Clear()
        If (folder.EndsWith("\")) Then
            folder += DefaultTemplateState_
        Else
            folder = folder + "\" + DefaultTemplateState_
        End If

        ' A folder node is added even when the directory is missing; it then simply has no
        ' children.
        AddFolderNode(SystemCommonTemplateFolder, currentNode, COMMON_FOLDER)
        If (DefaultTemplateState_ <> Constants.REDocsStates.NONE.ToString()) Then
            AddFolderNode(folder, currentNode, DefaultTemplateState_)
        End If
        currentNode.Expand()
    End Sub

    Private Sub AddFolderNode(ByVal directoryValue As String, _
    ByVal parentNode As TreeNode, ByVal NodeText As String)
        Dim folderNode As TreeNode = _
        parentNode.Nodes.Add(directoryValue, NodeText, imgFolder, imgFolder)

        ' Only an existing directory is scanned, so a missing folder never raises an exception
        ' here.
        If (System.IO.Directory.Exists(directoryValue)) Then
            PopulateFolderNode(directoryValue, folderNode)
            LoadTemplateNodes(directoryValue, folderNode)
        End If
    End Sub

    Private Sub LoadUserTemplates()
        ' The user root is found by its position, since the configured user folder path may be empty.
        Dim currentNode As TreeNode = tvDocs_.Nodes(UserNodePos)
        currentNode.Nodes.Clear()


        ' A missing or blank user folder leaves the User root empty instead of failing.
        If (System.IO.Directory.Exists(UserTemplateLoc_)) Then
            PopulateFolderNode(UserTemplateLoc_, currentNode)
            LoadTemplateNodes(UserTemplateLoc_, currentNode)
        End If

        currentNode.Expand()
    End Sub

    ''' <summary>
    ''' Adds one node per stored document of the purchase, fetched by 1-based index from 1 to Count;
    ''' with no documents the loop does not run and the root stays empty.
    ''' </summary>
    Private Sub LoadFileTemplates()
        Dim Doc As ElbeZa.HUD.BO.Document = Nothing
        Dim currentNode As TreeNode = tvDocs_.Nodes(FileNodePos)
        currentNode.Nodes.Clear()
        Doc = Nothing

        Dim iEnd As Integer = ParentBO_.Documents.Count()
        For iStep As Integer = 1 To iEnd
            Doc = ParentBO_.Documents.GetDocumentByIndex(iStep)
            AddFileTempNode(Doc, TemplateNode.TemplateGroupType.File, currentNode)
        Next

        currentNode.Expand()
    End Sub


    ''' <summary>
    ''' Depth-first scan: each subfolder becomes a node keyed by its full path and captioned by its
    ''' own name, then receives its subfolders and its .rtf files. An UnauthorizedAccessException
    ''' adds an "Access Denied" child; any other exception propagates to the caller.
    ''' </summary>
    Private Sub PopulateFolderNode(ByVal directoryValue As String, _
    ByVal parentNode As TreeNode)

        Try
            Dim strFolders() As String = _
            System.IO.Directory.GetDirectories(directoryValue)
            ' Find and add all the folders.
            Dim strTemp As String = ""
            Dim folderNode As TreeNode = Nothing
            If (strFolders.Length > 0) Then
                For Each strFolder As String In strFolders
                    strTemp = IO.Path.GetFileName(strFolder)
                    ' Added without an image key, so these nodes use the tree's default image
                    ' rather than the folder image.
                    folderNode = parentNode.Nodes.Add(strFolder, strTemp)

                    ' Find and add their sub-folders.
                    PopulateFolderNode(strFolder, folderNode)

                    ' Find and add their templates.
                    LoadTemplateNodes(strFolder, folderNode)
                Next
            End If
        Catch excpt As UnauthorizedAccessException
            parentNode.Nodes.Add("Access Denied")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the .rtf files directly inside one folder and adds each as a template node captioned
    ''' by its file name without extension.
    ''' </summary>
    Private Sub LoadTemplateNodes(ByVal directoryValue As String, _
    ByVal parentNode As TreeNode)

        Dim strTemp As String = ""
        Dim FileExt As String = "rtf"
        Dim strFiles() As String = _
           System.IO.Directory.GetFiles(directoryValue, _
           "*." & FileExt, IO.SearchOption.TopDirectoryOnly)

        If (strFiles.Length > 0) Then
            For Each strFile As String In strFiles
                strTemp = IO.Path.GetFileName(strFile)
                ' Removes the extension plus its dot, e.g. "Letter.rtf" has length 10, minus 3
                ' minus 1 leaves 6 characters, "Letter".
                strTemp = strTemp.Substring(0, strTemp.Length - FileExt.Length - 1)

                Dim GrpType As TemplateNode.TemplateGroupType

                ' The group comes from the root caption at the start of the tree path, e.g. "User
                ' Templates\Sub" gives User. The exception is raised only when the path starts
                ' with none of the three captions.
                If parentNode.FullPath.StartsWith(SysNodeText) Then
                    GrpType = TemplateNode.TemplateGroupType.System
                ElseIf parentNode.FullPath.StartsWith(UserNodeText) Then
                    GrpType = TemplateNode.TemplateGroupType.User
                ElseIf parentNode.FullPath.StartsWith(FileNodeText) Then
                    GrpType = TemplateNode.TemplateGroupType.File
                Else
                    Throw New Exception("Invalid template group.")
                End If

                AddTemplateNode(strTemp, strFile, GrpType, parentNode)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Keys the node by the file's full path so SelectNode and SelectLastNode can find it; the
    ''' tooltip shows the tree path, and the caption, tree path, file path and group go into the
    ''' TemplateNode tag that selection, save and delete read.
    ''' </summary>
    Private Function AddTemplateNode(ByVal NodeText As String, ByVal TemplateFullPath As String, ByVal TempGrp As TemplateNode.TemplateGroupType, ByVal parentNode As TreeNode) As TreeNode
        Dim tmpNode As TreeNode = Nothing
        Dim TempNode As TemplateNode = Nothing

        tmpNode = parentNode.Nodes.Add(TemplateFullPath, NodeText, imgRTF, imgRTF)
        tmpNode.ToolTipText = tmpNode.FullPath
        TempNode = New TemplateNode(NodeText, tmpNode.FullPath, TemplateFullPath, TempGrp)
        tmpNode.Tag = TempNode
        Return tmpNode
    End Function

    ''' <summary>
    ''' Keys the node by the document key, so SelectNode(DocKey) after a save finds it; the tooltip
    ''' and the stored paths come from the document's recorded template path, linking it to its
    ''' source template.
    ''' </summary>
    Private Function AddFileTempNode(ByVal Doc As ElbeZa.HUD.BO.Document, ByVal TempGrp As TemplateNode.TemplateGroupType, ByVal parentNode As TreeNode) As TreeNode
        Dim tmpNode As TreeNode = Nothing
        Dim TempNode As TemplateNode = Nothing

        tmpNode = parentNode.Nodes.Add(Doc.DocKey.ToString(), Doc.ShowName, imgRTF, imgRTF)
        tmpNode.ToolTipText = Doc.TemplateShowPath
        TempNode = New TemplateNode(Doc.DocKey, Doc.ShowName, Doc.TemplateShowPath, Doc.TemplateFullPath, TempGrp)
        tmpNode.Tag = TempNode
        Return tmpNode
    End Function

    ''' <summary>
    ''' Replaces the viewer with a fresh, disabled, empty one and clears the changed flag, so the
    ''' next load starts from a blank state.
    ''' </summary>
    Private Sub ClearTemplateView()

        If (Not templateViewer_ Is Nothing) Then
            InitViewer()
            With templateViewer_
                .Enabled = False
                .LoadTemplate("")
                mbDataChanged_ = False
            End With
        End If

    End Sub

    ''' <summary>
    ''' Disables every document action first and then enables only those the node supports. A folder
    ''' node enables New only under the User root. A stored document loads its saved data; a system
    ''' or user template may be redirected to an existing stored copy, and otherwise loads from its
    ''' file and enables Edit. Export actions also require the viewer to report a licensed status.
    ''' </summary>
    Private Sub LoadSelectingNodeTemplate(ByVal SelectingNode As TreeNode, ByVal CheckTemplateInFile As Boolean)
        Dim bLoadFromFile As Boolean = False
        Dim TmpDoc As ElbeZa.HUD.BO.Document = Nothing

        With tsTempViewer_
            .Items.Item(MnuPrint).Enabled = False
            .Items.Item(MnuSave).Enabled = False
            .Items.Item(MnuRemove).Enabled = False
            .Items.Item(MnuPDF).Enabled = False
            .Items.Item(MnuEmailPDF).Enabled = False
            .Items.Item(MnuRtf).Enabled = False
        End With
        tsEdit_.Enabled = False
        tsNew_.Enabled = False

        If Not SelectingNode Is Nothing Then

            If (SelectingNode.Tag Is Nothing) Then
                If SelectingNode.FullPath.StartsWith(UserNodeText) Then
                    tsNew_.Enabled = True
                End If
            ElseIf TypeOf (SelectingNode.Tag) Is TemplateNode Then
                Dim tmpNode As TemplateNode = CType(SelectingNode.Tag, TemplateNode)

                If tmpNode.ParentGroup = TemplateNode.TemplateGroupType.File Then
                    bLoadFromFile = True
                Else
                    If CheckTemplateInFile Then
                        ' A stored document with the same name and tree path counts as an existing
                        ' copy; the question defaults to No.
                        If (ParentBO_.Documents.IsDocumentExist(tmpNode.ShowName, tmpNode.TemplateShowPath)) Then
                            Dim Msg As String = "Template allready exist in file. Do you want to load from file?"
                            If MessageBox.Show(Msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                                bLoadFromFile = True
                                TmpDoc = ParentBO_.Documents.GetDocument(tmpNode.ShowName, tmpNode.TemplateShowPath)
                                If Not TmpDoc Is Nothing Then
                                    ' Selecting the stored node fires AfterSelect again, and that
                                    ' nested call loads the document, so this call stops here.
                                    SelectNode(TmpDoc.DocKey.ToString())
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If

                ' Read once and used by both loading branches.
                Dim bTemplateTypeLicensed As Boolean = (templateViewer_.licenseStatus() = clsMain.HUDModStatus.LICENSED)

                Try
                    If (bLoadFromFile = True) Then
                        ' Reached for File Docs nodes, and for templates whose stored copy the
                        ' user chose; Remove is enabled only on this path.
                        Dim Data As String = ParentBO_.Documents.GetDocumentData(tmpNode.ShowName, tmpNode.TemplateShowPath)
                        templateViewer_.LoadTemplate(tmpNode.ShowName, Data)
                        With tsTempViewer_
                            .Items.Item(MnuPrint).Enabled = True
                            .Items.Item(MnuRemove).Enabled = True
                            .Items.Item(MnuSave).Enabled = True
                            .Items.Item(MnuPDF).Enabled = bTemplateTypeLicensed
                            .Items.Item(MnuEmailPDF).Enabled = bTemplateTypeLicensed
                            .Items.Item(MnuRtf).Enabled = bTemplateTypeLicensed

                        End With
                        templateViewer_.Enabled = True
                    End If
                Catch Exp As Exception
                    ' A failing stored document shows its error and leaves the viewer and actions
                    ' disabled; a failing template silently falls back to loading its file below.
                    If tmpNode.ParentGroup = TemplateNode.TemplateGroupType.File Then
                        MessageBox.Show(Exp.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        bLoadFromFile = False
                    End If
                End Try

                ' Template files get Edit but not Remove, since Remove applies only to stored
                ' documents.
                If (bLoadFromFile = False) Then
                    templateViewer_.LoadTemplate(tmpNode.TemplateFullPath)
                    templateViewer_.Enabled = True
                    With tsTempViewer_
                        .Items.Item(MnuPrint).Enabled = True
                        .Items.Item(MnuSave).Enabled = True
                        .Items.Item(MnuPDF).Enabled = bTemplateTypeLicensed
                        .Items.Item(MnuEmailPDF).Enabled = bTemplateTypeLicensed
                        .Items.Item(MnuRtf).Enabled = bTemplateTypeLicensed
                    End With
                    tsEdit_.Enabled = True
                End If
            End If
        End If
        ' Cleared last so that loading content does not count as an unsaved change.
        mbDataChanged_ = False
    End Sub

    ''' <summary>
    ''' Prompts only when the flag is set; Cancel is the default button. Yes saves, and SaveChanges
    ''' may itself set Cancel; No discards by clearing the flag; Cancel sets Cancel so the caller
    ''' aborts its action.
    ''' </summary>
    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)

        If (DataChanged()) Then

            Dim iResult As DialogResult = DialogResult.Cancel
            Dim Msg As String = "Template data has changed. Do you want to save this template with file?"
            iResult = MessageBox.Show(Msg, "Save Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
            Select Case iResult
                Case Windows.Forms.DialogResult.Yes
                    SaveChanges(Cancel)
                Case Windows.Forms.DialogResult.No
                    mbDataChanged_ = False
                Case Windows.Forms.DialogResult.Cancel
                    Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Stores the viewer's content for the selected node. A stored document is overwritten under
    ''' its own name and paths; a template is saved as a new stored document under a name from
    ''' GetFileTempName, after which File Docs is rebuilt and the new node selected. A blank name
    ''' sets Cancel and returns without the confirmation message. Any exception sets Cancel and is
    ''' rethrown to the caller.
    ''' </summary>
    Public Sub SaveChanges(ByRef Cancel As Boolean)

        Try
            If (Not SelectedNode_ Is Nothing) Then
                If (Not SelectedNode_.Tag Is Nothing) Then
                    If (TypeOf (SelectedNode_.Tag) Is TemplateNode) Then
                        Dim SelectedTemp As TemplateNode = CType(SelectedNode_.Tag, TemplateNode)

                        Dim TempData As String = ""

                        If SelectedTemp.ParentGroup = TemplateNode.TemplateGroupType.File Then
                            TempData = templateViewer_.TemplateData
                            ParentBO_.Documents.SaveDocumentDataToCache(SelectedTemp.ShowName, TempData, SelectedTemp.TemplateShowPath, SelectedTemp.TemplateFullPath)
                        Else
                            Dim NewFileTempName As String = GetFileTempName(SelectedTemp.ShowName, SelectedTemp.TemplateShowPath)
                            If NewFileTempName.Trim.Length > 0 Then
                                TempData = templateViewer_.TemplateData
                                Dim DocKey As String = ""
                                DocKey = ParentBO_.Documents.SaveDocumentDataToCache(NewFileTempName, TempData, SelectedTemp.TemplateShowPath, SelectedTemp.TemplateFullPath)
                                ' Cleared before reselection, because the SelectNode below raises
                                ' BeforeSelect, which would otherwise ask to save again.
                                mbDataChanged_ = False
                                LoadFileTemplates()
                                SelectNode(DocKey)
                            Else
                                Cancel = True
                                Exit Sub
                            End If
                        End If

                        Dim message As String = "Prepared document is now saved with the case file and is available under ""File Docs"" list." & vbCrLf & "To make future changes on this document for this case, access it from ""File Docs"" list."
                        MessageBox.Show(message)
                    End If
                End If
            End If
            ' Also reached when the selected node is a folder, in which case nothing is saved but
            ' the flag is still cleared.
            mbDataChanged_ = False
        Catch exp As Exception
            Cancel = True
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Loops until a usable name or a refusal. A free name is returned as is; for a taken name, Yes
    ''' returns it to overwrite, Cancel or a blank entry returns blank, and No asks for another name
    ''' and checks it again. E.g. "Letter" is taken, No, enter "Letter2", which is free, so
    ''' "Letter2" is returned.
    ''' </summary>
    Private Function GetFileTempName(ByVal SuggestedName As String, ByVal TemplateShowPath As String) As String
        Dim Result As String = ""
        Dim Msg As String = ""
        Dim ReturnVal As DialogResult = DialogResult.Cancel
        Dim bDataExist As Boolean = False
        Dim DocKey As String = ""

        While True
            bDataExist = ParentBO_.Documents.IsDocumentExist(SuggestedName, TemplateShowPath)
            If bDataExist = True Then
                Msg = SuggestedName & " name already exist. Do you want to Overwrite it?"
                ReturnVal = MessageBox.Show(Msg, "Save Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                If ReturnVal = Windows.Forms.DialogResult.Yes Then
                    Result = SuggestedName
                    Exit While
                ElseIf ReturnVal = Windows.Forms.DialogResult.Cancel Then
                    Exit While
                Else
                    SuggestedName = InputBox("Enter Document Name", "Document Name")
                    If (SuggestedName.Trim().Length = 0) Then
                        Exit While
                    End If
                End If
            Else
                Result = SuggestedName
                Exit While
            End If
        End While

        Return Result
    End Function

    ''' <summary>
    ''' Acts only on stored documents and asks first, defaulting to No. After deleting by key, it
    ''' resets the viewer, disables the actions through a load of no node, and rebuilds File Docs.
    ''' </summary>
    Private Sub DeleteSelectedFileNode(ByVal NodeToRemove As TreeNode)
        If (Not NodeToRemove Is Nothing) Then
            If (Not NodeToRemove.Tag Is Nothing) Then
                If (TypeOf (NodeToRemove.Tag) Is TemplateNode) Then
                    Dim SelectedTemp As TemplateNode = CType(NodeToRemove.Tag, TemplateNode)
                    If SelectedTemp.ParentGroup = TemplateNode.TemplateGroupType.File Then
                        Dim Msg As String = "Delete Selected saved document from file?"
                        If MessageBox.Show(Msg, "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            ParentBO_.Documents.DeleteDocumentData(SelectedTemp.KeyID)
                            ClearTemplateView()
                            LoadSelectingNodeTemplate(Nothing, True)
                            LoadFileTemplates()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick an existing .rtf file; returns its full path, or blank when the dialog is
    ''' cancelled.
    ''' </summary>
    Private Function GetNewTemplateName() As String
        Dim Result As String = ""
        Dim Location As String = ""
        Dim ofd As New OpenFileDialog
        Dim DResult As DialogResult
        With ofd
            .DefaultExt = "rtf"
            .Filter = "Rich Text format (*.rtf)|*.rtf"
            .RestoreDirectory = True
            .Title = "Select Template"
            .CheckFileExists = True
            DResult = .ShowDialog()
            If DResult = Windows.Forms.DialogResult.OK Then
                Result = .FileName
            End If
        End With

        Return Result
    End Function

#End Region

#Region " Events "

#Region " Treeview Events "
    ''' <summary>
    ''' Records the node before loading so later save and edit act on it; the viewer is cleared
    ''' first so a failed load leaves it blank and disabled.
    ''' </summary>
    Private Sub tvDocs__AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvDocs_.AfterSelect
        Try
            If Not e.Node Is Nothing Then

                SelectedNode_ = e.Node
                ClearTemplateView()
                LoadSelectingNodeTemplate(e.Node, True)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Unsaved changes are handled before the selection moves; Cancel or an exception from saving
    ''' keeps the current node selected.
    ''' </summary>
    Private Sub tvDocs__BeforeSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvDocs_.BeforeSelect
        Dim Cancel As Boolean = False
        Try
            AskForSaveChanges(Cancel)
            If Cancel = True Then
                e.Cancel = True
            End If
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The right-click menu offers Open Folder only on the User root, found by its key, and Remove
    ''' only on stored documents. Both items are hidden first so only the relevant one shows.
    ''' </summary>
    Private Sub tvDocs__NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvDocs_.NodeMouseClick


        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            TSMIOpenFolder_.Visible = False
            TSMIRemoveDoc_.Visible = False

            If e.Node.Tag Is Nothing AndAlso e.Node.Equals(tvDocs_.Nodes(UserTemplateLoc_)) Then
                TSMIOpenFolder_.Visible = True
                ContextMenuRS.Show(tvDocs_, e.Location)
            End If

            If (Not e.Node.Tag Is Nothing) Then
                If (TypeOf (e.Node.Tag) Is TemplateNode) Then
                    Dim SelectedTemp As TemplateNode = CType(e.Node.Tag, TemplateNode)
                    If SelectedTemp.ParentGroup = TemplateNode.TemplateGroupType.File Then
                        ' Remembered here because the context menu's Remove handler runs later and
                        ' a right-click does not select the node.
                        NodeToRemove_ = e.Node
                        TSMIRemoveDoc_.Visible = True
                        ContextMenuRS.Show(tvDocs_, e.Location)
                    End If
                End If
            End If

        End If

    End Sub

#End Region

#Region " Toolstrip and Button Events "
    ''' <summary>
    ''' After the save prompt the tree is rebuilt, which restores the previous selection, and then
    ''' the System root is selected.
    ''' </summary>
    Private Sub tsRefreshTree__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsRefreshTree_.Click
        Try

            Dim Cancel As Boolean = False
            AskForSaveChanges(Cancel)
            If Cancel = False Then
                LoadTreeView()
                SelectNode(SystemTemplateFolder)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies a chosen .rtf file into the disk folder that matches the selected User folder node,
    ''' then reloads the user group and selects the copy. Nothing is copied when the user folder is
    ''' blank or the dialog is cancelled.
    ''' </summary>
    Private Sub tsNew__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsNew_.Click
        Try
            If (Not SelectedNode_.FullPath.StartsWith(UserNodeText)) Then
                Throw New Exception("Please select the folder which is part of user folder and then click the button.")
            End If
            Dim fullFileName As String = GetNewTemplateName()

            If (fullFileName.Trim().Length > 0) Then
                Dim fInfo As New IO.FileInfo(fullFileName)
                Dim baseFolder As String = UserTemplateLoc_

                If (baseFolder.Trim().Length > 0) Then
                    If (Not baseFolder.EndsWith("\")) Then
                        baseFolder = baseFolder.Trim() & "\"
                    End If

                    Dim tempDir As String = SelectedNode_.FullPath

                    ' Turns the tree path into a disk path, relying on folder captions matching
                    ' folder names. E.g. with base C:\Tpl and node "User Templates\Letters", the
                    ' rest "\Letters" drops its leading separator, giving C:\Tpl\Letters\; the
                    ' root itself maps to C:\Tpl\.
                    tempDir = tempDir.Substring(UserNodeText.Length())

                    If (tempDir.Length() = 0) Then
                        tempDir = baseFolder
                    Else
                        tempDir = baseFolder + tempDir.Substring(1)
                    End If

                    If (Not tempDir.EndsWith("\")) Then
                        tempDir = tempDir & "\"
                    End If

                    Dim destFileName As String = tempDir & fInfo.Name
                    Dim destFInfo As New IO.FileInfo(destFileName)
                    Dim copyFile As Boolean = True

                    If (destFInfo.Exists()) Then
                        ' Refusing to overwrite skips the copy, but the tree still reloads and the
                        ' existing file is selected.
                        If (MessageBox.Show(" File already exists. Do you want to overwrite?", "Add Template", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No) Then
                            copyFile = False
                        End If
                    End If

                    If (copyFile) Then
                        fInfo.CopyTo(destFileName, True)
                    End If

                    LoadUserTemplates()
                    SelectNode(destFileName)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Edits only system or user templates, after the save prompt and a confirmation defaulting to
    ''' No. The designer opens with the template path and the user folder; when it closes, the user
    ''' group is reloaded and the designer's NewTemplateName is selected before the dialog is
    ''' disposed.
    ''' </summary>
    Private Sub tsEdit__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEdit_.Click
        Try
            If (SelectedNode_ Is Nothing) Then
                Exit Sub
            End If
            If (SelectedNode_.Tag Is Nothing) Then
                Exit Sub
            End If
            If (Not TypeOf (SelectedNode_.Tag) Is TemplateNode) Then
                Exit Sub
            End If

            Dim SelectedTemp As TemplateNode = CType(SelectedNode_.Tag, TemplateNode)

            If SelectedTemp.ParentGroup <> TemplateNode.TemplateGroupType.File Then
                Dim Cancel As Boolean = False
                AskForSaveChanges(Cancel)
                If Cancel = False Then
                    Dim Msg As String = ""
                    Dim ReturnVal As DialogResult = DialogResult.No

                    Msg = "Are you sure you want to edit the base template?" & vbCrLf & _
                    "To just edit a prepared document for this case only," & vbCrLf & _
                    "you should not edit base templates. Continue?"
                    ReturnVal = MessageBox.Show(Msg, "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If ReturnVal = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                    Dim myDialog As frmTemplateDesigner = Nothing
                    myDialog = New frmTemplateDesigner(SelectedTemp.TemplateFullPath, UserTemplateLoc_)

                    With myDialog
                        .ShowDialog()
                        LoadUserTemplates()
                        SelectNode(.NewTemplateName)
                        .Dispose()
                    End With

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " Template Viewer Events "
    ''' <summary>
    ''' Dispatches on the clicked item's Name; each action shows its own errors, and the wait cursor
    ''' is reset in Finally blocks.
    ''' </summary>
    Private Sub tsTempViewer__ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles tsTempViewer_.ItemClicked
        Dim Key As String = e.ClickedItem.Name

        If Key = MnuPrint Then
            Try
                templateViewer_.Print()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        ElseIf Key = MnuSave Then
            Try
                ' The Cancel result is not read here. After a template save, SaveChanges has
                ' already selected the new stored document, so this reload shows that document and
                ' refreshes the toolstrip state.
                SaveChanges(False)
                LoadSelectingNodeTemplate(SelectedNode_, True)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        ElseIf Key = MnuRemove Then
            Try
                DeleteSelectedFileNode(SelectedNode_)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        ElseIf Key = MnuClose Then
            Try
                Dim Cancel As Boolean = False
                AskForSaveChanges(Cancel)
                If Cancel = False Then
                    ' Selecting the System root leaves no document loaded, because a root node has
                    ' no tag.
                    SelectNode(SystemTemplateFolder)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        ElseIf Key = MnuSpellCheck Then
            Try
                Cursor.Current = Cursors.WaitCursor
                templateViewer_.StartSpellCheck()
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Cursor.Current = Cursors.Default
            End Try
        ElseIf Key = MnuFindReplace Then
            Try
                Cursor.Current = Cursors.WaitCursor
                templateViewer_.StartFindReplace()
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Cursor.Current = Cursors.Default
            End Try
        ElseIf Key = MnuPDF Then
            Try
                Dim strFilePath As String = ""
                ' Asks for a PDF target starting in the default files folder; a blank answer means
                ' the user cancelled.
                strFilePath = Common.GetFileName(Common.ExternalFileType.PDF, moDataProvider_.CaseManager().DefaultSettingsBO.DefaultHudFilesFolder)
                If (strFilePath.Trim.Length > 0) Then
                    Cursor.Current = Cursors.WaitCursor
                    templateViewer_.SaveAsPDF(strFilePath)
                    MessageBox.Show(strFilePath & " created successfully.")
                End If
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Cursor.Current = Cursors.Default
            End Try
        ElseIf Key = MnuEmailPDF Then
            Try

                ' Without valid email settings the user may open the settings dialog, and the
                ' action ends without creating a PDF.
                If Main.IsEmailSettingsValid = False Then
                    Dim strEmailSettings As String = ""
                    strEmailSettings = "You Email settings are not complete. Do you want to setup now?"
                    If (MessageBox.Show(strEmailSettings, "Email Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes) Then
                        Main.ShowDefaultSettings()
                    End If
                    Exit Sub
                End If

                Dim strFilePath As String = ""

                strFilePath = Common.GetFileName(Common.ExternalFileType.PDF, moDataProvider_.CaseManager().DefaultSettingsBO.DefaultHudFilesFolder)
                If (strFilePath.Trim.Length > 0) Then
                    Cursor.Current = Cursors.WaitCursor
                    templateViewer_.SaveAsPDF(strFilePath)
                    ' The mail dialog opens only once the PDF exists on disk and receives its
                    ' path.
                    If System.IO.File.Exists(strFilePath) Then
                        Dim frmMail As Email.Email = Nothing
                        frmMail = New Email.Email(strFilePath)

                        frmMail.ShowDialog()
                        frmMail.Dispose()
                    End If
                End If
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Cursor.Current = Cursors.Default
            End Try
        ElseIf Key = MnuRtf Then
            Try
                Dim strFilePath As String = ""
                ' Same flow as the PDF export, saving as RTF instead.
                strFilePath = Common.GetFileName(Common.ExternalFileType.RTF, moDataProvider_.CaseManager().DefaultSettingsBO.DefaultHudFilesFolder)
                If (strFilePath.Trim.Length > 0) Then
                    Cursor.Current = Cursors.WaitCursor
                    templateViewer_.SaveAsRTF(strFilePath)
                    MessageBox.Show(strFilePath & " created successfully.")
                End If
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Cursor.Current = Cursors.Default
            End Try
        ElseIf (Key = mnuHelp) Then
            Try
                Cursor.Current = Cursors.WaitCursor
                ElbeZa.Utility.OnHelp("101")
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Cursor.Current = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Consumed by AskForSaveChanges before the next selection change, refresh or close.
    ''' </summary>
    Private Sub templateViewer__OnDataChanged() Handles templateViewer_.OnDataChanged
        mbDataChanged_ = True
    End Sub

    ''' <summary>
    ''' Kept so the next viewer InitViewer creates opens at the same zoom.
    ''' </summary>
    Private Sub templateViewer__OnZoomChanged(ByVal NewFactor As Integer) Handles templateViewer_.OnZoomChanged
        ZoomFactor_ = NewFactor
    End Sub
#End Region

#Region " Context Menu "

    ''' <summary>
    ''' Opens the user template folder in the shell; a blank setting does nothing and a missing
    ''' folder shows an error.
    ''' </summary>
    Private Sub TSMIOpenFolder__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIOpenFolder_.Click
        Try

            Dim strFolderPath As String = UserTemplateLoc_
            If (strFolderPath.Trim.Length > 0) Then
                If (System.IO.Directory.Exists(strFolderPath.Trim())) Then
                    System.Diagnostics.Process.Start(strFolderPath)
                Else
                    MessageBox.Show("Specified data folder does not exist.", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the node remembered at right-click time, not the current selection.
    ''' </summary>
    Private Sub TSMIRemoveDoc__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIRemoveDoc_.Click
        Try
            DeleteSelectedFileNode(NodeToRemove_)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#End Region

End Class
