Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports ElbeZa.SupportAZ.GUI.GuiUtil
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucExpense
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The three uccExp_ fields share their name suffixes with three of the four cboExp_ combo
    ''' boxes. Because every field here is declared WithEvents, a method in this partial class with
    ''' a Handles clause naming one of them runs when that control raises the event. Assigning a new
    ''' instance to the field moves that handler to the new control.
    ''' </summary>
    Friend WithEvents uccExp_ChothingForKids As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccExp_WorkClothis As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccExp_ClothingForYou As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    ''' <summary>
    ''' cboExp_LaundAndDryClen is the only cboExp_ combo box whose suffix matches no uccExp_ field.
    ''' Any handling that walks the Exp_ pairs by suffix has to treat it on its own.
    ''' </summary>
    Friend WithEvents cboExp_LaundAndDryClen As System.Windows.Forms.ComboBox
    Friend WithEvents cboExp_WorkClothis As System.Windows.Forms.ComboBox
    Friend WithEvents cboExp_ChothingForKids As System.Windows.Forms.ComboBox
    Friend WithEvents cboExp_ClothingForYou As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Label58 is typed only as a plain Label, and its name gives no tie to any expense line.
    ''' Because it is Friend WithEvents like the rest, code in the same assembly can reach it and
    ''' subscribe to it.
    ''' </summary>
    Friend WithEvents Label58 As System.Windows.Forms.Label
    ''' <summary>
    ''' The AE_Ins pair is declared away from the other AE controls. That has no effect on layout or
    ''' tab order, because field declaration order does not set either one; Controls.Add order and
    ''' TabIndex do.
    ''' </summary>
    Friend WithEvents uccAE_Ins As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    ''' <summary>
    ''' cboAE_Ins has the same suffix as uccAE_Ins, so renaming either one breaks the name match
    ''' between the two.
    ''' </summary>
    Friend WithEvents cboAE_Ins As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The AE_ group holds six ucCalcAmount fields (Ins, FareParking, Gas, Repair, Other,
    ''' CarPayment) and six ComboBox fields with exactly the same suffixes. Each amount control
    ''' therefore has one combo box of the same name.
    ''' </summary>
    Friend WithEvents uccAE_FareParking As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccAE_Gas As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccAE_Repair As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccAE_Other As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccAE_CarPayment As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    ''' <summary>
    ''' The AE_ combo boxes are listed in a different order than their ucCalcAmount partners, so the
    ''' pairing rests only on the suffix, never on position in this list.
    ''' </summary>
    Friend WithEvents cboAE_Other As System.Windows.Forms.ComboBox
    Friend WithEvents cboAE_FareParking As System.Windows.Forms.ComboBox
    Friend WithEvents cboAE_Repair As System.Windows.Forms.ComboBox
    Friend WithEvents cboAE_Gas As System.Windows.Forms.ComboBox
    Friend WithEvents cboAE_CarPayment As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The ME_ group has twenty-one ucCalcAmount fields and twenty-one ComboBox fields, with each
    ''' suffix appearing once in each list. That includes four separate Other1 to Other4 pairs,
    ''' which are distinct fields with their own events.
    ''' </summary>
    Friend WithEvents uccME_Cigrate As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_LifeInsBenficiary As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_Other3 As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_UnionDues As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_ExtraCurActivities As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_PetExpenses As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_BarberShop As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_Other2 As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_ChildrenAllowance As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_SchoolActivitiesFee As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_FamilyGifes As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_NewsPaper As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_Other1 As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_Entertment As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_SchoolSup As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_Other4 As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_RetireContribution As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_ChrchContribution As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_Alochol As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccME_DisabilityIns As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    ''' <summary>
    ''' cboME_Cigrate begins the ME_ combo boxes, but uccME_SchoolTution is declared in the middle
    ''' of them. A search for a pair therefore has to match by suffix, not by adjacency.
    ''' </summary>
    Friend WithEvents cboME_Cigrate As System.Windows.Forms.ComboBox
    Friend WithEvents uccME_SchoolTution As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents cboME_PetExpenses As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_LifeInsBenficiary As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_FamilyGifes As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_Other4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_BarberShop As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_RetireContribution As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_Other3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_NewsPaper As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_UnionDues As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_Other1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_ChrchContribution As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_Entertment As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_Other2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_ExtraCurActivities As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_ChildrenAllowance As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_Alochol As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_SchoolSup As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_DisabilityIns As System.Windows.Forms.ComboBox
    Friend WithEvents cboME_SchoolActivitiesFee As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' cboME_SchoolTution closes the ME_ group and completes its twenty-one pairs.
    ''' </summary>
    Friend WithEvents cboME_SchoolTution As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' These three state fields are plain Private with no WithEvents, so no Handles clause can bind
    ''' to their events. They hold Nothing until the class assigns them.
    ''' </summary>
    Private CaseManager_ As ElbeZa.SupportAZ.BO.CaseManager
    ''' <summary>
    ''' The data provider is typed as the IDataProvider interface, so this control depends only on
    ''' what that interface exposes.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.SupportAZ.Data.IDataProvider
    ''' <summary>
    ''' FinancesExpenses_ is typed as the concrete BO.FinancesExpense class rather than an
    ''' interface, unlike moDataProvider_. Code that reads it depends on that class's members
    ''' directly.
    ''' </summary>
    Private FinancesExpenses_ As ElbeZa.SupportAZ.BO.FinancesExpense


End Class
