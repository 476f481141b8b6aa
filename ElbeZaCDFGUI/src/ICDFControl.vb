''' <summary>
''' Contract for controls that must expose a single parameterless refresh method.
''' </summary>
Public Interface ICDFControl
    Sub RefreshControl()
End Interface
