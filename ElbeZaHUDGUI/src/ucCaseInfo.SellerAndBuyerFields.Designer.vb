Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD.Common.DateValidator
Imports ElbeZa.WinGridKeyboardSearchHelper
Imports ElbeZa.HUD.Documents
Imports ElbeZa.HUD.Documents.ACRDocs
Imports ElbeZa.Utility
Imports Infragistics.Win.UltraWinGrid
Imports TextExtentController
Imports Infragistics.Win
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinMaskedEdit
Imports ElbeZa.HUD.DAC

Partial Public Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents txtSeller2WitName As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optS1EntityNo As System.Windows.Forms.RadioButton
    Friend WithEvents optS1EntityYes As System.Windows.Forms.RadioButton
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtS1EntitySignName As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents cboS1EntityType As System.Windows.Forms.ComboBox
    Friend WithEvents txtSName2MaidenName As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents tbBuyer_ As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBName2MaidenName As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtB1EntitySignName As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Public WithEvents cboB1EntityType As System.Windows.Forms.ComboBox
    Friend WithEvents optB1EntityNo As System.Windows.Forms.RadioButton
    Friend WithEvents optB1EntityYes As System.Windows.Forms.RadioButton
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Public WithEvents cboB1N2TaxIDType As System.Windows.Forms.ComboBox
    Friend WithEvents txtB1N2TaxID As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Public WithEvents cboBuyer1TaxIDType As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtBuyer1Email As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtBuyer1TaxID As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtBuyer1Zip As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtBuyer1State As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txtBuyer1City As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtBuyer1Add2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyer1Add1 As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtBuyer1Name2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyer1Name1 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents btnBuyer1List As System.Windows.Forms.Button
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtBuyer2WitName As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents tbProperty_ As System.Windows.Forms.TabPage
    Friend WithEvents tbPayment_ As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMort1Act1Num As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents txtMort1Email As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents txtMort1Zip As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents txtMort1State As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents txtMort1City As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents txtMort1Add2 As System.Windows.Forms.TextBox

End Class
