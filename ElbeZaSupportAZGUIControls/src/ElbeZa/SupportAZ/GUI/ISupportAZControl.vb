' Declares the one refresh contract that SupportAZ controls implement.
Imports ElbeZa.SupportAZ.GUI.Controls
Namespace Global.ElbeZa.SupportAZ.GUI
    Public Interface ISupportAZControl
        Sub RefreshControl()
    End Interface
End Namespace
