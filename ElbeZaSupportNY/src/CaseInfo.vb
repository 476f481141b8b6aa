Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinExplorerBar

Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.Structures
Imports ElbeZa.SupportNY.GUI.Controls
Imports ElbeZa.SupportNY.GUI.Forms
Imports ElbeZa.SupportNY.Common


Public Class CaseInfo
	Inherits ElbeZa.Plugin
#Region "Constants"
Private Enum NavGrp
	Main = 1
	
End Enum

''' <summary>
''' These keys are shared by the add, remove and click dispatch, so they must stay identical in all
''' three places.
''' </summary>
Private Const MenuPreviousTab As String = "PreviousTab"
Private Const MenuNextTab As String = "NextTab"

#End Region

#Region "Attributes"
	Private CaseView_ As ElbeZa.View
	Private WithEvents ToolStripReport As ToolStrip
	Public navigationContainer_ As Panel
	Private moDataProvider_ As ElbeZa.SupportNY.Data.IDataProvider
	Private informationMenu_ As IMenuProvider
	
	Private WithEvents ExpBarNav_ As UltraExplorerBar
	Private WithEvents ExpBarMainGrp_ As UltraExplorerBarGroup
	Private WithEvents ExpBarReportGrp_ As UltraExplorerBarGroup
	Private SelectedExpBarItem_ As UltraExplorerBarItem = Nothing
	
	Private WithEvents CITabsCtrl_ As CaseInfoTabs
#End Region

#Region " ** Plugin Core Implementation ** "
''' <summary>
''' Funcao a ser usada pelos componentes para permitir a implementacao de qualquer inicializacao
''' 	que fazem necessaria durante os processo de registro dos plugin
''' </summary>
Public Overrides Function InitPlugin(ByVal data As Object) As Integer
	imageId_ = "imgCispages"
	CaseView_ = New ElbeZa.View
	With CaseView_
		.GridTitle = ""
		.GridToolStrip.Hide()
	End With
	navigationContainer_ = New Panel
End Function


Public Overrides Function GetPluginNavigator() As Control
	Return navigationContainer_
End Function

''' <summary>
''' 	Funcao a ser usada pelos componentes para permitir a implementacao de qualquer inicializacao
''' 	que fazem necessaria durante o processo de inicializacao dos componentes
''' </summary>
Public Overrides Function StartPlugin(ByVal data As Object) As Integer
	' A Nothing data provider marks the first start. The controls and items are built once, and
	' every later start only re-adds the toolbar buttons.
	If moDataProvider_ Is Nothing Then
		moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), ElbeZa.SupportNY.Data.IDataProvider)
		
		InitControls()
		RefreshMainGrpItems()
		Dim FirstItemKey As String = CaseInfoSection.CaseInfo.ToString
		' This relies on the data holding a row whose CaseInfoNavDTID equals the CaseInfo
		' name, because item keys come from that column.
		ExpBarNav_.Groups(NavGrp.Main.ToString).Items(FirstItemKey).Checked = True
	Else
  		 RefreshPlugin("AddPrevNextMenu")
	End If
	
	setParentText()
End Function

Public Overrides Sub RefreshPlugin(ByVal data As Object)
	Dim moError As System.Exception
	Try
  		' Toolbar buttons and the click handler are added only when a non-null argument is passed
  		' and the menu plugin was found in associate. StopPlugin removes both, so each add here is
  		' paired with one stop.
  		If Not data Is Nothing AndAlso Not informationMenu_ Is Nothing Then
			With informationMenu_
				.AddToolbarItem(CaseInfo.MenuPreviousTab, "&Previous", "imgMovePrevious", Shortcut.None, "Previous (ALT+P)")
				.AddToolbarItem(CaseInfo.MenuNextTab, "&Next", "imgMoveNext", Shortcut.None, "Next (ALT+N)")
				If Not informationMenu_ Is Nothing Then
					AddHandler informationMenu_.OnMenuItemClicked, AddressOf informationMenu__OnMenuItemClicked
				End If
			End With
		End If
		
		RefreshDetail()
		setParentText()
	Catch moError
		MessageBox.Show(moError.Message, "Invalid", MessageBoxButtons.OK)
	End Try
