' Shows a document plugin: a navigation tree with three roots beside a rich-text viewer that has
' its own toolbar. The roots hold the system template folders under the application's Templates
' folder, the user template folder named in the case's default settings, and documents already
' saved with the case. Selecting a node first fires BeforeSelect, which offers to save unsaved
' edits, then AfterSelect, which rebuilds the viewer and loads either a template file from disk or
' a saved document's data from the case manager. Saving a template stores the viewer's text among
' the case documents under a chosen name, so it then appears under File Docs. All handlers share
' SelectedNode_, the DataChanged flag and the Manager_ taken in RefreshPlugin, and the viewer,
' both toolbars and the tree must exist before LoadTreeView runs.
Option Explicit On
Option Strict On

Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data
Imports System.Windows.Forms
Imports ElbeZa.Registrar
Imports ElbeZa.View

''' <summary>
''' A plugin whose GetWidget returns the viewer's container and whose GetPluginNavigator returns the
''' panel holding the tree and its toolbar.
''' </summary>
Public Class EzDocs
    Inherits Plugin

#Region " Local Data "
    ''' <summary>
    ''' These root texts are also prefixes of every node's FullPath. LoadTemplateNodes,
    ''' LoadSelectingNodeTemplate and AddNewTemplate match against them to decide which group a node
    ''' belongs to, so changing one changes how its whole subtree is treated.
    ''' </summary>
    Const SysNodeText As String = "System Templates"
    Const UserNodeText As String = "User Templates"
    Const FileNodeText As String = "File Docs"

    ''' <summary>
    ''' Name of the sample folder under the system Templates folder, also used as that folder node's
    ''' text.
    ''' </summary>
    Const SAMPLE_FOLDER As String = "Sample Forms"

    '----------extended for imgElements
    Const imgFolder As String = "Folder"
    ''' <summary>
    ''' Keys into imgLTree_. LoadTreeView registers each image under these names and nodes refer to
    ''' their images by key.
    ''' </summary>
    Const imgRTF As String = "RTF"
    Const imgST As String = "ST"
    Const imgUT As String = "UT"
    Const imgFT As String = "FT"

    '----------toolstripItem values-----
    Const MnuRefresh As String = "Refresh"
    ''' <summary>
    ''' Names given to the tree toolbar items. tsTree__ItemClicked dispatches on ClickedItem.Name,
    ''' and Items(name) lookups enable or disable them, so names must be unique within the strip.
    ''' </summary>
    Const MnuNew As String = "New"
    Const MnuEdit As String = "Edit"

    '--------Context menu item values------
    Const MnuOpenFolder As String = "OpenFolder"
    ''' <summary>
    ''' Context menu item names. NodeMouseClick toggles their visibility by name.
    ''' </summary>
    Const MnuRemoveDoc As String = "RemoveDoc"

    ''' <summary>
    ''' Viewer toolbar item names. LoadSelectingNodeTemplate enables or disables these by name for
    ''' each kind of node.
    ''' </summary>
    Const MnuPrint As String = "Print"
    Const MnuSave As String = "Save"
    Const MnuRemove As String = "Remove"
    Const MnuClose As String = "Close"

    Const MnuSpellCheck As String = "SpellCheck"
    Const MnuFindReplace As String = "FindReplace"

    ''' <summary>
    ''' The three export items; unlike the others, their names differ from the text they display.
    ''' </summary>
    Const MnuPDF As String = "mnuPDF"
    Const MnuEmailPDF As String = "mnuEmailPDF"
    Const MnuRtf As String = "mnuRtf"
   
    Const mnuHelp As String = "mnuHelp"
    Const mnuFormList As String = "mnuFormList"


    ''' <summary>
    ''' The view whose Container is the plugin's widget. Its grid toolbar is hidden and its
    ''' PanelGrid hosts tsTempViewer_ and the template viewer.
    ''' </summary>
    Private DocView_ As View
    ''' <summary>
    ''' Returned by GetPluginNavigator; it holds tsTree_ docked at the top and tvDocs_ filling the
    ''' rest.
    ''' </summary>
    Public navigationContainer_ As Panel

    ''' <summary>
    ''' Taken from the data provider on every RefreshPlugin. It supplies the case documents and the
    ''' default settings.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Stays Nothing until the first StartPlugin. RefreshPlugin does nothing while it is Nothing.
    ''' </summary>
    Private moDataProvider_ As IDataProvider

    Private WithEvents tvDocs_ As TreeView
    Private WithEvents tsTree_ As ToolStrip
    Private WithEvents imgLTree_ As ImageList
    Private WithEvents ContextMenuRS_ As ContextMenuStrip

    ''' <summary>
    ''' InitViewer replaces both of these on every rebuild. Because they are WithEvents, assigning
    ''' the new instances moves the OnDataChanged and ItemClicked handlers onto them.
    ''' </summary>
    Private WithEvents templateViewer_ As ucTemplateViewer
    Private WithEvents tsTempViewer_ As ToolStrip

    ''' <summary>
    ''' Indexes of the three roots, recorded by LoadTreeView in the order they are added. The system
    ''' and file loaders find their roots by index, while the user root is found by its key.
    ''' </summary>
    Private SystemNodePos As Int32
    Private UserNodePos As Int32
    Private FileNodePos As Int32

    ''' <summary>
    ''' User template folder read from the default settings on each LoadTreeView. It is also the key
    ''' of the user root node.
    ''' </summary>
    Private UserTemplateLoc_ As String = ""
    ''' <summary>
    ''' Subfolder of the system Templates folder shown as the first system folder node. A blank
    ''' value skips that node.
    ''' </summary>
    Private DefaultTemplateState_ As String = "NJ Forms"
    ''' <summary>
    ''' Node last selected, set in AfterSelect. Save, edit and add act on it, and SelectLastNode
    ''' uses its Tag to find it again after a reload.
    ''' </summary>
    Private SelectedNode_ As TreeNode = Nothing
    ''' <summary>
    ''' The node that was right-clicked for Remove Document, kept apart from SelectedNode_ so the
    ''' menu acts on the node clicked.
    ''' </summary>
    Private NodeToRemove_ As TreeNode = Nothing
    ''' <summary>
    ''' Set by the viewer's OnDataChanged. It is cleared after every load, save or declined save,
    ''' and drives the save prompts.
    ''' </summary>
    Private mbDataChanged_ As Boolean = False
    ''' <summary>
    ''' Zoom passed to every new viewer that InitViewer creates.
    ''' </summary>
    Private ZoomFactor_ As Int32 = 100

