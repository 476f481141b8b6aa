Namespace Controls
    ''' <summary>A worksheets screen: refreshed from the case's worksheets, moved between its tabs.</summary>
    Public Interface IWorksheetControl
        Sub RefreshControl(ByVal SpousalWorksheetsBO As ElbeZa.SupportNY.BO.SpousalWorksheets)
        Sub SaveToCache()
        Sub SelectTab(ByVal TabName As String)
        Sub ChangeTab(ByVal MoveTo As ChangeTabTo)
    End Interface
End Namespace
