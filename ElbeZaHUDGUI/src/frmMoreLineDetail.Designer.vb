<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMoreLineDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblSeller = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblPayee = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.uceAmt_B = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceAmt_S = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.txtPayee = New System.Windows.Forms.TextBox
        Me.chkNet = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        CType(Me.uceAmt_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceAmt_S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(269, 150)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(196, 150)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(67, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblSeller
        '
        Me.lblSeller.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblSeller.AutoSize = True
        Me.lblSeller.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeller.Location = New System.Drawing.Point(48, 95)
        Me.lblSeller.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSeller.Name = "lblSeller"
        Me.lblSeller.Size = New System.Drawing.Size(39, 13)
        Me.lblSeller.TabIndex = 6
        Me.lblSeller.Text = "Seller"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(30, 66)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Borrower"
        '
        'lblPayee
        '
        Me.lblPayee.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblPayee.AutoSize = True
        Me.lblPayee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayee.Location = New System.Drawing.Point(45, 37)
        Me.lblPayee.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPayee.Name = "lblPayee"
        Me.lblPayee.Size = New System.Drawing.Size(42, 13)
        Me.lblPayee.TabIndex = 2
        Me.lblPayee.Text = "Payee"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 8)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Description"
        '
        'uceAmt_B
        '
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Me.uceAmt_B.Appearance = Appearance1
        Me.uceAmt_B.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmt_B.FormatString = "#,##0.00;-#,##0.00"
        Me.uceAmt_B.Location = New System.Drawing.Point(94, 61)
        Me.uceAmt_B.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceAmt_B.Name = "uceAmt_B"
        Me.uceAmt_B.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmt_B.Size = New System.Drawing.Size(112, 23)
        Me.uceAmt_B.TabIndex = 5
        Me.uceAmt_B.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceAmt_S
        '
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Me.uceAmt_S.Appearance = Appearance2
        Me.uceAmt_S.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAmt_S.FormatString = "#,##0.00;-#,##0.00"
        Me.uceAmt_S.Location = New System.Drawing.Point(94, 90)
        Me.uceAmt_S.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceAmt_S.Name = "uceAmt_S"
        Me.uceAmt_S.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAmt_S.Size = New System.Drawing.Size(112, 23)
        Me.uceAmt_S.TabIndex = 7
        Me.uceAmt_S.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'txtDesc
        '
        Me.txtDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDesc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesc.ForeColor = System.Drawing.Color.Black
        Me.txtDesc.Location = New System.Drawing.Point(95, 4)
        Me.txtDesc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(243, 21)
        Me.txtDesc.TabIndex = 1
        '
        'txtPayee
        '
        Me.txtPayee.BackColor = System.Drawing.SystemColors.Window
        Me.txtPayee.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayee.ForeColor = System.Drawing.Color.Black
        Me.txtPayee.Location = New System.Drawing.Point(95, 33)
        Me.txtPayee.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPayee.Name = "txtPayee"
        Me.txtPayee.Size = New System.Drawing.Size(243, 21)
        Me.txtPayee.TabIndex = 3
        '
        'chkNet
        '
        Me.chkNet.AutoSize = True
        Me.chkNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNet.Location = New System.Drawing.Point(94, 119)
        Me.chkNet.Name = "chkNet"
        Me.chkNet.Size = New System.Drawing.Size(46, 17)
        Me.chkNet.TabIndex = 8
        Me.chkNet.Text = "Net"
        Me.chkNet.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.45349!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 73.54651!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtDesc, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSeller, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPayee, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.chkNet, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPayee, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.uceAmt_S, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.uceAmt_B, 1, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(1, 7)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(344, 137)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'frmMoreLineDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(348, 180)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMoreLineDetail"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "More Line Detail"
        CType(Me.uceAmt_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceAmt_S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblSeller As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblPayee As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents uceAmt_B As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceAmt_S As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtPayee As System.Windows.Forms.TextBox
    Friend WithEvents chkNet As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

End Class
