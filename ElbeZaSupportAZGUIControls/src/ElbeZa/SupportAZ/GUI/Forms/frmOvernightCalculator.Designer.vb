Imports ElbeZa.SupportAZ.GUI.Controls
Namespace Global.ElbeZa.SupportAZ.GUI.Forms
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.uneAddAnnual = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneMonthly = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneBiWeekly = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneTotal = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneAddAnnual_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.uneMonthly_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneBiWeekly_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label2 = New System.Windows.Forms.Label
        Me.uneWeekly12to24Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneWeekly6to11Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneWeekly3to5Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.uneWeekly3to5hr = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneWeekly6to11hr = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneWeekly12to24hr = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.pnlButtons.SuspendLayout()
        CType(Me.uneAddAnnual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneMonthly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneBiWeekly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneAddAnnual_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneMonthly_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneBiWeekly_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneWeekly12to24Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneWeekly6to11Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneWeekly3to5Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneWeekly3to5hr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneWeekly6to11hr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneWeekly12to24hr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnOK)
        Me.pnlButtons.Location = New System.Drawing.Point(7, 333)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(431, 30)
        Me.pnlButtons.TabIndex = 7
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(345, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(264, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(12, 249)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(426, 78)
        Me.txtNotes.TabIndex = 6
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(11, 231)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(372, 15)
        Me.Label48.TabIndex = 47
        Me.Label48.Text = "Notes (for internal use only – will not be printed with Worksheet):"
        '
        'uneAddAnnual
        '
        Me.uneAddAnnual.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAddAnnual.FormatString = "##0;"
        Me.uneAddAnnual.Location = New System.Drawing.Point(199, 173)
        Me.uneAddAnnual.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.uneAddAnnual.MaskInput = "nnn"
        Me.uneAddAnnual.MaxValue = 366
        Me.uneAddAnnual.Name = "uneAddAnnual"
        Me.uneAddAnnual.Nullable = True
        Me.uneAddAnnual.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAddAnnual.Size = New System.Drawing.Size(37, 23)
        Me.uneAddAnnual.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneAddAnnual.TabIndex = 5
        Me.uneAddAnnual.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAddAnnual.Value = Nothing
        '
        'uneMonthly
        '
        Me.uneMonthly.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMonthly.FormatString = "#0;"
        Me.uneMonthly.Location = New System.Drawing.Point(199, 144)
        Me.uneMonthly.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.uneMonthly.MaskInput = "nn"
        Me.uneMonthly.Name = "uneMonthly"
        Me.uneMonthly.Nullable = True
        Me.uneMonthly.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMonthly.Size = New System.Drawing.Size(37, 23)
        Me.uneMonthly.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneMonthly.TabIndex = 4
        Me.uneMonthly.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMonthly.Value = Nothing
        '
        'uneBiWeekly
        '
        Me.uneBiWeekly.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneBiWeekly.FormatString = "#0;"
        Me.uneBiWeekly.Location = New System.Drawing.Point(199, 115)
        Me.uneBiWeekly.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.uneBiWeekly.MaskInput = "nn"
        Me.uneBiWeekly.Name = "uneBiWeekly"
        Me.uneBiWeekly.Nullable = True
        Me.uneBiWeekly.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneBiWeekly.Size = New System.Drawing.Size(37, 23)
        Me.uneBiWeekly.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneBiWeekly.TabIndex = 3
        Me.uneBiWeekly.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneBiWeekly.Value = Nothing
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
        Me.uneTotal.Location = New System.Drawing.Point(286, 202)
        Me.uneTotal.MaskInput = "-nnn,nnn,nnn"
        Me.uneTotal.Name = "uneTotal"
        Me.uneTotal.Nullable = True
        Me.uneTotal.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotal.Size = New System.Drawing.Size(37, 23)
        Me.uneTotal.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneTotal.TabIndex = 45
        Me.uneTotal.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneTotal.Value = Nothing
        '
        'uneAddAnnual_Total
        '
        Appearance3.BackColor = System.Drawing.Color.Red
        Appearance3.BackColorDisabled = System.Drawing.Color.Red
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAddAnnual_Total.Appearance = Appearance3
        Me.uneAddAnnual_Total.BackColor = System.Drawing.Color.Red
        Me.uneAddAnnual_Total.Enabled = False
        Me.uneAddAnnual_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAddAnnual_Total.FormatString = "#,##0;-#,##0"
        Me.uneAddAnnual_Total.Location = New System.Drawing.Point(286, 173)
        Me.uneAddAnnual_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneAddAnnual_Total.Name = "uneAddAnnual_Total"
        Me.uneAddAnnual_Total.Nullable = True
        Me.uneAddAnnual_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAddAnnual_Total.Size = New System.Drawing.Size(37, 23)
        Me.uneAddAnnual_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneAddAnnual_Total.TabIndex = 43
        Me.uneAddAnnual_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAddAnnual_Total.Value = Nothing
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(113, 207)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(166, 15)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Total Annual Parenting Days"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(56, 175)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 15)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Additional Annual Days"
        '
        'uneMonthly_Total
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneMonthly_Total.Appearance = Appearance5
        Me.uneMonthly_Total.BackColor = System.Drawing.Color.Red
        Me.uneMonthly_Total.Enabled = False
        Me.uneMonthly_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneMonthly_Total.FormatString = "#,##0;-#,##0"
        Me.uneMonthly_Total.Location = New System.Drawing.Point(286, 144)
        Me.uneMonthly_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneMonthly_Total.Name = "uneMonthly_Total"
        Me.uneMonthly_Total.Nullable = True
        Me.uneMonthly_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneMonthly_Total.Size = New System.Drawing.Size(37, 23)
        Me.uneMonthly_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneMonthly_Total.TabIndex = 40
        Me.uneMonthly_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneMonthly_Total.Value = Nothing
        '
        'uneBiWeekly_Total
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneBiWeekly_Total.Appearance = Appearance1
        Me.uneBiWeekly_Total.BackColor = System.Drawing.Color.Red
        Me.uneBiWeekly_Total.Enabled = False
        Me.uneBiWeekly_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneBiWeekly_Total.FormatString = "#,##0;-#,##0"
        Me.uneBiWeekly_Total.Location = New System.Drawing.Point(286, 115)
        Me.uneBiWeekly_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneBiWeekly_Total.Name = "uneBiWeekly_Total"
        Me.uneBiWeekly_Total.Nullable = True
        Me.uneBiWeekly_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneBiWeekly_Total.Size = New System.Drawing.Size(37, 23)
        Me.uneBiWeekly_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneBiWeekly_Total.TabIndex = 37
        Me.uneBiWeekly_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneBiWeekly_Total.Value = Nothing
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(88, 145)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 15)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Monthly Full Days"
        '
        'uneWeekly12to24Total
        '
        Appearance6.BackColor = System.Drawing.Color.Red
        Appearance6.BackColorDisabled = System.Drawing.Color.Red
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uneWeekly12to24Total.Appearance = Appearance6
        Me.uneWeekly12to24Total.BackColor = System.Drawing.Color.Red
        Me.uneWeekly12to24Total.Enabled = False
        Me.uneWeekly12to24Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneWeekly12to24Total.FormatString = "#,##0;-#,##0"
        Me.uneWeekly12to24Total.Location = New System.Drawing.Point(286, 86)
        Me.uneWeekly12to24Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneWeekly12to24Total.Name = "uneWeekly12to24Total"
        Me.uneWeekly12to24Total.Nullable = True
        Me.uneWeekly12to24Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWeekly12to24Total.Size = New System.Drawing.Size(37, 23)
        Me.uneWeekly12to24Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneWeekly12to24Total.TabIndex = 33
        Me.uneWeekly12to24Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneWeekly12to24Total.Value = Nothing
        '
        'uneWeekly6to11Total
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Appearance4.BackColorDisabled = System.Drawing.Color.Red
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uneWeekly6to11Total.Appearance = Appearance4
        Me.uneWeekly6to11Total.BackColor = System.Drawing.Color.Red
        Me.uneWeekly6to11Total.Enabled = False
        Me.uneWeekly6to11Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneWeekly6to11Total.FormatString = "#,##0;-#,##0"
        Me.uneWeekly6to11Total.Location = New System.Drawing.Point(286, 57)
        Me.uneWeekly6to11Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneWeekly6to11Total.Name = "uneWeekly6to11Total"
        Me.uneWeekly6to11Total.Nullable = True
        Me.uneWeekly6to11Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWeekly6to11Total.Size = New System.Drawing.Size(37, 23)
        Me.uneWeekly6to11Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneWeekly6to11Total.TabIndex = 34
        Me.uneWeekly6to11Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneWeekly6to11Total.Value = Nothing
        '
        'uneWeekly3to5Total
        '
        Appearance7.BackColor = System.Drawing.Color.Red
        Appearance7.BackColorDisabled = System.Drawing.Color.Red
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uneWeekly3to5Total.Appearance = Appearance7
        Me.uneWeekly3to5Total.BackColor = System.Drawing.Color.Red
        Me.uneWeekly3to5Total.Enabled = False
        Me.uneWeekly3to5Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneWeekly3to5Total.FormatString = "#,##0;-#,##0"
        Me.uneWeekly3to5Total.Location = New System.Drawing.Point(286, 28)
        Me.uneWeekly3to5Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneWeekly3to5Total.Name = "uneWeekly3to5Total"
        Me.uneWeekly3to5Total.Nullable = True
        Me.uneWeekly3to5Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWeekly3to5Total.Size = New System.Drawing.Size(37, 23)
        Me.uneWeekly3to5Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneWeekly3to5Total.TabIndex = 32
        Me.uneWeekly3to5Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneWeekly3to5Total.Value = Nothing
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(75, 115)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 15)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Bi-Weekly Full Days"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(266, 6)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 15)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Annual Total "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(52, 85)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(140, 15)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Weekly 12-24 hr blocks"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(59, 60)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Weekly 6-11 hr blocks"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(341, 89)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(114, 15)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "(counts as full day)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(341, 60)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(114, 15)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "(counts as 1/2 day)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(341, 31)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 15)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "(counts as 1/4 day)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(66, 33)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(126, 15)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Weekly 3-5 hr blocks"
        '
        'uneWeekly3to5hr
        '
        Me.uneWeekly3to5hr.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneWeekly3to5hr.FormatString = "#0;"
        Me.uneWeekly3to5hr.Location = New System.Drawing.Point(199, 28)
        Me.uneWeekly3to5hr.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.uneWeekly3to5hr.MaskInput = "nn"
        Me.uneWeekly3to5hr.Name = "uneWeekly3to5hr"
        Me.uneWeekly3to5hr.Nullable = True
        Me.uneWeekly3to5hr.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWeekly3to5hr.Size = New System.Drawing.Size(37, 23)
        Me.uneWeekly3to5hr.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneWeekly3to5hr.TabIndex = 3
        Me.uneWeekly3to5hr.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneWeekly3to5hr.Value = Nothing
        '
        'uneWeekly6to11hr
        '
        Me.uneWeekly6to11hr.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneWeekly6to11hr.FormatString = "#0;"
        Me.uneWeekly6to11hr.Location = New System.Drawing.Point(199, 57)
        Me.uneWeekly6to11hr.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.uneWeekly6to11hr.MaskInput = "nn"
        Me.uneWeekly6to11hr.Name = "uneWeekly6to11hr"
        Me.uneWeekly6to11hr.Nullable = True
        Me.uneWeekly6to11hr.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWeekly6to11hr.Size = New System.Drawing.Size(37, 23)
        Me.uneWeekly6to11hr.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneWeekly6to11hr.TabIndex = 3
        Me.uneWeekly6to11hr.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneWeekly6to11hr.Value = Nothing
        '
        'uneWeekly12to24hr
        '
        Me.uneWeekly12to24hr.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneWeekly12to24hr.FormatString = "#0;"
        Me.uneWeekly12to24hr.Location = New System.Drawing.Point(199, 86)
        Me.uneWeekly12to24hr.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiteralsWithPadding
        Me.uneWeekly12to24hr.MaskInput = "nn"
        Me.uneWeekly12to24hr.Name = "uneWeekly12to24hr"
        Me.uneWeekly12to24hr.Nullable = True
        Me.uneWeekly12to24hr.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneWeekly12to24hr.Size = New System.Drawing.Size(37, 23)
        Me.uneWeekly12to24hr.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneWeekly12to24hr.TabIndex = 3
        Me.uneWeekly12to24hr.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneWeekly12to24hr.Value = Nothing
        '
        'frmOvernight
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(472, 370)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.uneAddAnnual)
        Me.Controls.Add(Me.uneMonthly)
        Me.Controls.Add(Me.uneWeekly3to5hr)
        Me.Controls.Add(Me.uneWeekly6to11hr)
        Me.Controls.Add(Me.uneWeekly12to24hr)
        Me.Controls.Add(Me.uneBiWeekly)
        Me.Controls.Add(Me.uneTotal)
        Me.Controls.Add(Me.uneAddAnnual_Total)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.uneMonthly_Total)
        Me.Controls.Add(Me.uneBiWeekly_Total)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.uneWeekly12to24Total)
        Me.Controls.Add(Me.uneWeekly6to11Total)
        Me.Controls.Add(Me.uneWeekly3to5Total)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "frmOvernight"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Parenting Days Calculator"
        Me.pnlButtons.ResumeLayout(False)
        CType(Me.uneAddAnnual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMonthly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneBiWeekly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAddAnnual_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMonthly_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneBiWeekly_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneWeekly12to24Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneWeekly6to11Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneWeekly3to5Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneWeekly3to5hr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneWeekly6to11hr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneWeekly12to24hr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Private WithEvents uneAddAnnual As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneMonthly As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneBiWeekly As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneTotal As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneAddAnnual_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents uneMonthly_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneBiWeekly_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents uneWeekly12to24Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneWeekly6to11Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneWeekly3to5Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents uneWeekly3to5hr As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneWeekly6to11hr As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneWeekly12to24hr As Infragistics.Win.UltraWinEditors.UltraNumericEditor
End Class
End Namespace
