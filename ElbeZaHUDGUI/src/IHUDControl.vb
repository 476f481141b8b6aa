''' <summary>
''' Contract with one member, RefreshControl, for controls a caller can ask to refresh.
''' </summary>
Public Interface IHUDControl
    Sub RefreshControl()
End Interface
