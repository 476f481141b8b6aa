Partial Class ucCaseInfo
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCaseInfo))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        '
        'Label153
        '
        Me.Label153.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(62, 15)
        Me.Label153.TabIndex = 6
        Me.Label153.Text = "Address2"
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(58, 49)
        Me.Label154.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(32, 15)
        Me.Label154.TabIndex = 2
        Me.Label154.Text = "Firm"
        '
        'txtOAEmail
        '
        Me.txtOAEmail.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtOAEmail.Location = New System.Drawing.Point(94, 190)
        Me.txtOAEmail.Name = "txtOAEmail"
        Me.txtOAEmail.Size = New System.Drawing.Size(322, 21)
        Me.txtOAEmail.TabIndex = 21
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(52, 193)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(38, 15)
        Me.Label155.TabIndex = 20
        Me.Label155.Text = "Email"
        '
        'txtOAZip
        '
        Me.txtOAZip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOAZip.Location = New System.Drawing.Point(372, 135)
        Me.txtOAZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOAZip.Name = "txtOAZip"
        Me.txtOAZip.Size = New System.Drawing.Size(82, 21)
        Me.txtOAZip.TabIndex = 13
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(340, 138)
        Me.Label158.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(24, 15)
        Me.Label158.TabIndex = 12
        Me.Label158.Text = "Zip"
        '
        'txtOAState
        '
        Me.txtOAState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOAState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOAState.Location = New System.Drawing.Point(298, 135)
        Me.txtOAState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOAState.MaxLength = 2
        Me.txtOAState.Name = "txtOAState"
        Me.txtOAState.Size = New System.Drawing.Size(34, 21)
        Me.txtOAState.TabIndex = 11
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(253, 138)
        Me.Label159.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(37, 15)
        Me.Label159.TabIndex = 10
        Me.Label159.Text = "State"
        '
        'txtOACity
        '
        Me.txtOACity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOACity.Location = New System.Drawing.Point(94, 135)
        Me.txtOACity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOACity.Name = "txtOACity"
        Me.txtOACity.Size = New System.Drawing.Size(151, 21)
        Me.txtOACity.TabIndex = 9
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(62, 138)
        Me.Label160.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(28, 15)
        Me.Label160.TabIndex = 8
        Me.Label160.Text = "City"
        '
        'txtOAAdd2
        '
        Me.txtOAAdd2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOAAdd2.Location = New System.Drawing.Point(94, 106)
        Me.txtOAAdd2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOAAdd2.Name = "txtOAAdd2"
        Me.txtOAAdd2.Size = New System.Drawing.Size(360, 21)
        Me.txtOAAdd2.TabIndex = 7
        '
        'txtOAAdd1
        '
        Me.txtOAAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOAAdd1.Location = New System.Drawing.Point(94, 75)
        Me.txtOAAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOAAdd1.Name = "txtOAAdd1"
        Me.txtOAAdd1.Size = New System.Drawing.Size(360, 21)
        Me.txtOAAdd1.TabIndex = 5
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(28, 78)
        Me.Label161.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(62, 15)
        Me.Label161.TabIndex = 4
        Me.Label161.Text = "Address1"
        '
        'txtOAFirm
        '
        Me.txtOAFirm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOAFirm.Location = New System.Drawing.Point(94, 46)
        Me.txtOAFirm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOAFirm.Name = "txtOAFirm"
        Me.txtOAFirm.Size = New System.Drawing.Size(360, 21)
        Me.txtOAFirm.TabIndex = 3
        '
        'txtOAName
        '
        Me.txtOAName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOAName.Location = New System.Drawing.Point(94, 17)
        Me.txtOAName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOAName.Name = "txtOAName"
        Me.txtOAName.Size = New System.Drawing.Size(360, 21)
        Me.txtOAName.TabIndex = 1
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(5, 20)
        Me.Label162.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(87, 15)
        Me.Label162.TabIndex = 0
        Me.Label162.Text = "Contact Name"
        '
        'tbRealtor_
        '
        Me.tbRealtor_.AutoScroll = True
        Me.tbRealtor_.Controls.Add(Me.txtRealtorNotes)
        Me.tbRealtor_.Controls.Add(Me.Label300)
        Me.tbRealtor_.Controls.Add(Me.GroupBox1)
        Me.tbRealtor_.Controls.Add(Me.GroupBox17)
        Me.tbRealtor_.Controls.Add(Me.GroupBox15)
        Me.tbRealtor_.Location = New System.Drawing.Point(4, 40)
        Me.tbRealtor_.Name = "tbRealtor_"
        Me.tbRealtor_.Padding = New System.Windows.Forms.Padding(3)
        Me.tbRealtor_.Size = New System.Drawing.Size(692, 782)
        Me.tbRealtor_.TabIndex = 7
        Me.tbRealtor_.Text = "Realtor"
        Me.tbRealtor_.UseVisualStyleBackColor = True
        '
        'txtRealtorNotes
        '
        Me.txtRealtorNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRealtorNotes.Location = New System.Drawing.Point(6, 607)
        Me.txtRealtorNotes.Multiline = True
        Me.txtRealtorNotes.Name = "txtRealtorNotes"
        Me.txtRealtorNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRealtorNotes.Size = New System.Drawing.Size(680, 78)
        Me.txtRealtorNotes.TabIndex = 4
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.Label300.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label300.Location = New System.Drawing.Point(7, 588)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(46, 15)
        Me.Label300.TabIndex = 3
        Me.Label300.Text = "Notes :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkRealtorConcessionPct)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.uce701Pct)
        Me.GroupBox1.Controls.Add(Me.uce702Amt)
        Me.GroupBox1.Controls.Add(Me.uce701Amt)
        Me.GroupBox1.Controls.Add(Me.uce700Price)
        Me.GroupBox1.Controls.Add(Me.uce700TotalPrice)
        Me.GroupBox1.Controls.Add(Me.chk700Calculate)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.numBrokerageRate)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(499, 134)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Commission"
        '
        'chkRealtorConcessionPct
        '
        Me.chkRealtorConcessionPct.AutoSize = True
        Me.chkRealtorConcessionPct.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRealtorConcessionPct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRealtorConcessionPct.Location = New System.Drawing.Point(9, 19)
        Me.chkRealtorConcessionPct.Name = "chkRealtorConcessionPct"
        Me.chkRealtorConcessionPct.Size = New System.Drawing.Size(264, 17)
        Me.chkRealtorConcessionPct.TabIndex = 0
        Me.chkRealtorConcessionPct.Text = "Realtor’s Commission Based on % of Price"
        Me.chkRealtorConcessionPct.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(251, 105)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(124, 13)
        Me.Label42.TabIndex = 10
        Me.Label42.Text = "Realtor2 Commission"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 106)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(124, 13)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "Realtor1 Commission"
        '
        'uce701Pct
        '
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Me.uce701Pct.Appearance = Appearance1
        Me.uce701Pct.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uce701Pct.FormatString = "#,##0.00;-#,##0.00"
        Me.uce701Pct.Location = New System.Drawing.Point(173, 72)
        Me.uce701Pct.MaskInput = "nnn.nn"
        Me.uce701Pct.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.uce701Pct.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.uce701Pct.Name = "uce701Pct"
        Me.uce701Pct.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uce701Pct.Size = New System.Drawing.Size(75, 23)
        Me.uce701Pct.TabIndex = 7
        Me.uce701Pct.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uce702Amt
        '
        Appearance2.BackColor = System.Drawing.Color.Blue
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.uce702Amt.Appearance = Appearance2
        Me.uce702Amt.BackColor = System.Drawing.Color.Blue
        Me.uce702Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uce702Amt.FormatString = "#,##0.00;-#,##0.00"
        Me.uce702Amt.Location = New System.Drawing.Point(381, 101)
        Me.uce702Amt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uce702Amt.Name = "uce702Amt"
        Me.uce702Amt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uce702Amt.Size = New System.Drawing.Size(112, 23)
        Me.uce702Amt.TabIndex = 11
        Me.uce702Amt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uce701Amt
        '
        Appearance3.BackColor = System.Drawing.Color.Blue
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.uce701Amt.Appearance = Appearance3
        Me.uce701Amt.BackColor = System.Drawing.Color.Blue
        Me.uce701Amt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uce701Amt.FormatString = "#,##0.00;-#,##0.00"
        Me.uce701Amt.Location = New System.Drawing.Point(136, 101)
        Me.uce701Amt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uce701Amt.Name = "uce701Amt"
        Me.uce701Amt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uce701Amt.Size = New System.Drawing.Size(112, 23)
        Me.uce701Amt.TabIndex = 9
        Me.uce701Amt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uce700Price
        '
        Appearance4.BackColor = System.Drawing.Color.Blue
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.uce700Price.Appearance = Appearance4
        Me.uce700Price.BackColor = System.Drawing.Color.Blue
        Me.uce700Price.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uce700Price.FormatString = "#,##0.00;-#,##0.00"
        Me.uce700Price.Location = New System.Drawing.Point(70, 43)
        Me.uce700Price.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uce700Price.Name = "uce700Price"
        Me.uce700Price.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uce700Price.Size = New System.Drawing.Size(112, 23)
        Me.uce700Price.TabIndex = 1
        Me.uce700Price.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uce700TotalPrice
        '
        Appearance5.BackColor = System.Drawing.Color.Blue
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.uce700TotalPrice.Appearance = Appearance5
        Me.uce700TotalPrice.BackColor = System.Drawing.Color.Blue
        Me.uce700TotalPrice.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uce700TotalPrice.FormatString = "#,##0.00;-#,##0.00"
        Me.uce700TotalPrice.Location = New System.Drawing.Point(289, 43)
        Me.uce700TotalPrice.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uce700TotalPrice.Name = "uce700TotalPrice"
        Me.uce700TotalPrice.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uce700TotalPrice.Size = New System.Drawing.Size(112, 23)
        Me.uce700TotalPrice.TabIndex = 4
        Me.uce700TotalPrice.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'chk700Calculate
        '
        Me.chk700Calculate.AutoSize = True
        Me.chk700Calculate.Location = New System.Drawing.Point(414, 47)
        Me.chk700Calculate.Name = "chk700Calculate"
        Me.chk700Calculate.Size = New System.Drawing.Size(79, 17)
        Me.chk700Calculate.TabIndex = 5
        Me.chk700Calculate.Text = "Calculate"
        Me.chk700Calculate.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 77)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(149, 13)
        Me.Label37.TabIndex = 6
        Me.Label37.Text = "Division of Commission %"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(254, 47)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(31, 13)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "% = "
        '
        'numBrokerageRate
        '
        Me.numBrokerageRate.DecimalPlaces = 3
        Me.numBrokerageRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numBrokerageRate.Location = New System.Drawing.Point(188, 45)
        Me.numBrokerageRate.Maximum = New Decimal(New Integer() {99999, 0, 0, 196608})
        Me.numBrokerageRate.Name = "numBrokerageRate"
        Me.numBrokerageRate.Size = New System.Drawing.Size(60, 21)
        Me.numBrokerageRate.TabIndex = 2
        Me.numBrokerageRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(21, 47)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(47, 13)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Price $"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label187)
        Me.GroupBox17.Controls.Add(Me.Label188)
        Me.GroupBox17.Controls.Add(Me.Label343)
        Me.GroupBox17.Controls.Add(Me.txtR2Cell)
        Me.GroupBox17.Controls.Add(Me.txtR2Fax)
        Me.GroupBox17.Controls.Add(Me.txtR2Phone)
        Me.GroupBox17.Controls.Add(Me.btnRealtor2List)
        Me.GroupBox17.Controls.Add(Me.Label184)
        Me.GroupBox17.Controls.Add(Me.Label185)
        Me.GroupBox17.Controls.Add(Me.txtR2Email)
        Me.GroupBox17.Controls.Add(Me.Label186)
        Me.GroupBox17.Controls.Add(Me.txtR2Zip)
        Me.GroupBox17.Controls.Add(Me.Label189)
        Me.GroupBox17.Controls.Add(Me.txtR2State)
        Me.GroupBox17.Controls.Add(Me.Label190)
        Me.GroupBox17.Controls.Add(Me.txtR2City)
        Me.GroupBox17.Controls.Add(Me.Label191)
        Me.GroupBox17.Controls.Add(Me.txtR2Add2)
        Me.GroupBox17.Controls.Add(Me.txtR2Add1)
        Me.GroupBox17.Controls.Add(Me.Label192)
        Me.GroupBox17.Controls.Add(Me.txtR2Firm)
        Me.GroupBox17.Controls.Add(Me.txtR2Name)
        Me.GroupBox17.Controls.Add(Me.Label195)
        Me.GroupBox17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(7, 365)
        Me.GroupBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox17.Size = New System.Drawing.Size(493, 219)
        Me.GroupBox17.TabIndex = 2
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Realtor2"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(343, 168)
        Me.Label187.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(28, 15)
        Me.Label187.TabIndex = 18
        Me.Label187.Text = "Cell"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(196, 168)
        Me.Label188.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(27, 15)
        Me.Label188.TabIndex = 16
        Me.Label188.Text = "Fax"
        '
        'Label343
        '
        Me.Label343.AutoSize = True
        Me.Label343.Location = New System.Drawing.Point(28, 168)
        Me.Label343.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label343.Name = "Label343"
        Me.Label343.Size = New System.Drawing.Size(43, 15)
        Me.Label343.TabIndex = 14
        Me.Label343.Text = "Phone"
        '
        'txtR2Cell
        '
        Me.txtR2Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR2Cell.Location = New System.Drawing.Point(374, 165)
        Me.txtR2Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR2Cell.MaxLength = 20
        Me.txtR2Cell.Name = "txtR2Cell"
        Me.txtR2Cell.Size = New System.Drawing.Size(111, 21)
        Me.txtR2Cell.TabIndex = 19
        '
        'txtR2Fax
        '
        Me.txtR2Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR2Fax.Location = New System.Drawing.Point(227, 165)
        Me.txtR2Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR2Fax.MaxLength = 20
        Me.txtR2Fax.Name = "txtR2Fax"
        Me.txtR2Fax.Size = New System.Drawing.Size(111, 21)
        Me.txtR2Fax.TabIndex = 17
        '
        'txtR2Phone
        '
        Me.txtR2Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR2Phone.Location = New System.Drawing.Point(78, 165)
        Me.txtR2Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR2Phone.MaxLength = 20
        Me.txtR2Phone.Name = "txtR2Phone"
        Me.txtR2Phone.Size = New System.Drawing.Size(111, 21)
        Me.txtR2Phone.TabIndex = 15
        '
        'btnRealtor2List
        '
        Me.btnRealtor2List.Image = CType(resources.GetObject("btnRealtor2List.Image"), System.Drawing.Image)
        Me.btnRealtor2List.Location = New System.Drawing.Point(451, 17)
        Me.btnRealtor2List.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRealtor2List.Name = "btnRealtor2List"
        Me.btnRealtor2List.Size = New System.Drawing.Size(34, 24)
        Me.btnRealtor2List.TabIndex = 22
        Me.btnRealtor2List.TabStop = False
        Me.btnRealtor2List.UseVisualStyleBackColor = True
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(8, 111)
        Me.Label184.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(62, 15)
        Me.Label184.TabIndex = 6
        Me.Label184.Text = "Address2"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(38, 51)
        Me.Label185.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(32, 15)
        Me.Label185.TabIndex = 2
        Me.Label185.Text = "Firm"
        '
        'txtR2Email
        '
        Me.txtR2Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtR2Email.Location = New System.Drawing.Point(78, 192)
        Me.txtR2Email.Name = "txtR2Email"
        Me.txtR2Email.Size = New System.Drawing.Size(322, 21)
        Me.txtR2Email.TabIndex = 21
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(32, 195)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(38, 15)
        Me.Label186.TabIndex = 20
        Me.Label186.Text = "Email"
        '
        'txtR2Zip
        '
        Me.txtR2Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR2Zip.Location = New System.Drawing.Point(356, 137)
        Me.txtR2Zip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR2Zip.Name = "txtR2Zip"
        Me.txtR2Zip.Size = New System.Drawing.Size(82, 21)
        Me.txtR2Zip.TabIndex = 13
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(324, 140)
        Me.Label189.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(24, 15)
        Me.Label189.TabIndex = 12
        Me.Label189.Text = "Zip"
        '
        'txtR2State
        '
        Me.txtR2State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtR2State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR2State.Location = New System.Drawing.Point(282, 137)
        Me.txtR2State.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR2State.MaxLength = 2
        Me.txtR2State.Name = "txtR2State"
        Me.txtR2State.Size = New System.Drawing.Size(34, 21)
        Me.txtR2State.TabIndex = 11
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(237, 140)
        Me.Label190.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(37, 15)
        Me.Label190.TabIndex = 10
        Me.Label190.Text = "State"
        '
        'txtR2City
        '
        Me.txtR2City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR2City.Location = New System.Drawing.Point(78, 137)
        Me.txtR2City.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR2City.Name = "txtR2City"
        Me.txtR2City.Size = New System.Drawing.Size(151, 21)
        Me.txtR2City.TabIndex = 9
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(42, 140)
        Me.Label191.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(28, 15)
        Me.Label191.TabIndex = 8
        Me.Label191.Text = "City"
        '
        'txtR2Add2
        '
        Me.txtR2Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR2Add2.Location = New System.Drawing.Point(78, 108)
        Me.txtR2Add2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR2Add2.Name = "txtR2Add2"
        Me.txtR2Add2.Size = New System.Drawing.Size(360, 21)
        Me.txtR2Add2.TabIndex = 7
        '
        'txtR2Add1
        '
        Me.txtR2Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR2Add1.Location = New System.Drawing.Point(78, 77)
        Me.txtR2Add1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR2Add1.Name = "txtR2Add1"
        Me.txtR2Add1.Size = New System.Drawing.Size(360, 21)
        Me.txtR2Add1.TabIndex = 5
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(8, 80)
        Me.Label192.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(62, 15)
        Me.Label192.TabIndex = 4
        Me.Label192.Text = "Address1"
        '
        'txtR2Firm
        '
        Me.txtR2Firm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR2Firm.Location = New System.Drawing.Point(78, 48)
        Me.txtR2Firm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR2Firm.MaxLength = 57
        Me.txtR2Firm.Name = "txtR2Firm"
        Me.txtR2Firm.Size = New System.Drawing.Size(360, 21)
        Me.txtR2Firm.TabIndex = 3
        '
        'txtR2Name
        '
        Me.txtR2Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR2Name.Location = New System.Drawing.Point(78, 19)
        Me.txtR2Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR2Name.Name = "txtR2Name"
        Me.txtR2Name.Size = New System.Drawing.Size(360, 21)
        Me.txtR2Name.TabIndex = 1
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Location = New System.Drawing.Point(30, 22)
        Me.Label195.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(40, 15)
        Me.Label195.TabIndex = 0
        Me.Label195.Text = "Agent"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label169)
        Me.GroupBox15.Controls.Add(Me.Label170)
        Me.GroupBox15.Controls.Add(Me.Label342)
        Me.GroupBox15.Controls.Add(Me.txtR1Cell)
        Me.GroupBox15.Controls.Add(Me.txtR1Fax)
        Me.GroupBox15.Controls.Add(Me.txtR1Phone)
        Me.GroupBox15.Controls.Add(Me.btnRealtor1List)
        Me.GroupBox15.Controls.Add(Me.Label166)
        Me.GroupBox15.Controls.Add(Me.Label167)
        Me.GroupBox15.Controls.Add(Me.txtR1Email)
        Me.GroupBox15.Controls.Add(Me.Label168)
        Me.GroupBox15.Controls.Add(Me.txtR1Zip)
        Me.GroupBox15.Controls.Add(Me.Label171)
        Me.GroupBox15.Controls.Add(Me.txtR1State)
        Me.GroupBox15.Controls.Add(Me.Label172)
        Me.GroupBox15.Controls.Add(Me.txtR1City)
        Me.GroupBox15.Controls.Add(Me.Label173)
        Me.GroupBox15.Controls.Add(Me.txtR1Add2)
        Me.GroupBox15.Controls.Add(Me.txtR1Add1)
        Me.GroupBox15.Controls.Add(Me.Label174)
        Me.GroupBox15.Controls.Add(Me.txtR1Firm)
        Me.GroupBox15.Controls.Add(Me.txtR1Name)
        Me.GroupBox15.Controls.Add(Me.Label175)
        Me.GroupBox15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(7, 142)
        Me.GroupBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox15.Size = New System.Drawing.Size(493, 218)
        Me.GroupBox15.TabIndex = 1
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Realtor1"
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(343, 164)
        Me.Label169.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(28, 15)
        Me.Label169.TabIndex = 18
        Me.Label169.Text = "Cell"
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(196, 164)
        Me.Label170.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(27, 15)
        Me.Label170.TabIndex = 16
        Me.Label170.Text = "Fax"
        '
        'Label342
        '
        Me.Label342.AutoSize = True
        Me.Label342.Location = New System.Drawing.Point(28, 164)
        Me.Label342.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label342.Name = "Label342"
        Me.Label342.Size = New System.Drawing.Size(43, 15)
        Me.Label342.TabIndex = 14
        Me.Label342.Text = "Phone"
        '
        'txtR1Cell
        '
        Me.txtR1Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1Cell.Location = New System.Drawing.Point(374, 161)
        Me.txtR1Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR1Cell.MaxLength = 20
        Me.txtR1Cell.Name = "txtR1Cell"
        Me.txtR1Cell.Size = New System.Drawing.Size(111, 21)
        Me.txtR1Cell.TabIndex = 19
        '
        'txtR1Fax
        '
        Me.txtR1Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1Fax.Location = New System.Drawing.Point(227, 161)
        Me.txtR1Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR1Fax.MaxLength = 20
        Me.txtR1Fax.Name = "txtR1Fax"
        Me.txtR1Fax.Size = New System.Drawing.Size(111, 21)
        Me.txtR1Fax.TabIndex = 17
        '
        'txtR1Phone
        '
        Me.txtR1Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1Phone.Location = New System.Drawing.Point(78, 161)
        Me.txtR1Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR1Phone.MaxLength = 20
        Me.txtR1Phone.Name = "txtR1Phone"
        Me.txtR1Phone.Size = New System.Drawing.Size(111, 21)
        Me.txtR1Phone.TabIndex = 15
        '
        'btnRealtor1List
        '
        Me.btnRealtor1List.Image = CType(resources.GetObject("btnRealtor1List.Image"), System.Drawing.Image)
        Me.btnRealtor1List.Location = New System.Drawing.Point(451, 14)
        Me.btnRealtor1List.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRealtor1List.Name = "btnRealtor1List"
        Me.btnRealtor1List.Size = New System.Drawing.Size(34, 24)
        Me.btnRealtor1List.TabIndex = 22
        Me.btnRealtor1List.TabStop = False
        Me.btnRealtor1List.UseVisualStyleBackColor = True
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(8, 108)
        Me.Label166.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(62, 15)
        Me.Label166.TabIndex = 6
        Me.Label166.Text = "Address2"
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(38, 48)
        Me.Label167.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(32, 15)
        Me.Label167.TabIndex = 2
        Me.Label167.Text = "Firm"
        '
        'txtR1Email
        '
        Me.txtR1Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtR1Email.Location = New System.Drawing.Point(78, 189)
        Me.txtR1Email.Name = "txtR1Email"
        Me.txtR1Email.Size = New System.Drawing.Size(322, 21)
        Me.txtR1Email.TabIndex = 21
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(32, 192)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(38, 15)
        Me.Label168.TabIndex = 20
        Me.Label168.Text = "Email"
        '
        'txtR1Zip
        '
        Me.txtR1Zip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1Zip.Location = New System.Drawing.Point(356, 134)
        Me.txtR1Zip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR1Zip.Name = "txtR1Zip"
        Me.txtR1Zip.Size = New System.Drawing.Size(82, 21)
        Me.txtR1Zip.TabIndex = 13
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(324, 137)
        Me.Label171.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(24, 15)
        Me.Label171.TabIndex = 12
        Me.Label171.Text = "Zip"
        '
        'txtR1State
        '
        Me.txtR1State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtR1State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1State.Location = New System.Drawing.Point(282, 134)
        Me.txtR1State.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR1State.MaxLength = 2
        Me.txtR1State.Name = "txtR1State"
        Me.txtR1State.Size = New System.Drawing.Size(34, 21)
        Me.txtR1State.TabIndex = 11
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(237, 137)
        Me.Label172.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(37, 15)
        Me.Label172.TabIndex = 10
        Me.Label172.Text = "State"
        '
        'txtR1City
        '
        Me.txtR1City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1City.Location = New System.Drawing.Point(78, 134)
        Me.txtR1City.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR1City.Name = "txtR1City"
        Me.txtR1City.Size = New System.Drawing.Size(151, 21)
        Me.txtR1City.TabIndex = 9
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(42, 137)
        Me.Label173.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(28, 15)
        Me.Label173.TabIndex = 8
        Me.Label173.Text = "City"
        '
        'txtR1Add2
        '
        Me.txtR1Add2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1Add2.Location = New System.Drawing.Point(78, 105)
        Me.txtR1Add2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR1Add2.Name = "txtR1Add2"
        Me.txtR1Add2.Size = New System.Drawing.Size(360, 21)
        Me.txtR1Add2.TabIndex = 7
        '
        'txtR1Add1
        '
        Me.txtR1Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1Add1.Location = New System.Drawing.Point(78, 74)
        Me.txtR1Add1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR1Add1.Name = "txtR1Add1"
        Me.txtR1Add1.Size = New System.Drawing.Size(360, 21)
        Me.txtR1Add1.TabIndex = 5
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(8, 77)
        Me.Label174.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(62, 15)
        Me.Label174.TabIndex = 4
        Me.Label174.Text = "Address1"
        '
        'txtR1Firm
        '
        Me.txtR1Firm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1Firm.Location = New System.Drawing.Point(78, 45)
        Me.txtR1Firm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR1Firm.MaxLength = 57
        Me.txtR1Firm.Name = "txtR1Firm"
        Me.txtR1Firm.Size = New System.Drawing.Size(360, 21)
        Me.txtR1Firm.TabIndex = 3
        '
        'txtR1Name
        '
        Me.txtR1Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1Name.Location = New System.Drawing.Point(78, 16)
        Me.txtR1Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtR1Name.Name = "txtR1Name"
        Me.txtR1Name.Size = New System.Drawing.Size(360, 21)
        Me.txtR1Name.TabIndex = 1
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(30, 19)
        Me.Label175.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(40, 15)
        Me.Label175.TabIndex = 0
        Me.Label175.Text = "Agent"
        '
        'tbTitle_
        '
        Me.tbTitle_.AutoScroll = True
        Me.tbTitle_.Controls.Add(Me.txtTitleNotes)
        Me.tbTitle_.Controls.Add(Me.Label301)
        Me.tbTitle_.Controls.Add(Me.GroupBox19)
        Me.tbTitle_.Location = New System.Drawing.Point(4, 40)
        Me.tbTitle_.Name = "tbTitle_"
        Me.tbTitle_.Padding = New System.Windows.Forms.Padding(3)
        Me.tbTitle_.Size = New System.Drawing.Size(692, 782)
        Me.tbTitle_.TabIndex = 8
        Me.tbTitle_.Text = "Title"
        Me.tbTitle_.UseVisualStyleBackColor = True
        '
        'txtTitleNotes
        '
        Me.txtTitleNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleNotes.Location = New System.Drawing.Point(6, 696)
        Me.txtTitleNotes.Multiline = True
        Me.txtTitleNotes.Name = "txtTitleNotes"
        Me.txtTitleNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTitleNotes.Size = New System.Drawing.Size(680, 78)
        Me.txtTitleNotes.TabIndex = 2
        '
        'Label301
        '
        Me.Label301.AutoSize = True
        Me.Label301.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label301.Location = New System.Drawing.Point(7, 677)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(46, 15)
        Me.Label301.TabIndex = 1
        Me.Label301.Text = "Notes :"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label206)
        Me.GroupBox19.Controls.Add(Me.Label207)
        Me.GroupBox19.Controls.Add(Me.Label344)
        Me.GroupBox19.Controls.Add(Me.txtTitleCell)
        Me.GroupBox19.Controls.Add(Me.txtTitleFax)
        Me.GroupBox19.Controls.Add(Me.txtTitlePhone)
        Me.GroupBox19.Controls.Add(Me.Label324)
        Me.GroupBox19.Controls.Add(Me.Label323)
        Me.GroupBox19.Controls.Add(Me.dtpPolicyDate)
        Me.GroupBox19.Controls.Add(Me.dtpCommitmentDt)
        Me.GroupBox19.Controls.Add(Me.btnTitleList)
        Me.GroupBox19.Controls.Add(Me.GroupBox28)
        Me.GroupBox19.Controls.Add(Me.GroupBox27)
        Me.GroupBox19.Controls.Add(Me.GroupBox21)
        Me.GroupBox19.Controls.Add(Me.GroupBox20)
        Me.GroupBox19.Controls.Add(Me.Label198)
    End Sub

End Class