End Sub

''' <summary>
''' Funcao a ser usada pelos componentes para permitir a implementacao de quaisquer servicos a
''' 	ser usada no processo de finalizacao dos componentes durante o processo de fecho dos 
''' 	componentes
''' </summary>
Public Overrides Function StopPlugin(ByVal data As Object) As Integer
	If Not informationMenu_ Is Nothing Then
		informationMenu_.Clear()
		
		' Items are removed from "MainToolbar" by the same keys used when adding them.
		informationMenu_.RemoveToolbarItem("MainToolbar", CaseInfo.MenuPreviousTab)
		informationMenu_.RemoveToolbarItem("MainToolbar", CaseInfo.MenuNextTab)
		
		RemoveHandler informationMenu_.OnMenuItemClicked, AddressOf informationMenu__OnMenuItemClicked
	End If
End Function

''' <summary>
''' Funcao a ser usada pelos componentes para passar o widget do componente de 
''' 	forma a puder ser colocada quer no parent ou outro local qualquyer enquanto o 
''' 	o componente for visivel
''' </summary>
Public Overrides Function GetWidget() As Control
	Return CaseView_.Container
End Function

''' <summary>
''' Funcao a ser usada pelos componentes para executar qualquer accao depois do seu registo,
''' 	nesta altura ja possivel aceder a todos os outros componentes registados
''' </summary>
Public Overrides Function associate() As Integer
	Dim ExplorerProvider As ElbeZa.Plugin
	ExplorerProvider = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Explorer")
	' The plugin registers as a child of the Explorer plugin only when that plugin is registered.
	If Not ExplorerProvider Is Nothing Then  ExplorerProvider.Childs.Add(Me)
	informationMenu_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.SupportNY.MainMenu"), IMenuProvider)
End Function
#End Region

#Region "Local Methods"
Private Sub setParentText(Optional ByVal NeedFocus As Boolean = False)
	Dim lParent As ElbeZa.Plugin = ElbeZa.Registrar.Instance().GetPlugin(Parent)
	If NeedFocus Then ExpBarNav_.Focus()
End Sub

Private Sub InitControls()
	InitNavigatorControl()
	InitCITabs()
End Sub


	Private Sub InitCITabs()
		CITabsCtrl_ = New CaseInfoTabs
		CITabsCtrl_.Dock = DockStyle.Fill
		
		With CaseView_
			' Existing grid content is cleared so the tabs control is the only child and can fill
			' the panel.
			.PanelGrid.Controls.Clear()
			' A zero detail height gives the whole view to the grid panel that hosts the tabs.
			.DetailHeightPercentage = "0"
			.PanelGrid.Controls.Add(CITabsCtrl_)
		End With
	End Sub


Private Sub InitNavigatorControl()
	
    ' Instanciar o controle para navegaзгo
  	ExpBarNav_ = New UltraExplorerBar
    With ExpBarNav_
		.Name = "ExpBarNav"
		.GroupSettings.ShowExpansionIndicator = Infragistics.Win.DefaultableBoolean.False
		.ItemSettings.Style = ItemStyle.StateButton
		.Dock = DockStyle.Fill
	End With
			
	ExpBarMainGrp_ = New UltraExplorerBarGroup
	With ExpBarMainGrp_
        .Text = "Case Info"
		.Key = CaseInfo.NavGrp.Main.ToString
	End With
	ExpBarNav_.Groups.Add(ExpBarMainGrp_)  ' Adicionar o grupo ao Navigator
    				
	' Adicionar o controle ao Form de navegaзгo
	navigationContainer_.Controls.Add(ExpBarNav_)
End Sub

