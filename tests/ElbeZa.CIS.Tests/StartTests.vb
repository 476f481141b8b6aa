Imports ElbeZa.CIS.Data
Imports Xunit

''' <summary>CIS started as its starter starts it (the plugin list, the Application plugin, the database).</summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsABlankCaseTheCaseNameReachesPartAAndExitWithChangesCanBeCancelled()
        CISProgram.Provider()
        Dim Data As IDataProvider = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
        Assert.Equal(400, Data.GetDbVersion)
        Assert.Equal(5, ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Information").Childs.Count)
        Assert.False(Data.CaseManager.IsDirty)
        ' A first click on the CIS Pages tab starts its page, as the Information plugin does.
        Assert.Equal(0, ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.CISPages").StartPlugin(Nothing))

        ' A case name typed on Case Info shows on Part A each time CIS Pages is shown again.
        For Each Name As String In New String() {"Smith v Smith", "Jones v Jones"}
            Dim CaseInfoName As TextBox = CaseNameBox("ElbeZa.CIS.CaseInfoPage")
            CaseInfoName.Text = Name
            CaseInfoName.DataBindings("Text").WriteValue()
            Assert.Equal(Name, CaseNameBox("ElbeZa.CIS.CISPages").Text)
        Next

        ' File > Exit with a change: the save prompt answered with Cancel keeps the program.
        Data.CaseManager.GroupAttorney.DocketNo = "FM-01-1"
        Dim Answer As New Timer With {.Interval = 300}
        AddHandler Answer.Tick, Sub()
                                    For Each Prompt As Form In System.Windows.Forms.Application.OpenForms
                                        For Each Button As Control In Prompt.Controls
                                            If TypeOf Button Is Button AndAlso Button.Text.Replace("&", "") = "Cancel" Then Answer.Stop() : CType(Button, Button).PerformClick() : Return
                                        Next
                                    Next
                                End Sub
        Answer.Start()
        Assert.Equal(-1, ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Application").StopPlugin(Nothing))
        Assert.Equal("FM-01-1", Data.CaseManager.GroupAttorney.DocketNo)
    End Sub

    ''' <summary>Shows the page by its View menu entry and returns its Case Name box.</summary>
    Private Shared Function CaseNameBox(ByVal PageID As String) As TextBox
        Return CType(CISProgram.ShowPage(PageID).Controls.Find("txtFileNoCaseName", True)(0), TextBox)
    End Function

End Class