#End Region

    ''' <summary>
    ''' Builds only the outer view and the navigation panel. The tree and viewer wait for
    ''' RefreshPlugin, once a data provider exists.
    ''' </summary>
    Public Overrides Function InitPlugin(ByVal data As Object) As Integer

        'Set the  Image  
        imageId_ = "imgReport"

        DocView_ = New View(False)
        With DocView_
            .GridTitle = ""
            .GridToolStrip.Hide()
        End With

        navigationContainer_ = New Panel()

        ' Lets host dirty checks reach OnMessageCall.
        AddHandler OnMessage, AddressOf OnMessageCall

    End Function

    ''' <summary>
    ''' Adds this plugin to the explorer plugin's children when the explorer is registered;
    ''' otherwise the plugin stays unattached.
    ''' </summary>
    Public Overrides Function associate() As Integer

        'Add this  to the list of plugins the Explorer provides.
        Dim loExplorerPlugin As Plugin = Registrar.Instance().GetPlugin("ElbeZa.CIS.Explorer")
        If Not loExplorerPlugin Is Nothing Then
            loExplorerPlugin.Childs.Add(Me)
        End If

    End Function

    Public Overrides Function GetWidget() As Control
        Return DocView_.Container
    End Function

    Public Overrides Function GetPluginNavigator() As Control
        Return navigationContainer_
    End Function

    ''' <summary>
    ''' On the first start only, fetches the data provider and sends an "Ask4DocsUpdate" message to
    ''' the application plugin. Every start then refreshes the plugin.
    ''' </summary>
    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
            ' to fetch case info file dockey from cis
            Dim loApplicationPlugin As Plugin = Registrar.Instance().GetPlugin("ElbeZa.CIS.Application")
            Dim loDocItem As New Item("Ask4DocsUpdate", "Ask4DocsUpdate")
            loDocItem.Tag = "Ask4DocsUpdate"
            loApplicationPlugin.SendMessage("Ask4DocsUpdate", loDocItem)

        End If
        RefreshPlugin(Nothing)
    End Function

    Public Overrides Sub RefreshPlugin(ByVal data As Object)
        ' Not yet started: its first start loads the tree of the case as it is then.
        If moDataProvider_ Is Nothing Then Exit Sub
        Manager_ = moDataProvider_.CaseManager
        ' A Nothing viewer means the UI has not been built. The order matters: InitViewer creates
        ' tsTempViewer_ and InitTreeToolStrip creates tsTree_, which LoadSelectingNodeTemplate
        ' touches if LoadTreeView reselects a node, and InitTreeView creates the imgLTree_ that
        ' LoadTreeView fills.
        If templateViewer_ Is Nothing Then
            InitViewer()
            InitTreeToolStrip()
            InitTreeContextMenu()
            InitTreeView()
            LoadTreeView()
        Else
            If RefreshNeeded Then
                ClearTemplateView()
                LoadTreeView()
            Else
                ' Without a reload, the selected node's content is shown again with no "already
                ' exists in file" prompt.
                LoadSelectingNodeTemplate(SelectedNode_, False)
            End If
        End If
        ' The content was just reloaded, so it counts as unchanged.
        DataChanged = False
    End Sub
    ''' <summary>
    ''' Asks only when there are unsaved edits. Yes cancels the stop so the user stays on the edits
    ''' and can save them; No lets the stop go ahead.
    ''' </summary>
    Public Overrides Sub BeforeStopPlugin(ByVal e As ElbeZa.CancelArgs)
        If DataChanged Then
            Dim loResult As DialogResult = MessageBox.Show("To save template changes ""Click YES"".", "Save Changes", MessageBoxButtons.YesNo, _
                                                                        MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

            If loResult = Windows.Forms.DialogResult.Yes Then
                'Cancel the execution of closing the window
                e.Cancel = True
            End If
        End If
    End Sub

    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
    End Function


#Region "Local properties======================================================"
    ''' <summary>
    ''' The setter only assigns the field, so code that writes mbDataChanged_ directly behaves the
    ''' same as code using this property.
    ''' </summary>
    Private Property DataChanged() As Boolean
        Get
            Return mbDataChanged_
        End Get
        Set(ByVal Value As Boolean)
            mbDataChanged_ = Value
        End Set
    End Property


    ''' <summary>
    ''' Appends "Templates" to the startup path and adds a separator only when one is missing:
    ''' "C:\App" gives "C:\App\Templates", and "C:\App\" gives the same result.
    ''' </summary>
    Private ReadOnly Property SystemTemplateFolder() As String
        Get
            Dim lsFolderName As String = ""
            lsFolderName = Application.StartupPath
            If lsFolderName.EndsWith("\") Then
                lsFolderName += "Templates"
            Else
                lsFolderName += "\Templates"
            End If
            Return lsFolderName
        End Get
    End Property
#End Region


#Region "Initialize the User interface"
    ''' <summary>
    ''' Builds the viewer toolbar. Each item's Name is set to its constant so the Items(name)
    ''' lookups elsewhere resolve.
    ''' </summary>
    Private Sub InitTempViewerToolStrip()
        tsTempViewer_ = New ToolStrip

        With tsTempViewer_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With


        Dim loToolStripItem As ToolStripItem
        Dim loToolStripSeparator As ToolStripSeparator

        ' Save, Remove, Print and the three exports start disabled until a document is loaded.
        loToolStripItem = tsTempViewer_.Items.Add(MnuSave, My.Resources.EzDocsRes.imgSave)
        loToolStripItem.Name = MnuSave
        loToolStripItem.Enabled = False

        loToolStripItem = tsTempViewer_.Items.Add(MnuRemove, My.Resources.EzDocsRes.imgDelete)
        loToolStripItem.Name = MnuRemove
        loToolStripItem.Enabled = False

        loToolStripSeparator = New ToolStripSeparator()
        tsTempViewer_.Items.Add(loToolStripSeparator)

        ' Spell check, find/replace and Close are never disabled by this code, even when no
        ' document is loaded.
        loToolStripItem = tsTempViewer_.Items.Add(MnuSpellCheck, My.Resources.EzDocsRes.spellcheck)
        loToolStripItem.Name = MnuSpellCheck

        loToolStripItem = tsTempViewer_.Items.Add(MnuFindReplace, My.Resources.EzDocsRes.find)
        loToolStripItem.Name = MnuFindReplace

        loToolStripSeparator = New ToolStripSeparator()
        tsTempViewer_.Items.Add(loToolStripSeparator)

        loToolStripItem = tsTempViewer_.Items.Add(MnuClose)
        loToolStripItem.Name = MnuClose

        loToolStripSeparator = New ToolStripSeparator()
        tsTempViewer_.Items.Add(loToolStripSeparator)

        loToolStripItem = tsTempViewer_.Items.Add(MnuPrint, Registrar.Instance().GetImage("imgPrint"))
        loToolStripItem.Name = MnuPrint
        loToolStripItem.Enabled = False

        loToolStripItem = tsTempViewer_.Items.Add("Save as PDF", My.Resources.EzDocsRes.pdf)
        loToolStripItem.Name = MnuPDF
        loToolStripItem.Enabled = False

        loToolStripItem = tsTempViewer_.Items.Add("Save as PDF & Email", My.Resources.EzDocsRes.Email)
        loToolStripItem.Name = MnuEmailPDF
        loToolStripItem.Enabled = False

        loToolStripItem = tsTempViewer_.Items.Add("Save as Word", My.Resources.EzDocsRes.word)
        loToolStripItem.Name = MnuRtf
        loToolStripItem.Enabled = False

        loToolStripSeparator = New ToolStripSeparator()
        tsTempViewer_.Items.Add(loToolStripSeparator)

        
        ' Help shows only its image; Form List shows image and text.
        loToolStripItem = tsTempViewer_.Items.Add("Help", Registrar.Instance().GetImage("imgHelp"))
        loToolStripItem.DisplayStyle = ToolStripItemDisplayStyle.Image
        loToolStripItem.Name = mnuHelp

        loToolStripSeparator = New ToolStripSeparator()
        tsTempViewer_.Items.Add(loToolStripSeparator)

        loToolStripItem = tsTempViewer_.Items.Add("Form List", Registrar.Instance().GetImage("ListNumbered"))
        loToolStripItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        loToolStripItem.Name = mnuFormList


        ' Added before InitViewer adds the viewer and brings it to front. The top-docked toolbar
        ' therefore docks first and the fill-docked viewer takes the remaining space.
        DocView_.PanelGrid.Controls.Add(tsTempViewer_)

    End Sub
    ''' <summary>
    ''' Builds the tree toolbar. New and Edit start disabled, and LoadSelectingNodeTemplate enables
    ''' them for user folders and templates respectively.
    ''' </summary>
    Private Sub InitTreeToolStrip()
        tsTree_ = New ToolStrip

        With tsTree_
            .Items.Clear()
            .Dock = DockStyle.Top
        End With

        Dim loToolStripItem As ToolStripItem
        Dim loToolStripSeparator As ToolStripSeparator

        loToolStripItem = tsTree_.Items.Add(MnuRefresh, Registrar.Instance().GetImage("imgRefresh"))
        loToolStripItem.Name = MnuRefresh

        loToolStripSeparator = New ToolStripSeparator()
        tsTree_.Items.Add(loToolStripSeparator)

        loToolStripItem = tsTree_.Items.Add(MnuNew, Registrar.Instance().GetImage("imgAdd"))
        loToolStripItem.Name = MnuNew
        loToolStripItem.Enabled = False

        loToolStripItem = tsTree_.Items.Add(MnuEdit, Registrar.Instance().GetImage("imgEdit"))
        loToolStripItem.Name = MnuEdit
        loToolStripItem.Enabled = False

        navigationContainer_.Controls.Add(tsTree_)

    End Sub
    ''' <summary>
    ''' Both items are hidden or shown per node in NodeMouseClick before the menu is displayed.
    ''' </summary>
    Private Sub InitTreeContextMenu()
        ContextMenuRS_ = New ContextMenuStrip
        Dim menuGoAction As ToolStripMenuItem

        menuGoAction = CType(ContextMenuRS_.Items.Add("Open Folder", Registrar.Instance().GetImage("imgRefresh")), ToolStripMenuItem)
        menuGoAction.Name = MnuOpenFolder


        menuGoAction = CType(ContextMenuRS_.Items.Add("Remove Document", Registrar.Instance().GetImage("imgRefresh")), ToolStripMenuItem)
        menuGoAction.Name = MnuRemoveDoc
    End Sub

    Private Sub InitTreeView()
        tvDocs_ = New TreeView

        With tvDocs_
            .Name = "tvDocs_"
            .Dock = DockStyle.Fill
            ' Keeps the selected node highlighted while focus is in the viewer.
            .HideSelection = False
            .ShowLines = False
            .ShowNodeToolTips = True
        End With
        navigationContainer_.Controls.Add(tvDocs_)
        ' Makes the fill-docked tree dock after the top toolbar, so the toolbar is not covered.
        tvDocs_.BringToFront()

        ' Only configured here; LoadTreeView adds the images on each load.
        imgLTree_ = New ImageList
        With imgLTree_
            .ColorDepth = ColorDepth.Depth8Bit
            .ImageSize = New Size(16, 16)
            .TransparentColor = Color.Transparent
        End With
    End Sub
    ''' <summary>
    ''' Creates a fresh viewer, disposing the previous viewer and toolbar and clearing PanelGrid
    ''' first so old controls do not stay behind.
    ''' </summary>
    Private Sub InitViewer()
        If Not templateViewer_ Is Nothing Then templateViewer_.Dispose()
        If Not tsTempViewer_ Is Nothing Then tsTempViewer_.Dispose()
        templateViewer_ = New ucTemplateViewer(Manager_, ZoomFactor_)
        templateViewer_.Dock = DockStyle.Fill
        With DocView_
            .PanelGrid.Controls.Clear()
            .DetailHeightPercentage = CDbl("0")

            Call InitTempViewerToolStrip()

            .PanelGrid.Controls.Add(templateViewer_)
            templateViewer_.BringToFront()
        End With
    End Sub

#End Region


#Region "Load Tree View======================================================="
    ''' <summary>
    ''' Rebuilds the whole tree. LoadTreeView adds the three roots, fills each one, then tries to
    ''' reselect the previously selected node.
    ''' </summary>
    Private Sub LoadTreeView()
        tvDocs_.Nodes.Clear()
        With imgLTree_.Images
            ' The images are cleared before being added again, so repeated loads do not duplicate
            ' image keys.
            .Clear()
            .Add(imgFolder, My.Resources.EzDocsRes.RedFolder)
            .Add(imgRTF, My.Resources.EzDocsRes.word2)
            .Add(imgST, My.Resources.EzDocsRes.SystemTemplates)
            .Add(imgUT, My.Resources.EzDocsRes.UserTemplates)
            .Add(imgFT, My.Resources.EzDocsRes.FileTemplates)
        End With
      
        tvDocs_.ImageList = imgLTree_


        Dim loNode As TreeNode = Nothing

        ' The system root is keyed by the system Templates path and the user root by the user
        ' folder path; SelectNode(SystemTemplateFolder) and NodeMouseClick rely on those keys. The
        ' File Docs root has no path key and is reached through FileNodePos.
        loNode = tvDocs_.Nodes.Add(SystemTemplateFolder, SysNodeText, imgST, imgST)
        SystemNodePos = loNode.Index

        Dim loDefaultSettings As DefaultSettings = moDataProvider_.CaseManager.DefaultSettingsBO
        UserTemplateLoc_ = loDefaultSettings.UserDocsTemplateLocation

        loNode = tvDocs_.Nodes.Add(UserTemplateLoc_, UserNodeText, imgUT, imgUT)
        UserNodePos = loNode.Index

        loNode = tvDocs_.Nodes.Add("", FileNodeText, imgFT, imgFT)
        FileNodePos = loNode.Index

        Call LoadSystemTemplates()
        Call LoadUserTemplates()
        Call LoadFileTemplates()

        ' Runs only after all three sections are filled, so the previous node's key can be found
        ' in any of them.
        Call SelectLastNode()
    End Sub

    Private Sub SelectLastNode()
        ' Reselects the previous template by its node key after a reload. Nothing is selected
        ' if that key is gone.
        If Not SelectedNode_ Is Nothing AndAlso Not SelectedNode_.Tag Is Nothing AndAlso TypeOf (SelectedNode_.Tag) Is TemplateNode Then
            Dim loTemplateNode As TemplateNode = CType(SelectedNode_.Tag, TemplateNode)
            ' File documents are keyed by DocKey and template nodes by file path, so the key used
            ' here depends on the group.
            If loTemplateNode.ParentGroup = TemplateNode.TemplateGroupType.File Then
                SelectNode(loTemplateNode.KeyID.ToString)
            Else
                SelectNode(loTemplateNode.TemplateFullPath)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Searches the whole tree for the key and selects the first match. Setting SelectedNode fires
    ''' BeforeSelect and AfterSelect, so this call can prompt to save and reloads the viewer. If the
    ''' first search fails, it retries with "/" removed to match the keys AddTemplateNode builds:
    ''' "C:\T/a.rtf" is stored as "C:\Ta.rtf".
    ''' </summary>
    Private Sub SelectNode(ByVal NodeKey As String)
        Dim larrNodes() As TreeNode = tvDocs_.Nodes.Find(NodeKey, True)
        If larrNodes.Length = 0 Then larrNodes = tvDocs_.Nodes.Find(NodeKey.Replace("/", ""), True)
        If larrNodes.Length > 0 Then
            tvDocs_.SelectedNode = larrNodes(0)

            tvDocs_.Select()
        End If
    End Sub

#Region " Load and add sytem template nodes "
    ''' <summary>
    ''' Clears the system root and adds two folder nodes, the default subfolder and the sample
    ''' folder, each filled from disk.
    ''' </summary>
    Private Sub LoadSystemTemplates()
        Dim loSystemTemplateParent As TreeNode = tvDocs_.Nodes(SystemNodePos)
        Dim lsSystemTemplate As String = SystemTemplateFolder

        loSystemTemplateParent.Nodes.Clear()

        If lsSystemTemplate.EndsWith("\") Then
            lsSystemTemplate += DefaultTemplateState_
        Else
            lsSystemTemplate += "\" + DefaultTemplateState_
        End If

        ' The default subfolder node is added only when its name is not blank.
        If DefaultTemplateState_.Trim.Length > 0 Then
            Call AddFolderNode(lsSystemTemplate, loSystemTemplateParent, DefaultTemplateState_)
        End If
        ' The sample folder node is added even when the folder is missing on disk; it then shows
        ' as empty.
        Call AddFolderNode(SystemSampleTemplateFolder, loSystemTemplateParent, SAMPLE_FOLDER)
        loSystemTemplateParent.Expand()
    End Sub
    ''' <summary>
    ''' Adds a folder node keyed by its path even if the directory is missing. Subfolders are loaded
    ''' before the folder's own .rtf files, and contents are loaded only when the directory exists.
    ''' </summary>
    Private Sub AddFolderNode(ByVal directoryValue As String, ByVal parentNode As TreeNode, ByVal NodeText As String)
        Dim myNode As TreeNode = parentNode.Nodes.Add(directoryValue, NodeText, imgFolder, imgFolder)
        If System.IO.Directory.Exists(directoryValue) Then
            PopulateFolderNode(directoryValue, myNode)
            LoadTemplateNodes(directoryValue, myNode)
        End If
    End Sub
    ''' <summary>
    ''' Example: "C:\App\Templates" gives "C:\App\Templates\Sample Forms".
    ''' </summary>
    Private ReadOnly Property SystemSampleTemplateFolder() As String
        Get
            Dim lsSampleTemplate As String = SystemTemplateFolder
            If lsSampleTemplate.EndsWith("\") Then
                lsSampleTemplate += SAMPLE_FOLDER
            Else
                lsSampleTemplate += "\Sample Forms"
            End If
            Return lsSampleTemplate
        End Get
    End Property

#End Region

#Region "Load and add user template nodes"
    ''' <summary>
    ''' Finds the user root by key. The lookup returns Nothing when no root has that key, and then
    ''' nothing loads. Only this root's children are cleared, so AddNewTemplate and EditTemplate can
    ''' reload the user section without touching the system section or the file section.
    ''' </summary>
    Private Sub LoadUserTemplates()

        Dim loUserTemplateParent As TreeNode = tvDocs_.Nodes.Item(UserTemplateLoc_)

        If loUserTemplateParent Is Nothing Then
            Exit Sub
        End If

        loUserTemplateParent.Nodes.Clear()


        If System.IO.Directory.Exists(UserTemplateLoc_) Then
            PopulateFolderNode(UserTemplateLoc_, loUserTemplateParent)
            LoadTemplateNodes(UserTemplateLoc_, loUserTemplateParent)
        End If

        loUserTemplateParent.Expand()
    End Sub

#End Region

#Region " Load and add file doc template nodes "
    ''' <summary>
    ''' Rebuilds only the File Docs children from the case documents. The documents are indexed from
    ''' 1 to Count, and a count of 0 leaves the root empty.
    ''' </summary>
    Private Sub LoadFileTemplates()

        Dim loFileTemplateParent As TreeNode = tvDocs_.Nodes(FileNodePos)
        loFileTemplateParent.Nodes.Clear()

        Dim loDoc As ElbeZa.CIS.BO.Document = Nothing
        Dim lnCount As Integer = Manager_.Documents.Count

        For lnIndex As Integer = 1 To lnCount
            loDoc = Manager_.Documents.GetDocumentByIndex(lnIndex)
            AddFileTempNode(loDoc, TemplateNode.TemplateGroupType.File, loFileTemplateParent)
        Next

        loFileTemplateParent.Expand()
    End Sub
#End Region

#Region " Get Folder directories "
    ''' <summary>
    ''' Adds the subfolders depth-first. Each node is keyed by its full path and shows its last
    ''' segment: "C:\UT\Forms\Leases" shows as "Leases". AddNewTemplate maps node texts back to disk
    ''' paths, so they must match the directory names. These nodes get no Tag, which marks them as
    ''' folders.
    ''' </summary>
    Private Sub PopulateFolderNode(ByVal directoryValue As String, ByVal parentNode As TreeNode)
        Try

            Dim larrDirectories As String() = System.IO.Directory.GetDirectories(directoryValue)
            Dim lsNodeText As String = ""
            Dim lsDirectoryValue As String
            Dim loNewNode As TreeNode = Nothing

            If larrDirectories.Length > 0 Then
                For Each lsDirectoryValue In larrDirectories
                    lsNodeText = lsDirectoryValue.Substring(lsDirectoryValue.LastIndexOf("\") + 1)
                    loNewNode = parentNode.Nodes.Add(lsDirectoryValue, lsNodeText)

                    Try
                        'Popluate the directory
                        PopulateFolderNode(lsDirectoryValue, loNewNode)
                        'Load the templates
                        LoadTemplateNodes(lsDirectoryValue, loNewNode)
                    Catch ex As System.UnauthorizedAccessException
                        ' PopulateFolderNode has already added the folder's "Access Denied" node.
                    End Try
                Next
            End If

        Catch ex As System.UnauthorizedAccessException
            ' A text-only node with no Tag; selecting it loads nothing.
            parentNode.Nodes.Add("Access Denied")
        End Try
    End Sub

#End Region

#Region " Get template files "
    ''' <summary>
    ''' Adds one template node for each .rtf file directly inside the folder; PopulateFolderNode
    ''' handles the recursion into subfolders.
    ''' </summary>
    Private Sub LoadTemplateNodes(ByVal directoryValue As String, ByVal parentNode As TreeNode)
        Dim larrFiles As String()
        Dim lsFileNameWOPath As String = ""

        ' Get the strFiles 
        larrFiles = System.IO.Directory.GetFiles(directoryValue, "*.rtf", IO.SearchOption.TopDirectoryOnly)
        If larrFiles.Length > 0 Then
            Dim lsFile As String

            For Each lsFile In larrFiles
                lsFileNameWOPath = IO.Path.GetFileName(lsFile)
                ' Drops ".rtf" from the name: "Lease.rtf" has length 9, 9 - 3 - 1 = 5, which
                ' leaves "Lease".
                lsFileNameWOPath = lsFileNameWOPath.Substring(0, lsFileNameWOPath.Length - "rtf".Length - 1)

                Dim lnTempGrp As TemplateNode.TemplateGroupType

                ' FullPath joins the node texts from the root with "\", for example "User
                ' Templates\Forms". The root text at its start decides the group.
                If parentNode.FullPath.StartsWith(SysNodeText) Then
                    lnTempGrp = TemplateNode.TemplateGroupType.System
                ElseIf parentNode.FullPath.StartsWith(UserNodeText) Then
                    lnTempGrp = TemplateNode.TemplateGroupType.User
                ElseIf parentNode.FullPath.StartsWith(FileNodeText) Then
                    lnTempGrp = TemplateNode.TemplateGroupType.File
                Else
                    Throw New Exception("Invalid template group.")
                End If

                AddTemplateNode(lsFileNameWOPath, lsFile, lnTempGrp, parentNode)

            Next
        End If
    End Sub
#End Region

#Region " Add Template node "
    ''' <summary>
    ''' Keys the node by the file path with "/" removed. The tree path is read only after the node
    ''' is added, because FullPath depends on its parent chain.
    ''' </summary>
    Private Function AddTemplateNode(ByVal NodeText As String, ByVal TemplateFullPath As String, ByVal TempGrp As TemplateNode.TemplateGroupType, ByVal parentNode As TreeNode) As TreeNode

        Dim loNewNode As TreeNode = Nothing
        Dim loTemplateNode As TemplateNode = Nothing

        ' The stored TemplateNode keeps the display name, the tree path, the real file path and
        ' the group.
        loNewNode = parentNode.Nodes.Add(TemplateFullPath.Replace("/", ""), NodeText, imgRTF, imgRTF)
        loNewNode.ToolTipText = loNewNode.FullPath()
        loTemplateNode = New TemplateNode(NodeText, loNewNode.FullPath(), TemplateFullPath, TempGrp)
        loNewNode.Tag = loTemplateNode
        Return loNewNode
    End Function
    ''' <summary>
    ''' Keys the node by DocKey so that SaveChanges and SelectLastNode can select it with
    ''' SelectNode(DocKey). The tooltip shows the template path the document came from.
    ''' </summary>
    Private Function AddFileTempNode(ByVal Doc As ElbeZa.CIS.BO.Document, ByVal TempGrp As TemplateNode.TemplateGroupType, ByVal parentNode As TreeNode) As TreeNode

        Dim loNewNode As TreeNode = Nothing
        Dim loTemplateNode As TemplateNode = Nothing

        loNewNode = parentNode.Nodes.Add(Doc.DocKey.ToString, Doc.ShowName, imgRTF, imgRTF)
        loNewNode.ToolTipText = Doc.TemplateShowPath
        loTemplateNode = New TemplateNode(Doc.DocKey, Doc.ShowName, Doc.TemplateShowPath, Doc.TemplateFullPath, TempGrp)
        loNewNode.Tag = loTemplateNode

        Return loNewNode
    End Function

#End Region

#End Region


#Region "Local Functions and sub======================================================"
    ''' <summary>
    ''' Replaces the viewer with a fresh, disabled, empty one. The flag is cleared directly so the
    ''' next selection does not prompt to save.
    ''' </summary>
    Private Sub ClearTemplateView()
        If Not templateViewer_ Is Nothing Then
            Call InitViewer()
            With templateViewer_
                .Enabled = False
                .LoadTemplate("")
                mbDataChanged_ = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' First disables every document action, then enables a set that depends on the node: folders,
    ''' file documents, or system and user templates. CheckTemplateInFile turns on the prompt for
    ''' templates already saved in the case.
    ''' </summary>
    Private Sub LoadSelectingNodeTemplate(ByVal SelectingNode As TreeNode, ByVal CheckTemplateInFile As Boolean)
        Dim lbFromFile As Boolean = False
        Dim loDoc As ElbeZa.CIS.BO.Document = Nothing

        With tsTempViewer_
            .Items(MnuPrint).Enabled = False
            .Items(MnuSave).Enabled = False
            .Items(MnuRemove).Enabled = False
            .Items(MnuPDF).Enabled = False
            .Items(MnuEmailPDF).Enabled = False
            .Items(MnuRtf).Enabled = False
        End With
        
        tsTree_.Items(MnuEdit).Enabled = False
        tsTree_.Items(MnuNew).Enabled = False

        If Not SelectingNode Is Nothing Then
            ' A node with no Tag is a root, a folder or an Access Denied node. Adding a new
            ' template is allowed only under User Templates.
            If SelectingNode.Tag Is Nothing Then
                If SelectingNode.FullPath.StartsWith(UserNodeText) Then
                    tsTree_.Items(MnuNew).Enabled = True
                End If
            ElseIf TypeOf (SelectingNode.Tag) Is TemplateNode Then
                Dim loTemplateNode As TemplateNode
                loTemplateNode = CType(SelectingNode.Tag, TemplateNode)

                If loTemplateNode.ParentGroup = TemplateNode.TemplateGroupType.File Then
                    lbFromFile = True
                ElseIf (CheckTemplateInFile AndAlso Manager_.Documents.IsDocumentExist(loTemplateNode.ShowName, loTemplateNode.TemplateShowPath)) Then
                    Dim lsMess As String = "Template allready exist in file. Do you want to load from file?"
                    If MessageBox.Show(lsMess, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        lbFromFile = True
                        loDoc = Manager_.Documents.GetDocument(loTemplateNode.ShowName, loTemplateNode.TemplateShowPath)

                        If Not loDoc Is Nothing Then
                            ' Selecting the document node fires AfterSelect, which loads the saved
                            ' copy. Exit Sub stops the template from loading a second time.
                            SelectNode(loDoc.DocKey.ToString)
                            Exit Sub
                        End If
                    End If
                End If

                ' The three export buttons are enabled only when the viewer reports that it is
                ' licensed.
                Dim lbIsLicensed As Boolean = templateViewer_.licensed

                Try
                    ' The content comes from the case documents by name and show path. Only this
                    ' branch enables Remove.
                    If lbFromFile Then
                        Dim lsContent As String = Manager_.Documents.GetDocumentData(loTemplateNode.ShowName, loTemplateNode.TemplateShowPath)
                        templateViewer_.LoadTemplate(loTemplateNode.ShowName, lsContent)
                        With tsTempViewer_
                            .Items(MnuPrint).Enabled = True
                            .Items(MnuRemove).Enabled = True
                            .Items(MnuSave).Enabled = True
                            .Items(MnuPDF).Enabled = lbIsLicensed
                            .Items(MnuEmailPDF).Enabled = lbIsLicensed
                            .Items(MnuRtf).Enabled = lbIsLicensed
                        End With
                        templateViewer_.Enabled = True
                    End If
                Catch ex As Exception
                    ' The viewer stays disabled. lbFromFile remains True, so the template branch
                    ' below is skipped.
                    templateViewer_.Enabled = False
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                ' Loads the template file from disk. Edit is enabled here, and Remove is not,
                ' since only saved documents can be deleted.
                If lbFromFile = False Then
                    templateViewer_.LoadTemplate(loTemplateNode.TemplateFullPath)
                    templateViewer_.Enabled = True

                    With tsTempViewer_
                        .Items(MnuPrint).Enabled = True
                        .Items(MnuSave).Enabled = True
                        .Items(MnuPDF).Enabled = lbIsLicensed
                        .Items(MnuEmailPDF).Enabled = lbIsLicensed
                        .Items(MnuRtf).Enabled = lbIsLicensed
                    End With
                    tsTree_.Items(MnuEdit).Enabled = True
                End If
            End If
        End If

        ' A fresh load counts as unchanged, so no save prompt follows it.
        mbDataChanged_ = False
    End Sub

    ''' <summary>
    ''' Does nothing when there are no changes. The default button is Cancel. Yes delegates to
    ''' SaveChanges, which may set Cancel itself or throw. No clears the flag so later prompts stay
    ''' silent.
    ''' </summary>
    Private Sub AskForSaveChanges(ByRef Cancel As Boolean)
        If DataChanged Then

            Dim loResult As DialogResult = DialogResult.Cancel
            Dim lsMess As String = "Template data has changed. Do you want to save this template with file?"
            loResult = MessageBox.Show(lsMess, "Save Changes", _
                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)

            Select Case loResult
                Case DialogResult.Yes
                    SaveChanges(Cancel)
                Case DialogResult.No
                    'change the status whether to send to the server later.
                    mbDataChanged_ = False
                Case DialogResult.Cancel
                    Cancel = True
                Case Else

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Saves the viewer's text into the case documents. A file document overwrites its own entry. A
    ''' system or user template is saved under a name from GetFileTempName and then selected under
    ''' File Docs.
    ''' </summary>
    Public Sub SaveChanges(ByRef Cancel As Boolean)
        Try
            If Not SelectedNode_ Is Nothing AndAlso Not SelectedNode_.Tag Is Nothing AndAlso TypeOf (SelectedNode_.Tag) Is TemplateNode Then

                Dim loTemplateNode As TemplateNode = CType(SelectedNode_.Tag, TemplateNode)
                Dim lsContent As String = ""


                If loTemplateNode.ParentGroup = TemplateNode.TemplateGroupType.File Then
                    lsContent = templateViewer_.TemplateData()
                    Manager_.Documents.SaveDocumentDataToCache(loTemplateNode.ShowName, lsContent, _
                        loTemplateNode.TemplateShowPath, loTemplateNode.TemplateFullPath)


                Else
                    ' Asks for a name that does not clash with an existing case document, or for
                    ' permission to overwrite; a blank result cancels the save.
                    Dim lsName As String = GetFileTempName(loTemplateNode.ShowName, loTemplateNode.TemplateShowPath)

                    If lsName.Trim.Length > 0 Then
                        lsContent = templateViewer_.TemplateData
                        Dim lsDockey As String = ""
                        lsDockey = Manager_.Documents.SaveDocumentDataToCache(lsName, lsContent, loTemplateNode.TemplateShowPath, _
                                                                                       loTemplateNode.TemplateFullPath)
                        ' The flag is cleared before SelectNode because that selection fires
                        ' BeforeSelect, which would otherwise ask to save again.
                        mbDataChanged_ = False
                        ' File Docs is rebuilt first so that the node keyed by the returned DocKey
                        ' exists when it is selected.
                        Call LoadFileTemplates()
                        SelectNode(lsDockey)

                    Else
                        Cancel = True
                        Exit Sub
                    End If
                End If

                ' This confirmation is shown after a save in either branch.
                Dim lsMess As String = "Prepared document is now saved with the case file and " + _
                  "is available under ""File Docs"" list." + vbNewLine + _
                  "To make future changes on this document for this " + _
                  "case, access it from ""File Docs"" list."

                MessageBox.Show(lsMess)
            End If
            mbDataChanged_ = False
        Catch ex As Exception
            ' Cancel is set and the exception rethrown, so callers both block the pending action
            ' and report the error.
            Cancel = True
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Loops until it has a name that is free or that the user agrees to overwrite. For example,
    ''' "Lease" exists, the user answers No and types "Lease2", which does not exist, so "Lease2" is
    ''' returned. Cancel, or a blank entry in the InputBox, returns "".
    ''' </summary>
    Private Function GetFileTempName(ByVal SuggestedName As String, ByVal TemplateShowPath As String) As String
        Dim lsTempName As String = ""
        Dim lResult As DialogResult = DialogResult.Cancel
        Do
            If (Manager_.Documents.IsDocumentExist(SuggestedName, TemplateShowPath)) Then
                lResult = MessageBox.Show(SuggestedName + " name already exist. Do you want to Overwrite it?", _
                                          "Save Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                Select Case lResult
                    Case DialogResult.Yes
                        lsTempName = SuggestedName
                        Exit Do
                    Case DialogResult.Cancel
                        Exit Do
                    Case Else
                        SuggestedName = InputBox("Enter Document Name", "Document Name")
                        If SuggestedName.Trim.Length = 0 Then Exit Do
                End Select
            Else
                lsTempName = SuggestedName
                Exit Do
            End If
        Loop

        Return lsTempName
    End Function


    ''' <summary>
    ''' Acts only on file document nodes, after a confirmation that defaults to No. The document is
    ''' deleted through the case manager by KeyID.
    ''' </summary>
    Private Sub DeleteSelectedFileNode(ByVal NodeToRemove As TreeNode)

        If Not NodeToRemove Is Nothing AndAlso Not NodeToRemove.Tag Is Nothing AndAlso TypeOf (NodeToRemove.Tag) Is TemplateNode Then
            Dim loTemplateNode As TemplateNode = CType(NodeToRemove.Tag, TemplateNode)

            If loTemplateNode.ParentGroup = TemplateNode.TemplateGroupType.File Then
                Dim lsMessage As String = "Delete Selected saved document from file?"
                If MessageBox.Show(lsMessage, "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                    Manager_.Documents.DeleteDocumentData(loTemplateNode.KeyID)
                    ' A reference comparison, made before LoadFileTemplates replaces every File
                    ' Docs node with a new object.
                    If NodeToRemove Is SelectedNode_ Then
                        Call ClearTemplateView()
                        ' Passing Nothing leaves every document button disabled.
                        Call LoadSelectingNodeTemplate(Nothing, True)
                    End If
                    Call LoadFileTemplates()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the chosen .rtf path, or "" if the dialog is not confirmed.
    ''' </summary>
    Private Function GetNewTemplateName() As String
        Dim loFileDlg As New OpenFileDialog()
        Dim lsNewTemplateName As String = ""
        Dim loDlgResult As DialogResult

        With loFileDlg
            .DefaultExt = "rtf"
            .Filter = "Rich Text format (*.rtf)|*.rtf"
            .RestoreDirectory = True
            .Title = "Select Template"
            .CheckFileExists = True
            loDlgResult = .ShowDialog()
            If loDlgResult = Windows.Forms.DialogResult.OK Then
                lsNewTemplateName = .FileName
            End If
        End With
        Return lsNewTemplateName

    End Function

#End Region


#Region "Tree View  Events======================================================"

    ''' <summary>
    ''' Records the selection, builds a fresh viewer and loads the node, prompting if the template
    ''' is already saved in the case.
    ''' </summary>
    Private Sub tvDocs__AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvDocs_.AfterSelect
        Try
            If Not e.Node Is Nothing Then
                SelectedNode_ = e.Node
                Call ClearTemplateView()
                Call LoadSelectingNodeTemplate(e.Node, True)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs before every selection change, including ones started by SelectNode. A cancelled save
    ''' prompt, or an error while saving, keeps the current node selected.
    ''' </summary>
    Private Sub tvDocs__BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvDocs_.BeforeSelect
        Dim lbCancel As Boolean = False
        Try
            AskForSaveChanges(lbCancel)
            If lbCancel = True Then
                e.Cancel = True
            End If
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub tvDocs__NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvDocs_.NodeMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuRS_.Items(MnuOpenFolder).Visible = False
            ContextMenuRS_.Items(MnuRemoveDoc).Visible = False
            ' Open Folder appears only for the user root, matched by its key.
            If e.Node.Tag Is Nothing AndAlso e.Node.Equals(tvDocs_.Nodes(UserTemplateLoc_)) Then
                ContextMenuRS_.Items(MnuOpenFolder).Visible = True
                ContextMenuRS_.Show(tvDocs_, e.Location)
            End If

            If Not e.Node.Tag Is Nothing AndAlso TypeOf (e.Node.Tag) Is TemplateNode Then
                Dim loTemplateNode As TemplateNode = CType(e.Node.Tag, TemplateNode)
                If loTemplateNode.ParentGroup = TemplateNode.TemplateGroupType.File Then
                    ' Stored because the Remove Document action runs later from the menu click and
                    ' must act on this node.
                    NodeToRemove_ = e.Node
                    ContextMenuRS_.Items(MnuRemoveDoc).Visible = True
                    ContextMenuRS_.Show(tvDocs_, e.Location)
                End If
            End If
        End If
    End Sub
#End Region


#Region "ToolStripItem Event Listener========================================"

    ''' <summary>
    ''' Tool strip item click method
    ''' </summary>
    Private Sub tsTree__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsTree_.ItemClicked

        ' Each action catches its own errors and shows them, so a failure does not leave the click
        ' handler with an unhandled exception.
        Select Case e.ClickedItem.Name
            Case MnuRefresh
                Try
                    Call RefreshTree()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case MnuNew
                Try
                    Call AddNewTemplate()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case MnuEdit
                Try
                    Call EditTemplate()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' LoadTreeView first reselects the previous node, then the system root is selected, so a
    ''' refresh ends on the system root.
    ''' </summary>
    Private Sub RefreshTree()
        Dim lbCancel As Boolean = False
        Call AskForSaveChanges(lbCancel)
        If lbCancel = False Then
            Call LoadTreeView()
            SelectNode(SystemTemplateFolder)
        End If
    End Sub

    ''' <summary>
    ''' Copies a chosen .rtf file into the disk folder that matches the selected user tree folder,
    ''' then reloads the user section and selects the copy.
    ''' </summary>
    Private Sub AddNewTemplate()
        If Not SelectedNode_.FullPath.StartsWith(UserNodeText) Then
            Throw New Exception("Please select the folder which is part of user folder and then click the button.")
        End If

        Dim lsNewTemplate As String = GetNewTemplateName()
        If lsNewTemplate.Trim.Length > 0 Then
            Dim loNewFile As New IO.FileInfo(lsNewTemplate)
            Dim lsNewLocation As String = UserTemplateLoc_

            If lsNewLocation.Trim.Length > 0 Then
                If Not lsNewLocation.EndsWith("\") Then
                    lsNewLocation = lsNewLocation.Trim + "\"
                End If

                Dim lsDestName As String
                Dim loDestination As IO.FileInfo
                Dim lbWriteToDisk As Boolean

                ' Maps the tree path onto disk. "User Templates\Forms\Leases" minus the root text
                ' gives "\Forms\Leases", and dropping the leading "\" gives "Forms\Leases". With
                ' "D:\UT\" this becomes "D:\UT\Forms\Leases\" plus the file name. The root itself
                ' maps straight to the user folder.
                lsDestName = SelectedNode_.FullPath
                lsDestName = lsDestName.Substring(UserNodeText.Length)
                If lsDestName.Length = 0 Then
                    lsDestName = lsNewLocation
                Else
                    lsDestName = lsNewLocation + lsDestName.Substring(1)
                End If

                If Not lsDestName.EndsWith("\") Then
                    lsDestName = lsDestName + "\"
                End If

                lsDestName = lsDestName + loNewFile.Name
                loDestination = New IO.FileInfo(lsDestName)
                lbWriteToDisk = True

                ' When the user declines to overwrite, nothing is copied, but the existing file's
                ' node is still selected below.
                If loDestination.Exists Then
                    If MessageBox.Show(" File already exists. Do you want to overwrite?", "Add Template", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                        lbWriteToDisk = False
                    End If
                End If

                If lbWriteToDisk Then
                    'Copy the file ot user template location
                    loNewFile.CopyTo(lsDestName, True)
                End If
                'Rebuild the tree and select the new added node
                Call LoadUserTemplates()
                ' Template nodes are keyed by file path, so the new file is found directly or
                ' through SelectNode's "/" retry.
                SelectNode(lsDestName)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the template designer for a system or user template, after settling unsaved edits and
    ''' a confirmation that defaults to No.
    ''' </summary>
    Private Sub EditTemplate()
        If SelectedNode_ Is Nothing Then
            Exit Sub
        End If
        If SelectedNode_.Tag Is Nothing Then
            Exit Sub
        End If
        If Not TypeOf (SelectedNode_.Tag) Is TemplateNode Then
            Exit Sub
        End If

        Dim loTemplateNode As TemplateNode = CType(SelectedNode_.Tag, TemplateNode)

        ' Saved file documents are not opened in the designer.
        If loTemplateNode.ParentGroup <> TemplateNode.TemplateGroupType.File Then
            Dim lbCancel As Boolean = False

            AskForSaveChanges(lbCancel)

            If lbCancel = False Then
                Dim lnUserRes As DialogResult = DialogResult.No
                Dim lsMess As String = "Are you sure you want to edit the base template?" + vbNewLine + _
                             "To just edit a prepared document for this case only," + vbNewLine + _
                             "you should not edit base templates. Continue?"

                lnUserRes = MessageBox.Show(lsMess, "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                If lnUserRes = DialogResult.No Then
                    Exit Sub
                End If

                Dim loDlgFrmTemplateDesigner As frmTemplateDesigner = Nothing
                ' The designer receives the source template and the user folder. After it closes,
                ' the user section is reloaded and its NewTemplateName is selected.
                loDlgFrmTemplateDesigner = New frmTemplateDesigner(loTemplateNode.TemplateFullPath, UserTemplateLoc_)

                Try
                    With loDlgFrmTemplateDesigner
                        .ShowDialog()
                        Call LoadUserTemplates()
                        SelectNode(.NewTemplateName)
                    End With
                Finally
                    ' The designer is disposed even if the reload or the selection throws.
                    loDlgFrmTemplateDesigner.Dispose()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Actions on the loaded document; most show their own errors and reset the wait cursor.
    ''' </summary>
    Private Sub tsTempViewer__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsTempViewer_.ItemClicked
        Select Case e.ClickedItem.Name
            Case MnuPrint
                Try
                    templateViewer_.Print()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case MnuSave
                Try
                    ' A Cancel set by SaveChanges, for example after a blank document name, skips
                    ' the reload below so the edits stay in the viewer.
                    Dim lbCancel As Boolean = False
                    Call SaveChanges(lbCancel)
                    'Always load the file instance to avoid changes in previously created file.
                    If lbCancel = False Then Call LoadSelectingNodeTemplate(SelectedNode_, True)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case MnuRemove
                Try
                    Call DeleteSelectedFileNode(SelectedNode_)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case MnuClose
                Try
                    Dim lbCancel As Boolean = False
                    Call AskForSaveChanges(lbCancel)
                    If lbCancel = False Then
                        ' The system root has no Tag, so its AfterSelect clears the viewer and
                        ' disables the document buttons. BeforeSelect asks again only if the edits
                        ' are still unsaved.
                        SelectNode(SystemTemplateFolder)

                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case MnuSpellCheck
                Try
                    ' The wait cursor is reset in Finally whether or not the viewer throws.
                    Cursor.Current = Cursors.WaitCursor
                    templateViewer_.StartSpellCheck()
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            Case MnuFindReplace
                Try
                    Cursor.Current = Cursors.WaitCursor
                    templateViewer_.StartFindReplace()
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            Case MnuPDF
                Try
                    Dim lsFileName As String = ""
                    ' GetFileName starts in the default document folder, and a blank result skips
                    ' the export.
                    lsFileName = ElbeZa.CIS.Common.GetFileName(ElbeZa.CIS.Common.ExternalFileType.PDFFile, Manager_.DefaultSettingsBO.DefaultDocumentFolder)
                    If lsFileName.Trim.Length > 0 Then
                        Cursor.Current = Cursors.WaitCursor
                        templateViewer_.SaveAsPDF(lsFileName)
                        MessageBox.Show(lsFileName + " created successfully.")
                    End If
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try

            Case MnuEmailPDF
                Try
                    ' With incomplete settings, this only offers the setup screen and returns; the
                    ' user must click again to send.
                    If Main.IsEmailSettingsValid() = False Then
                        Dim lsMess As String = "You Email settings are not complete. Do you want to setup now?"
                        If MessageBox.Show(lsMess, "Email Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                            Main.ShowDefaultSettings()
                        End If
                        Exit Sub
                    End If

                    Dim lsFileName As String = ""
                    lsFileName = ElbeZa.CIS.Common.GetFileName(ElbeZa.CIS.Common.ExternalFileType.PDFFile, Manager_.DefaultSettingsBO.DefaultDocumentFolder)

                    If lsFileName.Trim.Length > 0 Then
                        Cursor.Current = Cursors.WaitCursor
                        templateViewer_.SaveAsPDF(lsFileName)

                        ' The email dialog opens only if the PDF file now exists.
                        If IO.File.Exists(lsFileName) Then
                            Dim loMail As New ElbeZa.CIS.Email.Email(lsFileName, Manager_, ElbeZa.CIS.Email.Email.EmailDocType.Report)
                            loMail.ShowDialog()
                            loMail.Dispose()
                        End If

                    End If
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try


            Case MnuRtf
                Try
                    Dim lsFileName As String = ""
                    lsFileName = ElbeZa.CIS.Common.GetFileName(ElbeZa.CIS.Common.ExternalFileType.WordFile, Manager_.DefaultSettingsBO.DefaultDocumentFolder)
                    If lsFileName.Trim.Length > 0 Then
                        Cursor.Current = Cursors.WaitCursor
                        templateViewer_.SaveAsRTF(lsFileName)
                        MessageBox.Show(lsFileName + " created successfully.")
                    End If
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
               

            Case mnuHelp
                Try
                    Cursor.Current = Cursors.WaitCursor
                    ' Opens the help topic for the identifier passed to OnHelp.
                    Utility.OnHelp("102")
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Cursor.Current = Cursors.Default
                End Try
            Case mnuFormList
                ' Opens a fixed web document through the shell's default handler.
                System.Diagnostics.Process.Start("http://www.vendor.example/documents/FamilyDocs-NJ-Master-List.pdf")
        End Select
    End Sub


    ''' <summary>
    ''' Context menu actions; Remove Document acts on NodeToRemove_ rather than on the selected
    ''' node.
    ''' </summary>
    Private Sub ContextMenuRS__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuRS_.ItemClicked
        Select Case e.ClickedItem.Name
            Case MnuOpenFolder
                Dim lsFolderLoc As String
                Try
                    lsFolderLoc = UserTemplateLoc_
                    ' A blank user folder setting is ignored without a message; a folder missing
                    ' on disk gets an error.
                    If lsFolderLoc.Trim.Length > 0 Then
                        If System.IO.Directory.Exists(lsFolderLoc.Trim) Then
                            System.Diagnostics.Process.Start(lsFolderLoc)
                        Else
                            MessageBox.Show("Specified data folder does not exist.", "Invalid", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case MnuRemoveDoc
                Try
                    DeleteSelectedFileNode(NodeToRemove_)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

#End Region


#Region "Template viewer Listener==========================================="
    ''' <summary>
    ''' Any edit in the viewer marks the document dirty until the next load, save or declined save.
    ''' </summary>
    Private Sub templateViewer__OnDataChanged() Handles templateViewer_.OnDataChanged
        DataChanged = True
    End Sub
#End Region

#Region "Listen to other msges"
   
    ''' <summary>
    ''' Answers the host's dirty check by writing DataChanged into messageArgs.Tag; other message
    ''' ids are ignored.
    ''' </summary>
    Public Sub OnMessageCall(ByVal sender As Object, ByVal messageId As String, ByVal messageArgs As Item)
 
        Select Case messageId
 
            Case CIS.Common.DirtyControls.CheckDirty.ToString   'Is called only this plugin needs to participate
                messageArgs.Tag = DataChanged
 
        End Select

    End Sub
#End Region
End Class
