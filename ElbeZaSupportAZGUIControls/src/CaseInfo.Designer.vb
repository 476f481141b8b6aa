<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaseInfo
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
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.uneParentingDays_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.lblNotes = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.chkDefault = New System.Windows.Forms.CheckBox
        Me.txtWorkSheetName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.uneParentingDays_Total = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtCostodialParentIs = New System.Windows.Forms.TextBox
        Me.uneParentingDays_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkEqualParenting = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnParentingDays_M = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnParentingDays_F = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.pnlWarning_ = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.uneNumOfChildInOver12 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNumOfChildInThisGuidlines = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.uneNumOfOtherRelChildren_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNumOfChildOtherCourtOrder_M = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNumOfOtherRelChildren_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneNumOfChildOtherCourtOrder_F = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblCounty = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFirstName_M = New System.Windows.Forms.TextBox
        Me.txtMiddleName_M = New System.Windows.Forms.TextBox
        Me.txtMiddleName_F = New System.Windows.Forms.TextBox
        Me.txtLastName_M = New System.Windows.Forms.TextBox
        Me.txtLastName_F = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtFirstName_F = New System.Windows.Forms.TextBox
        Me.lblCaseNo = New System.Windows.Forms.Label
        Me.txtCaseNo = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtATLASNo = New System.Windows.Forms.TextBox
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.cboPetitionerIs = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.cboCostodialParentIs = New System.Windows.Forms.GroupBox
        Me.txtOtherName = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        CType(Me.uneParentingDays_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.uneParentingDays_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneParentingDays_M, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.uneNumOfChildInOver12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOfChildInThisGuidlines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOfOtherRelChildren_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOfChildOtherCourtOrder_M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOfOtherRelChildren_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneNumOfChildOtherCourtOrder_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cboCostodialParentIs.SuspendLayout()
        Me.SuspendLayout()
        '
        'uneParentingDays_F
        '
        Me.uneParentingDays_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneParentingDays_F.FormatString = "#,##0;-#,##0"
        Me.uneParentingDays_F.Location = New System.Drawing.Point(270, 16)
        Me.uneParentingDays_F.MaskInput = "nnn"
        Me.uneParentingDays_F.Name = "uneParentingDays_F"
        Me.uneParentingDays_F.Nullable = True
        Me.uneParentingDays_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneParentingDays_F.Size = New System.Drawing.Size(38, 23)
        Me.uneParentingDays_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneParentingDays_F.TabIndex = 0
        Me.uneParentingDays_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneParentingDays_F.Value = Nothing
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(1, 4)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(372, 15)
        Me.lblNotes.TabIndex = 0
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Worksheet) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblNotes)
        Me.Panel6.Controls.Add(Me.txtNotes)
        Me.Panel6.Location = New System.Drawing.Point(0, 764)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(777, 103)
        Me.Panel6.TabIndex = 6
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(0, 20)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(774, 78)
        Me.txtNotes.TabIndex = 0
        '
        'chkDefault
        '
        Me.chkDefault.AutoSize = True
        Me.chkDefault.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefault.Location = New System.Drawing.Point(305, 9)
        Me.chkDefault.Name = "chkDefault"
        Me.chkDefault.Size = New System.Drawing.Size(132, 19)
        Me.chkDefault.TabIndex = 2
        Me.chkDefault.TabStop = False
        Me.chkDefault.Text = "Default Worksheet"
        Me.chkDefault.UseVisualStyleBackColor = True
        '
        'txtWorkSheetName
        '
        Me.txtWorkSheetName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWorkSheetName.Location = New System.Drawing.Point(109, 9)
        Me.txtWorkSheetName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWorkSheetName.MaxLength = 30
        Me.txtWorkSheetName.Name = "txtWorkSheetName"
        Me.txtWorkSheetName.Size = New System.Drawing.Size(189, 21)
        Me.txtWorkSheetName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Worksheet Title: "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uneParentingDays_Total)
        Me.GroupBox1.Controls.Add(Me.txtCostodialParentIs)
        Me.GroupBox1.Controls.Add(Me.uneParentingDays_F)
        Me.GroupBox1.Controls.Add(Me.uneParentingDays_M)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.chkEqualParenting)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btnParentingDays_M)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.btnParentingDays_F)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 252)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(752, 133)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "No. of Annual Parenting Days (only for children of this support guidelines)"
        '
        'uneParentingDays_Total
        '
        Appearance20.BackColor = System.Drawing.Color.Blue
        Appearance20.ForeColor = System.Drawing.Color.White
        Me.uneParentingDays_Total.Appearance = Appearance20
        Me.uneParentingDays_Total.BackColor = System.Drawing.Color.Blue
        Me.uneParentingDays_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneParentingDays_Total.FormatString = "#,##0;-#,##0"
        Me.uneParentingDays_Total.Location = New System.Drawing.Point(270, 71)
        Me.uneParentingDays_Total.MaskInput = "nnn"
        Me.uneParentingDays_Total.Name = "uneParentingDays_Total"
        Me.uneParentingDays_Total.Nullable = True
        Me.uneParentingDays_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneParentingDays_Total.Size = New System.Drawing.Size(38, 23)
        Me.uneParentingDays_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneParentingDays_Total.TabIndex = 0
        Me.uneParentingDays_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneParentingDays_Total.TabStop = False
        Me.uneParentingDays_Total.Value = Nothing
        '
        'txtCostodialParentIs
        '
        Me.txtCostodialParentIs.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostodialParentIs.Location = New System.Drawing.Point(168, 101)
        Me.txtCostodialParentIs.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCostodialParentIs.MaxLength = 30
        Me.txtCostodialParentIs.Name = "txtCostodialParentIs"
        Me.txtCostodialParentIs.ReadOnly = True
        Me.txtCostodialParentIs.Size = New System.Drawing.Size(155, 21)
        Me.txtCostodialParentIs.TabIndex = 39
        Me.txtCostodialParentIs.TabStop = False
        '
        'uneParentingDays_M
        '
        Me.uneParentingDays_M.AlwaysInEditMode = True
        Me.uneParentingDays_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneParentingDays_M.FormatString = "#,##0;-#,##0"
        Me.uneParentingDays_M.Location = New System.Drawing.Point(270, 42)
        Me.uneParentingDays_M.MaskInput = "nnn"
        Me.uneParentingDays_M.Name = "uneParentingDays_M"
        Me.uneParentingDays_M.Nullable = True
        Me.uneParentingDays_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneParentingDays_M.Size = New System.Drawing.Size(38, 23)
        Me.uneParentingDays_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneParentingDays_M.TabIndex = 1
        Me.uneParentingDays_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneParentingDays_M.Value = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(220, 19)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Father"
        '
        'chkEqualParenting
        '
        Me.chkEqualParenting.AutoSize = True
        Me.chkEqualParenting.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEqualParenting.Location = New System.Drawing.Point(348, 103)
        Me.chkEqualParenting.Name = "chkEqualParenting"
        Me.chkEqualParenting.Size = New System.Drawing.Size(115, 19)
        Me.chkEqualParenting.TabIndex = 2
        Me.chkEqualParenting.TabStop = False
        Me.chkEqualParenting.Text = "Equal Parenting"
        Me.chkEqualParenting.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(216, 48)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Mother"
        '
        'btnParentingDays_M
        '
        Me.btnParentingDays_M.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnParentingDays_M.Location = New System.Drawing.Point(313, 45)
        Me.btnParentingDays_M.Name = "btnParentingDays_M"
        Me.btnParentingDays_M.Size = New System.Drawing.Size(48, 20)
        Me.btnParentingDays_M.TabIndex = 3
        Me.btnParentingDays_M.TabStop = False
        Me.btnParentingDays_M.Text = "Calc"
        Me.btnParentingDays_M.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(47, 104)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 15)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Custodial Parent is"
        '
        'btnParentingDays_F
        '
        Me.btnParentingDays_F.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnParentingDays_F.Location = New System.Drawing.Point(314, 16)
        Me.btnParentingDays_F.Name = "btnParentingDays_F"
        Me.btnParentingDays_F.Size = New System.Drawing.Size(48, 20)
        Me.btnParentingDays_F.TabIndex = 1
        Me.btnParentingDays_F.TabStop = False
        Me.btnParentingDays_F.Text = "Calc"
        Me.btnParentingDays_F.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(232, 74)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 15)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Total"
        '
        'pnlWarning_
        '
        Me.pnlWarning_.Location = New System.Drawing.Point(0, 630)
        Me.pnlWarning_.Name = "pnlWarning_"
        Me.pnlWarning_.Size = New System.Drawing.Size(755, 130)
        Me.pnlWarning_.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.uneNumOfChildInOver12)
        Me.GroupBox2.Controls.Add(Me.uneNumOfChildInThisGuidlines)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.uneNumOfOtherRelChildren_M)
        Me.GroupBox2.Controls.Add(Me.uneNumOfChildOtherCourtOrder_M)
        Me.GroupBox2.Controls.Add(Me.uneNumOfOtherRelChildren_F)
        Me.GroupBox2.Controls.Add(Me.uneNumOfChildOtherCourtOrder_F)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 391)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(752, 194)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Children Count"
        '
        'uneNumOfChildInOver12
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildInOver12.Appearance = Appearance15
        Me.uneNumOfChildInOver12.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildInOver12.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildInOver12.FormatString = "##"
        Me.uneNumOfChildInOver12.Location = New System.Drawing.Point(377, 70)
        Me.uneNumOfChildInOver12.MaskInput = "nn"
        Me.uneNumOfChildInOver12.Name = "uneNumOfChildInOver12"
        Me.uneNumOfChildInOver12.Nullable = True
        Me.uneNumOfChildInOver12.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildInOver12.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfChildInOver12.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOfChildInOver12.TabIndex = 1
        Me.uneNumOfChildInOver12.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfChildInOver12.Value = Nothing
        '
        'uneNumOfChildInThisGuidlines
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildInThisGuidlines.Appearance = Appearance1
        Me.uneNumOfChildInThisGuidlines.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildInThisGuidlines.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildInThisGuidlines.FormatString = "##"
        Me.uneNumOfChildInThisGuidlines.Location = New System.Drawing.Point(377, 39)
        Me.uneNumOfChildInThisGuidlines.MaskInput = "nn"
        Me.uneNumOfChildInThisGuidlines.Name = "uneNumOfChildInThisGuidlines"
        Me.uneNumOfChildInThisGuidlines.Nullable = True
        Me.uneNumOfChildInThisGuidlines.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildInThisGuidlines.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfChildInThisGuidlines.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOfChildInThisGuidlines.TabIndex = 0
        Me.uneNumOfChildInThisGuidlines.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfChildInThisGuidlines.Value = Nothing
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic)
        Me.Label12.Location = New System.Drawing.Point(120, 168)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(204, 15)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "(not counted in above two numbers)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(459, 101)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 15)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Mother"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(375, 101)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Father"
        '
        'uneNumOfOtherRelChildren_M
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Me.uneNumOfOtherRelChildren_M.Appearance = Appearance12
        Me.uneNumOfOtherRelChildren_M.BackColor = System.Drawing.Color.White
        Me.uneNumOfOtherRelChildren_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfOtherRelChildren_M.FormatString = "##"
        Me.uneNumOfOtherRelChildren_M.Location = New System.Drawing.Point(460, 149)
        Me.uneNumOfOtherRelChildren_M.MaskInput = "nn"
        Me.uneNumOfOtherRelChildren_M.Name = "uneNumOfOtherRelChildren_M"
        Me.uneNumOfOtherRelChildren_M.Nullable = True
        Me.uneNumOfOtherRelChildren_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfOtherRelChildren_M.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfOtherRelChildren_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOfOtherRelChildren_M.TabIndex = 5
        Me.uneNumOfOtherRelChildren_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfOtherRelChildren_M.Value = Nothing
        '
        'uneNumOfChildOtherCourtOrder_M
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildOtherCourtOrder_M.Appearance = Appearance17
        Me.uneNumOfChildOtherCourtOrder_M.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildOtherCourtOrder_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildOtherCourtOrder_M.FormatString = "##"
        Me.uneNumOfChildOtherCourtOrder_M.Location = New System.Drawing.Point(460, 120)
        Me.uneNumOfChildOtherCourtOrder_M.MaskInput = "nn"
        Me.uneNumOfChildOtherCourtOrder_M.Name = "uneNumOfChildOtherCourtOrder_M"
        Me.uneNumOfChildOtherCourtOrder_M.Nullable = True
        Me.uneNumOfChildOtherCourtOrder_M.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildOtherCourtOrder_M.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfChildOtherCourtOrder_M.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOfChildOtherCourtOrder_M.TabIndex = 4
        Me.uneNumOfChildOtherCourtOrder_M.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfChildOtherCourtOrder_M.Value = Nothing
        '
        'uneNumOfOtherRelChildren_F
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Me.uneNumOfOtherRelChildren_F.Appearance = Appearance18
        Me.uneNumOfOtherRelChildren_F.BackColor = System.Drawing.Color.White
        Me.uneNumOfOtherRelChildren_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfOtherRelChildren_F.FormatString = "##"
        Me.uneNumOfOtherRelChildren_F.Location = New System.Drawing.Point(377, 149)
        Me.uneNumOfOtherRelChildren_F.MaskInput = "nn"
        Me.uneNumOfOtherRelChildren_F.Name = "uneNumOfOtherRelChildren_F"
        Me.uneNumOfOtherRelChildren_F.Nullable = True
        Me.uneNumOfOtherRelChildren_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfOtherRelChildren_F.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfOtherRelChildren_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOfOtherRelChildren_F.TabIndex = 3
        Me.uneNumOfOtherRelChildren_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfOtherRelChildren_F.Value = Nothing
        '
        'uneNumOfChildOtherCourtOrder_F
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildOtherCourtOrder_F.Appearance = Appearance3
        Me.uneNumOfChildOtherCourtOrder_F.BackColor = System.Drawing.Color.White
        Me.uneNumOfChildOtherCourtOrder_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneNumOfChildOtherCourtOrder_F.FormatString = "##"
        Me.uneNumOfChildOtherCourtOrder_F.Location = New System.Drawing.Point(377, 120)
        Me.uneNumOfChildOtherCourtOrder_F.MaskInput = "nn"
        Me.uneNumOfChildOtherCourtOrder_F.Name = "uneNumOfChildOtherCourtOrder_F"
        Me.uneNumOfChildOtherCourtOrder_F.Nullable = True
        Me.uneNumOfChildOtherCourtOrder_F.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneNumOfChildOtherCourtOrder_F.Size = New System.Drawing.Size(38, 23)
        Me.uneNumOfChildOtherCourtOrder_F.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneNumOfChildOtherCourtOrder_F.TabIndex = 2
        Me.uneNumOfChildOtherCourtOrder_F.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneNumOfChildOtherCourtOrder_F.Value = Nothing
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(106, 153)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(265, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "OTHER relationship children (natural/adopted)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(66, 123)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(300, 15)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Children covered with OTHER court ordered support"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(17, 17)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(350, 15)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Do not count any child twice. Enter values in appropriate box."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(191, 75)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(180, 15)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "No. of Children Age 12 or Older"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(123, 45)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(248, 15)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Children covered in this support guidelines"
        '
        'lblCounty
        '
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Location = New System.Drawing.Point(120, 124)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(46, 15)
        Me.lblCounty.TabIndex = 13
        Me.lblCounty.Text = "County"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(90, 43)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(76, 15)
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "Wife/Mother"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(91, 97)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 15)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Petitioner is"
        '
        'txtFirstName_M
        '
        Me.txtFirstName_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName_M.Location = New System.Drawing.Point(173, 37)
        Me.txtFirstName_M.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirstName_M.MaxLength = 33
        Me.txtFirstName_M.Name = "txtFirstName_M"
        Me.txtFirstName_M.Size = New System.Drawing.Size(155, 21)
        Me.txtFirstName_M.TabIndex = 0
        '
        'txtMiddleName_M
        '
        Me.txtMiddleName_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName_M.Location = New System.Drawing.Point(336, 37)
        Me.txtMiddleName_M.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiddleName_M.MaxLength = 33
        Me.txtMiddleName_M.Name = "txtMiddleName_M"
        Me.txtMiddleName_M.Size = New System.Drawing.Size(76, 21)
        Me.txtMiddleName_M.TabIndex = 1
        '
        'txtMiddleName_F
        '
        Me.txtMiddleName_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName_F.Location = New System.Drawing.Point(336, 63)
        Me.txtMiddleName_F.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMiddleName_F.MaxLength = 33
        Me.txtMiddleName_F.Name = "txtMiddleName_F"
        Me.txtMiddleName_F.Size = New System.Drawing.Size(76, 21)
        Me.txtMiddleName_F.TabIndex = 4
        '
        'txtLastName_M
        '
        Me.txtLastName_M.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName_M.Location = New System.Drawing.Point(418, 37)
        Me.txtLastName_M.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastName_M.MaxLength = 33
        Me.txtLastName_M.Name = "txtLastName_M"
        Me.txtLastName_M.Size = New System.Drawing.Size(166, 21)
        Me.txtLastName_M.TabIndex = 2
        '
        'txtLastName_F
        '
        Me.txtLastName_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName_F.Location = New System.Drawing.Point(418, 63)
        Me.txtLastName_F.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastName_F.MaxLength = 33
        Me.txtLastName_F.Name = "txtLastName_F"
        Me.txtLastName_F.Size = New System.Drawing.Size(166, 21)
        Me.txtLastName_F.TabIndex = 5
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(70, 70)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(96, 15)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "Husband/Father"
        '
        'txtFirstName_F
        '
        Me.txtFirstName_F.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName_F.Location = New System.Drawing.Point(173, 64)
        Me.txtFirstName_F.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirstName_F.MaxLength = 33
        Me.txtFirstName_F.Name = "txtFirstName_F"
        Me.txtFirstName_F.Size = New System.Drawing.Size(155, 21)
        Me.txtFirstName_F.TabIndex = 3
        '
        'lblCaseNo
        '
        Me.lblCaseNo.AutoSize = True
        Me.lblCaseNo.Location = New System.Drawing.Point(109, 151)
        Me.lblCaseNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCaseNo.Name = "lblCaseNo"
        Me.lblCaseNo.Size = New System.Drawing.Size(57, 15)
        Me.lblCaseNo.TabIndex = 21
        Me.lblCaseNo.Text = "Case No."
        '
        'txtCaseNo
        '
        Me.txtCaseNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaseNo.Location = New System.Drawing.Point(173, 149)
        Me.txtCaseNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCaseNo.MaxLength = 30
        Me.txtCaseNo.Name = "txtCaseNo"
        Me.txtCaseNo.Size = New System.Drawing.Size(155, 21)
        Me.txtCaseNo.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(100, 178)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 15)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "ATLAS No."
        '
        'txtATLASNo
        '
        Me.txtATLASNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtATLASNo.Location = New System.Drawing.Point(173, 176)
        Me.txtATLASNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtATLASNo.MaxLength = 30
        Me.txtATLASNo.Name = "txtATLASNo"
        Me.txtATLASNo.Size = New System.Drawing.Size(155, 21)
        Me.txtATLASNo.TabIndex = 9
        '
        'cboCounty
        '
        Me.cboCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.FormattingEnabled = True
        Me.cboCounty.Items.AddRange(New Object() {"Wife/Mother", "Husband/Father", "Other"})
        Me.cboCounty.Location = New System.Drawing.Point(173, 120)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(155, 23)
        Me.cboCounty.TabIndex = 7
        '
        'cboPetitionerIs
        '
        Me.cboPetitionerIs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPetitionerIs.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPetitionerIs.FormattingEnabled = True
        Me.cboPetitionerIs.Items.AddRange(New Object() {"Plaintiff", "Defendant", "Mediator"})
        Me.cboPetitionerIs.Location = New System.Drawing.Point(173, 91)
        Me.cboPetitionerIs.Name = "cboPetitionerIs"
        Me.cboPetitionerIs.Size = New System.Drawing.Size(155, 23)
        Me.cboPetitionerIs.TabIndex = 6
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(234, 13)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(32, 15)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "First"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(350, 13)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(44, 15)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "Middle"
        '
        'cboCostodialParentIs
        '
        Me.cboCostodialParentIs.Controls.Add(Me.txtOtherName)
        Me.cboCostodialParentIs.Controls.Add(Me.Label14)
        Me.cboCostodialParentIs.Controls.Add(Me.Label36)
        Me.cboCostodialParentIs.Controls.Add(Me.Label37)
        Me.cboCostodialParentIs.Controls.Add(Me.Label38)
        Me.cboCostodialParentIs.Controls.Add(Me.cboPetitionerIs)
        Me.cboCostodialParentIs.Controls.Add(Me.cboCounty)
        Me.cboCostodialParentIs.Controls.Add(Me.txtATLASNo)
        Me.cboCostodialParentIs.Controls.Add(Me.Label13)
        Me.cboCostodialParentIs.Controls.Add(Me.txtCaseNo)
        Me.cboCostodialParentIs.Controls.Add(Me.lblCaseNo)
        Me.cboCostodialParentIs.Controls.Add(Me.txtFirstName_F)
        Me.cboCostodialParentIs.Controls.Add(Me.Label29)
        Me.cboCostodialParentIs.Controls.Add(Me.txtLastName_F)
        Me.cboCostodialParentIs.Controls.Add(Me.txtLastName_M)
        Me.cboCostodialParentIs.Controls.Add(Me.txtMiddleName_F)
        Me.cboCostodialParentIs.Controls.Add(Me.txtMiddleName_M)
        Me.cboCostodialParentIs.Controls.Add(Me.txtFirstName_M)
        Me.cboCostodialParentIs.Controls.Add(Me.Label1)
        Me.cboCostodialParentIs.Controls.Add(Me.Label28)
        Me.cboCostodialParentIs.Controls.Add(Me.lblCounty)
        Me.cboCostodialParentIs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCostodialParentIs.Location = New System.Drawing.Point(2, 42)
        Me.cboCostodialParentIs.Name = "cboCostodialParentIs"
        Me.cboCostodialParentIs.Size = New System.Drawing.Size(757, 207)
        Me.cboCostodialParentIs.TabIndex = 1
        Me.cboCostodialParentIs.TabStop = False
        Me.cboCostodialParentIs.Text = "Basic Info"
        '
        'txtOtherName
        '
        Me.txtOtherName.Enabled = False
        Me.txtOtherName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherName.Location = New System.Drawing.Point(418, 93)
        Me.txtOtherName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherName.MaxLength = 20
        Me.txtOtherName.Name = "txtOtherName"
        Me.txtOtherName.Size = New System.Drawing.Size(156, 21)
        Me.txtOtherName.TabIndex = 25
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(375, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 15)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "Name"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(462, 13)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(32, 15)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Last"
        '
        'CaseInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlWarning_)
        Me.Controls.Add(Me.cboCostodialParentIs)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.chkDefault)
        Me.Controls.Add(Me.txtWorkSheetName)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "CaseInfo"
        Me.Size = New System.Drawing.Size(780, 873)
        CType(Me.uneParentingDays_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.uneParentingDays_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneParentingDays_M, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.uneNumOfChildInOver12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfChildInThisGuidlines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfOtherRelChildren_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfChildOtherCourtOrder_M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfOtherRelChildren_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneNumOfChildOtherCourtOrder_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cboCostodialParentIs.ResumeLayout(False)
        Me.cboCostodialParentIs.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents uneParentingDays_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents chkDefault As System.Windows.Forms.CheckBox
    Friend WithEvents txtWorkSheetName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents uneParentingDays_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnParentingDays_M As System.Windows.Forms.Button
    Friend WithEvents btnParentingDays_F As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlWarning_ As System.Windows.Forms.Panel
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName_M As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName_M As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName_F As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName_M As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName_F As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName_F As System.Windows.Forms.TextBox
    Friend WithEvents lblCaseNo As System.Windows.Forms.Label
    Friend WithEvents txtCaseNo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtATLASNo As System.Windows.Forms.TextBox
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents cboPetitionerIs As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cboCostodialParentIs As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents uneNumOfOtherRelChildren_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOfChildOtherCourtOrder_M As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOfOtherRelChildren_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOfChildOtherCourtOrder_F As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCostodialParentIs As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtOtherName As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents uneParentingDays_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOfChildInThisGuidlines As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneNumOfChildInOver12 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkEqualParenting As System.Windows.Forms.CheckBox

End Class
