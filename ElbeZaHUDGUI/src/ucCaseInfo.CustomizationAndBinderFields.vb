' Declares, within the ucCaseInfo user control, one Windows Forms Binding field per date or
' miscellaneous value. Each is marked WithEvents, so methods with Handles clauses can respond to
' its Binding events, such as Format and Parse.
#Region "Custom using statements. Add all your custom using statements here/below this line so that they are not accidentally removed by a code crawler"
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Common
Imports ElbeZa.Utility
#End Region

Partial Public Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

#Region "Start-up Code"

#Region "Properties"
#Region "View Customization"
#End Region

#Region "Other Party Customization"
#End Region

#Region "MiscText Customization "
#End Region

#Region "MiscNumber Customization "
#End Region

#Region "MiscDate Customization "
#End Region

#End Region



#End Region


    ''' <summary>
    ''' Each field stays Nothing until a Binding is assigned to it. Assigning one attaches any
    ''' Handles-based handlers to the new instance and detaches them from the previous one.
    ''' </summary>
    Private WithEvents dtContractDtCheckBinder As System.Windows.Forms.Binding
    Private WithEvents dtContCloseDtCheckBinder As System.Windows.Forms.Binding
    Private WithEvents dtInitDepDtCheckBinder As System.Windows.Forms.Binding
    Private WithEvents dtSecDeposiDtCheckBinder As System.Windows.Forms.Binding
    Private WithEvents dtMortContDtCheckBinder As System.Windows.Forms.Binding
    Private WithEvents dtPropInspectionDtCheckBinder As System.Windows.Forms.Binding
    Private WithEvents dtClosingDtCheckBinder As System.Windows.Forms.Binding

    ''' <summary>
    ''' A Binding links one control property to one data member, so every field needs its own
    ''' instance.
    ''' </summary>
    Private WithEvents dtBMarriageDtCheckBinder As System.Windows.Forms.Binding
    Private WithEvents dtSMarriageDtCheckBinder As System.Windows.Forms.Binding

    ''' <summary>
    ''' Setting one of these fields to Nothing unhooks its handlers but leaves the Binding in the
    ''' control's DataBindings collection.
    ''' </summary>
    Private WithEvents dtDeedDtCheckBinder As System.Windows.Forms.Binding
    Private WithEvents dtRecordingDtCheckBinder As System.Windows.Forms.Binding
    Private WithEvents dtCommitmentDtCheckBinder As System.Windows.Forms.Binding
    Private WithEvents dtPolicyDtCheckBinder As System.Windows.Forms.Binding

    'Misc Party1
    Private WithEvents dtMisc1DtCheckBinder As System.Windows.Forms.Binding
    'Misc Party2
    Private WithEvents dtMisc2DtCheckBinder As System.Windows.Forms.Binding
    'Misc Party3
    Private WithEvents dtMisc3DtCheckBinder As System.Windows.Forms.Binding

    'Misc Text
    Private WithEvents dtMisc4DtCheckBinder As System.Windows.Forms.Binding
    'Misc Date
    Private WithEvents dtMisc5DtCheckBinder As System.Windows.Forms.Binding
    'Misc Number
    Private WithEvents dtMisc6DtCheckBinder As System.Windows.Forms.Binding
    'Misc Yes/No
    Private WithEvents dtMisc7DtCheckBinder As System.Windows.Forms.Binding

End Class
