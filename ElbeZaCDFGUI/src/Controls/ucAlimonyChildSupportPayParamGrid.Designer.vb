Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.CDF.BO.FinanceManager
Imports ElbeZa.CDF.Data
Imports ElbeZa.CDF.Enum.CDFEnum

Namespace Controls
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class ucAlimonyChildSupportPayParamGrid
        Inherits System.Windows.Forms.UserControl

        'UserControl overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font

        End Sub

        Private WithEvents ToolStripReport As ToolStrip
        Private WithEvents TSCalcSC As Button
        Private WithEvents grd_AliCSPayParam_ As Infragistics.Win.UltraWinGrid.UltraGrid
        Private WithEvents AliCSPayParamDataBinder_ As BindingSource
    End Class
End Namespace
