' Declares the fields of the designer-generated half of the ucCaseInfo user control. These cover
' the Windows Forms and Infragistics editors for tax office and recording office details and
' miscellaneous invoice amounts, plus references to a Purchase object and the many component
' business objects beside it. Because the class is Partial, every declaration of ucCaseInfo sees
' these fields, and each starts as Nothing until assigned. Most fields are WithEvents, so Handles
' clauses follow whatever instance a field currently holds.
#Region "Imports"
Imports ElbeZa.HUD.BO
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl
    Implements IHUDControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Labels keep designer-assigned numeric names, so their role shows only in the layout; Friend
    ''' access also exposes them to other code in the same assembly.
    ''' </summary>
    Friend WithEvents Label356 As System.Windows.Forms.Label
    Friend WithEvents Label357 As System.Windows.Forms.Label
    Friend WithEvents Label358 As System.Windows.Forms.Label
    Friend WithEvents txtTaxOffice_Cell As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxOffice_Fax As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxOffice_Phone As System.Windows.Forms.TextBox
    Friend WithEvents Label359 As System.Windows.Forms.Label
    Friend WithEvents Label360 As System.Windows.Forms.Label
    Friend WithEvents Label361 As System.Windows.Forms.Label
    Friend WithEvents Label362 As System.Windows.Forms.Label
    Friend WithEvents Label363 As System.Windows.Forms.Label
    Friend WithEvents Label364 As System.Windows.Forms.Label
    ''' <summary>
    ''' These editors are numbered 1 to 4 like the description boxes below but are declared in
    ''' reverse order, so code should address them by name, not by position.
    ''' </summary>
    Friend WithEvents uceTaxOffice_Amt4 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceTaxOffice_Amt3 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceTaxOffice_Amt2 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceTaxOffice_Amt1 As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label379 As System.Windows.Forms.Label
    Friend WithEvents txtTaxOffice_Desc4 As System.Windows.Forms.TextBox
    Friend WithEvents Label380 As System.Windows.Forms.Label
    Friend WithEvents txtTaxOffice_Desc3 As System.Windows.Forms.TextBox
    Friend WithEvents Label381 As System.Windows.Forms.Label
    Friend WithEvents txtTaxOffice_Desc2 As System.Windows.Forms.TextBox
    Friend WithEvents Label382 As System.Windows.Forms.Label
    Friend WithEvents txtTaxOffice_Desc1 As System.Windows.Forms.TextBox
    Friend WithEvents Label383 As System.Windows.Forms.Label
    Friend WithEvents txtTaxOffice_Email As System.Windows.Forms.TextBox
    Friend WithEvents Label384 As System.Windows.Forms.Label
    Friend WithEvents txtTaxOffice_Zip As System.Windows.Forms.TextBox
    Friend WithEvents Label385 As System.Windows.Forms.Label
    Friend WithEvents txtTaxOffice_State As System.Windows.Forms.TextBox
    Friend WithEvents Label386 As System.Windows.Forms.Label
    Friend WithEvents txtTaxOffice_City As System.Windows.Forms.TextBox
    Friend WithEvents Label387 As System.Windows.Forms.Label
    Friend WithEvents txtTaxOffice_Add2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxOffice_Add1 As System.Windows.Forms.TextBox
    Friend WithEvents Label388 As System.Windows.Forms.Label
    Friend WithEvents txtTaxOffice_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label389 As System.Windows.Forms.Label
    Friend WithEvents txtRecOfficeInstructions As System.Windows.Forms.TextBox
    Friend WithEvents uceTotalRecAmount As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label355 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    ''' <summary>
    ''' There are three miscellaneous invoice editors, one for each suffix 1 to 3, matching the
    ''' count of the Misc1PartyBO_ to Misc3PartyBO_ fields declared further down.
    ''' </summary>
    Friend WithEvents uceMisc3InvoiceAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents uceMisc2InvoiceAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents uceMisc1InvoiceAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents btnTaxOffice As System.Windows.Forms.Button
    Friend WithEvents btnRecOffice As System.Windows.Forms.Button

