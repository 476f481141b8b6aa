' Declares the child controls and private state of a user control that captures expense figures.
' Clothing rows (husband, wife, children and two other rows) and food rows (groceries, school
' lunch, work lunch, liquor, home entertainment and two other rows) each pair an amount control
' with a notes text box and a button, and each set sits in its own group box. Utility, home and
' household help appear only as single total rows with a button each. A free-form notes box sits
' alongside. Three private fields hold a case manager, a data provider and a finances expense
' business object at class level, so every member of the partial class works on the same
' instances.
#Region " Imports "

Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data

#End Region

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Expense1
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Utility expenses get a single total row, unlike the itemised clothing and food groups, so
    ''' only a label and a button are declared for them.
    ''' </summary>
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Fin_UtilExp_Total_EN As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Home expenses likewise have only a total row here.
    ''' </summary>
    Friend WithEvents Fin_HomeExp_Total_EN As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' Groups the clothing rows. Each row's amount, notes box and button share a Clothing_ or
    ''' ClothingExp_ name segment, which is the only link between them in these declarations.
    ''' </summary>
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Amounts use the ucCalcAmount control rather than plain text boxes, while the notes beside
    ''' each amount are ordinary text boxes.
    ''' </summary>
    Friend WithEvents uccClothing_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccClothing_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccClothing_Children_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccClothing_Wife_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtClothing_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents uccClothing_Husband_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtClothing_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtClothing_Children_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtClothing_Wife_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtClothing_Husband_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Fin_ClothingExp_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_ClothingExp_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Fin_ClothingExp_Children_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_ClothingExp_Wife_EN As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Fin_ClothingExp_Husband_EN As System.Windows.Forms.Button
    ''' <summary>
    ''' Groups the food rows in the same amount, notes and button pattern as the clothing group,
    ''' with seven rows instead of five.
    ''' </summary>
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents uccFood_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFood_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFood_HomeEnt_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFood_Liquor_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFood_WorkLunch_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccFood_SchoolLunch_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtFood_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents uccFood_Grocery_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtFood_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtFood_HomeEnt_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtFood_Liquor_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtFood_WorkLunch_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtFood_SchoolLunch_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtFood_Grocery_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Fin_FoodExp_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Fin_FoodExp_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Fin_FoodExp_HomeEnt_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_FoodExp_Liquor_EN As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Fin_FoodExp_WorkLunch_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_FoodExp_SchoolLunch_EN As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Fin_FoodExp_Grocery_EN As System.Windows.Forms.Button
    ''' <summary>
    ''' Household help is a total row like utilities and home expenses.
    ''' </summary>
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Fin_HHelpExp_Total_EN As System.Windows.Forms.Button
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    ''' <summary>
    ''' These notes cover the whole control and are separate from the per-row notes boxes.
    ''' </summary>
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox

#Region " Variables "

    ''' <summary>
    ''' These references have no initialiser, so they stay Nothing until assigned, and any code that
    ''' reads them must run after they are set.
    ''' </summary>
    Private CaseManager_ As CaseManager
    Private moDataProvider_ As IDataProvider

    ''' <summary>
    ''' Expense business object of type FinancesExpense, from the BO namespace imported above.
    ''' </summary>
    Private ExpenseBO_ As FinancesExpense

#End Region

End Class
End Namespace
