Imports ElbeZa.CIS.GUI.Common
Imports ElbeZa.CIS.Data
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common

Namespace Controls
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PartDAToDB
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each cell is declared without New, so it stays Nothing until something assigns it, and
    ''' touching it earlier throws NullReferenceException. WithEvents lets Handles clauses in this
    ''' class subscribe through the field, so assigning a new instance moves those handlers to it.
    ''' Friend opens the cells to the rest of the assembly.
    ''' </summary>
    Friend WithEvents uccDA_H_OtherMortLoan3_Child As CISCalcAmountCtl.ucCalcAmount
    ''' <summary>
    ''' The three OtherMortLoan rows declare only Child, J and C cells here. Code that walks a row
    ''' by all five suffixes, J, C, M, F and Child, must not expect M or F cells for these rows.
    ''' </summary>
    Friend WithEvents uccDA_H_OtherMortLoan1_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan2_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan3_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan3_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan2_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan2_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan1_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_OtherMortLoan1_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_LawnCare_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Water_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Maint_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_GarbageRemoval_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Heat_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_LawnCare_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Water_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Maint_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_GarbageRemoval_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Heat_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Repairs_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_SnowRemoval_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Gas_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Repairs_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_SnowRemoval_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Gas_F As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_LawnCare_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Water_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Maint_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_GarbageRemoval_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Heat_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Repairs_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_SnowRemoval_Child As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Gas_Child As CISCalcAmountCtl.ucCalcAmount
    ''' <summary>
    ''' The numbered Other rows do not carry matching sets of cells. For example, Other4 has J, C, M
    ''' and F, while Other2 has only J and C. Check that a name exists before adding a reference to
    ''' it.
    ''' </summary>
    Friend WithEvents uccDA_H_Other4_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other3_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_LawnCare_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Water_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other4_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other3_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_LawnCare_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Water_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other2_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_SnowRemoval_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Repairs_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Gas_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other2_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_SnowRemoval_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Repairs_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Gas_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other1_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_GarbageRemoval_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Maint_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other1_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Heat_J As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_GarbageRemoval_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Maint_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Heat_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other4_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other3_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other1_M As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccDA_H_Other4_F As CISCalcAmountCtl.ucCalcAmount
    ''' <summary>
    ''' Because this box is declared WithEvents, a CheckedChanged handler can attach to it with a
    ''' Handles clause, the same way chkCalcJoint and chkCalcCurrent are handled elsewhere in this
    ''' namespace.
    ''' </summary>
    Friend WithEvents chkHE As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These two totals are Infragistics currency editors, not ucCalcAmount cells. Code written for
    ''' the calculated cells, such as SetControlColor, does not carry over to them. They must be
    ''' read and set through the editor's own members.
    ''' </summary>
    Friend WithEvents uneDA_Total_F As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uneDA_Total_M As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor

    ''' <summary>
    ''' The case manager is kept private to this control and stays Nothing until it is assigned.
    ''' </summary>
    Private CaseManager_ As CaseManager

    ''' <summary>
    ''' At class level Dim means Private, so this field is as private as CaseManager_. It is typed
    ''' as the IDataProvider interface, so any implementation of it can be assigned.
    ''' </summary>
    Dim moDataProvider_ As IDataProvider

    ''' <summary>
    ''' In Visual Basic one As clause at the end of a comma list gives its type to every name in the
    ''' list, so all three fields are DataTable. Each one stays Nothing until something assigns it.
    ''' </summary>
    Private NumChildrenWithFatherDT_, NumChildrenWithMotherDT_, NumVehiclesDT_ As DataTable

End Class

End Namespace
