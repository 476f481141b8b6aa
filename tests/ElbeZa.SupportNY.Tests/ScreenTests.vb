Imports System.IO
Imports ElbeZa.SupportNY.Data
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Screens over the case the data provider holds: the provider is started by the Registrar from a
''' plugin list of its own, as the program starts it.
''' </summary>
Public Class ScreenTests

    Private Shared Function Provider() As IDataProvider
        Dim Found As IDataProvider = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
        If Found Is Nothing Then
            File.WriteAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ElbeZa.SupportNY.Tests.plugins.xml"),
                "<plugins><plugin id=""ElbeZa.SupportNY.Data.DataProvider"" name=""Data Provider"" parent="""" assembly=""ElbeZaSupportNYData"" imageId="""" visibleIndex=""-1"" />" &
                "<plugin id=""ElbeZa.SupportNY.Information"" name=""Information"" parent="""" assembly=""ElbeZa.SupportNY.Shell"" imageId="""" visibleIndex=""-1"" />" &
                "<plugin id=""ElbeZa.SupportNY.Explorer"" name=""Explorer"" parent="""" assembly=""ElbeZa.SupportNY.Shell"" imageId="""" visibleIndex=""-1"" />" &
                "<plugin id=""ElbeZa.SupportNY.CaseInfo"" name=""Case Info"" parent=""ElbeZa.SupportNY.Information"" assembly=""ElbeZaSupportNY"" imageId="""" visibleIndex=""0"" />" &
                "<plugin id=""ElbeZa.SupportNY.Finances"" name=""Finances"" parent=""ElbeZa.SupportNY.Information"" assembly=""ElbeZaSupportNY"" imageId="""" visibleIndex=""1"" /></plugins>")
            Assert.True(ElbeZa.Registrar.Instance().Start())
            DataManager.Instance()
            Found = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
        End If
        Found.CaseManager.CreateNew()
        Return Found
    End Function

    <Fact>
    Public Sub AssetDialog_AddsTheAssetAndUpdatesTheTotal()
        Dim Manager As CaseManager = Provider().CaseManager
        Dim Dialog As New ElbeZa.SupportNY.GUI.frmAsset(Manager)
        Dialog.init(AssetGroup.Cash, Guid.Empty)
        Dialog.Show()
        Dim Boxes As List(Of TextBox) = Dialog.Controls.OfType(Of TextBox).ToList
        Boxes(0).Text = "Wallet"
        Boxes(6).Text = "750"
        Dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "&OK").PerformClick()
        Assert.Equal(DialogResult.OK, Dialog.DialogResult)
        Dim Row As DataRowView = Manager.AssetsDebts.Assets.GetDataView(AssetGroup.Cash)(0)
        Assert.Equal("Wallet", Row("Description"))
        Assert.Equal(750L, Manager.AssetsDebts.Assets.TotalCurrentValue)
        Dialog.Close()
    End Sub

    ''' <summary>Finances > Assets, Edit: the dialog shows the item's Title, and OK keeps it.</summary>
    <Fact>
    Public Sub AssetDialog_EditShowsAndKeepsTheItemsTitle()
        Dim Manager As CaseManager = Provider().CaseManager
        Dim Row As DataRow = Manager.AssetsDebts.Assets.AddNew(AssetGroup.Cash)
        Row("TitleID") = ALPartyType.Wife
        Dim Dialog As New ElbeZa.SupportNY.GUI.frmAsset(Manager)
        Dialog.init(AssetGroup.Cash, CType(Row("AssetDebtID"), Guid))
        Dialog.Show()
        Assert.Equal("W", Dialog.Controls.OfType(Of ComboBox).First.Text)
        Dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "&OK").PerformClick()
        Assert.Equal(CInt(ALPartyType.Wife), CInt(Row("TitleID")))
        Dialog.Close()
    End Sub

    ''' <summary>Finances > Assets, Show All: an asset's values show in the grid under its whole category name.</summary>
    <Fact>
    Public Sub AssetsGrid_ItemRowShowsItsValues()
        Dim Manager As CaseManager = Provider().CaseManager
        Dim Dialog As New ElbeZa.SupportNY.GUI.frmAsset(Manager)
        Dialog.init(AssetGroup.Cash, Guid.Empty)
        Dialog.Show()
        Dialog.Controls.OfType(Of TextBox).ToList()(6).Text = "750"
        Dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "&OK").PerformClick()
        Dim Page As New ElbeZa.SupportNY.GUI.Controls.ucAssets
        Shown(Page)
        Page.RefreshControl()
        Dim Grid As UltraGrid = Page.Controls.Find("pnlMainGrid", True)(0).Controls.OfType(Of UltraGrid).First
        Grid.Rows(0).Activate()
        Grid.Rows.ExpandAll(True)
        System.Windows.Forms.Application.DoEvents()
        Dim View As DataGridView = Grid
        Dim Value As DataGridViewCell = View.Rows(1).Cells.Cast(Of DataGridViewCell).First(Function(c) CStr(c.FormattedValue) = "750")
        Assert.InRange(View.GetCellDisplayRectangle(Value.ColumnIndex, 1, False).Right, 1, View.ClientSize.Width)
        Assert.Equal("(a) Cash", View.Rows(0).Cells(View.ColumnCount - 1).FormattedValue)
    End Sub

    ''' <summary>Finances > Assets: both bands hide their headers, so no header line calls an item's first
    ''' column (its Location; the grid shows no Description for an item) "Description".</summary>
    <Fact>
    Public Sub AssetsGrid_ShowsNoHeaderLine()
        Provider()
        Dim Page As New ElbeZa.SupportNY.GUI.Controls.ucAssets
        Shown(Page)
        Page.RefreshControl()
        Dim Grid As UltraGrid = Page.Controls.Find("pnlMainGrid", True)(0).Controls.OfType(Of UltraGrid).First
        System.Windows.Forms.Application.DoEvents()
        Assert.False(CType(Grid, DataGridView).ColumnHeadersVisible)
    End Sub

    ''' <summary>Finances > Assets, File > New, Show All before any row is clicked: the grid bound again follows
    ''' its binding's position, so the first category is active and Edit stays off.</summary>
    <Fact>
    Public Sub AssetsGrid_ShowAllAfterNewCaseKeepsTheFirstCategoryActive()
        Dim Data As IDataProvider = Provider()
        Dim Page As New ElbeZa.SupportNY.GUI.Controls.ucAssets
        Shown(Page)
        Page.RefreshControl()
        Data.CaseManager.CreateNew()
        Page.RefreshControl()
        Dim Grid As UltraGrid = Page.Controls.Find("pnlMainGrid", True)(0).Controls.OfType(Of UltraGrid).First
        Dim Strip As ToolStrip = Page.Controls.Find("pnlToolStrip", True)(0).Controls.OfType(Of ToolStrip).First
        Dim Items As ToolStripItemCollection = Strip.Items
        ' A click as the mouse gives it: the strip's ItemClicked (Mono's PerformClick raises only the item's Click).
        Dim ItemClicked As Reflection.MethodInfo = GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ItemClicked.Invoke(Strip, {New ToolStripItemClickedEventArgs(Items("ShowAll"))})
        ItemClicked.Invoke(Strip, {New ToolStripItemClickedEventArgs(Items("CloseAll"))})
        Assert.Same(Grid.Rows(0), Grid.ActiveRow)
        Assert.False(Items("Edit").Enabled)
    End Sub

    ''' <summary>File > Print: one document is ticked at a time, as the case's print flags hold it.</summary>
    <Fact>
    Public Sub PrintOptions_ShowTheOneDocumentChosen()
        Dim Manager As CaseManager = Provider().CaseManager
        Dim Options As New ElbeZa.SupportNY.Print.frmPrintOptions
        Options.Show()
        CType(Options.Controls("chkChildSupportWS"), CheckBox).Checked = True
        CType(Options.Controls("chkStatementOfNetWorth"), CheckBox).Checked = True
        Assert.False(CType(Options.Controls("chkChildSupportWS"), CheckBox).Checked)
        Assert.True(Manager.PrintBO.StatementOfNetWorth)
        Options.Close()
    End Sub

    ''' <summary>Tools > Timer > Stop: hours the log cannot take are given up, so a click on Description reaches it.</summary>
    <Fact>
    Public Sub TimeSpent_HoursItCannotTakeAreGivenUp_DescriptionTakesTheClick()
        Provider()
        Dim Dialog As New ElbeZa.SupportNY.GUI.Forms.frmTimerDetail
        Dialog.init(0.5)
        Dialog.Show()
        Dim Boxes As List(Of TextBox) = Dialog.Controls.OfType(Of TextBox).ToList
        Boxes(2).Select()
        Boxes(2).Text = "1.5 hrs"
        Boxes(3).Select()
        Assert.Same(Boxes(3), Dialog.ActiveControl)
        Assert.Equal("0.5", Boxes(2).Text)
        Dialog.Close()
    End Sub

    ''' <summary>A page as the program shows it: on a form with a window.</summary>
    Private Shared Function Shown(ByVal Page As Control) As Control
        Dim Host As New Form
        Host.Controls.Add(Page)
        Host.Show()
        Return Page
    End Function

    ''' <summary>An EN button: the note is kept with the case, shown again, and Clear with Save drops it.</summary>
    <Fact>
    Public Sub EndNoteDialog_KeepsTheNoteWithTheCase()
        Dim Manager As CaseManager = Provider().CaseManager
        Dim Dialog As New ElbeZa.SupportNY.GUI.frmEndNote
        Dialog.init("Fin.HomeExp.Rent.EN")
        Dialog.Show()
        Assert.Equal("Add Endnote", Dialog.Text)
        Dialog.Controls.Find("txtEndNote", True)(0).Text = "paid by husband"
        CType(Dialog.Controls.Find("btnSave", True)(0), Button).PerformClick()
        Assert.Equal("paid by husband", Manager.EndNotes.GetNote("Fin.HomeExp.Rent.EN"))
        Dim Again As New ElbeZa.SupportNY.GUI.frmEndNote
        Again.init("Fin.HomeExp.Rent.EN")
        Again.Show()
        Assert.Equal("Edit Endnote", Again.Text)
        CType(Again.Controls.Find("btnClear", True)(0), Button).PerformClick()
        CType(Again.Controls.Find("btnSave", True)(0), Button).PerformClick()
        Assert.Equal("", Manager.EndNotes.GetNote("Fin.HomeExp.Rent.EN"))
    End Sub

    ''' <summary>File > New while a grid page is shown: the page shows the new case's rows.</summary>
    <Fact>
    Public Sub NewCase_SalaryGridShowsTheNewCasesRows()
        Dim Data As IDataProvider = Provider()
        Dim Page As New ElbeZa.SupportNY.GUI.Controls.ucSalaryOrWages(Data.CaseManager)
        Shown(Page)
        Page.RefreshControl()
        Data.CaseManager.CreateNew()
        Page.RefreshControl()
        Dim Grid As UltraGrid = Page.Controls.OfType(Of UltraGrid).First
        Assert.Equal(Data.CaseManager.FinancesIncome.SalaryOrWage.GetDataView.Count, Grid.Rows.Count)
        Assert.Same(Data.CaseManager.FinancesIncome.SalaryOrWage.GetDataView.Table, CType(Grid.Rows(0).ListObject, DataRowView).Row.Table)
    End Sub

    ''' <summary>Case Info > Children: each grid shows only its own relationship's children.</summary>
    <Fact>
    Public Sub ChildrenGrids_ShowOnlyTheirRelationshipsChildren()
        Dim Manager As CaseManager = Provider().CaseManager
        Manager.ChildrenBO.AddNew(ChildParty.ThisParty)
        Manager.ChildrenBO.AddNew(ChildParty.OtherParty)
        Dim Page As New ElbeZa.SupportNY.GUI.Controls.ucChildren(ChildParty.ThisParty)
        Shown(Page)
        Page.RefreshControl()
        Assert.Equal(1, Page.Controls.OfType(Of UltraGrid).First.Rows.Count)
    End Sub

    ''' <summary>Child Support tab: the number of children and its text follow a change made on Basic Info; Basic Info's box follows one made on the tab.</summary>
    <Fact>
    Public Sub NumberOfChildren_FollowsBetweenBasicInfoAndTheChildSupportTab()
        Dim ws As SpousalWS = CaseFixture.Worksheet(Provider().CaseManager, 3, 60000, 30000)
        Dim Page As New ElbeZa.SupportNY.GUI.Controls.ucChildSupport(ws)
        Dim BasicInfo As New ElbeZa.SupportNY.GUI.Controls.ucWsCaseInfo(ws)
        Shown(Page) : Shown(BasicInfo)
        Page.RefreshControl() : BasicInfo.RefreshControl()
        ws.NumOfChildren.Amount = 1
        Assert.Equal("1", Page.Controls.Find("lblNumOfChildren_", True)(0).Text)
        Dim Box As Control = Page.Controls.Find("uneNumOfChildren", True)(0)
        Assert.Equal("1", Box.Text)
        Box.Text = "2" : Box.DataBindings(0).WriteValue()
        Assert.Equal("2", BasicInfo.Controls.Find("uneNumOfChildren", True)(0).Text)
    End Sub

    ''' <summary>Basic Info shows the names and case fields Case Info holds each time it is shown, so a Tab there keeps them.</summary>
    <Fact>
    Public Sub BasicInfo_ShowsThePartiesNamesAndCaseFieldsCaseInfoChanged()
        Dim Manager As CaseManager = Provider().CaseManager
        Dim BasicInfo As New ElbeZa.SupportNY.GUI.Controls.ucWsCaseInfo(Manager.SpousalWorksheets.WorksheetsList(0))
        Shown(BasicInfo) : BasicInfo.RefreshControl()
        Manager.WifeInfoBO.Name1 = "Ida" : Manager.HusbandInfoBO.Name2 = "Black"
        Manager.GeneralInfoBO.IndexNo = "IDX-99" : Manager.GeneralInfoBO.PlaintiffIs = PlaintiffIs.Wife
        BasicInfo.Hide() : BasicInfo.Show()
        Assert.Equal("Ida", BasicInfo.Controls.Find("txtFirstName_M", True)(0).Text)
        Assert.Equal("Black", BasicInfo.Controls.Find("txtLastName_F", True)(0).Text)
        Assert.Equal("IDX-99", BasicInfo.Controls.Find("txtIndexNo", True)(0).Text)
        Assert.Equal(CInt(PlaintiffIs.Wife), CInt(CType(BasicInfo.Controls.Find("cboPetitionerIs", True)(0), ComboBox).SelectedValue))
    End Sub

    ''' <summary>The Child Support tab shows the names and docket number Case Info holds each time it is shown, so a Tab there keeps them.</summary>
    <Fact>
    Public Sub ChildSupportTab_ShowsThePartiesNamesCaseInfoChanged()
        Dim Manager As CaseManager = Provider().CaseManager
        Dim Page As New ElbeZa.SupportNY.GUI.Controls.ucChildSupport(Manager.SpousalWorksheets.WorksheetsList(0))
        Shown(Page) : Page.RefreshControl()
        Manager.WifeInfoBO.Name1 = "Ida" : Manager.GeneralInfoBO.DocketNo = "DKT-7"
        Page.Hide() : Page.Show()
        Assert.Equal("Ida", Page.Controls.Find("txtFirstName_M", True)(0).Text)
        Assert.Equal("DKT-7", Page.Controls.Find("txtDocketNo", True)(0).Text)
    End Sub

    ''' <summary>File > New with Case Info picked on its tab over another page: the page on show is refreshed, so it shows the new case's names.</summary>
    <Fact>
    Public Sub CaseInfoPickedOnItsTab_ShowsTheNewCasesNames()
        Dim Data As IDataProvider = Provider()
        Data.CaseManager.WifeInfoBO.Name1 = "Eva"
        Dim Explorer As ElbeZa.Plugin = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Explorer")
        ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Information").StartPlugin(Nothing)
        Explorer.StartPlugin(Nothing)
        Dim Shell As Form = ElbeZa.Registrar.Instance().Shell.ContainerForm
        CType(Shell.Controls.Find("explorer", True)(0), Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar).Groups("ElbeZa.SupportNY.Finances").Active = True
        Dim Pages As Control = Shell.Controls.Find("txtWife_FirstName", True)(0)
        Do Until TypeOf Pages Is Infragistics.Win.UltraWinTabControl.UltraTabControl : Pages = Pages.Parent : Loop
        With CType(Pages, Infragistics.Win.UltraWinTabControl.UltraTabControl) : .SelectedTab = .Tabs("ElbeZa.SupportNY.CaseInfo") : End With
        Data.CaseManager.CreateNew()
        Data.CaseManager.WifeInfoBO.Name1 = "Ida"
        Explorer.RefreshPlugin(Nothing)
        Assert.Equal("Ida", Shell.Controls.Find("txtWife_FirstName", True)(0).Text)
    End Sub

    ''' <summary>An amount ticked TBD (a click: the box has the focus) shows "Unknown" in its box.</summary>
    <Fact>
    Public Sub AmountTickedTBD_ShowsUnknown()
        Dim Amount As New ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
        Shown(Amount)
        Amount.MapScreenControls(CaseFixture.NewCase().FinancesExpense.HousingExp.Rent.Amount)
        Dim Tbd As CheckBox = Amount.Controls.OfType(Of CheckBox).First
        Tbd.Focus()
        Tbd.Checked = True
        Assert.Equal("Unknown", Amount.Controls.OfType(Of Infragistics.Win.UltraWinEditors.UltraNumericEditor).First.Text)
    End Sub

    ''' <summary>Case Info, General: the pick lists show the case's Attorney For and Plaintiff Is.</summary>
    <Fact>
    Public Sub GeneralPage_PickListsShowTheCasesChoice()
        Dim Manager As CaseManager = Provider().CaseManager
        Manager.GeneralInfoBO.AttorneyFor = AttForType.Respondent
        Manager.GeneralInfoBO.PlaintiffIs = PlaintiffIs.Wife
        Dim Page As New ElbeZa.SupportNY.GUI.Controls.ucGeneral
        Shown(Page)
        Page.RefreshControl()
        Dim Lists As List(Of ComboBox) = Page.Controls.OfType(Of ComboBox).ToList
        Assert.Equal(CInt(AttForType.Respondent), CInt(Lists(1).SelectedValue))
        Assert.Equal(CInt(PlaintiffIs.Wife), CInt(Lists(2).SelectedValue))
    End Sub

    ''' <summary>Gross Income: the Medicare line's note button opens its end note, and the note is kept with the case.</summary>
    <Fact>
    Public Sub GrossIncome_MedicareNoteButtonKeepsItsNote()
        Dim Manager As CaseManager = Provider().CaseManager
        Dim Page As New ElbeZa.SupportNY.GUI.Controls.GrossIncome
        Shown(Page)
        Page.RefreshControl()
        Dim Answer As New System.Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
        AddHandler Answer.Tick, Sub()
                                    For Each Note As ElbeZa.SupportNY.GUI.frmEndNote In System.Windows.Forms.Application.OpenForms.OfType(Of ElbeZa.SupportNY.GUI.frmEndNote).ToList()
                                        Note.Controls.Find("txtEndNote", True)(0).Text = "paid by employer"
                                        CType(Note.Controls.Find("btnSave", True)(0), Button).PerformClick()
                                    Next
                                End Sub
        CType(Page.Controls.Find("Fin_Inc_Medicare_EN", True)(0), Button).PerformClick()
        Answer.Stop()
        Assert.Equal("paid by employer", Manager.EndNotes.GetNote("Fin.Inc.Medicare.EN"))
    End Sub
End Class
