''' <summary>
''' Host-control contract covering refresh, moving tabs by HudTabs value, a tab-change event
''' carrying a string name, two dirty flags and per-control caching.
''' </summary>
Public Interface IHudRefControl
    Sub RefreshControl()
    Sub ShowTaxPro()
    Sub MoveToTab(ByVal TabName As Constants.HudTabs)
    Event OnTabChange(ByVal TabName As String)
    ReadOnly Property IsSmartDocumentDirty() As Boolean
    ReadOnly Property IsNotesDirty() As Boolean
    Sub SaveDataToCache(ByVal Ctrl As Constants.PushDataControls)
End Interface