#Region "Declarations"

    ''' <summary>
    ''' This reference is Private and not WithEvents, so it raises no events into this control and
    ''' stays Nothing until code assigns it.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.HUD.Data.IDataProvider
    ''' <summary>
    ''' The table is held at class level so it outlives any single method call; it is Nothing until
    ''' a value is stored.
    ''' </summary>
    Private TransTypeDT_ As DataTable

    ''' <summary>
    ''' Each business-object field below is WithEvents, so assigning a new object moves every
    ''' Handles-bound handler onto it and assigning Nothing detaches them.
    ''' </summary>
    Private WithEvents ParentBO_ As Purchase
    Private WithEvents grpBBO_ As grpB
    Private WithEvents grpSettlementBO_ As grpSettlementAgent
    Private WithEvents grpSellerBO_ As grpSeller
    Private WithEvents grpBuyerBO_ As grpBorrower
    Private WithEvents grpPropBO_ As grpProperty
    Private WithEvents grpLenderBO_ As grpLender
    Private WithEvents grpMortBrokerBO_ As grpBroker
    Private WithEvents grp100BO_ As grp100
    Private WithEvents grp200BO_ As grp200
    ''' <summary>
    ''' This second grpLender reference has the same type as grpLenderBO_, so a Handles clause must
    ''' name the specific field to choose which instance it follows.
    ''' </summary>
    Private WithEvents CaseLenderBO_ As grpLender
    ''' <summary>
    ''' Events are bound per field, so if both MortgageCompany fields point at one object, the
    ''' handlers on each field fire for that object's events.
    ''' </summary>
    Private WithEvents PaymentMC1BO_ As MortgageCompany
    Private WithEvents PaymentMC2BO_ As MortgageCompany
    Private WithEvents AttorneyBO_ As Attoney
    Private WithEvents FirmBO_ As grpFirm
    Private WithEvents Realtor1BO_ As Realtor
    Private WithEvents Realtor2BO_ As Realtor
    Private WithEvents grp700BO_ As grp700
    Private WithEvents TitleBO_ As Title
    ''' <summary>
    ''' Recording and tax offices share the Office type and are told apart only by which field holds
    ''' them.
    ''' </summary>
    Private WithEvents RecordingOfficeBO_ As Office
    Private WithEvents TaxOfficeBO_ As Office
    Private WithEvents SurveyBO_ As Survey
    Private WithEvents grp1100BO_ As grp1100
    Private WithEvents Misc1PartyBO_ As OtherParty
    Private WithEvents Misc2PartyBO_ As OtherParty
    Private WithEvents Misc3PartyBO_ As OtherParty
    Private WithEvents MiscTextBO_ As MiscTextFlds
    Private WithEvents MiscNumBO_ As MiscNumberFlds
    Private WithEvents MiscDateBO_ As MiscDateFlds

#End Region

'******************************************************************************
    ''' <summary>
    ''' These two payoff calculators are user controls held WithEvents, so their events reach
    ''' Handles clauses the same way the business objects' events do. Replacing either field
    ''' re-wires those handlers to the new instance.
    ''' </summary>
    Private WithEvents MortCo1PayOffCalc_ As ucMortPayoffCalc
    Private WithEvents MortCo2PayOffCalc_ As ucMortPayoffCalc

    ''' <summary>
    ''' These six fields are plain Private rather than WithEvents, so none of their events can be
    ''' bound with Handles; each stays Nothing until created.
    ''' </summary>
    Private ctrBorrowerName1 As TextExtentController.TextExtentController
    Private ctrBorrowerName2 As TextExtentController.TextExtentController
    Private ctrSellerName1 As TextExtentController.TextExtentController
    Private ctrSellerName2 As TextExtentController.TextExtentController
    Private ctrLenderFirm As TextExtentController.TextExtentController
    Private ctrTitleCompany As TextExtentController.TextExtentController
End Class