Private Sub RefreshMainGrpItems()
	Dim lCaseInfoNav As DataTable = moDataProvider_.GetCaseInfoNavData()
	Dim NewItem As UltraExplorerBarItem = Nothing
	For Each NavRow As DataRow In lCaseInfoNav.Rows
	    With NavRow
   	 		' The item key is the CaseInfoNavDTID text. That key is later passed to SelectTab, so
   	 		' tab keys must use the same IDs.
   	 		NewItem = ExpBarMainGrp_.Items.Add(.Item("CaseInfoNavDTID").ToString, CType(.Item("Description"), String))
			With NewItem
				' The group key is stored as the tag so RefreshDetail loads the panel only for
				' items of the main group.
				.Tag = ExpBarMainGrp_.Key
				' IDs that match no section name get no image.
				Select Case NavRow.Item("CaseInfoNavDTID")
					Case CaseInfoSection.CaseInfoGeneral.ToString
						.Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgInfo")
					Case CaseInfoSection.CaseInfoFamily.ToString
						.Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgFemale")
					Case CaseInfoSection.CaseInfoCustody.ToString
						.Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgMale")
					Case CaseInfoSection.CaseInfoChildren.ToString
						.Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgCaseinfo")
					Case CaseInfoSection.CaseInfoCourt.ToString
						.Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgCourt")
					Case CaseInfoSection.CaseInfoPetitioners.ToString
						.Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgClients")
					Case CaseInfoSection.CaseInfoRespondents.ToString
						.Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgClients")
					Case CaseInfoSection.CaseInfoOtherExp.ToString
						.Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgExp")
					Case CaseInfoSection.CaseInfoOtherParty.ToString
						.Settings.AppearancesSmall.Appearance.Image = ElbeZa.Registrar.Instance().GetImage("imgExp")
				End Select
			End With
		End With
	Next
End Sub

Private Sub LoadDetailPanel(ByVal ItemKey As String)
	If Not CITabsCtrl_ Is Nothing Then
		With CITabsCtrl_
			' The tabs are brought to the front and refreshed before the tab is selected, so the
			' selection applies to current data.
			.BringToFront()
			.RefreshControl()
			.SelectTab(ItemKey)
		End With
	End If
End Sub	

Private Sub ExpBarNav__ItemCheckStateChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles ExpBarNav_.ItemCheckStateChanged
	Try 
	    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' The first check-state change only records the item and does not load the detail. This
		' happens when StartPlugin checks the first item, and the detail is loaded later by
		' RefreshPlugin. After that, only a checked item refreshes the detail, so uncheck events
		' are ignored.
		If SelectedExpBarItem_ Is Nothing  Then
			SelectedExpBarItem_ = e.Item
		ElseIf e.Item.Checked Then
			SelectedExpBarItem_ = e.Item
			RefreshDetail()
		End If
		
	Catch moError As Exception
		' The cursor is reset before the message box so the dialog does not show the wait cursor.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		MessageBox.Show(moError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
	Finally
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Try
End Sub

Private Sub RefreshDetail()
	
	If Not SelectedExpBarItem_ Is Nothing Then
		Select Case SelectedExpBarItem_.Tag
			Case NavGrp.Main.ToString
				LoadDetailPanel(SelectedExpBarItem_.Key)
		End Select
	End If
End Sub


Private Sub informationMenu__OnMenuItemClicked(ByVal Sender As Object, ByVal Key As String) 
	If Not informationMenu_ Is Nothing Then
		Select Case Key
			Case CaseInfo.MenuPreviousTab
                ' CITabsCtrl_ exists only after the first StartPlugin has built the controls.
                CITabsCtrl_.ChangeTab(Common.ChangeTabTo.MovePrevious)
			
			Case CaseInfo.MenuNextTab
				CITabsCtrl_.ChangeTab(Common.ChangeTabTo.MoveNext)
				
		End Select
	End If
End Sub

#End Region
End Class
