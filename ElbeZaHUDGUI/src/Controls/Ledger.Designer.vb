Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ledger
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
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExpToQBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToTrustToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnUnselect = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.lblSettlementDate = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblFileNum = New System.Windows.Forms.Label
        Me.lblCurrSeller2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.grpPropertyAddress = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblPAddress2 = New System.Windows.Forms.Label
        Me.lblPZip = New System.Windows.Forms.Label
        Me.lblPState = New System.Windows.Forms.Label
        Me.lblPCity = New System.Windows.Forms.Label
        Me.lblPAddress1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblCurrSubAcct = New System.Windows.Forms.Label
        Me.pnlTransactions = New System.Windows.Forms.Panel
        Me.grpTransactions = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblCurrSeller1 = New System.Windows.Forms.Label
        Me.lblCurrDiffAmt = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.grpTotals = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCurrPayCnt = New System.Windows.Forms.Label
        Me.lblCurrPayAmt = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCurrDepCnt = New System.Windows.Forms.Label
        Me.lblCurrDepAmt = New System.Windows.Forms.Label
        Me.btnSubAcctNo = New System.Windows.Forms.Button
        Me.lblCurrBuyer1 = New System.Windows.Forms.Label
        Me.lblCurrBuyer2 = New System.Windows.Forms.Label
        Me.grpSeller = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpBuyer = New Infragistics.Win.Misc.UltraGroupBox
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grpPropertyAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPropertyAddress.SuspendLayout()
        CType(Me.grpTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTransactions.SuspendLayout()
        CType(Me.grpTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTotals.SuspendLayout()
        CType(Me.grpSeller, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSeller.SuspendLayout()
        CType(Me.grpBuyer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBuyer.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(689, 24)
        Me.MenuStrip1.TabIndex = 138
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExpToQBToolStripMenuItem, Me.ExportToTrustToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.FileToolStripMenuItem.Text = "Export"
        '
        'ExpToQBToolStripMenuItem
        '
        Me.ExpToQBToolStripMenuItem.Name = "ExpToQBToolStripMenuItem"
        Me.ExpToQBToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ExpToQBToolStripMenuItem.Text = "Export to QuickBooks"
        '
        'ExportToTrustToolStripMenuItem
        '
        Me.ExportToTrustToolStripMenuItem.Name = "ExportToTrustToolStripMenuItem"
        Me.ExportToTrustToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ExportToTrustToolStripMenuItem.Text = "Export to Trust (6.0/7.0)"
        '
        'btnUnselect
        '
        Me.btnUnselect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnselect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnselect.Location = New System.Drawing.Point(129, -1)
        Me.btnUnselect.Name = "btnUnselect"
        Me.btnUnselect.Size = New System.Drawing.Size(93, 24)
        Me.btnUnselect.TabIndex = 1
        Me.btnUnselect.Text = "Un-select all"
        Me.btnUnselect.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.btnUnselect)
        Me.Panel1.Controls.Add(Me.btnSelectAll)
        Me.Panel1.Location = New System.Drawing.Point(3, 552)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 24)
        Me.Panel1.TabIndex = 129
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectAll.Location = New System.Drawing.Point(6, -1)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(117, 24)
        Me.btnSelectAll.TabIndex = 0
        Me.btnSelectAll.Text = "Select all to print"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'lblSettlementDate
        '
        Me.lblSettlementDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSettlementDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSettlementDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSettlementDate.Location = New System.Drawing.Point(319, 3)
        Me.lblSettlementDate.Name = "lblSettlementDate"
        Me.lblSettlementDate.Size = New System.Drawing.Size(96, 20)
        Me.lblSettlementDate.TabIndex = 137
        Me.lblSettlementDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(215, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 13)
        Me.Label7.TabIndex = 136
        Me.Label7.Text = "Settlement Date"
        '
        'lblFileNum
        '
        Me.lblFileNum.BackColor = System.Drawing.Color.Transparent
        Me.lblFileNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFileNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileNum.Location = New System.Drawing.Point(58, 3)
        Me.lblFileNum.Name = "lblFileNum"
        Me.lblFileNum.Size = New System.Drawing.Size(151, 20)
        Me.lblFileNum.TabIndex = 135
        Me.lblFileNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurrSeller2
        '
        Me.lblCurrSeller2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrSeller2.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrSeller2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrSeller2.Location = New System.Drawing.Point(5, 41)
        Me.lblCurrSeller2.Name = "lblCurrSeller2"
        Me.lblCurrSeller2.Size = New System.Drawing.Size(330, 20)
        Me.lblCurrSeller2.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 134
        Me.Label4.Text = "File #"
        '
        'grpPropertyAddress
        '
        Me.grpPropertyAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPropertyAddress.Controls.Add(Me.lblPAddress2)
        Me.grpPropertyAddress.Controls.Add(Me.lblPZip)
        Me.grpPropertyAddress.Controls.Add(Me.lblPState)
        Me.grpPropertyAddress.Controls.Add(Me.lblPCity)
        Me.grpPropertyAddress.Controls.Add(Me.lblPAddress1)
        Me.grpPropertyAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance6.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance6.BackColor2 = System.Drawing.Color.White
        Me.grpPropertyAddress.HeaderAppearance = Appearance6
        Me.grpPropertyAddress.Location = New System.Drawing.Point(11, 99)
        Me.grpPropertyAddress.Name = "grpPropertyAddress"
        Me.grpPropertyAddress.Size = New System.Drawing.Size(329, 87)
        Me.grpPropertyAddress.TabIndex = 133
        Me.grpPropertyAddress.Text = "Property Address"
        Me.grpPropertyAddress.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblPAddress2
        '
        Me.lblPAddress2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPAddress2.BackColor = System.Drawing.Color.Transparent
        Me.lblPAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPAddress2.Location = New System.Drawing.Point(5, 41)
        Me.lblPAddress2.Name = "lblPAddress2"
        Me.lblPAddress2.Size = New System.Drawing.Size(318, 16)
        Me.lblPAddress2.TabIndex = 6
        '
        'lblPZip
        '
        Me.lblPZip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPZip.BackColor = System.Drawing.Color.Transparent
        Me.lblPZip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPZip.Location = New System.Drawing.Point(246, 62)
        Me.lblPZip.Name = "lblPZip"
        Me.lblPZip.Size = New System.Drawing.Size(77, 16)
        Me.lblPZip.TabIndex = 5
        '
        'lblPState
        '
        Me.lblPState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPState.BackColor = System.Drawing.Color.Transparent
        Me.lblPState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPState.Location = New System.Drawing.Point(207, 62)
        Me.lblPState.Name = "lblPState"
        Me.lblPState.Size = New System.Drawing.Size(33, 16)
        Me.lblPState.TabIndex = 4
        '
        'lblPCity
        '
        Me.lblPCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPCity.BackColor = System.Drawing.Color.Transparent
        Me.lblPCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPCity.Location = New System.Drawing.Point(5, 62)
        Me.lblPCity.Name = "lblPCity"
        Me.lblPCity.Size = New System.Drawing.Size(196, 16)
        Me.lblPCity.TabIndex = 3
        '
        'lblPAddress1
        '
        Me.lblPAddress1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPAddress1.BackColor = System.Drawing.Color.Transparent
        Me.lblPAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPAddress1.Location = New System.Drawing.Point(5, 21)
        Me.lblPAddress1.Name = "lblPAddress1"
        Me.lblPAddress1.Size = New System.Drawing.Size(318, 16)
        Me.lblPAddress1.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 198)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 140
        Me.Label5.Text = "Sub Acct #"
        '
        'lblCurrSubAcct
        '
        Me.lblCurrSubAcct.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrSubAcct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrSubAcct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrSubAcct.Location = New System.Drawing.Point(90, 193)
        Me.lblCurrSubAcct.Name = "lblCurrSubAcct"
        Me.lblCurrSubAcct.Size = New System.Drawing.Size(151, 22)
        Me.lblCurrSubAcct.TabIndex = 139
        Me.lblCurrSubAcct.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlTransactions
        '
        Me.pnlTransactions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTransactions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTransactions.Location = New System.Drawing.Point(2, 18)
        Me.pnlTransactions.Name = "pnlTransactions"
        Me.pnlTransactions.Size = New System.Drawing.Size(673, 307)
        Me.pnlTransactions.TabIndex = 0
        '
        'grpTransactions
        '
        Me.grpTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTransactions.Controls.Add(Me.pnlTransactions)
        Me.grpTransactions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTransactions.Location = New System.Drawing.Point(9, 221)
        Me.grpTransactions.Name = "grpTransactions"
        Me.grpTransactions.Size = New System.Drawing.Size(677, 327)
        Me.grpTransactions.TabIndex = 128
        Me.grpTransactions.Text = "Transactions"
        Me.grpTransactions.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'lblCurrSeller1
        '
        Me.lblCurrSeller1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrSeller1.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrSeller1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrSeller1.Location = New System.Drawing.Point(5, 21)
        Me.lblCurrSeller1.Name = "lblCurrSeller1"
        Me.lblCurrSeller1.Size = New System.Drawing.Size(329, 20)
        Me.lblCurrSeller1.TabIndex = 1
        '
        'lblCurrDiffAmt
        '
        Me.lblCurrDiffAmt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrDiffAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrDiffAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrDiffAmt.Location = New System.Drawing.Point(120, 62)
        Me.lblCurrDiffAmt.Name = "lblCurrDiffAmt"
        Me.lblCurrDiffAmt.Size = New System.Drawing.Size(96, 16)
        Me.lblCurrDiffAmt.TabIndex = 11
        Me.lblCurrDiffAmt.Text = "0"
        Me.lblCurrDiffAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Difference"
        '
        'grpTotals
        '
        Me.grpTotals.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTotals.Controls.Add(Me.Label3)
        Me.grpTotals.Controls.Add(Me.lblCurrDiffAmt)
        Me.grpTotals.Controls.Add(Me.Label2)
        Me.grpTotals.Controls.Add(Me.lblCurrPayCnt)
        Me.grpTotals.Controls.Add(Me.lblCurrPayAmt)
        Me.grpTotals.Controls.Add(Me.Label1)
        Me.grpTotals.Controls.Add(Me.lblCurrDepCnt)
        Me.grpTotals.Controls.Add(Me.lblCurrDepAmt)
        Me.grpTotals.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance1.BackColor2 = System.Drawing.Color.White
        Me.grpTotals.HeaderAppearance = Appearance1
        Me.grpTotals.Location = New System.Drawing.Point(344, 99)
        Me.grpTotals.Name = "grpTotals"
        Me.grpTotals.Size = New System.Drawing.Size(341, 87)
        Me.grpTotals.TabIndex = 132
        Me.grpTotals.Text = "Transactions Summary"
        Me.grpTotals.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(48, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Payments"
        '
        'lblCurrPayCnt
        '
        Me.lblCurrPayCnt.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrPayCnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrPayCnt.Location = New System.Drawing.Point(2, 41)
        Me.lblCurrPayCnt.Name = "lblCurrPayCnt"
        Me.lblCurrPayCnt.Size = New System.Drawing.Size(40, 16)
        Me.lblCurrPayCnt.TabIndex = 9
        Me.lblCurrPayCnt.Text = "0"
        Me.lblCurrPayCnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrPayAmt
        '
        Me.lblCurrPayAmt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrPayAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrPayAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrPayAmt.Location = New System.Drawing.Point(120, 41)
        Me.lblCurrPayAmt.Name = "lblCurrPayAmt"
        Me.lblCurrPayAmt.Size = New System.Drawing.Size(96, 16)
        Me.lblCurrPayAmt.TabIndex = 8
        Me.lblCurrPayAmt.Text = "0"
        Me.lblCurrPayAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(48, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Deposits"
        '
        'lblCurrDepCnt
        '
        Me.lblCurrDepCnt.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrDepCnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrDepCnt.Location = New System.Drawing.Point(2, 21)
        Me.lblCurrDepCnt.Name = "lblCurrDepCnt"
        Me.lblCurrDepCnt.Size = New System.Drawing.Size(40, 16)
        Me.lblCurrDepCnt.TabIndex = 6
        Me.lblCurrDepCnt.Text = "0"
        Me.lblCurrDepCnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrDepAmt
        '
        Me.lblCurrDepAmt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrDepAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrDepAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrDepAmt.Location = New System.Drawing.Point(120, 21)
        Me.lblCurrDepAmt.Name = "lblCurrDepAmt"
        Me.lblCurrDepAmt.Size = New System.Drawing.Size(96, 16)
        Me.lblCurrDepAmt.TabIndex = 5
        Me.lblCurrDepAmt.Text = "0"
        Me.lblCurrDepAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSubAcctNo
        '
        Me.btnSubAcctNo.Location = New System.Drawing.Point(247, 193)
        Me.btnSubAcctNo.Name = "btnSubAcctNo"
        Me.btnSubAcctNo.Size = New System.Drawing.Size(93, 22)
        Me.btnSubAcctNo.TabIndex = 141
        Me.btnSubAcctNo.Text = "Edit Sub Acct #"
        Me.btnSubAcctNo.UseVisualStyleBackColor = True
        '
        'lblCurrBuyer1
        '
        Me.lblCurrBuyer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrBuyer1.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrBuyer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrBuyer1.Location = New System.Drawing.Point(5, 21)
        Me.lblCurrBuyer1.Name = "lblCurrBuyer1"
        Me.lblCurrBuyer1.Size = New System.Drawing.Size(318, 20)
        Me.lblCurrBuyer1.TabIndex = 1
        '
        'lblCurrBuyer2
        '
        Me.lblCurrBuyer2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrBuyer2.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrBuyer2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrBuyer2.Location = New System.Drawing.Point(5, 41)
        Me.lblCurrBuyer2.Name = "lblCurrBuyer2"
        Me.lblCurrBuyer2.Size = New System.Drawing.Size(319, 20)
        Me.lblCurrBuyer2.TabIndex = 2
        '
        'grpSeller
        '
        Me.grpSeller.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSeller.Controls.Add(Me.lblCurrSeller2)
        Me.grpSeller.Controls.Add(Me.lblCurrSeller1)
        Me.grpSeller.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance5.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance5.BackColor2 = System.Drawing.Color.White
        Me.grpSeller.HeaderAppearance = Appearance5
        Me.grpSeller.Location = New System.Drawing.Point(344, 28)
        Me.grpSeller.Name = "grpSeller"
        Me.grpSeller.Size = New System.Drawing.Size(340, 65)
        Me.grpSeller.TabIndex = 131
        Me.grpSeller.Text = "Seller(s)"
        Me.grpSeller.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'grpBuyer
        '
        Me.grpBuyer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBuyer.Controls.Add(Me.lblCurrBuyer2)
        Me.grpBuyer.Controls.Add(Me.lblCurrBuyer1)
        Me.grpBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance4.BackColor2 = System.Drawing.Color.White
        Me.grpBuyer.HeaderAppearance = Appearance4
        Me.grpBuyer.Location = New System.Drawing.Point(11, 28)
        Me.grpBuyer.Name = "grpBuyer"
        Me.grpBuyer.Size = New System.Drawing.Size(329, 65)
        Me.grpBuyer.TabIndex = 130
        Me.grpBuyer.Text = "Buyer(s)"
        Me.grpBuyer.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'Ledger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblSettlementDate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblFileNum)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.grpPropertyAddress)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblCurrSubAcct)
        Me.Controls.Add(Me.grpTransactions)
        Me.Controls.Add(Me.grpTotals)
        Me.Controls.Add(Me.btnSubAcctNo)
        Me.Controls.Add(Me.grpSeller)
        Me.Controls.Add(Me.grpBuyer)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Ledger"
        Me.Size = New System.Drawing.Size(689, 577)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.grpPropertyAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPropertyAddress.ResumeLayout(False)
        CType(Me.grpTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTransactions.ResumeLayout(False)
        CType(Me.grpTotals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTotals.ResumeLayout(False)
        Me.grpTotals.PerformLayout()
        CType(Me.grpSeller, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSeller.ResumeLayout(False)
        CType(Me.grpBuyer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBuyer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpToQBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToTrustToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnUnselect As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents lblSettlementDate As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblFileNum As System.Windows.Forms.Label
    Friend WithEvents lblCurrSeller2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grpPropertyAddress As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblPZip As System.Windows.Forms.Label
    Friend WithEvents lblPState As System.Windows.Forms.Label
    Friend WithEvents lblPCity As System.Windows.Forms.Label
    Friend WithEvents lblPAddress1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblCurrSubAcct As System.Windows.Forms.Label
    Friend WithEvents pnlTransactions As System.Windows.Forms.Panel
    Friend WithEvents grpTransactions As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblCurrSeller1 As System.Windows.Forms.Label
    Friend WithEvents lblCurrDiffAmt As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grpTotals As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCurrPayCnt As System.Windows.Forms.Label
    Friend WithEvents lblCurrPayAmt As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCurrDepCnt As System.Windows.Forms.Label
    Friend WithEvents lblCurrDepAmt As System.Windows.Forms.Label
    Friend WithEvents btnSubAcctNo As System.Windows.Forms.Button
    Friend WithEvents lblCurrBuyer1 As System.Windows.Forms.Label
    Friend WithEvents lblCurrBuyer2 As System.Windows.Forms.Label
    Friend WithEvents grpSeller As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpBuyer As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblPAddress2 As System.Windows.Forms.Label

End Class
End Namespace
