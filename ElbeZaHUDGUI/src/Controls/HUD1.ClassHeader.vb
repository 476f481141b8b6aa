#Region " Imports "
Imports ElbeZa.HUD.GUI.GridKeyboardSearch

Imports ElbeZa.HUD.BO



Imports System.Drawing.Printing


Imports HUDWrappedFunctions = ElbeZa.HUD.HUDWrappedFunctions.HUDWrappedFunctions

Imports ElbeZa.HUD.Common

#End Region

Namespace Controls
    Partial Public Class HUD1
        Inherits System.Windows.Forms.UserControl
        Implements IHudRefControl

#Region " Windows Form Designer generated code "

#End Region


#Region "Propeties"

#Region "HUD Checkbox"
#End Region
#End Region
    End Class

End Namespace
