''' <summary>
''' Contracts for refreshing controls and for loading and caching worksheet data.
''' </summary>
Public Interface ICISControl
    Sub RefreshControl()
End Interface

Public Interface IWorksheetControl
    Sub RefreshControl(ByVal ChildSupWorksheetsBO As BO.ChildSupportWorksheets)
    Sub SaveToCache()
End Interface
