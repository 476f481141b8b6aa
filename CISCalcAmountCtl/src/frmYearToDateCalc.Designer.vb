<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYearToDateCalc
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
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkOverride_ = New System.Windows.Forms.CheckBox
        Me.dtFromDt_ = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtMostRecentDate_ = New System.Windows.Forms.DateTimePicker
        Me.Label24 = New System.Windows.Forms.Label
        Me.grpPayPeriod = New System.Windows.Forms.GroupBox
        Me.optMonthly = New System.Windows.Forms.RadioButton
        Me.optTwicePerMonth = New System.Windows.Forms.RadioButton
        Me.optEveryTwoWeeks = New System.Windows.Forms.RadioButton
        Me.optWeekly = New System.Windows.Forms.RadioButton
        Me.uneNumOfWeeks = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.ucnYTDAmt_ = New CISNumericAmountCtl.ucNumericAmount
        Me.pnlButtons.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpPayPeriod.SuspendLayout()
        CType(Me.uneNumOfWeeks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnOK)
        Me.pnlButtons.Location = New System.Drawing.Point(0, 219)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(330, 28)
        Me.pnlButtons.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(245, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(164, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dtMostRecentDate_)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.ucnYTDAmt_)
        Me.Panel1.Controls.Add(Me.grpPayPeriod)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(330, 214)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uneNumOfWeeks)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkOverride_)
        Me.GroupBox1.Controls.Add(Me.dtFromDt_)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 136)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(321, 74)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Calculated Values"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(39, 23)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Statement From Date"
        '
        'chkOverride_
        '
        Me.chkOverride_.AutoSize = True
        Me.chkOverride_.Location = New System.Drawing.Point(254, 23)
        Me.chkOverride_.Name = "chkOverride_"
        Me.chkOverride_.Size = New System.Drawing.Size(66, 17)
        Me.chkOverride_.TabIndex = 2
        Me.chkOverride_.Text = "Override"
        Me.chkOverride_.UseVisualStyleBackColor = True
        '
        'dtFromDt_
        '
        Me.dtFromDt_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtFromDt_.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFromDt_.Location = New System.Drawing.Point(153, 19)
        Me.dtFromDt_.Name = "dtFromDt_"
        Me.dtFromDt_.Size = New System.Drawing.Size(96, 21)
        Me.dtFromDt_.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(83, 50)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "# of Weeks"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(43, 110)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Year To Date Amount"
        '
        'dtMostRecentDate_
        '
        Me.dtMostRecentDate_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtMostRecentDate_.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMostRecentDate_.Location = New System.Drawing.Point(161, 77)
        Me.dtMostRecentDate_.Name = "dtMostRecentDate_"
        Me.dtMostRecentDate_.Size = New System.Drawing.Size(96, 21)
        Me.dtMostRecentDate_.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(9, 81)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(145, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Most Recent Statement Date"
        '
        'grpPayPeriod
        '
        Me.grpPayPeriod.Controls.Add(Me.optMonthly)
        Me.grpPayPeriod.Controls.Add(Me.optTwicePerMonth)
        Me.grpPayPeriod.Controls.Add(Me.optEveryTwoWeeks)
        Me.grpPayPeriod.Controls.Add(Me.optWeekly)
        Me.grpPayPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPayPeriod.Location = New System.Drawing.Point(5, 3)
        Me.grpPayPeriod.Name = "grpPayPeriod"
        Me.grpPayPeriod.Size = New System.Drawing.Size(320, 68)
        Me.grpPayPeriod.TabIndex = 0
        Me.grpPayPeriod.TabStop = False
        Me.grpPayPeriod.Text = "Statement Period"
        '
        'optMonthly
        '
        Me.optMonthly.AutoSize = True
        Me.optMonthly.Location = New System.Drawing.Point(133, 42)
        Me.optMonthly.Name = "optMonthly"
        Me.optMonthly.Size = New System.Drawing.Size(69, 17)
        Me.optMonthly.TabIndex = 3
        Me.optMonthly.TabStop = True
        Me.optMonthly.Text = "Monthly"
        Me.optMonthly.UseVisualStyleBackColor = True
        '
        'optTwicePerMonth
        '
        Me.optTwicePerMonth.AutoSize = True
        Me.optTwicePerMonth.Location = New System.Drawing.Point(7, 42)
        Me.optTwicePerMonth.Name = "optTwicePerMonth"
        Me.optTwicePerMonth.Size = New System.Drawing.Size(120, 17)
        Me.optTwicePerMonth.TabIndex = 2
        Me.optTwicePerMonth.TabStop = True
        Me.optTwicePerMonth.Text = "Twice per Month"
        Me.optTwicePerMonth.UseVisualStyleBackColor = True
        '
        'optEveryTwoWeeks
        '
        Me.optEveryTwoWeeks.AutoSize = True
        Me.optEveryTwoWeeks.Location = New System.Drawing.Point(133, 19)
        Me.optEveryTwoWeeks.Name = "optEveryTwoWeeks"
        Me.optEveryTwoWeeks.Size = New System.Drawing.Size(128, 17)
        Me.optEveryTwoWeeks.TabIndex = 1
        Me.optEveryTwoWeeks.TabStop = True
        Me.optEveryTwoWeeks.Text = "Every Two Weeks"
        Me.optEveryTwoWeeks.UseVisualStyleBackColor = True
        '
        'optWeekly
        '
        Me.optWeekly.AutoSize = True
        Me.optWeekly.Location = New System.Drawing.Point(7, 19)
        Me.optWeekly.Name = "optWeekly"
        Me.optWeekly.Size = New System.Drawing.Size(67, 17)
        Me.optWeekly.TabIndex = 0
        Me.optWeekly.TabStop = True
        Me.optWeekly.Text = "Weekly"
        Me.optWeekly.UseVisualStyleBackColor = True
        '
        'uneNumOfWeeks
        '
        Me.uneNumOfWeeks.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.uneNumOfWeeks.FormatString = "#,##0.0;-#,##0.0"
        Me.uneNumOfWeeks.Location = New System.Drawing.Point(153, 46)
        Me.uneNumOfWeeks.MaskInput = "-nnn,nnn,nnn.n"
        Me.uneNumOfWeeks.Name = "uneNumOfWeeks"
        Me.uneNumOfWeeks.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfWeeks.Size = New System.Drawing.Size(52, 23)
        Me.uneNumOfWeeks.TabIndex = 4
        Me.uneNumOfWeeks.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'ucnYTDAmt_
        '
        Me.ucnYTDAmt_.BackColor = System.Drawing.Color.Transparent
        Me.ucnYTDAmt_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucnYTDAmt_.Location = New System.Drawing.Point(157, 104)
        Me.ucnYTDAmt_.Name = "ucnYTDAmt_"
        Me.ucnYTDAmt_.Size = New System.Drawing.Size(93, 26)
        Me.ucnYTDAmt_.TabIndex = 4
        '
        'frmYearToDateCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(333, 251)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmYearToDateCalc"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Year-to-Date Value Calculator"
        Me.pnlButtons.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpPayPeriod.ResumeLayout(False)
        Me.grpPayPeriod.PerformLayout()
        CType(Me.uneNumOfWeeks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpPayPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents optMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents optTwicePerMonth As System.Windows.Forms.RadioButton
    Friend WithEvents optEveryTwoWeeks As System.Windows.Forms.RadioButton
    Friend WithEvents optWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents ucnYTDAmt_ As CISNumericAmountCtl.ucNumericAmount
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtMostRecentDate_ As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents dtFromDt_ As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkOverride_ As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uneNumOfWeeks As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
End Class
