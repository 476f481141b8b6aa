' Declares the child controls and private state of a Windows Forms user control that collects
' expense figures in grouped sections, such as miscellaneous and recreation costs, vehicle
' details, notes and several total buttons. Entries are built from ucCalcAmount amount controls,
' notes text boxes and per-entry buttons whose names share the category key, such as Misc_Gifts
' across uccMisc_Gifts_Amt, txtMisc_Gifts_Notes and Fin_Misc_Gifts_EN. Every control field is
' Friend WithEvents, so handlers attach through Handles clauses rather than AddHandler. The
' private fields at the end hold the case manager, the data provider, the expense business object
' and an activity flag.
Imports Infragistics.Win

Imports ElbeZa.SupportNY.Common
Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.GUI.Controls
Imports ElbeZa.SupportNY.BO

Namespace Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Expense2
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Amount controls for the first miscellaneous section. Because they are WithEvents, assigning
    ''' a new instance to one of these fields moves any Handles-bound event handlers to that new
    ''' instance, so replacing a control does not need manual re-wiring.
    ''' </summary>
    Friend WithEvents uccMisc_ReligiousDues_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMisc_SundaySchool_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMisc_Contrib_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMisc_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' Total buttons sit beside the per-entry buttons of their sections; Fin_Misc_Total_EN and
    ''' Fin_Rec_Total_EN follow the same Fin_..._EN naming as the entry buttons.
    ''' </summary>
    Friend WithEvents Fin_Misc_Total_EN As System.Windows.Forms.Button
    Friend WithEvents uccMisc_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents Fin_Rec_Total_EN As System.Windows.Forms.Button
    ''' <summary>
    ''' Top-level panel of the control; the group boxes and pnlOtherExp are declared as separate
    ''' fields, and how they nest is set where the controls are laid out.
    ''' </summary>
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents uccMisc_Gifts_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMisc_Allowances_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMisc_Magazines_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMisc_Cigarettes_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccMisc_Cosmetics_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    ''' <summary>
    ''' Notes boxes pair with the amount controls by sharing the category key, so renaming a
    ''' category means renaming its amount, notes and button fields together to keep the pairing
    ''' readable.
    ''' </summary>
    Friend WithEvents txtMisc_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_SundaySchool_Notes As System.Windows.Forms.TextBox
    Friend WithEvents uccMisc_Parlour_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtMisc_Contrib_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_ReligiousDues_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_Gifts_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_Allowances_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_Magazines_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_Cigarettes_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_Cosmetics_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_Parlour_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    ''' <summary>
    ''' Per-entry buttons of the first miscellaneous section; each name repeats the category key of
    ''' its amount control and notes box.
    ''' </summary>
    Friend WithEvents Fin_Misc_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Fin_Misc_SundaySchool_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_Contrib_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_ReligiousDues_EN As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Fin_Misc_Gifts_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_Allowances_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_Magazines_EN As System.Windows.Forms.Button
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Fin_Misc_Cigarettes_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_Cosmetics_EN As System.Windows.Forms.Button
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Fin_Misc_Parlour_EN As System.Windows.Forms.Button
    ''' <summary>
    ''' Group box whose fields that follow include the recreation amount controls.
    ''' </summary>
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents uccRec_SportingGoods_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_HealthClub_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_PoolClub_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_DiningOut_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_TeamSports_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_CableTV_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_CDs_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    ''' <summary>
    ''' DiaperSvc is declared alongside the recreation amounts but carries the Misc prefix, so it
    ''' belongs with the miscellaneous entries declared after it, not with the recreation ones.
    ''' </summary>
    Friend WithEvents uccMisc_DiaperSvc_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    ''' <summary>
    ''' Notes boxes for the second miscellaneous set, including the two extra Other entries, Other3
    ''' and Other4.
    ''' </summary>
    Friend WithEvents txtMisc_BusExp_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_Other4_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_PetExp_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_Alimony_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_UnionDues_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_LoanPmts_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_Transport_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_ChildSup_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_Other3_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc_DiaperSvc_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    ''' <summary>
    ''' Per-entry buttons for the second miscellaneous set, each matching one of the notes boxes
    ''' above by category key.
    ''' </summary>
    Friend WithEvents Fin_Misc_Other4_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_BusExp_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_PetExp_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_Alimony_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_UnionDues_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_Other3_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_LoanPmts_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_Transport_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_ChildSup_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Misc_DiaperSvc_EN As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Fin_Other_Total_EN As System.Windows.Forms.Button
    ''' <summary>
    ''' Separate detail buttons for two vehicles; unlike the Fin_..._EN buttons they carry a btn
    ''' prefix and a _Details suffix.
    ''' </summary>
    Friend WithEvents btnVeh1_Details As System.Windows.Forms.Button
    Friend WithEvents btnVeh2_Details As System.Windows.Forms.Button
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    ''' <summary>
    ''' Free-text notes for the whole control, labelled by lblNotes, as opposed to the per-entry
    ''' notes boxes.
    ''' </summary>
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    ''' <summary>
    ''' Button for the overall expense total, kept separate from the section totals for
    ''' miscellaneous, recreation and other expenses.
    ''' </summary>
    Friend WithEvents Fin_Exp_TotalExpenses_EN As System.Windows.Forms.Button
    Friend WithEvents pnlOtherExp As System.Windows.Forms.Panel


    ''' <summary>
    ''' Case manager reference kept for the lifetime of the control.
    ''' </summary>
    Private CaseManager_ As SupportNY.BO.CaseManager
    ''' <summary>
    ''' Data-provider abstraction held only through the IDataProvider interface, so any
    ''' implementation of that interface can be supplied.
    ''' </summary>
    Private moDataProvider_ As IDataProvider


    ''' <summary>
    ''' Flag recording whether the control counts as active; it starts as False, the default for a
    ''' Boolean field.
    ''' </summary>
    Private IsControlActive_ As Boolean

    ''' <summary>
    ''' Expense business object that the on-screen values belong to; it is Nothing until assigned.
    ''' </summary>
    Private ExpenseBO_ As FinancesExpense

End Class
End Namespace
