Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports System.Windows.Forms

Namespace Controls
Partial Public Class Sole
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl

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
    Friend WithEvents lblPreparedBy As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblCommentsHeading As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents uneMaxChildSupportObligation_NC As UltraNumericEditor
    Friend WithEvents lbl25 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPreparedBy As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents uneChildSupportOrder_NC As UltraNumericEditor
    Friend WithEvents lbl26 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlPreparedBy As System.Windows.Forms.Panel
    Private WithEvents unePerShareOfIncome_Comb As UltraNumericEditor
    Friend WithEvents pnlN6_N7 As System.Windows.Forms.Panel
    Friend WithEvents cboMaritalFilingStatus_C As System.Windows.Forms.ComboBox
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lblNameSeparator As System.Windows.Forms.Label
    Friend WithEvents optTaxMethod_App9H_C As System.Windows.Forms.RadioButton
    Friend WithEvents lblLast As System.Windows.Forms.Label
    Friend WithEvents optTaxMethod_App9H_NC As System.Windows.Forms.RadioButton
    Friend WithEvents lblMiddle As System.Windows.Forms.Label
    Friend WithEvents optTaxMethod_Circe_NC As System.Windows.Forms.RadioButton
    Friend WithEvents lblCountySeparator As System.Windows.Forms.Label
    Friend WithEvents optTaxMethod_Circe_C As System.Windows.Forms.RadioButton
    Friend WithEvents optTaxMethod_Other_C As System.Windows.Forms.RadioButton
    Friend WithEvents lblDocketNoSeparator As System.Windows.Forms.Label
    Friend WithEvents optTaxMethod_Other_NC As System.Windows.Forms.RadioButton
    Friend WithEvents lblFirst As System.Windows.Forms.Label
    Friend WithEvents lblNumWitholding As System.Windows.Forms.Label
    Friend WithEvents txtHusband_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblMaritalFilingStatus As System.Windows.Forms.Label
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents lblGrossTaxableIncome As System.Windows.Forms.Label
    Private WithEvents uneNumWitholdingAllowances_NC As UltraNumericEditor
    Friend WithEvents lbl1a As System.Windows.Forms.Label
    Friend WithEvents lbl1b As System.Windows.Forms.Label
    Friend WithEvents lblDocketNo As System.Windows.Forms.Label
    Private WithEvents uneNumOfChildren As UltraNumericEditor
    Friend WithEvents cboMaritalFilingStatus_NC As System.Windows.Forms.ComboBox
    Friend WithEvents lbl1c As System.Windows.Forms.Label
    Private WithEvents uneNumWitholdingAllowances_C As UltraNumericEditor
    Friend WithEvents lblFather As System.Windows.Forms.Label
    Friend WithEvents uccMandatoryRetContributions_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccAlimonyPaid_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMandatoryRetContributions_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents txtHusband_LastName As System.Windows.Forms.TextBox
    Friend WithEvents txtHusband_MiddleName As System.Windows.Forms.TextBox
    Friend WithEvents uccAlimonyPaid_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtWife_LastName As System.Windows.Forms.TextBox
End Class
End Namespace
