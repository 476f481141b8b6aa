' Adds one numeric editor field to the partial PartC1ToC4 user control, which implements
' ICISControl.
Imports ElbeZa.CIS.Common.Configuration
Imports ElbeZa.CIS.Common.Constants
Imports ElbeZa.CIS.Common.Configuration.Constants
Imports ElbeZa.CIS.Common.Controls
Imports ElbeZa.CIS.BO.Controls
Imports ElbeZa.CIS.Common

Namespace Controls
    Partial Public Class PartC1ToC4
        Inherits System.Windows.Forms.UserControl
        Implements ICISControl

#Region " Windows Form Designer generated code "

        ''' <summary>
        ''' Declared WithEvents so methods in any part of this partial class can handle its events
        ''' with Handles clauses, and assigning a new editor moves those handlers to it.
        ''' </summary>
        Private WithEvents uneC1_NetIncome_J As Infragistics.Win.UltraWinEditors.UltraNumericEditor

#End Region

    End Class

End Namespace
