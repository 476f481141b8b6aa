' Declares the state of a Windows Forms user control that implements IHudRefControl. It holds tab
' pages, group boxes, text boxes, buttons, date pickers and a masked edit for borrower, lender,
' property and settlement entry, plus hosted child controls, business objects, Binding objects and
' TextExtentController instances for many text fields. Nearly every object field is declared
' WithEvents, so methods marked Handles on a field are connected to whatever instance is currently
' assigned. Reassigning such a field moves those handlers from the old object to the new one.
' Option Explicit On makes every name used in the class need a declaration.
Option Explicit On

Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD.BO
Imports TextExtentController
Imports ElbeZa.HUD.Data


Namespace Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class HUD1A
    Inherits UserControl
    Implements IHudRefControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes each of these control fields reachable from anywhere in the assembly, not just
    ''' this class. WithEvents lets handler methods attach through a Handles clause. Until an
    ''' instance is assigned, a field is Nothing: touching its members throws
    ''' NullReferenceException, and its Handles-bound methods receive no events.
    ''' </summary>
    Friend WithEvents tabMain_ As System.Windows.Forms.TabControl
    Friend WithEvents tbPage1 As System.Windows.Forms.TabPage
    Friend WithEvents tbGFE As System.Windows.Forms.TabPage
    Friend WithEvents lblA As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpBorrower As System.Windows.Forms.GroupBox
    Friend WithEvents btnBorroList As System.Windows.Forms.Button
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
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnLenderList As System.Windows.Forms.Button
    Friend WithEvents txtLenderName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLenderZip As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLenderState As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtLenderCity As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLenderAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLenderAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLenderName1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCopyPropAddress As System.Windows.Forms.Button
    Friend WithEvents txtPropBlockValue As System.Windows.Forms.TextBox
    Friend WithEvents txtPropLotValue As System.Windows.Forms.TextBox
    Friend WithEvents txtPropZip As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPropState As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPropCity As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPropAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPropAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPropBlockCaption As System.Windows.Forms.TextBox
    Friend WithEvents txtPropLotCaption As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtFileNum As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents txtLoanNum As System.Windows.Forms.TextBox
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents txtCreatedBy As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpFundingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label194 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the only Infragistics UltraMaskedEdit among the inputs; everything else here is a
    ''' standard TextBox or DateTimePicker. It constrains typing to an input mask rather than
    ''' accepting free text.
    ''' </summary>
    Friend WithEvents mskSettleAgentPhone As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit

    ''' <summary>
    ''' A DateTimePicker always holds some date, so it cannot show an empty value by itself. Any
    ''' blank or unset state must be represented in some other way.
    ''' </summary>
    Friend WithEvents dtpSettlementDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSettleZip As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtSettleState As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtSettleCity As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAgentZip As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label

    Friend WithEvents btn1000More As System.Windows.Forms.Button
    Friend WithEvents tabGFE_ As System.Windows.Forms.TabControl
    Friend WithEvents tabAutoGFE_ As System.Windows.Forms.TabPage
    Friend WithEvents btnSimplifiedGFE As System.Windows.Forms.Button
    Friend WithEvents tabManualGFE_ As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared WithEvents like the rest, so a CheckedChanged or Click handler can be tied to this
    ''' check box with Handles.
    ''' </summary>
    Friend WithEvents chkManualGfe_ As System.Windows.Forms.CheckBox
    Friend WithEvents lblGfePrintOpt_ As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents btnPrint1100Rpt_ As System.Windows.Forms.Button

    ''' <summary>
    ''' The event uses the delegate type defined on IHudRefControl and carries an Implements clause.
    ''' Code that holds this control only as an IHudRefControl can therefore subscribe to it.
    ''' Raising it with no subscribers does nothing.
    ''' </summary>
    Public Event OnTabChange As IHudRefControl.OnTabChangeEventHandler Implements IHudRefControl.OnTabChange

    ''' <summary>
    ''' Stays Nothing until a DataTable is assigned. Reading its rows or columns before then throws
    ''' NullReferenceException.
    ''' </summary>
    Private StatusDT_ As DataTable
    ''' <summary>
    ''' Both integers are declared on one line and start at 0 until assigned.
    ''' </summary>
    Private IncludeXPos, ActualXPos As Integer
    ''' <summary>
    ''' The VB Collection type is 1-based for indexed access. This field is Nothing until created
    ''' with New, so adding to it first throws NullReferenceException.
    ''' </summary>
    Private colRemovedGfeTabs As Collection

#Region "Private variables for HUD controls"
    ''' <summary>
    ''' The hosted child controls are all WithEvents fields. Their events reach handlers here only
    ''' after an instance is assigned. Replacing an instance detaches handlers from the old control
    ''' automatically, but it does not dispose the old control or remove it from any Controls
    ''' collection.
    ''' </summary>
    Private WithEvents LedCtrl_ As Ledger
    Private WithEvents GFECtrl_ As ucGFE
    Private WithEvents GFEManualCtrl_ As ucGFEManual

    Private WithEvents LTCtrl_ As ucLoanTerm
    Private WithEvents CaseInfoCtrl_ As ucCaseInfo
    Private WithEvents DocVwCtrl_ As ucHudDocsViewer
    Private WithEvents TasksCtrl_ As ucDocsTasks
#End Region

    ''' <summary>
    ''' Typed by interface, so any IDataProvider implementation can be supplied without changing
    ''' this control's fields.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private CaseManager_ As CaseManager

