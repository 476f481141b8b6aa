Imports System.IO

''' <summary>The program's jobs, through its menus as the starter runs it.</summary>
Public Class AppTests
    Implements IClassFixture(Of AppFixture)

    Private ReadOnly App As AppFixture

    Public Sub New(ByVal Fixture As AppFixture)
        App = Fixture
        App.Click("NewCase", DialogResult.No)
    End Sub

    Private Shared Function CaseFile(ByVal Name As String, ByVal CaseNo As String) As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "aztests")
        Directory.CreateDirectory(Folder)
        Dim FileName As String = Path.Combine(Folder, Name)
        Dim Manager As CaseManager = NewCase()
        Manager.GeneralInfoBO.CaseNo = CaseNo
        Manager.SaveFile(FileName)
        Manager.CreateNew()
        Return FileName
    End Function

    <Fact>
    Public Sub Start_ShowsTheFirstScreen_AsADemo()
        Assert.Equal("EzSupport-AZ (Untitled)", App.Form.Text)
        Assert.Equal(New String() {"File", "View", "Tools", "Help"}, App.Form.MainMenuStrip.Items.Cast(Of ToolStripItem).Select(Function(i) i.Name).ToArray)
        Dim Buttons As List(Of String) = App.Toolbar.Items.Cast(Of ToolStripItem).Select(Function(i) i.Name).ToList
        For Each Key As String In New String() {"TNew", "TOpen", "TSave", "TClose", "TPrint", "THelp"}
            Assert.Contains(Key, Buttons)
        Next
        Dim Shown As List(Of String) = App.Texts(App.Form)
        Assert.Contains("Demo Version.", Shown)
        For Each Group As String In New String() {"Case Info", "Child Support Worksheets", "Finances", "Support Order"}
            Assert.Contains(Group, Shown)
            Assert.NotNull(App.MenuItem("ElbeZa.SupportAZ." & Group.Replace(" ", "")))
        Next
        Assert.Equal(200, DirectCast(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), ElbeZa.SupportAZ.Data.IDataProvider).GetDbVersion())
    End Sub

    <Fact>
    Public Sub FileNew_AsksToSaveAChangedCase_ThenGivesABlankOne()
        App.Manager.GeneralInfoBO.CaseNo = "A-1"
        ' Cancel keeps the case.
        Assert.Equal(New String() {"Save: MessageBoxForm"}.Length, App.Click("NewCase", DialogResult.Cancel).Length)
        Assert.Equal("A-1", App.Manager.GeneralInfoBO.CaseNo)
        Dim Shown() As String = App.Click("NewCase", DialogResult.No)
        Assert.Equal(New String() {"Save: Do you want to save changes?"}, Shown)
        Assert.Equal("", App.Manager.GeneralInfoBO.CaseNo)
        Assert.Equal("EzSupport-AZ (Untitled)", App.Form.Text)
    End Sub

    <Fact>
    Public Sub RecentFiles_OpenTheCase_MissingOneIsDropped_FourKept()
        Dim Recent As Infragistics.Win.UltraWinToolbars.ListTool = DirectCast(App.MenuItem("RecentFiles"), Infragistics.Win.UltraWinToolbars.ListTool)
        Recent.ListToolItems.Clear()
        Dim Files As New List(Of String)
        For i As Integer = 1 To 5
            Files.Add(CaseFile("recent" & i & ".cis", "R-" & i))
        Next
        Dim Missing As String = Path.Combine(Path.GetTempPath(), "aztests", "gone.cis")
        Recent.ListToolItems.Add(Missing, Missing)
        Recent.ListToolItems.Add(Files(0), Files(0))
        Using Catcher As New DialogCatcher(DialogResult.OK)
            Recent.DropDownItems(Missing).PerformClick()
            Assert.Equal(New String() {": " & Missing & " does not exists."}, Catcher.Shown.ToArray)
        End Using
        Assert.Equal(-1, Recent.ListToolItems.IndexOf(Missing))
        Recent.DropDownItems(Files(0)).PerformClick()
        Assert.Equal("R-1", App.Manager.GeneralInfoBO.CaseNo)
        Assert.Contains(Files(0), App.Form.Text)
        ' With four entries, the one opened moves to the top and the list stays four long.
        Recent.ListToolItems.Clear()
        For i As Integer = 0 To 3
            Recent.ListToolItems.Add(Files(i), Files(i))
        Next
        Assert.Equal(4, Recent.ListToolItems.Count)
        Recent.DropDownItems(Files(3)).PerformClick()
        Assert.Equal("R-4", App.Manager.GeneralInfoBO.CaseNo)
        Assert.Equal(New String() {Files(3), Files(0), Files(1), Files(2)}, New DefaultSettings().GetRecentFileList())
        App.Manager.CreateNew()
    End Sub

    <Fact>
    Public Sub Save_InTheDemo_IsRefused()
        Dim FileName As String = CaseFile("demo.cis", "D-1")
        Dim Recent As Infragistics.Win.UltraWinToolbars.ListTool = DirectCast(App.MenuItem("RecentFiles"), Infragistics.Win.UltraWinToolbars.ListTool)
        Recent.ListToolItems.Add(FileName, FileName)
        Recent.DropDownItems(FileName).PerformClick()
        App.Manager.GeneralInfoBO.CaseNo = "D-2"
        Assert.Equal(New String() {"Error: Can not save more files in Demo mode."}, App.Click("Save", DialogResult.OK))
        App.Manager.CreateNew()
        Dim Again As CaseManager = NewCase()
        Again.LoadFile(FileName)
        Assert.Equal("D-1", Again.GeneralInfoBO.CaseNo)
        Again.CreateNew()
    End Sub

    <Fact>
    Public Sub Exit_Cancelled_StaysOpen()
        App.Manager.GeneralInfoBO.CaseNo = "E-1"
        Assert.Equal(New String() {"Save: Do you want to save changes?"}, App.Click("Exit", DialogResult.Cancel))
        Assert.True(App.Form.Visible)
        Assert.Equal("E-1", App.Manager.GeneralInfoBO.CaseNo)
    End Sub
    <Fact>
    Public Sub Print_NoFormTicked_AsksForOne_PreviewMergesTheChosenForms()
        Dim ws As Worksheet = Worksheet(App.Manager, 2, 4000, 2000, 100)
        App.Manager.GeneralInfoBO.CaseNo = "P-1"
        Using Options As New ElbeZa.SupportAZ.Print.frmPrintOptions
            Options.Show()
            Using Catcher As New DialogCatcher(DialogResult.OK)
                DirectCast(Options.Controls.Find("btnPreview", True)(0), Button).PerformClick()
                Assert.Equal(New String() {": Please select atleast one form to print."}, Catcher.Shown.ToArray)
            End Using
        End Using
        App.Manager.PrintBO.ChildSupportWS = True
        App.Manager.PrintBO.SupportWSAlerts = True
        Dim Preview As New ElbeZa.SupportAZ.Print.ucTextControl(App.Manager, App.Manager.PrintBO)
        Preview.LoadData()
        Dim Text As String = FindTextControl(Preview).Text
        Assert.Contains("Child Support Worksheet", Text)
        Assert.Contains("P-1", Text)
        Assert.Contains(Format(ws.WSCommon.CombindBasicSupportAmt, "$#,##0"), Text)
        Assert.Contains(Format(ws.Husband.GuidLineSupportAmt, "$#,##0"), Text)
        Assert.Contains("Support Worksheet Alerts", Text)
        App.Manager.PrintBO.ChildSupportWS = False
        App.Manager.PrintBO.SupportWSAlerts = False
    End Sub

    Private Shared Function FindTextControl(ByVal Parent As Control) As TXTextControl.TextControl
        For Each Child As Control In Parent.Controls
            If TypeOf Child Is TXTextControl.TextControl Then Return DirectCast(Child, TXTextControl.TextControl)
            Dim Found As TXTextControl.TextControl = FindTextControl(Child)
            If Found IsNot Nothing Then Return Found
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub Timer_StartStop_AddsATimeEntry_LogShowsIt()
        Dim Rows As Integer = App.Manager.TimerBO.GetDataView().Count
        Assert.Empty(App.Click("Start"))
        Assert.False(App.MenuItem("Start").Enabled)
        Dim Shown() As String = App.Click("Stop", DialogResult.OK)
        Assert.Equal(New String() {"Time Spent: frmTimerDetail"}, Shown)
        Assert.Equal(Rows + 1, App.Manager.TimerBO.GetDataView().Count)
        Assert.Equal(Environment.UserName, App.Manager.TimerBO.GetDataView()(Rows)("UserName"))
        Assert.True(App.MenuItem("Start").Enabled)
        Assert.Single(App.Click("Log", DialogResult.Cancel))
    End Sub

    <Fact>
    Public Sub Help_MissingFilesAreReported_UpdateNeedsConfirmation_About()
        Dim Shown() As String = App.Click("PDFUsersManual", DialogResult.OK)
        Assert.Single(Shown)
        Assert.EndsWith("EzSupport - AZ User Manual.pdf file not found.", Shown(0))
        Shown = App.Click("How Do I", DialogResult.OK)
        Assert.Single(Shown)
        Assert.EndsWith(".chm file not found.", Shown(0))
        ' A demo install asks to close, then finds no update and stays open.
        Assert.Equal(New String() {"Update Download: To download update, EzSupport-AZ needs to be closed." & vbCrLf & "Do you want to continue?"}, _
                     App.Click("Download Update", DialogResult.Yes))
        Assert.True(App.Form.Visible)
        Assert.Equal(New String() {"About EzSupport-AZ: About"}, App.Click("About", DialogResult.OK))
    End Sub

    <Fact>
    Public Sub DefaultSettings_FromTheToolsMenu_SavesTheFirm()
        Assert.Contains("Default Settings: frmDefaultSettings", App.Click("Default Settings", DialogResult.Cancel, DialogResult.No))
        Assert.Equal("Jane Lawyer", New DefaultSettings().AttName)
    End Sub

    <Fact>
    Public Sub ExplorerGroupOrViewMenu_ShowsThatPage_CaptionNamesWhoPays()
        Dim ws As Worksheet = Worksheet(App.Manager, 2, 4000, 2000, 100)
        App.MenuItem("ElbeZa.SupportAZ.ChildSupportWorksheets").PerformClick()
        Dim Shown As List(Of String) = App.Texts(App.Form)
        Assert.Contains("Main Worksheet", Shown)
        Assert.Contains(Shown, Function(t) t.Contains("(Support Pay By Husband $" & Format(ws.Husband.SupportToBeOrder, "#,##0") & ")"))
        App.MenuItem("ElbeZa.SupportAZ.Finances").PerformClick()
        Assert.Contains("Children's Expenses", App.Texts(App.Form))
        App.MenuItem("ElbeZa.SupportAZ.SupportOrder").PerformClick()
        Assert.Contains("Support Modification", App.Texts(App.Form))
        App.MenuItem("ElbeZa.SupportAZ.CaseInfo").PerformClick()
        Assert.Contains("Misc Values", App.Texts(App.Form))
    End Sub
End Class
