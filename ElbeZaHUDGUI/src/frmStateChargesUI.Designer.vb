<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStateChargesUI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlRF_ As System.Windows.Forms.GroupBox
    Friend WithEvents pnlOF1202_ As System.Windows.Forms.GroupBox
    Friend WithEvents pnlOF1203_ As System.Windows.Forms.GroupBox
    Friend WithEvents pnlOF1205_ As System.Windows.Forms.GroupBox
    Friend WithEvents pnlOF1204_ As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents grpGeneral As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lbl As System.Windows.Forms.Label
    Public WithEvents lblState As System.Windows.Forms.Label
    Public WithEvents lblSellerPerDeed As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents uce210Amt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceLoanAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceSaleAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents chkLoanAmt As System.Windows.Forms.CheckBox
    Friend WithEvents chkSaleAmt As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TextAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextAppearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.grpGeneral = New System.Windows.Forms.GroupBox
        Me.chkLoanAmt = New System.Windows.Forms.CheckBox
        Me.chkSaleAmt = New System.Windows.Forms.CheckBox
        Me.uceLoanAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceSaleAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl = New System.Windows.Forms.Label
        Me.lblState = New System.Windows.Forms.Label
        Me.lblSellerPerDeed = New System.Windows.Forms.Label
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.pnlRF_ = New System.Windows.Forms.GroupBox
        Me.pnlOF1202_ = New System.Windows.Forms.GroupBox
        Me.pnlOF1203_ = New System.Windows.Forms.GroupBox
        Me.pnlOF1205_ = New System.Windows.Forms.GroupBox
        Me.pnlOF1204_ = New System.Windows.Forms.GroupBox
        Me.uce210Amt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.pnlMain.SuspendLayout()
        Me.grpGeneral.SuspendLayout()
        CType(Me.uceLoanAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceSaleAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uce210Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.Controls.Add(Me.grpGeneral)
        Me.pnlMain.Controls.Add(Me.btnHelp)
        Me.pnlMain.Controls.Add(Me.btnCancel)
        Me.pnlMain.Controls.Add(Me.btnOk)
        Me.pnlMain.Controls.Add(Me.pnlRF_)
        Me.pnlMain.Controls.Add(Me.pnlOF1202_)
        Me.pnlMain.Controls.Add(Me.pnlOF1203_)
        Me.pnlMain.Controls.Add(Me.pnlOF1205_)
        Me.pnlMain.Controls.Add(Me.pnlOF1204_)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(832, 664)
        Me.pnlMain.TabIndex = 1
        '
        'grpGeneral
        '
        Me.grpGeneral.Controls.Add(Me.chkLoanAmt)
        Me.grpGeneral.Controls.Add(Me.chkSaleAmt)
        Me.grpGeneral.Controls.Add(Me.uceLoanAmt)
        Me.grpGeneral.Controls.Add(Me.uceSaleAmt)
        Me.grpGeneral.Controls.Add(Me.Label2)
        Me.grpGeneral.Controls.Add(Me.lbl)
        Me.grpGeneral.Controls.Add(Me.lblState)
        Me.grpGeneral.Controls.Add(Me.lblSellerPerDeed)
        Me.grpGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGeneral.Location = New System.Drawing.Point(3, 0)
        Me.grpGeneral.Name = "grpGeneral"
        Me.grpGeneral.Size = New System.Drawing.Size(802, 55)
        Me.grpGeneral.TabIndex = 0
        Me.grpGeneral.TabStop = False
        Me.grpGeneral.Text = "General Info"
        '
        'chkLoanAmt
        '
        Me.chkLoanAmt.AutoSize = True
        Me.chkLoanAmt.Location = New System.Drawing.Point(781, 15)
        Me.chkLoanAmt.Name = "chkLoanAmt"
        Me.chkLoanAmt.Size = New System.Drawing.Size(15, 14)
        Me.chkLoanAmt.TabIndex = 7
        Me.chkLoanAmt.UseVisualStyleBackColor = True
        '
        'chkSaleAmt
        '
        Me.chkSaleAmt.AutoSize = True
        Me.chkSaleAmt.Location = New System.Drawing.Point(552, 15)
        Me.chkSaleAmt.Name = "chkSaleAmt"
        Me.chkSaleAmt.Size = New System.Drawing.Size(15, 14)
        Me.chkSaleAmt.TabIndex = 4
        Me.chkSaleAmt.UseVisualStyleBackColor = True
        '
        'uceLoanAmt
        '
        TextAppearance1.BackColor = System.Drawing.Color.Blue
        TextAppearance1.FontData.BoldAsString = "False"
        TextAppearance1.FontData.Name = "Courier New"
        TextAppearance1.ForeColor = System.Drawing.Color.White
        Me.uceLoanAmt.Appearance = TextAppearance1
        Me.uceLoanAmt.BackColor = System.Drawing.Color.Blue
        Me.uceLoanAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceLoanAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceLoanAmt.Location = New System.Drawing.Point(663, 9)
        Me.uceLoanAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceLoanAmt.Name = "uceLoanAmt"
        Me.uceLoanAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceLoanAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceLoanAmt.TabIndex = 6
        Me.uceLoanAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceSaleAmt
        '
        TextAppearance2.BackColor = System.Drawing.Color.Blue
        TextAppearance2.FontData.BoldAsString = "False"
        TextAppearance2.FontData.Name = "Courier New"
        TextAppearance2.ForeColor = System.Drawing.Color.White
        Me.uceSaleAmt.Appearance = TextAppearance2
        Me.uceSaleAmt.BackColor = System.Drawing.Color.Blue
        Me.uceSaleAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceSaleAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceSaleAmt.Location = New System.Drawing.Point(434, 10)
        Me.uceSaleAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceSaleAmt.Name = "uceSaleAmt"
        Me.uceSaleAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceSaleAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceSaleAmt.TabIndex = 3
        Me.uceSaleAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(574, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Loan Amount:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.Location = New System.Drawing.Point(287, 16)
        Me.lbl.Name = "lbl"
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl.Size = New System.Drawing.Size(145, 13)
        Me.lbl.TabIndex = 2
        Me.lbl.Text = "Tax Basis  Sale Amount:"
        Me.lbl.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.BackColor = System.Drawing.Color.Transparent
        Me.lblState.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblState.Location = New System.Drawing.Point(10, 33)
        Me.lblState.Name = "lblState"
        Me.lblState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblState.Size = New System.Drawing.Size(22, 13)
        Me.lblState.TabIndex = 1
        Me.lblState.Text = "NJ"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSellerPerDeed
        '
        Me.lblSellerPerDeed.AutoSize = True
        Me.lblSellerPerDeed.BackColor = System.Drawing.Color.Transparent
        Me.lblSellerPerDeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSellerPerDeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellerPerDeed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSellerPerDeed.Location = New System.Drawing.Point(8, 16)
        Me.lblSellerPerDeed.Name = "lblSellerPerDeed"
        Me.lblSellerPerDeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSellerPerDeed.Size = New System.Drawing.Size(109, 13)
        Me.lblSellerPerDeed.TabIndex = 0
        Me.lblSellerPerDeed.Text = "State Jurisdiction:"
        Me.lblSellerPerDeed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(727, 740)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(79, 23)
        Me.btnHelp.TabIndex = 7
        Me.btnHelp.Text = "&Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(642, 740)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(561, 740)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'pnlRF_
        '
        Me.pnlRF_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRF_.Location = New System.Drawing.Point(3, 57)
        Me.pnlRF_.Name = "pnlRF_"
        Me.pnlRF_.Size = New System.Drawing.Size(802, 156)
        Me.pnlRF_.TabIndex = 1
        Me.pnlRF_.TabStop = False
        Me.pnlRF_.Text = "1201: Govt Recording Charges"
        '
        'pnlOF1202_
        '
        Me.pnlOF1202_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOF1202_.Location = New System.Drawing.Point(3, 217)
        Me.pnlOF1202_.Name = "pnlOF1202_"
        Me.pnlOF1202_.Size = New System.Drawing.Size(399, 255)
        Me.pnlOF1202_.TabIndex = 2
        Me.pnlOF1202_.TabStop = False
        Me.pnlOF1202_.Text = "City/County Transfer Taxes"
        '
        'pnlOF1203_
        '
        Me.pnlOF1203_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOF1203_.Location = New System.Drawing.Point(406, 218)
        Me.pnlOF1203_.Name = "pnlOF1203_"
        Me.pnlOF1203_.Size = New System.Drawing.Size(399, 255)
        Me.pnlOF1203_.TabIndex = 3
        Me.pnlOF1203_.TabStop = False
        Me.pnlOF1203_.Text = "State Transfer Taxes"
        '
        'pnlOF1205_
        '
        Me.pnlOF1205_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOF1205_.Location = New System.Drawing.Point(406, 478)
        Me.pnlOF1205_.Name = "pnlOF1205_"
        Me.pnlOF1205_.Size = New System.Drawing.Size(399, 255)
        Me.pnlOF1205_.TabIndex = 5
        Me.pnlOF1205_.TabStop = False
        Me.pnlOF1205_.Text = "State Transfer Taxes (Additional-2)"
        '
        'pnlOF1204_
        '
        Me.pnlOF1204_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOF1204_.Location = New System.Drawing.Point(3, 477)
        Me.pnlOF1204_.Name = "pnlOF1204_"
        Me.pnlOF1204_.Size = New System.Drawing.Size(399, 255)
        Me.pnlOF1204_.TabIndex = 4
        Me.pnlOF1204_.TabStop = False
        Me.pnlOF1204_.Text = "State Transfer Taxes (Additional-1)"
        '
        'uce210Amt
        '
        Me.uce210Amt.Location = New System.Drawing.Point(0, 0)
        Me.uce210Amt.Name = "uce210Amt"
        Me.uce210Amt.Size = New System.Drawing.Size(100, 21)
        Me.uce210Amt.TabIndex = 0
        '
        'frmStateChargesUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(832, 664)
        Me.Controls.Add(Me.pnlMain)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStateChargesUI"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "State Charges"
        Me.pnlMain.ResumeLayout(False)
        Me.grpGeneral.ResumeLayout(False)
        Me.grpGeneral.PerformLayout()
        CType(Me.uceLoanAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceSaleAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uce210Amt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