#Region "PORPERTIES FOR BO CLASSES"
#Region "mapping to all HUD1A objects"
    ''' <summary>
    ''' The business objects are WithEvents fields as well. Events raised by whichever Purchase or
    ''' group object is currently assigned are delivered to Handles-bound methods in this class.
    ''' Assigning Nothing stops delivery.
    ''' </summary>
    Private WithEvents PurchaseBO_ As Purchase
    Private WithEvents grpBBO_ As grpB
    Private WithEvents grpBorrowerBO_ As grpBorrower
    Private WithEvents grpLenderBO_ As grpLender
    Private WithEvents grpPropBO_ As grpProperty
    Private WithEvents grpSettlementBO_ As grpSettlementAgent
#End Region
    ''' <summary>
    ''' The numbered group objects sit outside the inner region but follow the same WithEvents rules
    ''' as the ones above.
    ''' </summary>
    Private WithEvents grp800BO_ As grp800

    Private WithEvents grp900BO_ As grp900
    Private WithEvents grp1000BO_ As grp1000
    Private WithEvents grp1100BO_ As grp1100
    Private WithEvents grp1200BO_ As grp1200
    Private WithEvents grp1300BO_ As grp1300
    Private WithEvents grp1400BO_ As grp1400
    Private WithEvents grp1500BO_ As grp1500
    Private WithEvents grp1600BO_ As grp1600
    Private WithEvents grpGFEBO_ As grpGFE

    ''' <summary>
    ''' A Binding ties one control property to one member of a data source. With WithEvents,
    ''' handlers can react to its Format event (data to control) and its Parse event (control to
    ''' data), so values can be converted in each direction. There are five separate Binding fields,
    ''' so each binding can have its own handlers.
    ''' </summary>
    Private WithEvents dtSettleDtCheckBinder As Binding
    Private WithEvents dtFundDtCheckBinder As Binding
    Private WithEvents dt901FromCheckBinder As Binding
    Private WithEvents dt901ToCheckBinder As Binding
    Private WithEvents dtClosingDtCheckBinder As Binding

#End Region

#Region "Private Textbox Controllers"
    ''' <summary>
    ''' Each text field that needs extent handling gets its own TextExtentController instance; none
    ''' are shared. The type is written fully qualified, TextExtentController.TextExtentController,
    ''' because the imported namespace and the class share one name.
    ''' </summary>
    Private ctrBorrowerName1 As TextExtentController.TextExtentController
    Private ctrBorrowerName2 As TextExtentController.TextExtentController
    Private ctrBorrowerSign1 As TextExtentController.TextExtentController
    Private ctrBorrowerSign2 As TextExtentController.TextExtentController

    Private ctrLenderName1 As TextExtentController.TextExtentController
    Private ctrLenderName2 As TextExtentController.TextExtentController

    Private ctrSettleAgentName As TextExtentController.TextExtentController
    Private ctrSellerAgent As TextExtentController.TextExtentController
    ''' <summary>
    ''' The numbered controllers follow a plain numeric sequence with gaps (for example 803 to 811,
    ''' then 902 to 905, then 1005 and 1006). Adding another one means declaring a new field; none
    ''' are created in a loop or held in a collection.
    ''' </summary>
    Private ctr803 As TextExtentController.TextExtentController
    Private ctr804 As TextExtentController.TextExtentController
    Private ctr805 As TextExtentController.TextExtentController
    Private ctr806 As TextExtentController.TextExtentController
    Private ctr807 As TextExtentController.TextExtentController
    Private ctr808 As TextExtentController.TextExtentController
    Private ctr809 As TextExtentController.TextExtentController
    Private ctr810 As TextExtentController.TextExtentController
    Private ctr811 As TextExtentController.TextExtentController
    Private ctr902 As TextExtentController.TextExtentController
    Private ctr903 As TextExtentController.TextExtentController
    Private ctr904 As TextExtentController.TextExtentController
    Private ctr905 As TextExtentController.TextExtentController
    Private ctr1005 As TextExtentController.TextExtentController
    Private ctr1006 As TextExtentController.TextExtentController
    Private ctr1101 As TextExtentController.TextExtentController
    Private ctr1102 As TextExtentController.TextExtentController
    Private ctr1103 As TextExtentController.TextExtentController
    Private ctr1104 As TextExtentController.TextExtentController
    Private ctr1109 As TextExtentController.TextExtentController
    Private ctr1110 As TextExtentController.TextExtentController
    Private ctr1111 As TextExtentController.TextExtentController
    Private ctr1112 As TextExtentController.TextExtentController
    Private ctr1201 As TextExtentController.TextExtentController
    Private ctr1203 As TextExtentController.TextExtentController
    Private ctr1206 As TextExtentController.TextExtentController
    Private ctr1207 As TextExtentController.TextExtentController
    Private ctr1302 As TextExtentController.TextExtentController
    Private ctr1303 As TextExtentController.TextExtentController
    Private ctr1304 As TextExtentController.TextExtentController
    Private ctr1305 As TextExtentController.TextExtentController
    Private ctr1306 As TextExtentController.TextExtentController
    Private ctr1501 As TextExtentController.TextExtentController

    Private ctr1502 As TextExtentController.TextExtentController
    Private ctr1503 As TextExtentController.TextExtentController
    Private ctr1504 As TextExtentController.TextExtentController
    Private ctr1505 As TextExtentController.TextExtentController
    Private ctr1506 As TextExtentController.TextExtentController
    Private ctr1507 As TextExtentController.TextExtentController
    Private ctr1508 As TextExtentController.TextExtentController
    Private ctr1509 As TextExtentController.TextExtentController
    Private ctr1510 As TextExtentController.TextExtentController
    Private ctr1511 As TextExtentController.TextExtentController
    Private ctr1512 As TextExtentController.TextExtentController
    Private ctr1513 As TextExtentController.TextExtentController
    Private ctr1514 As TextExtentController.TextExtentController
    Private ctr1515 As TextExtentController.TextExtentController
    ''' <summary>
    ''' The lot and block controllers are separate fields, one per value.
    ''' </summary>
    Private ctrLot As TextExtentController.TextExtentController
    Private ctrBlock As TextExtentController.TextExtentController
    ''' <summary>
    ''' These address controllers are declared next to the per-name ones but are distinct instances.
    ''' Each starts as Nothing until assigned.
    ''' </summary>
    Private ctrBorrowerAddress As TextExtentController.TextExtentController
    Private ctrLenderAddress As TextExtentController.TextExtentController
    Private ctrPropertyAddress As TextExtentController.TextExtentController

    ''' <summary>
    ''' The two combined address-city-zip controllers are distinct instances; nothing in these
    ''' declarations shares one between them.
    ''' </summary>
    Private ctrSettleAgentAddrCityZip As TextExtentController.TextExtentController
    Private ctrPlaceOfSettlementAddrCityZip As TextExtentController.TextExtentController


#End Region

End Class

End Namespace
