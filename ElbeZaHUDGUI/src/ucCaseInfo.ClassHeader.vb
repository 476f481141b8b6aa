Option Explicit On

Imports System.Data.SqlClient
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD.Data.DataProvider
Imports ElbeZa.HUD.ReleaseTrack
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinEditors
Imports ElbeZa.Utility

Partial Public Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl
    Implements IHUDControl

#Region " Private Attributes "

#End Region

End Class
