Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.GUI.Controls
Imports Infragistics.Win.UltraWinExplorerBar

''' <summary>
''' A page of the CIS explorer (like CisAttachments): a navigator built from the data provider's
''' navigation data, whose items select the matching tab of the page's screen.
''' </summary>
Public MustInherit Class CISPagePlugin
    Inherits ElbeZa.Plugin

#Region " Fields "
    Protected moDataProvider_ As IDataProvider
    Protected Widget_ As New Panel
    Private navigationContainer_ As New Panel
    Private WithEvents ExpBarNav_ As UltraExplorerBar
#End Region

    ''' <summary>The navigation rows and their key column.</summary>
    Protected MustOverride Function GetNavData() As DataTable
    ''' <summary>The screen's tab names, in the order of the navigation rows.</summary>
    Protected MustOverride ReadOnly Property TabNames() As String()
    ''' <summary>The screen of the current case, new or refreshed.</summary>
    Protected MustOverride Sub RefreshScreen()
    Protected MustOverride Sub SelectTab(ByVal TabName As String)

    Public Overrides Function InitPlugin(ByVal data As Object) As Integer
        ExpBarNav_ = New UltraExplorerBar With {.Name = "ExpBarNav", .Dock = DockStyle.Fill}
        ExpBarNav_.GroupSettings.ShowExpansionIndicator = Infragistics.Win.DefaultableBoolean.False
        ExpBarNav_.ItemSettings.Style = ItemStyle.CheckGroup
        ExpBarNav_.Groups.Add(New UltraExplorerBarGroup With {.Text = Name, .Key = "Main"})
        navigationContainer_.Controls.Add(ExpBarNav_)
        Return 0
    End Function

    Public Overrides Function GetPluginNavigator() As Control
        Return navigationContainer_
    End Function

    Public Overrides Function GetWidget() As Control
        Return Widget_
    End Function

    Public Overrides Function associate() As Integer
        Dim Explorer As ElbeZa.Plugin = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Explorer")
        If Explorer IsNot Nothing Then Explorer.Childs.Add(Me)
        Return 0
    End Function

    ''' <summary>
    ''' The first start fills the navigator and checks its first item. A later start rebinds the
    ''' screen to the case as it is now (a value typed on another page), as CisAttachments does; the
    ''' worksheet list keeps its tabs.
    ''' </summary>
    Public Overrides Function StartPlugin(ByVal data As Object) As Integer
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
            RefreshScreen()
            Dim NavDT As DataTable = GetNavData()
            For Each Row As DataRow In NavDT.Rows
                ExpBarNav_.Groups("Main").Items.Add(Row(0).ToString, Row("Description").ToString)
            Next
            If ExpBarNav_.Groups("Main").Items.Count > 0 Then ExpBarNav_.Groups("Main").Items(0).Checked = True
        ElseIf Not TypeOf Me Is WorksheetsPage Then
            RefreshPlugin(Nothing)
        End If
        Return 0
    End Function

    Public Overrides Function StopPlugin(ByVal data As Object) As Integer
        Return 0
    End Function

    Public Overrides Sub RefreshPlugin(ByVal data As Object)
        If moDataProvider_ IsNot Nothing Then RefreshScreen()
    End Sub

    Private Sub ExpBarNav__ItemCheckStateChanged(ByVal sender As Object, ByVal e As ItemEventArgs) Handles ExpBarNav_.ItemCheckStateChanged
        If Not e.Item.Checked Then Exit Sub
        Try
            Dim Index As Integer = ExpBarNav_.Groups("Main").Items.IndexOf(e.Item)
            If Index >= 0 AndAlso Index < TabNames.Length Then SelectTab(TabNames(Index))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class

''' <summary>Explorer > Case Info: the nine case information tabs.</summary>
Public Class CaseInfoPage
    Inherits CISPagePlugin

    Private Tabs_ As ucCaseInfoTabs

    Protected Overrides Function GetNavData() As DataTable
        Return moDataProvider_.GetCaseInfoNavData()
    End Function

    Protected Overrides ReadOnly Property TabNames() As String()
        Get
            Return New String() {"tabGeneralInfo_", "tabPlaintiffInfo_", "tabDefendantInfo_", "tabChildrenInfo_", "tabCourtInfo_", "tabAttorneyInfo_", "tabOppAttorney_", "tbMiscParties_", "tbMiscValues_"}
        End Get
    End Property

    Protected Overrides Sub RefreshScreen()
        If Tabs_ Is Nothing Then
            Tabs_ = New ucCaseInfoTabs With {.Dock = DockStyle.Fill}
            Widget_.Controls.Add(Tabs_)
        End If
        Tabs_.RefreshControl()
    End Sub

    Protected Overrides Sub SelectTab(ByVal TabName As String)
        Tabs_.SelectTab(TabName)
    End Sub
End Class

''' <summary>Explorer > CIS Pages: parts A to F of the form.</summary>
Public Class CISPages
    Inherits CISPagePlugin

    Private Tabs_ As CISPagesTabs

    Protected Overrides Function GetNavData() As DataTable
        Return moDataProvider_.GetCISPagesNavData()
    End Function

    Protected Overrides ReadOnly Property TabNames() As String()
        Get
            Return New String() {"tabPartA_", "tabPartB_", "tabPartC1ToC4_", "tabPartC5_", "tabPartDaToDb_", "tabPartDc_", "tabAssets_", "tabLiabilities_", "tabPartF_"}
        End Get
    End Property

    Protected Overrides Sub RefreshScreen()
        If Tabs_ Is Nothing Then
            Tabs_ = New CISPagesTabs With {.Dock = DockStyle.Fill}
            ' Its parts are made in its Load, once shown: the first refresh waits for that.
            AddHandler Tabs_.Load, Sub() Tabs_.RefreshControl()
            Widget_.Controls.Add(Tabs_)
        End If
        If Tabs_.Created Then Tabs_.RefreshControl()
    End Sub

    Protected Overrides Sub SelectTab(ByVal TabName As String)
        Tabs_.SelectTab(TabName)
    End Sub
End Class

''' <summary>Explorer > Worksheets: the child support worksheets of the case.</summary>
Public Class WorksheetsPage
    Inherits CISPagePlugin

    Private List_ As ucWorksheetsList

    Protected Overrides Function GetNavData() As DataTable
        Return moDataProvider_.GetChildSupportWorksheetsNavData()
    End Function

    Protected Overrides ReadOnly Property TabNames() As String()
        Get
            Return New String() {"tabCaseInfo_", "tabIncome_", "tabSole_", "tabShared_"}
        End Get
    End Property

    ''' <summary>The list belongs to one case, so a new case gets a new list.</summary>
    Protected Overrides Sub RefreshScreen()
        Widget_.Controls.Clear()
        If moDataProvider_.CaseManager Is Nothing Then Exit Sub
        List_ = New ucWorksheetsList(moDataProvider_.CaseManager) With {.Dock = DockStyle.Fill}
        Widget_.Controls.Add(List_)
        CType(List_, ElbeZa.CIS.GUI.IWorksheetControl).RefreshControl(moDataProvider_.CaseManager.ChildSupportWorksheets)
    End Sub

    Protected Overrides Sub SelectTab(ByVal TabName As String)
        List_.MoveToTab(TabName)
    End Sub
End Class
