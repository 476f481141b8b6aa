Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOvernight
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance2 = New Infragistics.Win.Appearance
        Me.uneWeekly_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.uneBiWeekly_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneBiWeekly = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label2 = New System.Windows.Forms.Label
        Me.uneMonthly_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneMonthly = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label4 = New System.Windows.Forms.Label
        Me.uneAnnual_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneAnnual = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label5 = New System.Windows.Forms.Label
        Me.uneTotal = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uneWeekly = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        CType(Me.uneWeekly_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneBiWeekly_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneBiWeekly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneMonthly_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneMonthly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAnnual_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAnnual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButtons.SuspendLayout()
        CType(Me.uneWeekly, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uneWeekly_Total
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneWeekly_Total.Appearance = Appearance1
        Me.uneWeekly_Total.BackColor = System.Drawing.Color.Red
        Me.uneWeekly_Total.Enabled = False
        Me.uneWeekly_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneWeekly_Total.FormatString = "#,##0;-#,##0"
        Me.uneWeekly_Total.Location = New System.Drawing.Point(279, 24)
        Me.uneWeekly_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneWeekly_Total.Name = "uneWeekly_Total"
        Me.uneWeekly_Total.Nullable = True
        Me.uneWeekly_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWeekly_Total.Size = New System.Drawing.Size(37, 23)
        Me.uneWeekly_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneWeekly_Total.TabIndex = 3
        Me.uneWeekly_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneWeekly_Total.Value = Nothing
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(71, 27)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 15)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Weekly Overnights"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(58, 56)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Bi-Weekly Overnights"
        '
        'uneBiWeekly_Total
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneBiWeekly_Total.Appearance = Appearance3
        Me.uneBiWeekly_Total.BackColor = System.Drawing.Color.Red
        Me.uneBiWeekly_Total.Enabled = False
        Me.uneBiWeekly_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneBiWeekly_Total.FormatString = "#,##0;-#,##0"
        Me.uneBiWeekly_Total.Location = New System.Drawing.Point(279, 53)
        Me.uneBiWeekly_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneBiWeekly_Total.Name = "uneBiWeekly_Total"
        Me.uneBiWeekly_Total.Nullable = True
        Me.uneBiWeekly_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneBiWeekly_Total.Size = New System.Drawing.Size(37, 23)
        Me.uneBiWeekly_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneBiWeekly_Total.TabIndex = 6
        Me.uneBiWeekly_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneBiWeekly_Total.Value = Nothing
        '
        'uneBiWeekly
        '
        Me.uneBiWeekly.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneBiWeekly.FormatString = "#0;"
        Me.uneBiWeekly.Location = New System.Drawing.Point(192, 53)
        Me.uneBiWeekly.MaskInput = "nn"
        Me.uneBiWeekly.Name = "uneBiWeekly"
        Me.uneBiWeekly.Nullable = True
        Me.uneBiWeekly.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneBiWeekly.Size = New System.Drawing.Size(37, 23)
        Me.uneBiWeekly.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneBiWeekly.TabIndex = 5
        Me.uneBiWeekly.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneBiWeekly.Value = Nothing
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(71, 85)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Monthly Overnights"
        '
        'uneMonthly_Total
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneMonthly_Total.Appearance = Appearance4
        Me.uneMonthly_Total.BackColor = System.Drawing.Color.Red
        Me.uneMonthly_Total.Enabled = False
        Me.uneMonthly_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMonthly_Total.FormatString = "#,##0;-#,##0"
        Me.uneMonthly_Total.Location = New System.Drawing.Point(279, 82)
        Me.uneMonthly_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneMonthly_Total.Name = "uneMonthly_Total"
        Me.uneMonthly_Total.Nullable = True
        Me.uneMonthly_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMonthly_Total.Size = New System.Drawing.Size(37, 23)
        Me.uneMonthly_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneMonthly_Total.TabIndex = 9
        Me.uneMonthly_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMonthly_Total.Value = Nothing
        '
        'uneMonthly
        '
        Me.uneMonthly.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMonthly.FormatString = "##0"
        Me.uneMonthly.Location = New System.Drawing.Point(192, 82)
        Me.uneMonthly.MaskInput = "nn"
        Me.uneMonthly.Name = "uneMonthly"
        Me.uneMonthly.Nullable = True
        Me.uneMonthly.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMonthly.Size = New System.Drawing.Size(37, 23)
        Me.uneMonthly.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneMonthly.TabIndex = 8
        Me.uneMonthly.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMonthly.Value = Nothing
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 114)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(170, 15)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Additional Annual Overnights"
        '
        'uneAnnual_Total
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAnnual_Total.Appearance = Appearance5
        Me.uneAnnual_Total.BackColor = System.Drawing.Color.Red
        Me.uneAnnual_Total.Enabled = False
        Me.uneAnnual_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAnnual_Total.FormatString = "#,##0;-#,##0"
        Me.uneAnnual_Total.Location = New System.Drawing.Point(279, 111)
        Me.uneAnnual_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneAnnual_Total.Name = "uneAnnual_Total"
        Me.uneAnnual_Total.Nullable = True
        Me.uneAnnual_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAnnual_Total.Size = New System.Drawing.Size(37, 23)
        Me.uneAnnual_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneAnnual_Total.TabIndex = 15
        Me.uneAnnual_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAnnual_Total.Value = Nothing
        '
        'uneAnnual
        '
        Me.uneAnnual.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAnnual.FormatString = "##0"
        Me.uneAnnual.Location = New System.Drawing.Point(192, 111)
        Me.uneAnnual.MaskInput = "nnn"
        Me.uneAnnual.MaxValue = 366
        Me.uneAnnual.Name = "uneAnnual"
        Me.uneAnnual.Nullable = True
        Me.uneAnnual.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAnnual.Size = New System.Drawing.Size(37, 23)
        Me.uneAnnual.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneAnnual.TabIndex = 14
        Me.uneAnnual.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAnnual.Value = Nothing
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(132, 146)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 15)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Total Annual Overnights"
        '
        'uneTotal
        '
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotal.Appearance = Appearance2
        Me.uneTotal.BackColor = System.Drawing.Color.Red
        Me.uneTotal.Enabled = False
        Me.uneTotal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotal.FormatString = "#,##0;-#,##0"
        Me.uneTotal.Location = New System.Drawing.Point(279, 142)
        Me.uneTotal.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotal.Name = "uneTotal"
        Me.uneTotal.Nullable = True
        Me.uneTotal.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotal.Size = New System.Drawing.Size(37, 23)
        Me.uneTotal.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTotal.TabIndex = 17
        Me.uneTotal.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotal.Value = Nothing
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(259, 5)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Annual Total "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 169)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(406, 15)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Note: Shared worksheet threshold is annual overnights with NCP > 104"
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(5, 209)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(426, 78)
        Me.txtNotes.TabIndex = 20
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(4, 191)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(372, 15)
        Me.Label48.TabIndex = 19
        Me.Label48.Text = "Notes (for internal use only – will not be printed with Worksheet):"
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnOK)
        Me.pnlButtons.Location = New System.Drawing.Point(0, 293)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(431, 28)
        Me.pnlButtons.TabIndex = 21
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(352, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(271, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'uneWeekly
        '
        Me.uneWeekly.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneWeekly.FormatString = "0"
        Me.uneWeekly.Location = New System.Drawing.Point(192, 24)
        Me.uneWeekly.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.uneWeekly.MaskInput = "n"
        Me.uneWeekly.MaxValue = 9
        Me.uneWeekly.Name = "uneWeekly"
        Me.uneWeekly.Nullable = True
        Me.uneWeekly.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWeekly.Size = New System.Drawing.Size(37, 23)
        Me.uneWeekly.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneWeekly.TabIndex = 2
        Me.uneWeekly.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneWeekly.Value = Nothing
        '
        'frmOvernight
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(438, 323)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.uneAnnual)
        Me.Controls.Add(Me.uneMonthly)
        Me.Controls.Add(Me.uneBiWeekly)
        Me.Controls.Add(Me.uneWeekly)
        Me.Controls.Add(Me.uneTotal)
        Me.Controls.Add(Me.uneAnnual_Total)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.uneMonthly_Total)
        Me.Controls.Add(Me.uneBiWeekly_Total)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.uneWeekly_Total)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.MinimizeBox = False
        Me.Name = "frmOvernight"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Overnight Calculator"
        CType(Me.uneWeekly_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneBiWeekly_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneBiWeekly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMonthly_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMonthly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAnnual_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAnnual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButtons.ResumeLayout(False)
        CType(Me.uneWeekly, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents uneWeekly_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents uneBiWeekly_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneBiWeekly As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents uneMonthly_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneMonthly As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents uneAnnual_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAnnual As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents uneTotal As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Private WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Private WithEvents uneWeekly As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
End Namespace
