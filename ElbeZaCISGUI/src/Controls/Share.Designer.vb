Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.Data

Namespace Controls
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Public Class Share
        Inherits System.Windows.Forms.UserControl
        Implements ICISControl

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        Friend WithEvents pnlN1 As System.Windows.Forms.Panel
        Friend WithEvents cboMaritalFilingStatus_C As System.Windows.Forms.ComboBox
        Friend WithEvents lblNumWitholding As System.Windows.Forms.Label
        Friend WithEvents lblMaritalFilingStatus As System.Windows.Forms.Label
        Friend WithEvents lblGrossTaxableIncome As System.Windows.Forms.Label
        Friend WithEvents lbl1a As System.Windows.Forms.Label
        Friend WithEvents lbl1b As System.Windows.Forms.Label
        Friend WithEvents cboMaritalFilingStatus_NC As System.Windows.Forms.ComboBox
        Friend WithEvents lbl1c As System.Windows.Forms.Label
        Friend WithEvents uccMandatoryRetContributions_C As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccMandatoryRetContributions_NC As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccAlimonyPaid_C As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccAlimonyPaid_NC As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents Label7 As System.Windows.Forms.Label
        Friend WithEvents Label6 As System.Windows.Forms.Label
        Friend WithEvents Label5 As System.Windows.Forms.Label
        Friend WithEvents uccAlimonyRecd_C As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccAlimonyRecd_NC As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents btnN1 As System.Windows.Forms.Button
        Friend WithEvents pnlHeading As System.Windows.Forms.Panel
        Friend WithEvents lblCombinedHeading As System.Windows.Forms.Label
        Friend WithEvents lnlNonCustodial As System.Windows.Forms.Label
        Friend WithEvents lblCustodial As System.Windows.Forms.Label
        Friend WithEvents lblCustodialSep As System.Windows.Forms.Label
        Friend WithEvents lblNonCustodialSep As System.Windows.Forms.Label
        Friend WithEvents lblCombinedSep As System.Windows.Forms.Label
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents lblAllAmountsMustbeWeekly As System.Windows.Forms.Label
        Friend WithEvents pnlNames As System.Windows.Forms.Panel
        Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
        Friend WithEvents txtDocketNo As System.Windows.Forms.TextBox
        Friend WithEvents lblDocketNo As System.Windows.Forms.Label
        Friend WithEvents lblCounty As System.Windows.Forms.Label
        Friend WithEvents lblDocketNoSeparator As System.Windows.Forms.Label
        Friend WithEvents lblCountySeparator As System.Windows.Forms.Label
        Friend WithEvents lblNameSeparator As System.Windows.Forms.Label
        Friend WithEvents lblLast As System.Windows.Forms.Label
        Friend WithEvents lblMiddle As System.Windows.Forms.Label
        Friend WithEvents lblFirst As System.Windows.Forms.Label
        Friend WithEvents txtHusband_FirstName As System.Windows.Forms.TextBox
        Friend WithEvents lblFather As System.Windows.Forms.Label
        Friend WithEvents txtHusband_LastName As System.Windows.Forms.TextBox
        Friend WithEvents txtWife_LastName As System.Windows.Forms.TextBox
        Friend WithEvents txtHusband_MiddleName As System.Windows.Forms.TextBox
        Friend WithEvents txtWife_MiddleName As System.Windows.Forms.TextBox
        Friend WithEvents txtWife_FirstName As System.Windows.Forms.TextBox
        Friend WithEvents lblMother As System.Windows.Forms.Label
        Friend WithEvents optDefendant As System.Windows.Forms.RadioButton
        Friend WithEvents optPlaintiff As System.Windows.Forms.RadioButton
        Friend WithEvents lblCustodialParentIs As System.Windows.Forms.Label
        Friend WithEvents lblVs As System.Windows.Forms.Label
        Friend WithEvents Label23 As System.Windows.Forms.Label
        Friend WithEvents pnlN2 As System.Windows.Forms.Panel
        Friend WithEvents Label11 As System.Windows.Forms.Label
        Friend WithEvents Label10 As System.Windows.Forms.Label
        Friend WithEvents Label9 As System.Windows.Forms.Label
        Friend WithEvents Label8 As System.Windows.Forms.Label
        Friend WithEvents btnN2_NCP_ODD As System.Windows.Forms.Button
        Friend WithEvents btnN2_CP_ODD As System.Windows.Forms.Button
        Friend WithEvents uccMandatoryUnionDues_NC As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccMandatoryUnionDues_C As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccPriorChildSupportOrders_NC As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccPriorChildSupportOrders_C As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccIncometaxWithheld_NC As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents uccIncometaxWithheld_C As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents lbl2d As System.Windows.Forms.Label
        Friend WithEvents lbl2 As System.Windows.Forms.Label
        Friend WithEvents lbl2c As System.Windows.Forms.Label
        Friend WithEvents lbl2b As System.Windows.Forms.Label
        Friend WithEvents lbl2a As System.Windows.Forms.Label
        Friend WithEvents pnlN3_N5 As System.Windows.Forms.Panel
        Friend WithEvents Label12 As System.Windows.Forms.Label
        Friend WithEvents txtNonTaxableIncome_Desc As System.Windows.Forms.TextBox
        Friend WithEvents btnN4 As System.Windows.Forms.Button
        Friend WithEvents lbl5 As System.Windows.Forms.Label
        Friend WithEvents lbl3 As System.Windows.Forms.Label
        Friend WithEvents lbl4 As System.Windows.Forms.Label
        Friend WithEvents pnlN6_N7 As System.Windows.Forms.Panel
        Friend WithEvents lbl6 As System.Windows.Forms.Label
        Friend WithEvents pnlN8_N13 As System.Windows.Forms.Panel
        Friend WithEvents Label16 As System.Windows.Forms.Label
        Friend WithEvents Label15 As System.Windows.Forms.Label
        Friend WithEvents Label14 As System.Windows.Forms.Label
        Friend WithEvents btnLine8 As System.Windows.Forms.Button
        Friend WithEvents lbl13 As System.Windows.Forms.Label
        Friend WithEvents lbl11 As System.Windows.Forms.Label
        Friend WithEvents lbl10 As System.Windows.Forms.Label
        Friend WithEvents lbl9 As System.Windows.Forms.Label
        Friend WithEvents lbl8 As System.Windows.Forms.Label
        Friend WithEvents pnlN13Notes As System.Windows.Forms.Panel
        Friend WithEvents pnlN14_N18 As System.Windows.Forms.Panel
        Friend WithEvents lbl13Notes As System.Windows.Forms.Label
        Friend WithEvents pnlN19_N20 As System.Windows.Forms.Panel
        Friend WithEvents lbl14 As System.Windows.Forms.Label
        Friend WithEvents lbl18 As System.Windows.Forms.Label
        Friend WithEvents lbl17 As System.Windows.Forms.Label
        Friend WithEvents lbl16 As System.Windows.Forms.Label
        Friend WithEvents lbl15 As System.Windows.Forms.Label
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents pnlN21_N23 As System.Windows.Forms.Panel
        Friend WithEvents Label4 As System.Windows.Forms.Label
        Friend WithEvents lbl23 As System.Windows.Forms.Label
        Friend WithEvents lbl22 As System.Windows.Forms.Label
        Friend WithEvents lbl21 As System.Windows.Forms.Label
        Friend WithEvents pnlN24 As System.Windows.Forms.Panel
        Friend WithEvents lbl24 As System.Windows.Forms.Label
        Friend WithEvents Panel1 As System.Windows.Forms.Panel
        Friend WithEvents lbl25 As System.Windows.Forms.Label
        Friend WithEvents Panel2 As System.Windows.Forms.Panel
        Friend WithEvents lbl26 As System.Windows.Forms.Label
        Friend WithEvents pnlPreparedBy As System.Windows.Forms.Panel
        Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
        Friend WithEvents txtTitle As System.Windows.Forms.TextBox
        Friend WithEvents txtPreparedBy As System.Windows.Forms.TextBox
        Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
        Friend WithEvents lblDate As System.Windows.Forms.Label
        Friend WithEvents lblTitle As System.Windows.Forms.Label
        Friend WithEvents lblPreparedBy As System.Windows.Forms.Label
        Friend WithEvents pnlComments As System.Windows.Forms.Panel
        Friend WithEvents grpNonCustTaxes As System.Windows.Forms.GroupBox
        Friend WithEvents optNonCustTaxesOther As System.Windows.Forms.RadioButton
        Friend WithEvents optNonCustTaxesCirce As System.Windows.Forms.RadioButton
        Friend WithEvents optNonCustTaxesApp9H As System.Windows.Forms.RadioButton
        Friend WithEvents grpCustodialTaxes As System.Windows.Forms.GroupBox
        Friend WithEvents optCustTaxesOther As System.Windows.Forms.RadioButton
        Friend WithEvents optCustTaxesCirce As System.Windows.Forms.RadioButton
        Friend WithEvents optCustTaxesApp9H As System.Windows.Forms.RadioButton
        Friend WithEvents txtCourtApprovedExp As System.Windows.Forms.TextBox
        Friend WithEvents txtChildSupOrderGuideAward_Reason As System.Windows.Forms.TextBox
        Friend WithEvents optChildSupportOrder_Was As System.Windows.Forms.RadioButton
        Friend WithEvents optChildSupportOrder_WasNot As System.Windows.Forms.RadioButton
        Friend WithEvents lblComments4 As System.Windows.Forms.Label
        Friend WithEvents lclComments1b As System.Windows.Forms.Label
        Friend WithEvents lblComments3 As System.Windows.Forms.Label
        Friend WithEvents lblComments2 As System.Windows.Forms.Label
        Friend WithEvents lblComments1 As System.Windows.Forms.Label
        Friend WithEvents lblComments6NonCustMarital As System.Windows.Forms.Label
        Friend WithEvents lblComments6NonCustNumAllowances As System.Windows.Forms.Label
        Friend WithEvents lblComments5NonCust_Per As System.Windows.Forms.Label
        Friend WithEvents lblComments6Marital As System.Windows.Forms.Label
        Friend WithEvents lblComments6NumAllowances As System.Windows.Forms.Label
        Friend WithEvents lblComments5Cust_Per As System.Windows.Forms.Label
        Friend WithEvents lblComments5NonCust As System.Windows.Forms.Label
        Friend WithEvents lblComments6 As System.Windows.Forms.Label
        Friend WithEvents lblComments5 As System.Windows.Forms.Label
        Friend WithEvents cboNonCustTaxMarital As System.Windows.Forms.ComboBox
        Friend WithEvents cboCustTaxMarital As System.Windows.Forms.ComboBox
        Friend WithEvents Panel4 As System.Windows.Forms.Panel
        Friend WithEvents lblCommentsHeading As System.Windows.Forms.Label
        Friend WithEvents Panel3 As System.Windows.Forms.Panel
        Friend WithEvents Label22 As System.Windows.Forms.Label
        Friend WithEvents pnlN15 As System.Windows.Forms.Panel
        Friend WithEvents Label18 As System.Windows.Forms.Label
        Friend WithEvents Panel5 As System.Windows.Forms.Panel
        Friend WithEvents Label17 As System.Windows.Forms.Label
        Friend WithEvents Panel6 As System.Windows.Forms.Panel
        Friend WithEvents Label21 As System.Windows.Forms.Label
        Friend WithEvents Label20 As System.Windows.Forms.Label
        Friend WithEvents Label19 As System.Windows.Forms.Label
        Friend WithEvents Label26 As System.Windows.Forms.Label
        Friend WithEvents Label27 As System.Windows.Forms.Label
        Friend WithEvents Label28 As System.Windows.Forms.Label
        Friend WithEvents Label29 As System.Windows.Forms.Label
        Friend WithEvents Label25 As System.Windows.Forms.Label
        Friend WithEvents Panel7 As System.Windows.Forms.Panel
        Friend WithEvents Label30 As System.Windows.Forms.Label
        Friend WithEvents Panel8 As System.Windows.Forms.Panel
        Friend WithEvents Label31 As System.Windows.Forms.Label
        Friend WithEvents Panel9 As System.Windows.Forms.Panel
        Friend WithEvents Panel10 As System.Windows.Forms.Panel
        Friend WithEvents Label32 As System.Windows.Forms.Label
        Friend WithEvents Panel11 As System.Windows.Forms.Panel
        Friend WithEvents Label34 As System.Windows.Forms.Label
        Friend WithEvents Label33 As System.Windows.Forms.Label
        Friend WithEvents Panel12 As System.Windows.Forms.Panel
        Friend WithEvents Label35 As System.Windows.Forms.Label
        Friend WithEvents Label36 As System.Windows.Forms.Label
        Friend WithEvents Label37 As System.Windows.Forms.Label
        Friend WithEvents Label24 As System.Windows.Forms.Label
        Friend WithEvents Label13 As System.Windows.Forms.Label
        Friend WithEvents Label38 As System.Windows.Forms.Label
        Friend WithEvents lblNumOfChildren As System.Windows.Forms.Label
        Friend WithEvents Label39 As System.Windows.Forms.Label
        Friend WithEvents grpTaxMethod As System.Windows.Forms.GroupBox
        Friend WithEvents optTaxMethod_App9H_NC As System.Windows.Forms.RadioButton
        Friend WithEvents optTaxMethod_Other_NC As System.Windows.Forms.RadioButton
        Friend WithEvents optTaxMethod_App9H_C As System.Windows.Forms.RadioButton
        Friend WithEvents optTaxMethod_Other_C As System.Windows.Forms.RadioButton
        Friend WithEvents optTaxMethod_Circe_NC As System.Windows.Forms.RadioButton
        Friend WithEvents optTaxMethod_Circe_C As System.Windows.Forms.RadioButton
        Friend WithEvents chkCalc_NC As System.Windows.Forms.CheckBox
        Friend WithEvents chkCalc_C As System.Windows.Forms.CheckBox
        Friend WithEvents btnHealthCare As System.Windows.Forms.Button
        Friend WithEvents Panel14 As System.Windows.Forms.Panel
        Friend WithEvents Panel13 As System.Windows.Forms.Panel
        Friend WithEvents Panel15 As System.Windows.Forms.Panel
        Friend WithEvents lblNotes As System.Windows.Forms.Label
        Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
        Friend WithEvents txtNotes As System.Windows.Forms.TextBox
        Friend WithEvents uccNetIncomeOfOthers As CISCalcAmountCtl.ucCalcAmount
        Friend WithEvents Label42 As System.Windows.Forms.Label
        Friend WithEvents Label41 As System.Windows.Forms.Label
        Friend WithEvents Label40 As System.Windows.Forms.Label
        Friend WithEvents unePerShareOfIncome_NC As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents unePerShareOfIncome_C As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents unePerOvernights_C As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents unePerOvernight_NC As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneParentTime_C As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents uneParentTime_NC As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Friend WithEvents chkAutoInsertOver12SAA As System.Windows.Forms.CheckBox
        Friend WithEvents Label65 As System.Windows.Forms.Label
        Friend WithEvents Label43 As System.Windows.Forms.Label
        Friend WithEvents btnHelp As System.Windows.Forms.Button
        Friend WithEvents Label44 As System.Windows.Forms.Label
        Friend WithEvents Label45 As System.Windows.Forms.Label
        Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
        Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
        Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
        Friend WithEvents cboPlaintiffIs As System.Windows.Forms.ComboBox
        Friend WithEvents Label46 As System.Windows.Forms.Label

        Public Event RefreshCaption As RefreshCaptionEventHandler

        Private CaseManager_ As ElbeZa.CIS.BO.CaseManager
        Private moDataProvider_ As ElbeZa.CIS.Data.IDataProvider
        Private TitleDT_ As System.Data.DataTable
        Private CountyDT_ As System.Data.DataTable
        Private WorkSheetBO_ As ElbeZa.CIS.BO.Worksheet
        Private IsControlActive_ As Boolean

    End Class
End Namespace
