' Designer half of a user control: it declares two labels, a button and private fields for a case
' manager, a data provider, children's expense data and a cost-type table, and it disposes the
' designer's component container.
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucChildrensExpense
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base control is disposed even if disposing the
        ' components throws.
        Try
            ' The components container is skipped when disposing is False or when no designer
            ' components were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents ChildExpensesTotal_EN As System.Windows.Forms.Button

#Region " Private Fields "
    Private CaseManager_ As CaseManager
    Private moDataProvider_ As IDataProvider
    Private FinancesChildExpenses_ As FinanceChildrenExpenses
    Private CostTypeDT_ As DataTable
#End Region

End Class
