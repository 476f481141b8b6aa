<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TransDetail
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
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.txtAdd1 = New System.Windows.Forms.TextBox()
        Me.btnPayee = New System.Windows.Forms.Button()
        Me.txtPayee = New System.Windows.Forms.TextBox()
        Me.chkWire = New System.Windows.Forms.CheckBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.lblZip = New System.Windows.Forms.Label()
        Me.lblState = New System.Windows.Forms.Label()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblAddress2 = New System.Windows.Forms.Label()
        Me.txtAdd2 = New System.Windows.Forms.TextBox()
        Me.grpType = New System.Windows.Forms.GroupBox()
        Me.optDeposit = New System.Windows.Forms.RadioButton()
        Me.optPayment = New System.Windows.Forms.RadioButton()
        Me.txtToPrint = New System.Windows.Forms.TextBox()
        Me.lblAmt = New System.Windows.Forms.Label()
        Me.chkToBePrinted = New System.Windows.Forms.CheckBox()
        Me.txtRefNum = New System.Windows.Forms.TextBox()
        Me.lblRefNum = New System.Windows.Forms.Label()
        Me.dtpTransDate = New System.Windows.Forms.DateTimePicker()
        Me.lblPayee = New System.Windows.Forms.Label()
        Me.lblTransDate = New System.Windows.Forms.Label()
        Me.lblAddress1 = New System.Windows.Forms.Label()
        Me.lblMemo = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSaveClose = New System.Windows.Forms.Button()
        Me.btnSaveNew = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.pnlMain.SuspendLayout()
        Me.grpType.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain.Controls.Add(Me.txtMemo)
        Me.pnlMain.Controls.Add(Me.txtAdd1)
        Me.pnlMain.Controls.Add(Me.btnPayee)
        Me.pnlMain.Controls.Add(Me.txtPayee)
        Me.pnlMain.Controls.Add(Me.chkWire)
        Me.pnlMain.Controls.Add(Me.txtZip)
        Me.pnlMain.Controls.Add(Me.lblZip)
        Me.pnlMain.Controls.Add(Me.lblState)
        Me.pnlMain.Controls.Add(Me.cboState)
        Me.pnlMain.Controls.Add(Me.txtCity)
        Me.pnlMain.Controls.Add(Me.lblCity)
        Me.pnlMain.Controls.Add(Me.lblAddress2)
        Me.pnlMain.Controls.Add(Me.txtAdd2)
        Me.pnlMain.Controls.Add(Me.grpType)
        Me.pnlMain.Controls.Add(Me.txtToPrint)
        Me.pnlMain.Controls.Add(Me.lblAmt)
        Me.pnlMain.Controls.Add(Me.chkToBePrinted)
        Me.pnlMain.Controls.Add(Me.txtRefNum)
        Me.pnlMain.Controls.Add(Me.lblRefNum)
        Me.pnlMain.Controls.Add(Me.dtpTransDate)
        Me.pnlMain.Controls.Add(Me.lblPayee)
        Me.pnlMain.Controls.Add(Me.lblTransDate)
        Me.pnlMain.Controls.Add(Me.lblAddress1)
        Me.pnlMain.Controls.Add(Me.lblMemo)
        Me.pnlMain.Location = New System.Drawing.Point(3, 3)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(562, 197)
        Me.pnlMain.TabIndex = 0
        '
        'txtMemo
        '
        Me.txtMemo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemo.Location = New System.Drawing.Point(69, 167)
        Me.txtMemo.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtMemo.MaxLength = 40
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(319, 20)
        Me.txtMemo.TabIndex = 22
        '
        'txtAdd1
        '
        Me.txtAdd1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdd1.Location = New System.Drawing.Point(69, 86)
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(319, 20)
        Me.txtAdd1.TabIndex = 12
        '
        'btnPayee
        '
        Me.btnPayee.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPayee.Location = New System.Drawing.Point(362, 58)
        Me.btnPayee.Name = "btnPayee"
        Me.btnPayee.Size = New System.Drawing.Size(27, 23)
        Me.btnPayee.TabIndex = 9
        Me.btnPayee.Text = "..."
        Me.btnPayee.UseVisualStyleBackColor = True
        '
        'txtPayee
        '
        Me.txtPayee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPayee.Location = New System.Drawing.Point(69, 60)
        Me.txtPayee.MaxLength = 40
        Me.txtPayee.Name = "txtPayee"
        Me.txtPayee.Size = New System.Drawing.Size(287, 20)
        Me.txtPayee.TabIndex = 8
        '
        'chkWire
        '
        Me.chkWire.AutoSize = True
        Me.chkWire.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkWire.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWire.Location = New System.Drawing.Point(220, 23)
        Me.chkWire.Name = "chkWire"
        Me.chkWire.Size = New System.Drawing.Size(52, 17)
        Me.chkWire.TabIndex = 1
        Me.chkWire.TabStop = False
        Me.chkWire.Text = "Wire"
        Me.chkWire.UseVisualStyleBackColor = True
        '
        'txtZip
        '
        Me.txtZip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZip.Location = New System.Drawing.Point(316, 141)
        Me.txtZip.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtZip.MaxLength = 10
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(72, 20)
        Me.txtZip.TabIndex = 20
        '
        'lblZip
        '
        Me.lblZip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZip.AutoSize = True
        Me.lblZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZip.Location = New System.Drawing.Point(285, 143)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(25, 13)
        Me.lblZip.TabIndex = 19
        Me.lblZip.Text = "Zip"
        '
        'lblState
        '
        Me.lblState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblState.AutoSize = True
        Me.lblState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.Location = New System.Drawing.Point(171, 143)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(37, 13)
        Me.lblState.TabIndex = 17
        Me.lblState.Text = "State"
        '
        'cboState
        '
        Me.cboState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(214, 140)
        Me.cboState.MaxLength = 2
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(66, 21)
        Me.cboState.TabIndex = 18
        '
        'txtCity
        '
        Me.txtCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCity.Location = New System.Drawing.Point(69, 141)
        Me.txtCity.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(96, 20)
        Me.txtCity.TabIndex = 16
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.Location = New System.Drawing.Point(34, 144)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(28, 13)
        Me.lblCity.TabIndex = 15
        Me.lblCity.Text = "City"
        '
        'lblAddress2
        '
        Me.lblAddress2.AutoSize = True
        Me.lblAddress2.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddress2.Location = New System.Drawing.Point(3, 116)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddress2.Size = New System.Drawing.Size(59, 13)
        Me.lblAddress2.TabIndex = 13
        Me.lblAddress2.Text = "Address2"
        '
        'txtAdd2
        '
        Me.txtAdd2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdd2.Location = New System.Drawing.Point(69, 113)
        Me.txtAdd2.MaxLength = 60
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Size = New System.Drawing.Size(319, 20)
        Me.txtAdd2.TabIndex = 14
        '
        'grpType
        '
        Me.grpType.Controls.Add(Me.optDeposit)
        Me.grpType.Controls.Add(Me.optPayment)
        Me.grpType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpType.Location = New System.Drawing.Point(69, 3)
        Me.grpType.Name = "grpType"
        Me.grpType.Size = New System.Drawing.Size(145, 44)
        Me.grpType.TabIndex = 0
        Me.grpType.TabStop = False
        Me.grpType.Text = "Type"
        '
        'optDeposit
        '
        Me.optDeposit.AutoSize = True
        Me.optDeposit.Location = New System.Drawing.Point(68, 19)
        Me.optDeposit.Name = "optDeposit"
        Me.optDeposit.Size = New System.Drawing.Size(68, 17)
        Me.optDeposit.TabIndex = 1
        Me.optDeposit.Text = "Deposit"
        Me.optDeposit.UseVisualStyleBackColor = True
        '
        'optPayment
        '
        Me.optPayment.AutoSize = True
        Me.optPayment.Location = New System.Drawing.Point(6, 19)
        Me.optPayment.Name = "optPayment"
        Me.optPayment.Size = New System.Drawing.Size(61, 17)
        Me.optPayment.TabIndex = 0
        Me.optPayment.Text = "Check"
        Me.optPayment.UseVisualStyleBackColor = True
        '
        'txtToPrint
        '
        Me.txtToPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtToPrint.Location = New System.Drawing.Point(449, 86)
        Me.txtToPrint.Name = "txtToPrint"
        Me.txtToPrint.ReadOnly = True
        Me.txtToPrint.Size = New System.Drawing.Size(106, 20)
        Me.txtToPrint.TabIndex = 23
        Me.txtToPrint.TabStop = False
        Me.txtToPrint.Text = "To print"
        Me.txtToPrint.Visible = False
        '
        'lblAmt
        '
        Me.lblAmt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAmt.AutoSize = True
        Me.lblAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblAmt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAmt.Location = New System.Drawing.Point(394, 63)
        Me.lblAmt.Name = "lblAmt"
        Me.lblAmt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAmt.Size = New System.Drawing.Size(49, 13)
        Me.lblAmt.TabIndex = 10
        Me.lblAmt.Text = "Amount"
        '
        'chkToBePrinted
        '
        Me.chkToBePrinted.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkToBePrinted.AutoSize = True
        Me.chkToBePrinted.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkToBePrinted.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkToBePrinted.Location = New System.Drawing.Point(279, 10)
        Me.chkToBePrinted.Name = "chkToBePrinted"
        Me.chkToBePrinted.Size = New System.Drawing.Size(103, 17)
        Me.chkToBePrinted.TabIndex = 2
        Me.chkToBePrinted.TabStop = False
        Me.chkToBePrinted.Text = "To be Printed"
        Me.chkToBePrinted.UseVisualStyleBackColor = True
        '
        'txtRefNum
        '
        Me.txtRefNum.AcceptsReturn = True
        Me.txtRefNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRefNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtRefNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRefNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRefNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRefNum.Location = New System.Drawing.Point(449, 8)
        Me.txtRefNum.MaxLength = 20
        Me.txtRefNum.Name = "txtRefNum"
        Me.txtRefNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRefNum.Size = New System.Drawing.Size(106, 20)
        Me.txtRefNum.TabIndex = 4
        Me.txtRefNum.TabStop = False
        '
        'lblRefNum
        '
        Me.lblRefNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRefNum.BackColor = System.Drawing.Color.Transparent
        Me.lblRefNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRefNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRefNum.Location = New System.Drawing.Point(388, 11)
        Me.lblRefNum.Name = "lblRefNum"
        Me.lblRefNum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRefNum.Size = New System.Drawing.Size(55, 13)
        Me.lblRefNum.TabIndex = 3
        Me.lblRefNum.Text = "Check #"
        '
        'dtpTransDate
        '
        Me.dtpTransDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpTransDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTransDate.Location = New System.Drawing.Point(449, 34)
        Me.dtpTransDate.Name = "dtpTransDate"
        Me.dtpTransDate.Size = New System.Drawing.Size(106, 20)
        Me.dtpTransDate.TabIndex = 6
        Me.dtpTransDate.TabStop = False
        '
        'lblPayee
        '
        Me.lblPayee.BackColor = System.Drawing.Color.Transparent
        Me.lblPayee.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPayee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayee.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPayee.Location = New System.Drawing.Point(12, 63)
        Me.lblPayee.Name = "lblPayee"
        Me.lblPayee.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPayee.Size = New System.Drawing.Size(43, 13)
        Me.lblPayee.TabIndex = 7
        Me.lblPayee.Text = "Pay to"
        '
        'lblTransDate
        '
        Me.lblTransDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTransDate.AutoSize = True
        Me.lblTransDate.BackColor = System.Drawing.Color.Transparent
        Me.lblTransDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTransDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTransDate.Location = New System.Drawing.Point(409, 38)
        Me.lblTransDate.Name = "lblTransDate"
        Me.lblTransDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTransDate.Size = New System.Drawing.Size(34, 13)
        Me.lblTransDate.TabIndex = 5
        Me.lblTransDate.Text = "Date"
        '
        'lblAddress1
        '
        Me.lblAddress1.AutoSize = True
        Me.lblAddress1.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddress1.Location = New System.Drawing.Point(3, 90)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddress1.Size = New System.Drawing.Size(59, 13)
        Me.lblAddress1.TabIndex = 11
        Me.lblAddress1.Text = "Address1"
        '
        'lblMemo
        '
        Me.lblMemo.AutoSize = True
        Me.lblMemo.BackColor = System.Drawing.Color.Transparent
        Me.lblMemo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemo.Location = New System.Drawing.Point(22, 170)
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMemo.Size = New System.Drawing.Size(40, 13)
        Me.lblMemo.TabIndex = 21
        Me.lblMemo.Text = "Memo"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(477, 206)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(82, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSaveClose
        '
        Me.btnSaveClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSaveClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveClose.Location = New System.Drawing.Point(301, 206)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSaveClose.Size = New System.Drawing.Size(82, 23)
        Me.btnSaveClose.TabIndex = 2
        Me.btnSaveClose.Text = "Save && Close"
        Me.btnSaveClose.UseVisualStyleBackColor = False
        '
        'btnSaveNew
        '
        Me.btnSaveNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveNew.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSaveNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveNew.Location = New System.Drawing.Point(213, 206)
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSaveNew.Size = New System.Drawing.Size(82, 23)
        Me.btnSaveNew.TabIndex = 1
        Me.btnSaveNew.Text = "Save && New"
        Me.btnSaveNew.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Location = New System.Drawing.Point(389, 206)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.Size = New System.Drawing.Size(82, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnPrevious
        '
        Me.btnPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrevious.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrevious.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevious.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrevious.Location = New System.Drawing.Point(10, 206)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrevious.Size = New System.Drawing.Size(82, 23)
        Me.btnPrevious.TabIndex = 6
        Me.btnPrevious.TabStop = False
        Me.btnPrevious.Text = "Previous"
        Me.btnPrevious.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.SystemColors.Control
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNext.Location = New System.Drawing.Point(98, 206)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNext.Size = New System.Drawing.Size(82, 23)
        Me.btnNext.TabIndex = 5
        Me.btnNext.TabStop = False
        Me.btnNext.Text = "Next"
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'TransDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(569, 232)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.btnSaveNew)
        Me.Controls.Add(Me.pnlMain)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(577, 266)
        Me.Name = "TransDetail"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add/Edit Transaction"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.grpType.ResumeLayout(False)
        Me.grpType.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents grpType As System.Windows.Forms.GroupBox
    Friend WithEvents optDeposit As System.Windows.Forms.RadioButton
    Friend WithEvents optPayment As System.Windows.Forms.RadioButton
    Friend WithEvents txtToPrint As System.Windows.Forms.TextBox
    Public WithEvents lblAmt As System.Windows.Forms.Label
    Friend WithEvents chkToBePrinted As System.Windows.Forms.CheckBox
    Public WithEvents txtRefNum As System.Windows.Forms.TextBox
    Public WithEvents lblRefNum As System.Windows.Forms.Label
    Friend WithEvents dtpTransDate As System.Windows.Forms.DateTimePicker
    Public WithEvents lblPayee As System.Windows.Forms.Label
    Public WithEvents lblTransDate As System.Windows.Forms.Label
    Public WithEvents lblAddress1 As System.Windows.Forms.Label
    Public WithEvents lblMemo As System.Windows.Forms.Label
    Public WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Public WithEvents txtCity As System.Windows.Forms.TextBox
    Public WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Public WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents chkWire As System.Windows.Forms.CheckBox
    Friend WithEvents txtPayee As System.Windows.Forms.TextBox
    Friend WithEvents btnPayee As System.Windows.Forms.Button
    Friend WithEvents txtAdd1 As System.Windows.Forms.TextBox
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveNew As System.Windows.Forms.Button
    Public WithEvents btnClose As System.Windows.Forms.Button
    Public WithEvents btnPrevious As System.Windows.Forms.Button
    Public WithEvents btnNext As System.Windows.Forms.Button
    Public WithEvents txtMemo As System.Windows.Forms.TextBox
End Class
