' Declares the contract for worksheet controls: refresh from a worksheets object, then save to
' cache.
Imports ElbeZa.SupportAZ.GUI.Controls
Namespace Global.ElbeZa.SupportAZ.GUI
    Public Interface IWorksheetControl
        Sub RefreshControl(ByVal ChildSupWorksheetsBO As BO.ChildSupportWorksheets)

        Sub SaveToCache()
    End Interface
End Namespace
