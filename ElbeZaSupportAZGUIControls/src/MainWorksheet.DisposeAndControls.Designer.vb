<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWorksheet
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

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents lblNCP1 As System.Windows.Forms.Label
    Friend WithEvents unePTCAPercent As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents uccCOArrearsPaid As ElbeZa.SupportAZ.CalcAmountCtl.ucCalcAmount
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents dtPreparedDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents lblNCP2 As System.Windows.Forms.Label
    Friend WithEvents lblNCP3 As System.Windows.Forms.Label
    Friend WithEvents pnlNCP As System.Windows.Forms.Panel
    Friend WithEvents lblNCPOvernight As System.Windows.Forms.Label
    Friend WithEvents lblLine10 As System.Windows.Forms.Label
    Friend WithEvents lblLine11 As System.Windows.Forms.Label
    Friend WithEvents lblLine13 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
End Class
