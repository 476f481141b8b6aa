' Declares the fields behind a Windows Forms user control that implements ICISControl. The fields
' include a combo box, checkboxes, a notes box, a tax-method group box and Infragistics currency
' editors, along with a RefreshCaption event. It also holds private references to a case manager,
' a data provider, two DataTables and a worksheet.
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Sole
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl

    ''' <summary>
    ''' Container for the control's non-visual components, kept apart from the child controls.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance to a
    ''' field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents cboPlaintiffIs As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents chkAutoInsertOver12SAA As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The editors come in pairs, one with the _C suffix and one with _NC, so each pair holds the
    ''' same figure for both suffixes.
    ''' </summary>
    Friend WithEvents uneParentTime_C As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneParentTime_NC As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents unePerOvernight_NC As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents unePerShareOfIncome_C As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents unePerShareOfIncome_NC As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnHealthCare As System.Windows.Forms.Button
    Friend WithEvents lblNumChildrenOver12Sep As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' These checkboxes follow the same _C and _NC pairing as the editors.
    ''' </summary>
    Friend WithEvents chkCalc_C As System.Windows.Forms.CheckBox
    Friend WithEvents chkCalc_NC As System.Windows.Forms.CheckBox
    Friend WithEvents grpTaxMethod As System.Windows.Forms.GroupBox

    'Members
#Region "Custom & Event Declarations"

    ''' <summary>
    ''' RaiseEvent calls every subscribed handler in turn and does nothing when there are no
    ''' subscribers.
    ''' </summary>
    Public Event RefreshCaption As RefreshCaptionEventHandler
#End Region

#Region "Member Variable Declaration"

    ''' <summary>
    ''' These fields have no initializer, so they are Nothing until code assigns them.
    ''' </summary>
    Private CaseManager_ As BO.CaseManager
    Private moDataProvider_ As IDataProvider

#Region "Datatable deleration"
    ''' <summary>
    ''' Both tables start as Nothing until they are assigned.
    ''' </summary>
    Private TitleDT_ As DataTable
    Private CountyDT_ As DataTable


#End Region

    Private WorkSheetBO_ As BO.Worksheet

#End Region

End Class
End Namespace
