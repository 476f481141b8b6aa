Imports System.IO
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.GUI
Imports Xunit

''' <summary>
''' The running program's File menu, Case Info children, detail dialogs, Part C's tax allocation
''' and the print options, as a user works them.
''' </summary>
Public Class ScreenTests

    ''' <summary>Types the file name into the file dialog and presses Open.</summary>
    Private Shared Function PickFile(ByVal FileName As String) As Action(Of Form)
        ' The handler fills the file dialog's name box, found as its first DropDown-style combo,
        ' and presses the button that reads Open once the & mnemonic marker is removed.
        Return Sub(f)
                   Dialogs.AllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                   Dialogs.AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub NewAndOpenRightAfterTheStartRefuseANonCaseFileAndOpenACase()
        Dim Data As ElbeZa.CIS.Data.IDataProvider = CISProgram.Provider()
        Dim CaseFile As String = Path.Combine(Path.GetTempPath(), "cis-open-" & Guid.NewGuid().ToString("N") & ".cis")
        Dim NotACase As String = Path.Combine(Path.GetTempPath(), "cis-text-" & Guid.NewGuid().ToString("N") & ".cis")
        Data.CaseManager.GroupAttorney.DocketNo = "FM-20-1"
        Data.CaseManager.SaveFile(CaseFile)
        File.WriteAllText(NotACase, "just some text")
        Using Answers As New Dialogs()
            ' Right after the start, New asks nothing, with no dialog seen, and leaves an empty
            ' docket number.
            CISProgram.ClickFile("mnuNewCase")
            Assert.Empty(Answers.Seen)
            Assert.Equal("", Data.CaseManager.GroupAttorney.DocketNo)
            ' The queued file pick answers the Open dialog and OK answers the message after it, so
            ' two dialogs are seen and the second is the not-a-case message.
            Answers.Enqueue(PickFile(NotACase), "OK")
            CISProgram.ClickFile("mnuOpen")
            Assert.Equal(2, Answers.Seen.Count)
            Assert.EndsWith("This is not a XML Format CIS file", Answers.Seen(1))
            ' Opening the real case adds only the file dialog, three in all, and the docket number
            ' saved earlier comes back from the file.
            Answers.Enqueue(PickFile(CaseFile))
            CISProgram.ClickFile("mnuOpen")
            Assert.Equal(3, Answers.Seen.Count)
        End Using
        Assert.Equal("FM-20-1", Data.CaseManager.GroupAttorney.DocketNo)
    End Sub

    <Fact>
    Public Sub YesToSaveThenCancellingTheSaveDialogKeepsTheCase()
        Dim Data As ElbeZa.CIS.Data.IDataProvider = CISProgram.Provider()
        CISProgram.NewCase()
        Data.CaseManager.GroupAttorney.DocketNo = "FM-21-7"
        ' Yes answers the prompt to save the changed case and Cancel closes the save dialog; with
        ' the save cancelled, New must leave the case as it was.
        Using Answers As New Dialogs("Yes", "Cancel")
            CISProgram.ClickFile("mnuNewCase")
            Assert.Equal(2, Answers.Seen.Count)
        End Using
        Assert.Equal("FM-21-7", Data.CaseManager.GroupAttorney.DocketNo)
        ' Each test on the running program's case ends with NewCase so the next one starts from an
        ' empty case.
        CISProgram.NewCase()
    End Sub

    <Fact>
    Public Sub EachChildrenListShowsOnlyItsOwnChildren()
        Dim Data As ElbeZa.CIS.Data.IDataProvider = CISProgram.Provider()
        Data.CaseManager.PartA.Children.AddNew(ChildParty.ThisParty)("FName") = "Anna"
        Using Shown As New Form
            ' One list per party on the same form; the child was added to ThisParty only, so the
            ' grids, read in the order they were added, hold 1 and 0 rows.
            For Each Party As ChildParty In New ChildParty() {ChildParty.ThisParty, ChildParty.OtherParty}
                Dim List As New Controls.ucChildren(Party)
                Shown.Controls.Add(List)
                List.RefreshControl()
            Next
            Shown.Show()
            Assert.Equal({1, 0}, Shown.Controls.Cast(Of Control).Select(Function(List) Dialogs.AllControls(List).OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().Single().Rows.Count))
        End Using
        CISProgram.NewCase()
    End Sub

    <Fact>
    Public Sub PartECloseAllThenShowAllAfterADebtIsClickedKeepsItsGroupActive()
        CISProgram.Provider().CaseManager.PartE.Liabilities.AddNew(LibilityGroup.Mortgages)("Description") = "Home loan"
        Using Shown As New Form, Page As New Controls.ucLiabilities
            Shown.Controls.Add(Page)
            Page.RefreshControl()
            Shown.Show()
            Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = Dialogs.AllControls(Page).OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().Single()
            Dim Items As ToolStripItemCollection = Dialogs.AllControls(Page).OfType(Of ToolStrip)().Single().Items
            ' Expanding the first group and letting DoEvents run shows the debt as row 1 beneath
            ' it, which is then made current as a click would.
            Grid.Rows(0).Expanded = True
            System.Windows.Forms.Application.DoEvents()
            Grid.CurrentCell = CType(Grid, DataGridView).Rows(1).Cells(0)
            Dialogs.ClickItem(Items("CloseAll"))
            System.Windows.Forms.Application.DoEvents()
            Dialogs.ClickItem(Items("ShowAll"))
            ' After Close All and Show All, the group row, not the debt row, is expected to be the
            ' active row.
            Assert.Same(Grid.Rows(0), Grid.ActiveRow)
        End Using
        CISProgram.NewCase()
    End Sub

    ''' <summary>Part E - Liabilities shown again (its grid bound again), Show All before any row is clicked:
    ''' the grid follows its binding's position, so the first group is active and Edit stays off.</summary>
    <Fact>
    Public Sub PartEShownAgainShowAllBeforeARowIsClickedKeepsTheFirstGroupActive()
        CISProgram.Provider().CaseManager.PartE.Liabilities.AddNew(LibilityGroup.Mortgages)("Description") = "Home loan"
        Using Shown As New Form, Page As New Controls.ucLiabilities
            Shown.Controls.Add(Page)
            Page.RefreshControl()
            Shown.Show()
            Page.RefreshControl()
            ' Grid and toolbar are looked up after the second refresh, each the only one on the
            ' page.
            Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = Dialogs.AllControls(Page).OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().Single()
            Dim Items As ToolStripItemCollection = Dialogs.AllControls(Page).OfType(Of ToolStrip)().Single().Items
            Dialogs.ClickItem(Items("ShowAll"))
            Dialogs.ClickItem(Items("CloseAll"))
            Assert.Same(Grid.Rows(0), Grid.ActiveRow)
            Assert.False(Items("Edit").Enabled)
        End Using
        CISProgram.NewCase()
    End Sub

    ''' <summary>Part E - Liabilities: a debt picked by a click on its Description cell (which leaves that cell in
    ''' edit with the old text), then Edit: the description given in the dialog stays after OK.</summary>
    <Fact>
    Public Sub PartEEditOfADebtPickedOnItsDescriptionCellKeepsTheDialogsDescription()
        Dim Debt As DataRow = CISProgram.Provider().CaseManager.PartE.Liabilities.AddNew(LibilityGroup.Mortgages)
        Debt("Description") = "Home loan"
        Using Shown As New Form, Page As New Controls.ucLiabilities
            Shown.Controls.Add(Page)
            Page.RefreshControl()
            Shown.Show()
            Dim Grid As Infragistics.Win.UltraWinGrid.UltraGrid = Dialogs.AllControls(Page).OfType(Of Infragistics.Win.UltraWinGrid.UltraGrid)().Single()
            Grid.Rows(0).Expanded = True
            System.Windows.Forms.Application.DoEvents()
            Grid.CurrentCell = CType(Grid, DataGridView).Rows(1).Cells(0)
            ' Edit mode leaves the Description cell holding its old text while the Edit button
            ' opens the dialog.
            Grid.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            ' The handler types the new description into the dialog's first text box and presses
            ' OK.
            Using Answers As New Dialogs(New Action(Of Form)(Sub(f)
                                                                 Dialogs.AllControls(f).OfType(Of TextBox)().First().Text = "Mortgage loan"
                                                                 Dialogs.AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                                             End Sub))
                Dialogs.ClickItem(Dialogs.AllControls(Page).OfType(Of ToolStrip)().Single().Items("Edit"))
            End Using
            Assert.Equal("Mortgage loan", Debt("Description"))
        End Using
        CISProgram.NewCase()
    End Sub

    <Fact>
    Public Sub DefendantCustodialShowsOnSoleWithItsTitleAndPrintsOnCPODD()
        Dim cm As CaseManager = CISProgram.Provider().CaseManager, ws As Worksheet = cm.DefaultWorkSheet
        cm.DefendantInfoBO.Name1 = "Jane"
        Using Info As New Controls.CaseInfo(ws), Shown As New Form, Seen As New Bitmap(80, 8)
            ' Choosing the defendant on the active Case Info control must carry through to the
            ' Sole page shown after it.
            Info.IsControlActive = True
            Dialogs.Find(Of RadioButton)(Info, "optDefendant").Checked = True
            Dim Sole As New Controls.Sole(ws)
            Shown.Controls.Add(Sole)
            Shown.Show()
            Sole.IsControlActive = True
            Assert.True(Dialogs.Find(Of RadioButton)(Sole, "optDefendant").Checked)
            Assert.Contains("Jane", cm.PrintBO.GetFieldData("oddc.op.opFullName"))
            ' The title "Husband" shows in the disabled Plaintiff is box: some of it darker than the box.
            System.Windows.Forms.Application.DoEvents()
            Dim Title As ComboBox = Dialogs.Find(Of ComboBox)(Sole, "cboPlaintiffIs")
            ' An 80 by 8 pixel strip is copied from the screen, 4 pixels into the box and centred
            ' on its height; the 640 indexes cover it, i Mod 80 as x and i \ 80 as y, and any
            ' pixel with brightness under 0.75 counts as drawn text.
            Graphics.FromImage(Seen).CopyFromScreen(Title.PointToScreen(New Point(4, Title.Height \ 2 - 4)), Point.Empty, Seen.Size)
            Assert.Contains(Enumerable.Range(0, 640), Function(i) Seen.GetPixel(i Mod 80, i \ 80).GetBrightness() < 0.75)
        End Using
        CISProgram.NewCase()
    End Sub

    <Fact>
    Public Sub ChildrenToolbarShowsAddAndRemoveApart()
        CISProgram.Provider()
        Using List As New Controls.ucChildren(ChildParty.ThisParty)
            ' At this width the Add and Remove items must not overlap; a failure shows Remove's
            ' bounds.
            List.Width = 758
            Dim Items As ToolStripItemCollection = List.Controls.OfType(Of ToolStrip)().Single().Items
            Assert.False(Items("Add").Bounds.IntersectsWith(Items("Remove").Bounds), Items("Remove").Bounds.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub LifeInsuranceFaceAmountIsTypedInItsBox()
        Dim Data As ElbeZa.CIS.Data.IDataProvider = CISProgram.Provider()
        Using Dialog As New frmLifeInsurance(New LifeInsuranceDetail)
            Dialog.init(False)
            Dialog.Show()
            ' The FaceAmount box is the single text box sharing a parent with the label of that
            ' name; AcceptButton then saves the entry into the case's first life insurance row as
            ' 250000.
            Dim Row As Control = Dialogs.AllControls(Dialog).OfType(Of Label)().First(Function(l) l.Text = "FaceAmount").Parent
            Row.Controls.OfType(Of TextBox)().Single().Text = "250000"
            Dialog.AcceptButton.PerformClick()
        End Using
        Assert.Equal(250000D, CDec(Data.CaseManager.InsuranceCertification.InsCoverage.LifeIns.GetDataView()(0)("FaceAmount")))
        CISProgram.NewCase()
    End Sub

    <Fact>
    Public Sub TaxAllocationDialogFitsTheScreen()
        ' ShowPage returns the shown page, whose first child is the tab control; DoEvents lets the
        ' tab switch finish before the button is searched for through all nested controls.
        Dim Pages As Controls.CISPagesTabs = CType(CISProgram.ShowPage("ElbeZa.CIS.CISPages").Controls(0), Controls.CISPagesTabs)
        Pages.SelectTab("tabPartC1ToC4_")
        System.Windows.Forms.Application.DoEvents()
        Dim Button As Button = CType(Pages.Controls.Find("btnTaxAllocation", True)(0), Button)
        Dim Shown As Rectangle
        ' The handler records the bounds the dialog opened with and closes it so PerformClick
        ' returns; the whole rectangle must lie in the primary screen's working area.
        Using Answers As New Dialogs(New Action(Of Form)(Sub(f)
                                                             Shown = f.Bounds
                                                             f.Close()
                                                         End Sub))
            Button.PerformClick()
        End Using
        Assert.True(Screen.PrimaryScreen.WorkingArea.Contains(Shown), Shown.ToString())
    End Sub

    <Fact>
    Public Sub PrintOptionsBoxesShowThePrintFlagsAfterEachTick()
        Dim PrintBO As ElbeZa.CIS.BO.Print = CISProgram.Provider().CaseManager.PrintBO
        Using Options As New ElbeZa.CIS.Print.frmPrintOptions
            Options.Show()
            Dim Box As Func(Of String, CheckBox) = Function(Name) Dialogs.Find(Of CheckBox)(Options, Name)
            Box("chkCISMainPages").Checked = True
            Box("chkCaseNotes").Checked = True
            ' Ticking a second box unticks the first, and the PrintBO flags follow the boxes
            ' exactly.
            Assert.Equal({False, True}, {Box("chkCISMainPages").Checked, Box("chkCaseNotes").Checked})
            Assert.Equal({False, True}, {PrintBO.CISPages, PrintBO.CaseNotes})
            ' Within the Case Information Statement group too.
            Box("chkHE").Checked = True
            Box("chkCISMainPages").Checked = True
            Assert.Equal({False, True}, {Box("chkHE").Checked, Box("chkCISMainPages").Checked})
            Assert.Equal({False, True}, {PrintBO.HE, PrintBO.CISPages})
        End Using
        ' CISPages is reset because PrintBO belongs to the running program's shared case.
        PrintBO.CISPages = False
    End Sub

    <Fact>
    Public Sub PrintOptionsOpenAgainWithTheRememberedTick()
        Dim PrintBO As ElbeZa.CIS.BO.Print = CISProgram.Provider().CaseManager.PrintBO
        PrintBO.CISPages = True
        Using Options As New ElbeZa.CIS.Print.frmPrintOptions
            ' The form is never shown, so its constructor alone must tick the box from
            ' PrintBO.CISPages.
            Assert.True(Dialogs.Find(Of CheckBox)(Options, "chkCISMainPages").Checked)
        End Using
        PrintBO.CISPages = False
    End Sub

End Class
