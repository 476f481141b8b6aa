Imports Xunit

''' <summary>
''' The case name typed on Case Info > General shows in Part A's Case Name box, each time
''' CIS Pages is shown from the View menu.
''' </summary>
Public Class CaseNameTests

    <Fact>
    Public Sub CaseNameTypedOnCaseInfoShowsOnPartAEachTimeCISPagesIsShown()
        Try
            ' The shell shows the plugins of the first start of a run: a program already started
            ' (by StartTests) is the one on screen.
            If ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Application") Is Nothing Then Assert.True(ElbeZa.Registrar.Instance().Start())
            For Each Name As String In New String() {"Smith v Smith", "Jones v Jones"}
                Dim CaseInfoName As TextBox = CaseNameBox("ElbeZa.CIS.CaseInfoPage")
                CaseInfoName.Text = Name
                ' What leaving the box does: its binding writes the text to the case.
                CaseInfoName.DataBindings("Text").WriteValue()
                Assert.Equal(Name, CaseNameBox("ElbeZa.CIS.CISPages").Text)
            Next
        Finally
            ForgetDataManager()
        End Try
    End Sub

    ''' <summary>
    ''' Each Registrar.Start makes new plugins, and the DataManager, made once a process, hands the
    ''' database to the first DataProvider only. Forgotten here, a later start in the same run
    ''' (StartTests) gets its database as a program does.
    ''' </summary>
    Private Shared Sub ForgetDataManager()
        GetType(ElbeZa.CIS.Data.DataManager).GetField("_this", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, Nothing)
    End Sub

    ''' <summary>Shows the page by its View menu entry and returns its Case Name box.</summary>
    Private Shared Function CaseNameBox(ByVal PageID As String) As TextBox
        Dim View As ToolStripMenuItem = ElbeZa.Registrar.Instance().Shell.ContainerForm.MainMenuStrip.Items.OfType(Of ToolStripMenuItem).First(Function(m) m.Text.Replace("&", "") = "View")
        View.DropDownItems.OfType(Of ToolStripItem).First(Function(i) i.Name = PageID).PerformClick()
        System.Windows.Forms.Application.DoEvents()
        Return CType(ElbeZa.Registrar.Instance().GetPlugin(PageID).GetWidget().Controls.Find("txtFileNoCaseName", True)(0), TextBox)
    End Function

End Class
