Imports System.ComponentModel
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid

Namespace Controls
Partial Class Share
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Share))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1_2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pnlN19_N20.Size = New System.Drawing.Size(777, 64)
        Me.pnlN19_N20.TabIndex = 7
        Appearance2.BackColor = System.Drawing.Color.Red
        Appearance2.BackColorDisabled = System.Drawing.Color.Red
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Appearance2.ForeColorDisabled = System.Drawing.Color.White
        Me.unePerOvernights_C.Appearance = Appearance2
        Me.unePerOvernights_C.BackColor = System.Drawing.Color.Red
        Me.unePerOvernights_C.Enabled = False
        Me.unePerOvernights_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePerOvernights_C.FormatString = "#,##0.00;-#,##0.00"
        Me.unePerOvernights_C.Location = New System.Drawing.Point(389, 33)
        Me.unePerOvernights_C.MaskInput = "-nnn,nnn,nnn.nn"
        Me.unePerOvernights_C.Name = "unePerOvernights_C"
        Me.unePerOvernights_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePerOvernights_C.Size = New System.Drawing.Size(58, 23)
        Me.unePerOvernights_C.TabIndex = 52
        Me.unePerOvernights_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePerOvernights_C.TabStop = False
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.unePerOvernight_NC.Appearance = Appearance3
        Me.unePerOvernight_NC.BackColor = System.Drawing.Color.Red
        Me.unePerOvernight_NC.Enabled = False
        Me.unePerOvernight_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePerOvernight_NC.FormatString = "#,##0.00;-#,##0.00"
        Me.unePerOvernight_NC.Location = New System.Drawing.Point(538, 33)
        Me.unePerOvernight_NC.MaskInput = "-nnn,nnn,nnn.nn"
        Me.unePerOvernight_NC.Name = "unePerOvernight_NC"
        Me.unePerOvernight_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePerOvernight_NC.Size = New System.Drawing.Size(58, 23)
        Me.unePerOvernight_NC.TabIndex = 51
        Me.unePerOvernight_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePerOvernight_NC.TabStop = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(713, 37)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(16, 15)
        Me.Label37.TabIndex = 10
        Me.Label37.Text = "%"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(603, 37)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(16, 15)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "%"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(454, 37)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 15)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "%"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 34)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(245, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "8. Percent of Overnights With Each Parent"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 6)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(295, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "7. Number of Overnights per year With Each Parent"
        '
        'uneNumOvernights_Comb
        '
        Appearance4.BackColor = System.Drawing.Color.Blue
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.uneNumOvernights_Comb.Appearance = Appearance4
        Me.uneNumOvernights_Comb.BackColor = System.Drawing.Color.Blue
        Me.uneNumOvernights_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOvernights_Comb.FormatString = "#,##0;-#,##0"
        Me.uneNumOvernights_Comb.Location = New System.Drawing.Point(673, 5)
        Me.uneNumOvernights_Comb.MaskInput = "nnn"
        Me.uneNumOvernights_Comb.Name = "uneNumOvernights_Comb"
        Me.uneNumOvernights_Comb.Nullable = True
        Me.uneNumOvernights_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOvernights_Comb.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOvernights_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOvernights_Comb.TabIndex = 3
        Me.uneNumOvernights_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOvernights_Comb.TabStop = False
        Me.uneNumOvernights_Comb.Value = Nothing
        '
        'uneNumOvernights_NC
        '
        Me.uneNumOvernights_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOvernights_NC.FormatString = "#,##0;-#,##0"
        Me.uneNumOvernights_NC.Location = New System.Drawing.Point(558, 5)
        Me.uneNumOvernights_NC.MaskInput = "nnn"
        Me.uneNumOvernights_NC.Name = "uneNumOvernights_NC"
        Me.uneNumOvernights_NC.Nullable = True
        Me.uneNumOvernights_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOvernights_NC.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOvernights_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOvernights_NC.TabIndex = 2
        Me.uneNumOvernights_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOvernights_NC.Value = Nothing
        '
        'uneNumOvernights_C
        '
        Me.uneNumOvernights_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOvernights_C.FormatString = "#,##0;-#,##0"
        Me.uneNumOvernights_C.Location = New System.Drawing.Point(408, 6)
        Me.uneNumOvernights_C.MaskInput = "nnn"
        Me.uneNumOvernights_C.Name = "uneNumOvernights_C"
        Me.uneNumOvernights_C.Nullable = True
        Me.uneNumOvernights_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOvernights_C.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOvernights_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOvernights_C.TabIndex = 1
        Me.uneNumOvernights_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOvernights_C.Value = Nothing
        '
        'unePerOvernights_Comb
        '
        Appearance17.BackColor = System.Drawing.Color.Red
        Appearance17.BackColorDisabled = System.Drawing.Color.Red
        Appearance17.FontData.BoldAsString = "False"
        Appearance17.FontData.Name = "Courier New"
        Appearance17.ForeColorDisabled = System.Drawing.Color.White
        Me.unePerOvernights_Comb.Appearance = Appearance17
        Me.unePerOvernights_Comb.BackColor = System.Drawing.Color.Red
        Me.unePerOvernights_Comb.Enabled = False
        Me.unePerOvernights_Comb.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.unePerOvernights_Comb.FormatString = "#,##0;-#,##0"
        Me.unePerOvernights_Comb.Location = New System.Drawing.Point(673, 33)
        Me.unePerOvernights_Comb.MaskInput = "-nnn,nnn,nnn"
        Me.unePerOvernights_Comb.Name = "unePerOvernights_Comb"
        Me.unePerOvernights_Comb.Nullable = True
        Me.unePerOvernights_Comb.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.unePerOvernights_Comb.Size = New System.Drawing.Size(39, 23)
        Me.unePerOvernights_Comb.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.unePerOvernights_Comb.TabIndex = 9
        Me.unePerOvernights_Comb.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.unePerOvernights_Comb.Value = 100
        '
        'pnlN21_N23
        '
        Me.pnlN21_N23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN21_N23.Controls.Add(Me.uneAdjChildSupportOrder_NC)
        Me.pnlN21_N23.Controls.Add(Me.uneCSObligationsWithoutODD_NC)
        Me.pnlN21_N23.Controls.Add(Me.uneCSObligationsWithODD_NC)
        Me.pnlN21_N23.Controls.Add(Me.lbl23)
        Me.pnlN21_N23.Controls.Add(Me.lbl22)
        Me.pnlN21_N23.Controls.Add(Me.lbl21)
        Me.pnlN21_N23.Location = New System.Drawing.Point(0, 1466)
        Me.pnlN21_N23.Name = "pnlN21_N23"
        Me.pnlN21_N23.Size = New System.Drawing.Size(777, 98)
        Me.pnlN21_N23.TabIndex = 17
        '
        'uneAdjChildSupportOrder_NC
        '
        Appearance18.BackColor = System.Drawing.Color.Red
        Appearance18.BackColorDisabled = System.Drawing.Color.Red
        Appearance18.FontData.BoldAsString = "False"
        Appearance18.FontData.Name = "Courier New"
        Appearance18.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAdjChildSupportOrder_NC.Appearance = Appearance18
        Me.uneAdjChildSupportOrder_NC.BackColor = System.Drawing.Color.Red
        Me.uneAdjChildSupportOrder_NC.Enabled = False
        Me.uneAdjChildSupportOrder_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAdjChildSupportOrder_NC.FormatString = "#,##0;-#,##0"
        Me.uneAdjChildSupportOrder_NC.Location = New System.Drawing.Point(538, 65)
        Me.uneAdjChildSupportOrder_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneAdjChildSupportOrder_NC.Name = "uneAdjChildSupportOrder_NC"
        Me.uneAdjChildSupportOrder_NC.Nullable = True
        Me.uneAdjChildSupportOrder_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAdjChildSupportOrder_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneAdjChildSupportOrder_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneAdjChildSupportOrder_NC.TabIndex = 5
        Me.uneAdjChildSupportOrder_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAdjChildSupportOrder_NC.Value = Nothing
        '
        'uneCSObligationsWithoutODD_NC
        '
        Appearance19.BackColor = System.Drawing.Color.Red
        Appearance19.BackColorDisabled = System.Drawing.Color.Red
        Appearance19.FontData.BoldAsString = "False"
        Appearance19.FontData.Name = "Courier New"
        Appearance19.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCSObligationsWithoutODD_NC.Appearance = Appearance19
        Me.uneCSObligationsWithoutODD_NC.BackColor = System.Drawing.Color.Red
        Me.uneCSObligationsWithoutODD_NC.Enabled = False
        Me.uneCSObligationsWithoutODD_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCSObligationsWithoutODD_NC.FormatString = "#,##0;-#,##0"
        Me.uneCSObligationsWithoutODD_NC.Location = New System.Drawing.Point(538, 36)
        Me.uneCSObligationsWithoutODD_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneCSObligationsWithoutODD_NC.Name = "uneCSObligationsWithoutODD_NC"
        Me.uneCSObligationsWithoutODD_NC.Nullable = True
        Me.uneCSObligationsWithoutODD_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCSObligationsWithoutODD_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneCSObligationsWithoutODD_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneCSObligationsWithoutODD_NC.TabIndex = 3
        Me.uneCSObligationsWithoutODD_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCSObligationsWithoutODD_NC.Value = Nothing
        '
        'uneCSObligationsWithODD_NC
        '
        Appearance16.BackColor = System.Drawing.Color.Red
        Appearance16.BackColorDisabled = System.Drawing.Color.Red
        Appearance16.FontData.BoldAsString = "False"
        Appearance16.FontData.Name = "Courier New"
        Appearance16.ForeColorDisabled = System.Drawing.Color.White
        Me.uneCSObligationsWithODD_NC.Appearance = Appearance16
        Me.uneCSObligationsWithODD_NC.BackColor = System.Drawing.Color.Red
        Me.uneCSObligationsWithODD_NC.Enabled = False
        Me.uneCSObligationsWithODD_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCSObligationsWithODD_NC.FormatString = "#,##0;-#,##0"
        Me.uneCSObligationsWithODD_NC.Location = New System.Drawing.Point(538, 7)
        Me.uneCSObligationsWithODD_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneCSObligationsWithODD_NC.Name = "uneCSObligationsWithODD_NC"
        Me.uneCSObligationsWithODD_NC.Nullable = True
        Me.uneCSObligationsWithODD_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCSObligationsWithODD_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneCSObligationsWithODD_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneCSObligationsWithODD_NC.TabIndex = 1
        Me.uneCSObligationsWithODD_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCSObligationsWithODD_NC.Value = Nothing
        '
        'lbl23
        '
        Me.lbl23.AutoSize = True
        Me.lbl23.Location = New System.Drawing.Point(5, 67)
        Me.lbl23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl23.Name = "lbl23"
        Me.lbl23.Size = New System.Drawing.Size(183, 15)
        Me.lbl23.TabIndex = 4
        Me.lbl23.Text = "31. Adjusted PAR CS Obligation"
        '
        'lbl22
        '
        Me.lbl22.AutoSize = True
        Me.lbl22.Location = New System.Drawing.Point(5, 38)
        Me.lbl22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl22.Name = "lbl22"
        Me.lbl22.Size = New System.Drawing.Size(385, 15)
        Me.lbl22.TabIndex = 2
        Me.lbl22.Text = "30. Line 28 PAR CS Obligation without Other Dependant Deductions"
        '
        'lbl21
        '
        Me.lbl21.AutoSize = True
        Me.lbl21.Location = New System.Drawing.Point(5, 9)
        Me.lbl21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl21.Name = "lbl21"
        Me.lbl21.Size = New System.Drawing.Size(367, 15)
        Me.lbl21.TabIndex = 0
        Me.lbl21.Text = "29. Line 28 PAR CS Obligation with Other Dependant Deductions"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(91, 9)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(291, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Current poverty guideline for one person per week"
        '
        'pnlN24
        '
        Me.pnlN24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlN24.Controls.Add(Me.uneSelfSupportReserveTest_NC)
        Me.pnlN24.Controls.Add(Me.uneSelfSupportReserveTest_C)
        Me.pnlN24.Controls.Add(Me.lbl24)
        Me.pnlN24.Location = New System.Drawing.Point(0, 1595)
        Me.pnlN24.Name = "pnlN24"
        Me.pnlN24.Size = New System.Drawing.Size(777, 135)
        Me.pnlN24.TabIndex = 19
        '
        'uneSelfSupportReserveTest_NC
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSelfSupportReserveTest_NC.Appearance = Appearance5
        Me.uneSelfSupportReserveTest_NC.BackColor = System.Drawing.Color.Red
        Me.uneSelfSupportReserveTest_NC.Enabled = False
        Me.uneSelfSupportReserveTest_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSelfSupportReserveTest_NC.FormatString = "#,##0;-#,##0"
        Me.uneSelfSupportReserveTest_NC.Location = New System.Drawing.Point(541, 6)
        Me.uneSelfSupportReserveTest_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneSelfSupportReserveTest_NC.Name = "uneSelfSupportReserveTest_NC"
        Me.uneSelfSupportReserveTest_NC.Nullable = True
        Me.uneSelfSupportReserveTest_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSelfSupportReserveTest_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneSelfSupportReserveTest_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneSelfSupportReserveTest_NC.TabIndex = 2
        Me.uneSelfSupportReserveTest_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSelfSupportReserveTest_NC.Value = Nothing
        '
        'uneSelfSupportReserveTest_C
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneSelfSupportReserveTest_C.Appearance = Appearance1
        Me.uneSelfSupportReserveTest_C.BackColor = System.Drawing.Color.Red
        Me.uneSelfSupportReserveTest_C.Enabled = False
        Me.uneSelfSupportReserveTest_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSelfSupportReserveTest_C.FormatString = "#,##0;-#,##0"
        Me.uneSelfSupportReserveTest_C.Location = New System.Drawing.Point(391, 6)
        Me.uneSelfSupportReserveTest_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneSelfSupportReserveTest_C.Name = "uneSelfSupportReserveTest_C"
        Me.uneSelfSupportReserveTest_C.Nullable = True
        Me.uneSelfSupportReserveTest_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSelfSupportReserveTest_C.Size = New System.Drawing.Size(80, 23)
        Me.uneSelfSupportReserveTest_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneSelfSupportReserveTest_C.TabIndex = 1
        Me.uneSelfSupportReserveTest_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSelfSupportReserveTest_C.Value = Nothing
        '
        'lbl24
        '
        Me.lbl24.Location = New System.Drawing.Point(4, 9)
        Me.lbl24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl24.Name = "lbl24"
        Me.lbl24.Size = New System.Drawing.Size(354, 128)
        Me.lbl24.TabIndex = 0
        Me.lbl24.Text = resources.GetString("lbl24.Text")
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.uneMaxChildSupportObligation_NC)
        Me.Panel1.Controls.Add(Me.uneMaxChildSupportObligation_C)
        Me.Panel1.Controls.Add(Me.lbl25)
        Me.Panel1.Location = New System.Drawing.Point(0, 1727)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(777, 58)
        Me.Panel1.TabIndex = 20
        '
        'uneMaxChildSupportObligation_NC
        '
        Appearance21.BackColor = System.Drawing.Color.Red
        Appearance21.BackColorDisabled = System.Drawing.Color.Red
        Appearance21.FontData.BoldAsString = "False"
        Appearance21.FontData.Name = "Courier New"
        Appearance21.ForeColorDisabled = System.Drawing.Color.White
        Me.uneMaxChildSupportObligation_NC.Appearance = Appearance21
        Me.uneMaxChildSupportObligation_NC.BackColor = System.Drawing.Color.Red
        Me.uneMaxChildSupportObligation_NC.Enabled = False
        Me.uneMaxChildSupportObligation_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMaxChildSupportObligation_NC.FormatString = "#,##0;-#,##0"
        Me.uneMaxChildSupportObligation_NC.Location = New System.Drawing.Point(542, 4)
        Me.uneMaxChildSupportObligation_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneMaxChildSupportObligation_NC.Name = "uneMaxChildSupportObligation_NC"
        Me.uneMaxChildSupportObligation_NC.Nullable = True
        Me.uneMaxChildSupportObligation_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMaxChildSupportObligation_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneMaxChildSupportObligation_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneMaxChildSupportObligation_NC.TabIndex = 2
        Me.uneMaxChildSupportObligation_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMaxChildSupportObligation_NC.Value = Nothing
        '
        'uneMaxChildSupportObligation_C
        '
        Appearance28.BackColor = System.Drawing.Color.Red
        Appearance28.BackColorDisabled = System.Drawing.Color.Red
        Appearance28.FontData.BoldAsString = "False"
        Appearance28.FontData.Name = "Courier New"
        Appearance28.ForeColorDisabled = System.Drawing.Color.White
        Me.uneMaxChildSupportObligation_C.Appearance = Appearance28
        Me.uneMaxChildSupportObligation_C.BackColor = System.Drawing.Color.Red
        Me.uneMaxChildSupportObligation_C.Enabled = False
        Me.uneMaxChildSupportObligation_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMaxChildSupportObligation_C.FormatString = "#,##0;-#,##0"
        Me.uneMaxChildSupportObligation_C.Location = New System.Drawing.Point(391, 4)
        Me.uneMaxChildSupportObligation_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneMaxChildSupportObligation_C.Name = "uneMaxChildSupportObligation_C"
        Me.uneMaxChildSupportObligation_C.Nullable = True
        Me.uneMaxChildSupportObligation_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMaxChildSupportObligation_C.Size = New System.Drawing.Size(80, 23)
        Me.uneMaxChildSupportObligation_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneMaxChildSupportObligation_C.TabIndex = 1
        Me.uneMaxChildSupportObligation_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMaxChildSupportObligation_C.Value = Nothing
        '
        'lbl25
        '
        Me.lbl25.Location = New System.Drawing.Point(5, 5)
        Me.lbl25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl25.Name = "lbl25"
        Me.lbl25.Size = New System.Drawing.Size(354, 57)
        Me.lbl25.TabIndex = 0
        Me.lbl25.Text = "33. Maximum Obligation (Obligor Parent's L5 net income - 105%  of poverty guideli" & _
            "ne for one person). Enter result here and on Line 34."
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.uneChildSupportOrder_NC)
        Me.Panel2.Controls.Add(Me.uneChildSupportOrder_C)
        Me.Panel2.Controls.Add(Me.lbl26)
        Me.Panel2.Location = New System.Drawing.Point(0, 1784)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(777, 35)
        Me.Panel2.TabIndex = 21
        '
        'uneChildSupportOrder_NC
        '
        Appearance22.BackColor = System.Drawing.Color.Red
        Appearance22.BackColorDisabled = System.Drawing.Color.Red
        Appearance22.FontData.BoldAsString = "False"
        Appearance22.FontData.Name = "Courier New"
        Appearance22.ForeColorDisabled = System.Drawing.Color.White
        Me.uneChildSupportOrder_NC.Appearance = Appearance22
        Me.uneChildSupportOrder_NC.BackColor = System.Drawing.Color.Red
        Me.uneChildSupportOrder_NC.Enabled = False
        Me.uneChildSupportOrder_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildSupportOrder_NC.FormatString = "#,##0;-#,##0"
        Me.uneChildSupportOrder_NC.Location = New System.Drawing.Point(543, 5)
        Me.uneChildSupportOrder_NC.MaskInput = "-nnn,nnn,nnn"
        Me.uneChildSupportOrder_NC.Name = "uneChildSupportOrder_NC"
        Me.uneChildSupportOrder_NC.Nullable = True
        Me.uneChildSupportOrder_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneChildSupportOrder_NC.Size = New System.Drawing.Size(80, 23)
        Me.uneChildSupportOrder_NC.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneChildSupportOrder_NC.TabIndex = 2
        Me.uneChildSupportOrder_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneChildSupportOrder_NC.Value = Nothing
        '
        'uneChildSupportOrder_C
        '
        Appearance26.BackColor = System.Drawing.Color.Red
        Appearance26.BackColorDisabled = System.Drawing.Color.Red
        Appearance26.FontData.BoldAsString = "False"
        Appearance26.FontData.Name = "Courier New"
        Appearance26.ForeColorDisabled = System.Drawing.Color.White
        Me.uneChildSupportOrder_C.Appearance = Appearance26
        Me.uneChildSupportOrder_C.BackColor = System.Drawing.Color.Red
        Me.uneChildSupportOrder_C.Enabled = False
        Me.uneChildSupportOrder_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneChildSupportOrder_C.FormatString = "#,##0;-#,##0"
        Me.uneChildSupportOrder_C.Location = New System.Drawing.Point(391, 4)
        Me.uneChildSupportOrder_C.MaskInput = "-nnn,nnn,nnn"
        Me.uneChildSupportOrder_C.Name = "uneChildSupportOrder_C"
        Me.uneChildSupportOrder_C.Nullable = True
        Me.uneChildSupportOrder_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneChildSupportOrder_C.Size = New System.Drawing.Size(80, 23)
        Me.uneChildSupportOrder_C.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneChildSupportOrder_C.TabIndex = 1
        Me.uneChildSupportOrder_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneChildSupportOrder_C.Value = Nothing
        '
        'lbl26
        '
        Me.lbl26.AutoSize = True
        Me.lbl26.Location = New System.Drawing.Point(4, 5)
        Me.lbl26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl26.Name = "lbl26"
        Me.lbl26.Size = New System.Drawing.Size(139, 15)
        Me.lbl26.TabIndex = 0
        Me.lbl26.Text = "34. Child Support Order"
        '
        'pnlPreparedBy
        '
        Me.pnlPreparedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPreparedBy.Controls.Add(Me.dtpDate)
        Me.pnlPreparedBy.Controls.Add(Me.txtTitle)
        Me.pnlPreparedBy.Controls.Add(Me.txtPreparedBy)
        Me.pnlPreparedBy.Controls.Add(Me.TextBox4)
        Me.pnlPreparedBy.Controls.Add(Me.lblDate)
        Me.pnlPreparedBy.Controls.Add(Me.lblTitle)
        Me.pnlPreparedBy.Controls.Add(Me.lblPreparedBy)
        Me.pnlPreparedBy.Location = New System.Drawing.Point(0, 2458)
        Me.pnlPreparedBy.Name = "pnlPreparedBy"
        Me.pnlPreparedBy.Size = New System.Drawing.Size(777, 63)
        Me.pnlPreparedBy.TabIndex = 27
        '
        'dtpDate
        '
        Me.dtpDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDate.Location = New System.Drawing.Point(573, 33)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.ShowCheckBox = True
        Me.dtpDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpDate.TabIndex = 1
        '
        'txtTitle
        '
        Me.txtTitle.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(294, 33)
        Me.txtTitle.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitle.MaxLength = 32
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(198, 21)
        Me.txtTitle.TabIndex = 6
        '
        'txtPreparedBy
        '
        Me.txtPreparedBy.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreparedBy.Location = New System.Drawing.Point(5, 33)
        Me.txtPreparedBy.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPreparedBy.MaxLength = 60
        Me.txtPreparedBy.Name = "txtPreparedBy"
        Me.txtPreparedBy.Size = New System.Drawing.Size(198, 21)
        Me.txtPreparedBy.TabIndex = 4
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(9, -28)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox4.Size = New System.Drawing.Size(750, 21)
        Me.TextBox4.TabIndex = 2
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(570, 14)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(33, 15)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Date"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(294, 14)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(31, 15)
        Me.lblTitle.TabIndex = 5
        Me.lblTitle.Text = "Title"
        '
        'lblPreparedBy
        '
        Me.lblPreparedBy.AutoSize = True
        Me.lblPreparedBy.Location = New System.Drawing.Point(5, 14)
        Me.lblPreparedBy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPreparedBy.Name = "lblPreparedBy"
        Me.lblPreparedBy.Size = New System.Drawing.Size(79, 15)
        Me.lblPreparedBy.TabIndex = 3
        Me.lblPreparedBy.Text = "Prepared by:"
        '
        'pnlComments
        '
        Me.pnlComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlComments.Controls.Add(Me.chkAutoInsertOver12SAA)
        Me.pnlComments.Controls.Add(Me.uneParentTime_NC)
        Me.pnlComments.Controls.Add(Me.uneParentTime_C)
        Me.pnlComments.Controls.Add(Me.grpNonCustTaxes)
        Me.pnlComments.Controls.Add(Me.grpCustodialTaxes)
        Me.pnlComments.Controls.Add(Me.txtCourtApprovedExp)
        Me.pnlComments.Controls.Add(Me.txtChildSupOrderGuideAward_Reason)
        Me.pnlComments.Controls.Add(Me.uneChildSupportGuidelinesAward)
        Me.pnlComments.Controls.Add(Me.optChildSupportOrder_Was)
        Me.pnlComments.Controls.Add(Me.optChildSupportOrder_WasNot)
        Me.pnlComments.Controls.Add(Me.lblComments4)
        Me.pnlComments.Controls.Add(Me.uneNonCustNumAllowances)
        Me.pnlComments.Controls.Add(Me.uneCustNumAllowances)
        Me.pnlComments.Controls.Add(Me.lclComments1b)
        Me.pnlComments.Controls.Add(Me.lblComments3)
        Me.pnlComments.Controls.Add(Me.lblComments2)
        Me.pnlComments.Controls.Add(Me.lblComments1)
        Me.pnlComments.Controls.Add(Me.lblComments6NonCustMarital)
        Me.pnlComments.Controls.Add(Me.lblComments6NonCustNumAllowances)
        Me.pnlComments.Controls.Add(Me.lblComments5NonCust_Per)
        Me.pnlComments.Controls.Add(Me.lblComments6Marital)
        Me.pnlComments.Controls.Add(Me.lblComments6NumAllowances)
        Me.pnlComments.Controls.Add(Me.lblComments5Cust_Per)
        Me.pnlComments.Controls.Add(Me.lblComments5NonCust)
        Me.pnlComments.Controls.Add(Me.lblComments6)
        Me.pnlComments.Controls.Add(Me.lblComments5)
        Me.pnlComments.Controls.Add(Me.cboNonCustTaxMarital)
        Me.pnlComments.Controls.Add(Me.cboCustTaxMarital)
        Me.pnlComments.Location = New System.Drawing.Point(0, 2006)
        Me.pnlComments.Name = "pnlComments"
        Me.pnlComments.Size = New System.Drawing.Size(777, 453)
        Me.pnlComments.TabIndex = 26
        '
        'chkAutoInsertOver12SAA
        '
        Me.chkAutoInsertOver12SAA.AutoSize = True
        Me.chkAutoInsertOver12SAA.Location = New System.Drawing.Point(20, 76)
        Me.chkAutoInsertOver12SAA.Name = "chkAutoInsertOver12SAA"
        Me.chkAutoInsertOver12SAA.Size = New System.Drawing.Size(427, 19)
        Me.chkAutoInsertOver12SAA.TabIndex = 7
        Me.chkAutoInsertOver12SAA.Text = "Auto Insert Support Adjustment Text Due to Age and/or Equal Parenting"
        Me.chkAutoInsertOver12SAA.UseVisualStyleBackColor = True
        '
        'uneParentTime_NC
        '
        Appearance1_2.BackColor = System.Drawing.Color.Red
        Appearance1_2.BackColorDisabled = System.Drawing.Color.Red
        Appearance1_2.FontData.BoldAsString = "False"
        Appearance1_2.FontData.Name = "Courier New"
        Appearance1_2.ForeColorDisabled = System.Drawing.Color.White
        Me.uneParentTime_NC.Appearance = Appearance1_2
        Me.uneParentTime_NC.BackColor = System.Drawing.Color.Red
        Me.uneParentTime_NC.Enabled = False
        Me.uneParentTime_NC.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneParentTime_NC.FormatString = "#,##0.00;-#,##0.00"
        Me.uneParentTime_NC.Location = New System.Drawing.Point(452, 317)
        Me.uneParentTime_NC.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uneParentTime_NC.Name = "uneParentTime_NC"
        Me.uneParentTime_NC.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneParentTime_NC.Size = New System.Drawing.Size(58, 23)
        Me.uneParentTime_NC.TabIndex = 15
        Me.uneParentTime_NC.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneParentTime_NC.TabStop = False
        '
        'uneParentTime_C
        '
        Appearance27.BackColor = System.Drawing.Color.Red
        Appearance27.BackColorDisabled = System.Drawing.Color.Red
        Appearance27.FontData.BoldAsString = "False"
        Appearance27.FontData.Name = "Courier New"
        Appearance27.ForeColorDisabled = System.Drawing.Color.White
        Me.uneParentTime_C.Appearance = Appearance27
        Me.uneParentTime_C.BackColor = System.Drawing.Color.Red
        Me.uneParentTime_C.Enabled = False
        Me.uneParentTime_C.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneParentTime_C.FormatString = "#,##0.00;-#,##0.00"
        Me.uneParentTime_C.Location = New System.Drawing.Point(208, 317)
        Me.uneParentTime_C.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uneParentTime_C.Name = "uneParentTime_C"
        Me.uneParentTime_C.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneParentTime_C.Size = New System.Drawing.Size(58, 23)
        Me.uneParentTime_C.TabIndex = 12
        Me.uneParentTime_C.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneParentTime_C.TabStop = False
        '
        'grpNonCustTaxes
        '
        Me.grpNonCustTaxes.Controls.Add(Me.optNonCustTaxesOther)
        Me.grpNonCustTaxes.Controls.Add(Me.optNonCustTaxesCirce)
        Me.grpNonCustTaxes.Controls.Add(Me.optNonCustTaxesApp9H)
        Me.grpNonCustTaxes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNonCustTaxes.Location = New System.Drawing.Point(17, 398)
        Me.grpNonCustTaxes.Name = "grpNonCustTaxes"
        Me.grpNonCustTaxes.Size = New System.Drawing.Size(268, 46)
        Me.grpNonCustTaxes.TabIndex = 22
        Me.grpNonCustTaxes.TabStop = False
        Me.grpNonCustTaxes.Text = "Non-Custodial Taxes"
        '
        'optNonCustTaxesOther
        '
        Me.optNonCustTaxesOther.AutoSize = True
        Me.optNonCustTaxesOther.Enabled = False
        Me.optNonCustTaxesOther.Location = New System.Drawing.Point(183, 21)
        Me.optNonCustTaxesOther.Margin = New System.Windows.Forms.Padding(4)
        Me.optNonCustTaxesOther.Name = "optNonCustTaxesOther"
        Me.optNonCustTaxesOther.Size = New System.Drawing.Size(57, 19)
        Me.optNonCustTaxesOther.TabIndex = 2
        Me.optNonCustTaxesOther.TabStop = True
        Me.optNonCustTaxesOther.Text = "Other"
        Me.optNonCustTaxesOther.UseVisualStyleBackColor = True
        '
        'optNonCustTaxesCirce
        '
        Me.optNonCustTaxesCirce.AutoSize = True
        Me.optNonCustTaxesCirce.Enabled = False
        Me.optNonCustTaxesCirce.Location = New System.Drawing.Point(96, 21)
        Me.optNonCustTaxesCirce.Margin = New System.Windows.Forms.Padding(4)
        Me.optNonCustTaxesCirce.Name = "optNonCustTaxesCirce"
        Me.optNonCustTaxesCirce.Size = New System.Drawing.Size(61, 19)
        Me.optNonCustTaxesCirce.TabIndex = 1
        Me.optNonCustTaxesCirce.TabStop = True
        Me.optNonCustTaxesCirce.Text = "Circ. E"
        Me.optNonCustTaxesCirce.UseVisualStyleBackColor = True
        '
        'optNonCustTaxesApp9H
        '
        Me.optNonCustTaxesApp9H.AutoSize = True
        Me.optNonCustTaxesApp9H.Enabled = False
        Me.optNonCustTaxesApp9H.Location = New System.Drawing.Point(7, 21)
        Me.optNonCustTaxesApp9H.Margin = New System.Windows.Forms.Padding(4)
        Me.optNonCustTaxesApp9H.Name = "optNonCustTaxesApp9H"
        Me.optNonCustTaxesApp9H.Size = New System.Drawing.Size(76, 19)
        Me.optNonCustTaxesApp9H.TabIndex = 0
        Me.optNonCustTaxesApp9H.TabStop = True
        Me.optNonCustTaxesApp9H.Text = "App. IX-H"
        Me.optNonCustTaxesApp9H.UseVisualStyleBackColor = True
        '
        'grpCustodialTaxes
        '
        Me.grpCustodialTaxes.Controls.Add(Me.optCustTaxesOther)
        Me.grpCustodialTaxes.Controls.Add(Me.optCustTaxesCirce)
        Me.grpCustodialTaxes.Controls.Add(Me.optCustTaxesApp9H)
        Me.grpCustodialTaxes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCustodialTaxes.Location = New System.Drawing.Point(17, 346)
        Me.grpCustodialTaxes.Name = "grpCustodialTaxes"
        Me.grpCustodialTaxes.Size = New System.Drawing.Size(268, 46)
        Me.grpCustodialTaxes.TabIndex = 17
        Me.grpCustodialTaxes.TabStop = False
        Me.grpCustodialTaxes.Text = "Custodial Taxes"
        '
        'optCustTaxesOther
        '
        Me.optCustTaxesOther.AutoSize = True
        Me.optCustTaxesOther.Enabled = False
        Me.optCustTaxesOther.Location = New System.Drawing.Point(183, 21)
        Me.optCustTaxesOther.Margin = New System.Windows.Forms.Padding(4)
        Me.optCustTaxesOther.Name = "optCustTaxesOther"
        Me.optCustTaxesOther.Size = New System.Drawing.Size(57, 19)
        Me.optCustTaxesOther.TabIndex = 2
        Me.optCustTaxesOther.TabStop = True
        Me.optCustTaxesOther.Text = "Other"
        Me.optCustTaxesOther.UseVisualStyleBackColor = True
        '
        'optCustTaxesCirce
        '
        Me.optCustTaxesCirce.AutoSize = True
        Me.optCustTaxesCirce.Enabled = False
        Me.optCustTaxesCirce.Location = New System.Drawing.Point(96, 21)
        Me.optCustTaxesCirce.Margin = New System.Windows.Forms.Padding(4)
        Me.optCustTaxesCirce.Name = "optCustTaxesCirce"
        Me.optCustTaxesCirce.Size = New System.Drawing.Size(61, 19)
        Me.optCustTaxesCirce.TabIndex = 1
    End Sub

End Class
End Namespace
