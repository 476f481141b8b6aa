Imports Infragistics.Win.Misc
Imports System.ComponentModel

Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaseIncome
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
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.pnlIncomeGrid_ = New System.Windows.Forms.Panel()
        Me.grpIncome = New Infragistics.Win.Misc.UltraGroupBox()
        Me.grpNotes = New Infragistics.Win.Misc.UltraGroupBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.pnlIncomeGrid_.SuspendLayout()
        CType(Me.grpIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNotes.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlIncomeGrid_
        '
        Me.pnlIncomeGrid_.Controls.Add(Me.grpNotes)
        Me.pnlIncomeGrid_.Controls.Add(Me.grpIncome)
        Me.pnlIncomeGrid_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlIncomeGrid_.Location = New System.Drawing.Point(0, 0)
        Me.pnlIncomeGrid_.Name = "pnlIncomeGrid_"
        Me.pnlIncomeGrid_.Size = New System.Drawing.Size(518, 395)
        Me.pnlIncomeGrid_.TabIndex = 0
        '
        'grpIncome
        '
        Me.grpIncome.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.FontData.BoldAsString = "True"
        Me.grpIncome.HeaderAppearance = Appearance8
        Me.grpIncome.Location = New System.Drawing.Point(0, 0)
        Me.grpIncome.Name = "grpIncome"
        Me.grpIncome.Size = New System.Drawing.Size(518, 302)
        Me.grpIncome.TabIndex = 2
        Me.grpIncome.Text = "Incomes"
        Me.grpIncome.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'grpNotes
        '
        Me.grpNotes.Controls.Add(Me.txtNotes)
        Me.grpNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Appearance7.FontData.BoldAsString = "True"
        Me.grpNotes.HeaderAppearance = Appearance7
        Me.grpNotes.Location = New System.Drawing.Point(0, 305)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Size = New System.Drawing.Size(518, 90)
        Me.grpNotes.TabIndex = 6
        Me.grpNotes.Text = "Notes"
        Me.grpNotes.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'txtNotes
        '
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(2, 18)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(514, 70)
        Me.txtNotes.TabIndex = 0
        '
        'CaseIncome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlIncomeGrid_)
        Me.Name = "CaseIncome"
        Me.Size = New System.Drawing.Size(518, 395)
        Me.pnlIncomeGrid_.ResumeLayout(False)
        CType(Me.grpIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNotes.ResumeLayout(False)
        Me.grpNotes.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlIncomeGrid_ As System.Windows.Forms.Panel
    Friend WithEvents grpIncome As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpNotes As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox

End Class
End Namespace
