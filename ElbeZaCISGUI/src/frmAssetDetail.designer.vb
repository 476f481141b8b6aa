<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssetDetail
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrev = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.cboTitleHolder = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.chkExempt = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.uneCurrentValue = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneDistribAmt_H = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.uneDistribPer_H = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.uneDistribPer_W = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboDistribOption = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.uneDistribAmt_W = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtDetails = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.uneSubToDis = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlButtons.SuspendLayout()
        CType(Me.uneCurrentValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDistribAmt_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDistribPer_H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDistribPer_W, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uneDistribAmt_W, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.uneSubToDis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnNext)
        Me.pnlButtons.Controls.Add(Me.btnPrev)
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnSave)
        Me.pnlButtons.Location = New System.Drawing.Point(32, 385)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(511, 33)
        Me.pnlButtons.TabIndex = 9
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnNext.Location = New System.Drawing.Point(62, 6)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(56, 23)
        Me.btnNext.TabIndex = 1
        Me.btnNext.Text = "Next>>"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnPrev.Location = New System.Drawing.Point(7, 6)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(49, 23)
        Me.btnPrev.TabIndex = 0
        Me.btnPrev.Text = "<<Prev"
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnCancel.Location = New System.Drawing.Point(446, 7)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSave.Location = New System.Drawing.Point(391, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(49, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'cboTitleHolder
        '
        Me.cboTitleHolder.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboTitleHolder.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTitleHolder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTitleHolder.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTitleHolder.FormattingEnabled = True
        Me.cboTitleHolder.Location = New System.Drawing.Point(142, 30)
        Me.cboTitleHolder.Name = "cboTitleHolder"
        Me.cboTitleHolder.Size = New System.Drawing.Size(163, 23)
        Me.cboTitleHolder.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(63, 33)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Title Holder "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(65, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(142, 6)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(379, 21)
        Me.txtDescription.TabIndex = 0
        '
        'chkExempt
        '
        Me.chkExempt.AutoSize = True
        Me.chkExempt.Location = New System.Drawing.Point(325, 32)
        Me.chkExempt.Name = "chkExempt"
        Me.chkExempt.Size = New System.Drawing.Size(194, 19)
        Me.chkExempt.TabIndex = 2
        Me.chkExempt.Text = "Asset is non-marital (exempt)"
        Me.chkExempt.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(52, 82)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 15)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Current Value"
        '
        'uneCurrentValue
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Me.uneCurrentValue.Appearance = Appearance1
        Me.uneCurrentValue.BackColor = System.Drawing.Color.White
        Me.uneCurrentValue.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneCurrentValue.FormatString = "#,###,##0;-#,##0"
        Me.uneCurrentValue.Location = New System.Drawing.Point(142, 78)
        Me.uneCurrentValue.MaskInput = "-nn,nnn,nnn,nnn"
        Me.uneCurrentValue.Name = "uneCurrentValue"
        Me.uneCurrentValue.Nullable = True
        Me.uneCurrentValue.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneCurrentValue.Size = New System.Drawing.Size(115, 23)
        Me.uneCurrentValue.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneCurrentValue.TabIndex = 4
        Me.uneCurrentValue.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneCurrentValue.Value = Nothing
        '
        'uneDistribAmt_H
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Me.uneDistribAmt_H.Appearance = Appearance2
        Me.uneDistribAmt_H.BackColor = System.Drawing.Color.White
        Me.uneDistribAmt_H.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDistribAmt_H.FormatString = "#,##0;-#,##0"
        Me.uneDistribAmt_H.Location = New System.Drawing.Point(321, 87)
        Me.uneDistribAmt_H.MaskInput = "-nn,nnn,nnn,nnn"
        Me.uneDistribAmt_H.Name = "uneDistribAmt_H"
        Me.uneDistribAmt_H.Nullable = True
        Me.uneDistribAmt_H.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDistribAmt_H.Size = New System.Drawing.Size(79, 23)
        Me.uneDistribAmt_H.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneDistribAmt_H.TabIndex = 4
        Me.uneDistribAmt_H.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDistribAmt_H.Value = Nothing
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(331, 43)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 15)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Defendant"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(425, 43)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 15)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Plaintiff"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 56)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(203, 15)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Equitable Distribution Requirement"
        '
        'uneDistribPer_H
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Me.uneDistribPer_H.Appearance = Appearance3
        Me.uneDistribPer_H.BackColor = System.Drawing.Color.White
        Me.uneDistribPer_H.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDistribPer_H.FormatString = "#,##0;-#,##0"
        Me.uneDistribPer_H.Location = New System.Drawing.Point(341, 58)
        Me.uneDistribPer_H.MaskInput = "nnn"
        Me.uneDistribPer_H.MaxValue = 100
        Me.uneDistribPer_H.Name = "uneDistribPer_H"
        Me.uneDistribPer_H.Nullable = True
        Me.uneDistribPer_H.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDistribPer_H.Size = New System.Drawing.Size(38, 23)
        Me.uneDistribPer_H.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneDistribPer_H.TabIndex = 1
        Me.uneDistribPer_H.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDistribPer_H.Value = Nothing
        '
        'uneDistribPer_W
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Me.uneDistribPer_W.Appearance = Appearance4
        Me.uneDistribPer_W.BackColor = System.Drawing.Color.White
        Me.uneDistribPer_W.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDistribPer_W.FormatString = "#,##0;-#,##0"
        Me.uneDistribPer_W.Location = New System.Drawing.Point(431, 58)
        Me.uneDistribPer_W.MaskInput = "nnn"
        Me.uneDistribPer_W.MaxValue = 100
        Me.uneDistribPer_W.Name = "uneDistribPer_W"
        Me.uneDistribPer_W.Nullable = True
        Me.uneDistribPer_W.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDistribPer_W.Size = New System.Drawing.Size(38, 23)
        Me.uneDistribPer_W.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneDistribPer_W.TabIndex = 2
        Me.uneDistribPer_W.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDistribPer_W.Value = Nothing
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 89)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(172, 15)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Actual/Proposed Distribution "
        '
        'cboDistribOption
        '
        Me.cboDistribOption.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboDistribOption.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboDistribOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDistribOption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDistribOption.FormattingEnabled = True
        Me.cboDistribOption.Location = New System.Drawing.Point(186, 86)
        Me.cboDistribOption.Name = "cboDistribOption"
        Me.cboDistribOption.Size = New System.Drawing.Size(102, 23)
        Me.cboDistribOption.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(382, 61)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 15)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "%"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(471, 61)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 15)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "%"
        '
        'uneDistribAmt_W
        '
        Appearance5.BackColor = System.Drawing.Color.Red
        Appearance5.BackColorDisabled = System.Drawing.Color.Red
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uneDistribAmt_W.Appearance = Appearance5
        Me.uneDistribAmt_W.BackColor = System.Drawing.Color.Red
        Me.uneDistribAmt_W.Enabled = False
        Me.uneDistribAmt_W.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneDistribAmt_W.FormatString = "#,##0;-#,##0"
        Me.uneDistribAmt_W.Location = New System.Drawing.Point(407, 87)
        Me.uneDistribAmt_W.MaskInput = "-nn,nnn,nnn,nnn"
        Me.uneDistribAmt_W.Name = "uneDistribAmt_W"
        Me.uneDistribAmt_W.Nullable = True
        Me.uneDistribAmt_W.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneDistribAmt_W.Size = New System.Drawing.Size(80, 23)
        Me.uneDistribAmt_W.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneDistribAmt_W.TabIndex = 30
        Me.uneDistribAmt_W.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneDistribAmt_W.Value = Nothing
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(33, 297)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(496, 82)
        Me.txtNotes.TabIndex = 8
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(31, 279)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(163, 15)
        Me.Label48.TabIndex = 31
        Me.Label48.Text = "Notes (for internal use only)"
        '
        'txtDate
        '
        Me.txtDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate.Location = New System.Drawing.Point(142, 103)
        Me.txtDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(127, 21)
        Me.txtDate.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(29, 106)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 15)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Date of Evaluation"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(91, 58)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(46, 15)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Details"
        '
        'txtDetails
        '
        Me.txtDetails.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetails.Location = New System.Drawing.Point(142, 55)
        Me.txtDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.Size = New System.Drawing.Size(379, 21)
        Me.txtDetails.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(61, 123)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 15)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "(Mo/Day/Yr)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.uneDistribAmt_W)
        Me.GroupBox1.Controls.Add(Me.cboDistribOption)
        Me.GroupBox1.Controls.Add(Me.uneSubToDis)
        Me.GroupBox1.Controls.Add(Me.uneDistribPer_W)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.uneDistribPer_H)
        Me.GroupBox1.Controls.Add(Me.uneDistribAmt_H)
        Me.GroupBox1.Location = New System.Drawing.Point(32, 139)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(515, 119)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Asset Distribution (Not required for CIS)"
        '
        'uneSubToDis
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Me.uneSubToDis.Appearance = Appearance7
        Me.uneSubToDis.BackColor = System.Drawing.Color.White
        Me.uneSubToDis.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneSubToDis.FormatString = "#,###,##0;-#,##0"
        Me.uneSubToDis.Location = New System.Drawing.Point(186, 22)
        Me.uneSubToDis.MaskInput = "-nn,nnn,nnn,nnn"
        Me.uneSubToDis.Name = "uneSubToDis"
        Me.uneSubToDis.Nullable = True
        Me.uneSubToDis.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneSubToDis.Size = New System.Drawing.Size(115, 23)
        Me.uneSubToDis.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.uneSubToDis.TabIndex = 0
        Me.uneSubToDis.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneSubToDis.Value = Nothing
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 26)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(182, 15)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Amount Subject to Distribution "
        '
        'cboStatus
        '
        Me.cboStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Location = New System.Drawing.Point(309, 78)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(82, 23)
        Me.cboStatus.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(261, 82)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 15)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Status"
        '
        'frmAssetDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(574, 466)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.uneCurrentValue)
        Me.Controls.Add(Me.chkExempt)
        Me.Controls.Add(Me.txtDetails)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboTitleHolder)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.pnlButtons)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAssetDetail"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Details"
        Me.pnlButtons.ResumeLayout(False)
        CType(Me.uneCurrentValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDistribAmt_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDistribPer_H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDistribPer_W, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneDistribAmt_W, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.uneSubToDis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cboTitleHolder As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents chkExempt As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents uneCurrentValue As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneDistribAmt_H As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents uneDistribPer_H As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Private WithEvents uneDistribPer_W As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboDistribOption As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents uneDistribAmt_W As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtDetails As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents uneSubToDis As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
