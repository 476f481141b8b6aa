''' <summary>
''' The 1099-S tab's controls: each keeps its edits in the 1099-S object (SaveToCache)
''' and shows it again (RefreshControl).
''' </summary>
Public Interface I1099sControl
    Sub SaveToCache()
    Sub RefreshControl(ByVal _1099sBO As BO._1099s)
End Interface
