<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAmountCalc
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
        Me.Label28 = New System.Windows.Forms.Label
        Me.grpBasicInfo = New System.Windows.Forms.GroupBox
        Me.ucnHourly = New CISNumericAmountCtl.ucNumericAmount
        Me.ucnWeekly = New CISNumericAmountCtl.ucNumericAmount
        Me.ucnBiWeekly = New CISNumericAmountCtl.ucNumericAmount
        Me.ucnSemiMonthly = New CISNumericAmountCtl.ucNumericAmount
        Me.ucnMonthly = New CISNumericAmountCtl.ucNumericAmount
        Me.ucnQuarterly = New CISNumericAmountCtl.ucNumericAmount
        Me.ucnSemiAnnually = New CISNumericAmountCtl.ucNumericAmount
        Me.ucnAnnually = New CISNumericAmountCtl.ucNumericAmount
        Me.uneTotal = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNumOfHours = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnYTDCalc = New System.Windows.Forms.Button
        Me.grpBasicInfo.SuspendLayout()
        CType(Me.uneTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOfHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(39, 24)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(55, 15)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Annually"
        '
        'grpBasicInfo
        '
        Me.grpBasicInfo.Controls.Add(Me.btnYTDCalc)
        Me.grpBasicInfo.Controls.Add(Me.ucnHourly)
        Me.grpBasicInfo.Controls.Add(Me.ucnWeekly)
        Me.grpBasicInfo.Controls.Add(Me.ucnBiWeekly)
        Me.grpBasicInfo.Controls.Add(Me.ucnSemiMonthly)
        Me.grpBasicInfo.Controls.Add(Me.ucnMonthly)
        Me.grpBasicInfo.Controls.Add(Me.ucnQuarterly)
        Me.grpBasicInfo.Controls.Add(Me.ucnSemiAnnually)
        Me.grpBasicInfo.Controls.Add(Me.ucnAnnually)
        Me.grpBasicInfo.Controls.Add(Me.uneTotal)
        Me.grpBasicInfo.Controls.Add(Me.uneNumOfHours)
        Me.grpBasicInfo.Controls.Add(Me.Label4)
        Me.grpBasicInfo.Controls.Add(Me.lblTotal)
        Me.grpBasicInfo.Controls.Add(Me.Label8)
        Me.grpBasicInfo.Controls.Add(Me.Label7)
        Me.grpBasicInfo.Controls.Add(Me.Label6)
        Me.grpBasicInfo.Controls.Add(Me.Label5)
        Me.grpBasicInfo.Controls.Add(Me.Label3)
        Me.grpBasicInfo.Controls.Add(Me.Label2)
        Me.grpBasicInfo.Controls.Add(Me.Label1)
        Me.grpBasicInfo.Controls.Add(Me.Label15)
        Me.grpBasicInfo.Controls.Add(Me.Label14)
        Me.grpBasicInfo.Controls.Add(Me.Label13)
        Me.grpBasicInfo.Controls.Add(Me.Label12)
        Me.grpBasicInfo.Controls.Add(Me.Label11)
        Me.grpBasicInfo.Controls.Add(Me.Label10)
        Me.grpBasicInfo.Controls.Add(Me.Label28)
        Me.grpBasicInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBasicInfo.Location = New System.Drawing.Point(12, 4)
        Me.grpBasicInfo.Name = "grpBasicInfo"
        Me.grpBasicInfo.Size = New System.Drawing.Size(384, 263)
        Me.grpBasicInfo.TabIndex = 0
        Me.grpBasicInfo.TabStop = False
        Me.grpBasicInfo.Text = "Enter Amounts in Corresponding Period  "
        '
        'ucnHourly
        '
        Me.ucnHourly.BackColor = System.Drawing.Color.Transparent
        Me.ucnHourly.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucnHourly.Location = New System.Drawing.Point(97, 209)
        Me.ucnHourly.Name = "ucnHourly"
        Me.ucnHourly.Size = New System.Drawing.Size(95, 26)
        Me.ucnHourly.TabIndex = 21
        '
        'ucnWeekly
        '
        Me.ucnWeekly.BackColor = System.Drawing.Color.Transparent
        Me.ucnWeekly.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucnWeekly.Location = New System.Drawing.Point(97, 182)
        Me.ucnWeekly.Name = "ucnWeekly"
        Me.ucnWeekly.Size = New System.Drawing.Size(95, 26)
        Me.ucnWeekly.TabIndex = 19
        '
        'ucnBiWeekly
        '
        Me.ucnBiWeekly.BackColor = System.Drawing.Color.Transparent
        Me.ucnBiWeekly.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucnBiWeekly.Location = New System.Drawing.Point(97, 155)
        Me.ucnBiWeekly.Name = "ucnBiWeekly"
        Me.ucnBiWeekly.Size = New System.Drawing.Size(95, 26)
        Me.ucnBiWeekly.TabIndex = 16
        '
        'ucnSemiMonthly
        '
        Me.ucnSemiMonthly.BackColor = System.Drawing.Color.Transparent
        Me.ucnSemiMonthly.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucnSemiMonthly.Location = New System.Drawing.Point(97, 127)
        Me.ucnSemiMonthly.Name = "ucnSemiMonthly"
        Me.ucnSemiMonthly.Size = New System.Drawing.Size(95, 26)
        Me.ucnSemiMonthly.TabIndex = 13
        '
        'ucnMonthly
        '
        Me.ucnMonthly.BackColor = System.Drawing.Color.Transparent
        Me.ucnMonthly.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucnMonthly.Location = New System.Drawing.Point(97, 100)
        Me.ucnMonthly.Name = "ucnMonthly"
        Me.ucnMonthly.Size = New System.Drawing.Size(95, 26)
        Me.ucnMonthly.TabIndex = 10
        '
        'ucnQuarterly
        '
        Me.ucnQuarterly.BackColor = System.Drawing.Color.Transparent
        Me.ucnQuarterly.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucnQuarterly.Location = New System.Drawing.Point(97, 73)
        Me.ucnQuarterly.Name = "ucnQuarterly"
        Me.ucnQuarterly.Size = New System.Drawing.Size(95, 26)
        Me.ucnQuarterly.TabIndex = 7
        '
        'ucnSemiAnnually
        '
        Me.ucnSemiAnnually.BackColor = System.Drawing.Color.Transparent
        Me.ucnSemiAnnually.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucnSemiAnnually.Location = New System.Drawing.Point(97, 46)
        Me.ucnSemiAnnually.Name = "ucnSemiAnnually"
        Me.ucnSemiAnnually.Size = New System.Drawing.Size(95, 26)
        Me.ucnSemiAnnually.TabIndex = 4
        '
        'ucnAnnually
        '
        Me.ucnAnnually.BackColor = System.Drawing.Color.Transparent
        Me.ucnAnnually.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucnAnnually.Location = New System.Drawing.Point(97, 20)
        Me.ucnAnnually.Name = "ucnAnnually"
        Me.ucnAnnually.Size = New System.Drawing.Size(93, 26)
        Me.ucnAnnually.TabIndex = 1
        '
        'uneTotal
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotal.Appearance = Appearance1
        Me.uneTotal.BackColor = System.Drawing.Color.Red
        Me.uneTotal.Enabled = False
        Me.uneTotal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotal.FormatString = "#,##0;-#,##0"
        Me.uneTotal.Location = New System.Drawing.Point(100, 236)
        Me.uneTotal.MaskInput = "-n,nnn,nnn"
        Me.uneTotal.Name = "uneTotal"
        Me.uneTotal.Nullable = True
        Me.uneTotal.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotal.Size = New System.Drawing.Size(91, 23)
        Me.uneTotal.SpinButtonAlignment = CType(1, Infragistics.Win.ButtonAlignment)
        Me.uneTotal.TabIndex = 25
        Me.uneTotal.TabNavigation = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation)
        Me.uneTotal.Value = Nothing
        '
        'uneNumOfHours
        '
        Me.uneNumOfHours.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfHours.FormatString = "#,##0;-#,##0"
        Me.uneNumOfHours.Location = New System.Drawing.Point(200, 209)
        Me.uneNumOfHours.MaskInput = "nnn"
        Me.uneNumOfHours.Name = "uneNumOfHours"
        Me.uneNumOfHours.Nullable = True
        Me.uneNumOfHours.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfHours.Size = New System.Drawing.Size(39, 23)
        Me.uneNumOfHours.SpinButtonAlignment = CType(1, Infragistics.Win.ButtonAlignment)
        Me.uneNumOfHours.TabIndex = 22
        Me.uneNumOfHours.TabNavigation = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation)
        Me.uneNumOfHours.Value = Nothing
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 129)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 15)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Semi-Monthly"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(8, 239)
        Me.lblTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(86, 15)
        Me.lblTotal.TabIndex = 24
        Me.lblTotal.Text = "Total (weekly)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(241, 213)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 15)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "hrs per week"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(51, 211)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 15)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Hourly"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(44, 183)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 15)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Weekly"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(30, 156)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 15)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Bi-Weekly"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(42, 102)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 15)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Monthly"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 75)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Quarterly"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 49)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Semi-Annually"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(198, 156)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(117, 15)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "(26 times per year) "
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(198, 127)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(126, 15)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "(24 times per year)    "
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(198, 102)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 15)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "(12 times per year)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(198, 75)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 15)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "(4 times per year)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(198, 49)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, 15)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "(Twice per year)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(198, 23)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "(Yearly)"
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(53, 270)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(343, 44)
        Me.txtNotes.TabIndex = 2
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(10, 275)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(40, 15)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "Notes"
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnOK)
        Me.pnlButtons.Location = New System.Drawing.Point(7, 316)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(400, 28)
        Me.pnlButtons.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(314, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(233, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnYTDCalc
        '
        Me.btnYTDCalc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnYTDCalc.Location = New System.Drawing.Point(255, 19)
        Me.btnYTDCalc.Name = "btnYTDCalc"
        Me.btnYTDCalc.Size = New System.Drawing.Size(75, 23)
        Me.btnYTDCalc.TabIndex = 26
        Me.btnYTDCalc.Text = "YTDCalc"
        Me.btnYTDCalc.UseVisualStyleBackColor = True
        '
        'frmAmountCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(408, 347)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.grpBasicInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "frmAmountCalc"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calc"
        Me.grpBasicInfo.ResumeLayout(False)
        Me.grpBasicInfo.PerformLayout()
        CType(Me.uneTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents grpBasicInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents uneNumOfHours As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Private WithEvents uneTotal As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Private WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ucnSemiMonthly As CISNumericAmountCtl.ucNumericAmount
    Friend WithEvents ucnMonthly As CISNumericAmountCtl.ucNumericAmount
    Friend WithEvents ucnQuarterly As CISNumericAmountCtl.ucNumericAmount
    Friend WithEvents ucnSemiAnnually As CISNumericAmountCtl.ucNumericAmount
    Friend WithEvents ucnAnnually As CISNumericAmountCtl.ucNumericAmount
    Friend WithEvents ucnHourly As CISNumericAmountCtl.ucNumericAmount
    Friend WithEvents ucnWeekly As CISNumericAmountCtl.ucNumericAmount
    Friend WithEvents ucnBiWeekly As CISNumericAmountCtl.ucNumericAmount
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnYTDCalc As System.Windows.Forms.Button

End Class
