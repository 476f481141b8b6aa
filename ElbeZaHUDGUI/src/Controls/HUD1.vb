' Declares the fields of the Windows Forms user control HUD1: a main tab control whose pages hold
' group boxes, labels, text boxes, check boxes, radio buttons, buttons, date pickers and
' Infragistics currency editors. Every control field is Friend WithEvents, so handlers in this
' class can bind to it with Handles clauses, and other code in the same assembly can reach it. The
' class implements IHudRefControl and exposes that interface's OnTabChange event. Private fields
' hold two DataTables, a data provider, a case manager, two horizontal positions, a collection,
' one TextExtentController per named text entry, and two change flags.
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.GUI.Controls
Imports ElbeZa.HUD.Data
Imports ElbeZa.HUD.ReleaseTrack
Imports ElbeZa.HUD.Documents
Imports ElbeZa.HUD.Print


Namespace Controls
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class HUD1
    Inherits System.Windows.Forms.UserControl
    Implements IHudRefControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Outer tab control of the user control. Because the field is WithEvents, assigning a new
    ''' TabControl to it detaches any Handles-bound handlers from the old instance and attaches them
    ''' to the new one.
    ''' </summary>
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents HUDPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label77 As System.Windows.Forms.Label
    ''' <summary>
    ''' Group boxes named by number. Their child controls are reached through these fields directly,
    ''' not through the box.
    ''' </summary>
    Friend WithEvents grp300 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl303 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents grp200 As System.Windows.Forms.GroupBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    ''' <summary>
    ''' Check box named after two line numbers. Like every WithEvents field here, its CheckedChanged
    ''' event can be handled with a Handles clause.
    ''' </summary>
    Friend WithEvents chk203To503 As System.Windows.Forms.CheckBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents grp100 As System.Windows.Forms.GroupBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txt112Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txt111Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txt110Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txt109Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txt105Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txt104Desc As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents chk102To402 As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblA As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' Free-text entries are plain TextBox controls. Their Text is an empty string rather than
    ''' Nothing when the user leaves them blank.
    ''' </summary>
    Friend WithEvents txtSettleAgentName As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents grpBorrower As System.Windows.Forms.GroupBox
    Friend WithEvents btnBorrMore As System.Windows.Forms.Button
    Friend WithEvents txtBorrowerZip As System.Windows.Forms.TextBox
    Friend WithEvents lblBZip As System.Windows.Forms.Label
    Friend WithEvents txtBorrowerState As System.Windows.Forms.TextBox
    Friend WithEvents lblBState As System.Windows.Forms.Label
    Friend WithEvents txtBorrowerCity As System.Windows.Forms.TextBox
    Friend WithEvents lblBCity As System.Windows.Forms.Label
    Friend WithEvents txtBorrowerAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBorrowerAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtBorrowerName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBorrowerName1 As System.Windows.Forms.TextBox
    Friend WithEvents lblBorrowerName As System.Windows.Forms.Label
    Friend WithEvents HUDPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grpB As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons naming loan types. A RadioButton clears its siblings only when they share the
    ''' same parent container.
    ''' </summary>
    Friend WithEvents optConvIns As System.Windows.Forms.RadioButton
    Friend WithEvents optVA As System.Windows.Forms.RadioButton
    Friend WithEvents optConvUnins As System.Windows.Forms.RadioButton
    Friend WithEvents optRHS As System.Windows.Forms.RadioButton
    Friend WithEvents optFHA As System.Windows.Forms.RadioButton
    Friend WithEvents txtMortInsNum As System.Windows.Forms.TextBox
    Friend WithEvents txtLoanNum As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Amount fields use Infragistics UltraCurrencyEditor rather than TextBox. A suffix after Amt,
    ''' such as _B, _S, _D, _M or _R, tells apart editors that share a line number, for example
    ''' uce1305Amt_B and uce1305Amt_S.
    ''' </summary>
    Friend WithEvents uce1105Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1101Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1304Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1302Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1305Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1303Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1305Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1303Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1301Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1304Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1302Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1202Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1204Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1205Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1203Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1202Amt_D As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1205Amt_D As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1204Amt_D As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1205Amt_M As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1204Amt_M As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1202Amt_M As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce1202Amt_R As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    ''' <summary>
    ''' A DateTimePicker's Value always holds a date. A blank date can therefore be represented only
    ''' through the Checked state, and only when ShowCheckBox is turned on.
    ''' </summary>
    Friend WithEvents dtp901To As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp901From As System.Windows.Forms.DateTimePicker
    Friend WithEvents uce702Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce701Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce700Price As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce700TotalPrice As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    ''' <summary>
    ''' Closing and settlement dates are separate pickers. Each holds its own value, and neither is
    ''' tied to the other by these declarations.
    ''' </summary>
    Friend WithEvents dtpClosingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSettlementDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt803Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents uce807Amt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce807Amt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    ''' <summary>
    ''' Check boxes paired by number with the 807 and 803 payor text boxes and amount editors
    ''' declared around them.
    ''' </summary>
    Friend WithEvents chk807Net As System.Windows.Forms.CheckBox
    Friend WithEvents txt807Payor As System.Windows.Forms.TextBox
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents chk803Net As System.Windows.Forms.CheckBox
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    ''' <summary>
    ''' Buttons named with More or with two line numbers. Their Click events can be bound with
    ''' Handles clauses because the fields are WithEvents.
    ''' </summary>
    Friend WithEvents btn200More As System.Windows.Forms.Button
    Friend WithEvents btn500More As System.Windows.Forms.Button
    Friend WithEvents btn209To509 As System.Windows.Forms.Button
    Friend WithEvents btn208To508 As System.Windows.Forms.Button
    Friend WithEvents btn207To507 As System.Windows.Forms.Button
    Friend WithEvents btn206To506 As System.Windows.Forms.Button
    Friend WithEvents btn1000More As System.Windows.Forms.Button
    ''' <summary>
    ''' Tab page named for the ReleaseTrack namespace imported above.
    ''' </summary>
    Friend WithEvents tbReleaseTrack As System.Windows.Forms.TabPage
    Friend WithEvents btnSimplifiedGFE As System.Windows.Forms.Button
    Friend WithEvents txt1006Desc As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TabControl distinct from tabMain. Its selection changes raise their own events, independent
    ''' of the outer tab control.
    ''' </summary>
    Friend WithEvents tabGFE_ As System.Windows.Forms.TabControl
    Friend WithEvents tabAutoGFE_ As System.Windows.Forms.TabPage
    Friend WithEvents tabManualGFE_ As System.Windows.Forms.TabPage
    Friend WithEvents Label178 As System.Windows.Forms.Label
    ''' <summary>
    ''' Fields ending in an underscore include the GFE tab control, its two pages, this check box, a
    ''' label and the 1100 report button.
    ''' </summary>
    Friend WithEvents chkManualGfe_ As System.Windows.Forms.CheckBox
    Friend WithEvents lblGfePrintOpt_ As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents btn504 As System.Windows.Forms.Button
    Friend WithEvents btn505 As System.Windows.Forms.Button
    Friend WithEvents btnPrint1100Rpt_ As System.Windows.Forms.Button

    ''' <summary>
    ''' Implements clause binds this event to IHudRefControl.OnTabChange, so code holding only the
    ''' interface can subscribe. The delegate type comes from the interface. RaiseEvent on it does
    ''' nothing when no handler is attached.
    ''' </summary>
    Public Event OnTabChange As IHudRefControl.OnTabChangeEventHandler Implements IHudRefControl.OnTabChange

    ''' <summary>
    ''' In this comma form both names are typed DataTable. Each field is Nothing until a table is
    ''' assigned.
    ''' </summary>
    Private JurisdictionDT_, StatusDT_ As DataTable
    ''' <summary>
    ''' Integer fields start at 0 until set.
    ''' </summary>
    Private IncludeXPos As Integer
    Private ActualXPos As Integer
    ''' <summary>
    ''' Declared without New, so it is Nothing until a collection is created and assigned. Adding to
    ''' it before that throws a NullReferenceException.
    ''' </summary>
    Private colRemovedGfeTabs As Collection


    ''' <summary>
    ''' Typed as the IDataProvider interface, fully qualified, so any implementation can be
    ''' assigned. It is Nothing until set.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.HUD.Data.IDataProvider
    ''' <summary>
    ''' Case manager from the BO namespace, fully qualified like the data provider. It is Nothing
    ''' until assigned.
    ''' </summary>
    Private CaseManager_ As ElbeZa.HUD.BO.CaseManager

    ''' <summary>
    ''' The type name is qualified by a namespace of the same name. With one As clause after the
    ''' comma list, every name on this line is a TextExtentController.
    ''' </summary>
    Private ctrBorrowerName1, ctrBorrowerName2, ctrBorrowerSign1, ctrBorrowerSign2, ctrSellerName1, ctrSellerName2 As TextExtentController.TextExtentController
    Private ctrSellerSign1, ctrSellerSign2 As TextExtentController.TextExtentController
    Private ctrLenderName1, ctrLenderName2, ctrSettleAgentName, ctrSellerAgent As TextExtentController.TextExtentController
    ''' <summary>
    ''' One controller per numbered line. Each is declared but not created here, so each is Nothing
    ''' until constructed.
    ''' </summary>
    Private ctr204, ctr205, ctr701, ctr702, ctr703, ctr704, ctr801, ctr803, ctr804, ctr805, ctr806, ctr807, ctr808, ctr809, ctr810, ctr813, ctr814, ctr815 As TextExtentController.TextExtentController
    Private ctr902, ctr903, ctr904, ctr905, ctr1005, ctr1006, ctr1101, ctr1102, ctr1103, ctr1104, ctr1109, ctr1110, ctr1111 As TextExtentController.TextExtentController
    Private ctr1201, ctr1203, ctr1206, ctr1207, ctr1302, ctr1303, ctr1304, ctr1305, ctr1306, ctr1307, ctr1308 As TextExtentController.TextExtentController
    ''' <summary>
    ''' Controllers whose names combine city and zip, one per party or place, declared the same way
    ''' as the numbered ones.
    ''' </summary>
    Private ctrBorrowerCityZip, ctrSellerCityZip, ctrLenderCityZip, ctrPropCityZip As TextExtentController.TextExtentController
    Private ctrSettleAgentCityZip, ctrSettleCityZip As TextExtentController.TextExtentController

    ''' <summary>
    ''' Boolean fields start False. Each stays False until code sets it, so a reader sees False both
    ''' before any change and after a reset.
    ''' </summary>
    Private mbContractAmtChanged, mbPrincipalloanAmtChanged As Boolean
    ''' <summary>
    ''' Lot and block controllers, declared apart from the other controllers but of the same type
    ''' and also Nothing until created.
    ''' </summary>
    Private ctrLot, ctrBlock As TextExtentController.TextExtentController

End Class
End Namespace
