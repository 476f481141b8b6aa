''' <summary>The jobs that end in a message box: save prompts, Exit, the recent list, the calculator, the life-style dialogs.</summary>
Public Class MessageTests

    ''' <summary>
    ''' The top-level menu and then its drop-down item are looked up by key. The cast fails if the
    ''' top-level item is not a menu item.
    ''' </summary>
    Private Shared Function MenuItem(ByVal Menu As String, ByVal Key As String) As ToolStripItem
        Dim Strip As MenuStrip = ElbeZa.Registrar.Instance().Shell.ContainerForm.MainMenuStrip
        Return CType(Strip.Items(Menu), ToolStripMenuItem).DropDownItems(Key)
    End Function

    ''' <summary>
    ''' The answers are given in order to the boxes the job shows. The texts come back as "caption:
    ''' text".
    ''' </summary>
    Private Shared Function Run(ByVal Job As Action, ByVal ParamArray Answers() As DialogResult) As List(Of String)
        ' Shown is read inside the Using block, before the answering is undone on dispose.
        Using Boxes As New MessageAnswers(Answers)
            Job()
            Return Boxes.Shown
        End Using
    End Function

    <Fact>
    Public Sub ChangedCase_NewAndExitAskToSave_CancelKeepsIt_NoDropsIt()
        Dim Manager As CaseManager = NewCase()
        Manager.DocketNum = "D-100"
        Assert.True(Manager.IsDirty)
        ' Answering Cancel to the save prompt must stop the new case, so the docket number
        ' survives.
        Assert.Equal({"Save: Do you want to save changes?"}, Run(Sub() MenuItem("File", "NewCase").PerformClick(), DialogResult.Cancel))
        Assert.Equal("D-100", Manager.DocketNum)
        ' Cancel on Exit must keep the main window open.
        Assert.Equal({"Save: Do you want to save changes?"}, Run(Sub() MenuItem("File", "Exit").PerformClick(), DialogResult.Cancel))
        Assert.True(ElbeZa.Registrar.Instance().Shell.ContainerForm.Visible)
        ' No discards the changes and goes ahead with the new case, which leaves a blank,
        ' unchanged case.
        Assert.Equal({"Save: Do you want to save changes?"}, Run(Sub() MenuItem("File", "NewCase").PerformClick(), DialogResult.No))
        Assert.Equal("", Manager.DocketNum)
        Assert.False(Manager.IsDirty)
    End Sub

    <Fact>
    Public Sub DefaultSettingsClose_AsksOnceAndOnlyAfterAChange()
        Provider()
        ' A dialog that is only opened and closed is the first case: it must close without asking
        ' anything.
        Using Dlg As New ElbeZa.CDF.GUI.Forms.DefaultSetting(False)
            Dlg.Show()
            Assert.Empty(Run(Sub() Click(Dlg, "btnClose")))
        End Using
        Using Dlg As New ElbeZa.CDF.GUI.Forms.DefaultSetting(False)
            Dlg.Show()
            Dlg.Controls.Find("txtPrepCity", True)(0).Text = "Camden"
            ' WriteValue pushes the typed text into the bound data. The dialog's change check sees
            ' the data, not the text box.
            Dlg.Controls.Find("txtPrepCity", True)(0).DataBindings("Text").WriteValue()
            ' Exactly one prompt must appear. Answering No closes the dialog, which is then
            ' disposed.
            Assert.Equal({"Save: Do you want to save changes?"}, Run(Sub() Click(Dlg, "btnClose"), DialogResult.No))
            Assert.True(Dlg.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub RecentFile_Missing_SaidAndDroppedFromTheList()
        NewCase()
        Dim Settings As DefaultSettings = Provider().CaseManager.DefaultSettingsBO
        Dim Kept() As String = Settings.GetRecentFileList()
        Dim Recent As Infragistics.Win.UltraWinToolbars.ListTool = CType(MenuItem("File", "RecentFiles"), Infragistics.Win.UltraWinToolbars.ListTool)
        ' A fresh GUID file name in the temp folder makes sure the file does not exist.
        Dim Gone As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".cis")
        Try
            ' Inserting at position 0 puts the missing file at the top of the recent list, as if
            ' it had been opened before.
            Recent.ListToolItems.Insert(0, Gone, Gone)
            ' The message has an empty caption, so its text starts with ": ". It is asserted word
            ' for word.
            Assert.Equal({": " & Gone & " does not exists."}, Run(Sub() Recent.DropDownItems(Gone).PerformClick(), DialogResult.OK))
            ' The missing entry must be gone from the menu and from the stored list alike.
            Assert.Equal(-1, Recent.ListToolItems.IndexOf(Gone))
            Assert.DoesNotContain(Gone, If(Settings.GetRecentFileList(), {}))
        Finally
            ' The stored list kept at the start is put back, so the user's recent files survive
            ' the test.
            If Kept IsNot Nothing Then Settings.SaveRecentFileList(Kept)
        End Try
    End Sub

    <Fact>
    Public Sub CalculatorAndPdfManual_MissingProgramOrFile_Said()
        Provider()
        ' Exactly one message is expected, with an "Error" caption. The main window must stay open
        ' afterwards.
        Dim Shown As List(Of String) = Run(Sub() MenuItem("Tools", "Calculator").PerformClick(), DialogResult.OK)
        Assert.StartsWith("Error: ", Assert.Single(Shown))
        Assert.True(ElbeZa.Registrar.Instance().Shell.ContainerForm.Visible)
        Shown = Run(Sub() MenuItem("Help", "PDF Manual").PerformClick(), DialogResult.OK)
        Assert.EndsWith("Divorce Financials Users Manual.pdf file not found.", Assert.Single(Shown))
    End Sub

    <Fact>
    Public Sub TransactionDialog_TakesTheStatementDate_BlankAmountRefused()
        Dim Lsa As LifeStyleAnalyzer = NewCase().LifeStyleAnalyzerBO
        Dim Statement As Guid = FirstBankStatement(Lsa)
        Using Dlg As New ElbeZa.CDF.GUI.frmTransaction(Lsa, Statement)
            ' Guid.Empty opens the dialog for a new transaction rather than for editing one.
            Dlg.Init(Guid.Empty)
            Dlg.Show()
            ' A new transaction's date starts at its statement's date, with no time part.
            Assert.Equal(#1/31/2010#, CType(Dlg.Controls.Find("dtTransDt", True)(0), DateTimePicker).Value.Date)
            Dlg.Controls.Find("txtPayee", True)(0).Text = "Grocer"
            ' Index 1 picks a real category, so the blank amount is the only thing missing.
            CType(Dlg.Controls.Find("cboCategory", True)(0), ComboBox).SelectedIndex = 1
            ' Save & New with no amount shows one Invalid message and saves nothing.
            Assert.Equal({"Invalid: Transaction amount can not be blank."}, Run(Sub() Click(Dlg, "btnSaveNew"), DialogResult.OK))
            Dim Amount As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor = CType(Dlg.Controls.Find("uceAmount", True)(0), Infragistics.Win.UltraWinEditors.UltraCurrencyEditor)
            ' The currency editor takes a Decimal.
            Amount.Value = 125.5D
            ' Enabled again after the message, it shows its amount, not white on white.
            Assert.NotEqual(Amount.BackColor.ToArgb, Amount.ForeColor.ToArgb)
            ' With an amount given, the save goes through and shows no message.
            Assert.Empty(Run(Sub() Click(Dlg, "btnSaveNew")))
        End Using
        ' Exactly one transaction is stored, with the amount that was typed.
        Assert.Equal(125.5, CDbl(Assert.Single(Lsa.GetTransactionView(Statement.ToString).Cast(Of DataRowView))(LifeStyleAnalyzer.colAmount)))
    End Sub

    <Fact>
    Public Sub AnalysisDuration_ToIsTheLatestStatement_FromAfterToRefused()
        Dim Lsa As LifeStyleAnalyzer = NewCase().LifeStyleAnalyzerBO
        Lsa.AddAccountName(LifeStyleAnalyzer.AccountTypeID.BankAccount.ToString, "First Bank")
        Dim Account As Guid = CType(Lsa.AccountName.Rows(0)(LifeStyleAnalyzer.colAcNameID), Guid)
        Lsa.AddStatement(Account, #1/31/2010#, 1000, 500)
        ' With two statements, the To list defaults to the later date.
        Lsa.AddStatement(Account, #2/28/2010#, 500, 700)
        Using Dlg As New ElbeZa.CDF.GUI.frmAnalysisDuration(Lsa)
            Dlg.Show()
            Dim FromDate As ComboBox = CType(Dlg.Controls.Find("cboFromDate", True)(0), ComboBox)
            Dim ToDate As ComboBox = CType(Dlg.Controls.Find("cboToDate", True)(0), ComboBox)
            Assert.Equal(#2/28/2010#, CDate(ToDate.SelectedValue))
            FromDate.SelectedValue = #2/28/2010#
            ToDate.SelectedValue = #1/31/2010#
            ' A From date after the To date is refused with one message, and no report is asked
            ' for.
            Assert.Equal({"Invalid: From date can not greater than To date."}, Run(Sub() Click(Dlg, "btnOK"), DialogResult.OK))
            Assert.False(Dlg.ShowReport)
            ToDate.SelectedValue = #2/28/2010#
            ' With From and To equal, OK goes through and the dialog reports the chosen From date.
            Click(Dlg, "btnOK")
            Assert.True(Dlg.ShowReport)
            Assert.Equal(#2/28/2010#, Dlg.FromDate)
        End Using
    End Sub
End Class
