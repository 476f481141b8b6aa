Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm201Details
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
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.uce701Ret = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uceTrustAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uce501Seller = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uce702Ret = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.uce704Ret = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label175 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.uce201Total = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        CType(Me.uce701Ret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceTrustAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uce501Seller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uce702Ret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uce704Ret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uce201Total, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uce701Ret
        '
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Me.uce701Ret.Appearance = Appearance1
        Me.uce701Ret.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uce701Ret.FormatString = "#,##0.00;-#,##0.00"
        Me.uce701Ret.Location = New System.Drawing.Point(52, 12)
        Me.uce701Ret.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uce701Ret.Name = "uce701Ret"
        Me.uce701Ret.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uce701Ret.Size = New System.Drawing.Size(112, 23)
        Me.uce701Ret.TabIndex = 48
        Me.uce701Ret.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uceTrustAmt
        '
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.Name = "Courier New"
        Me.uceTrustAmt.Appearance = Appearance2
        Me.uceTrustAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceTrustAmt.FormatString = "#,##0.00;-#,##0.00"
        Me.uceTrustAmt.Location = New System.Drawing.Point(52, 128)
        Me.uceTrustAmt.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uceTrustAmt.Name = "uceTrustAmt"
        Me.uceTrustAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceTrustAmt.Size = New System.Drawing.Size(112, 23)
        Me.uceTrustAmt.TabIndex = 52
        Me.uceTrustAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uce501Seller
        '
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Me.uce501Seller.Appearance = Appearance3
        Me.uce501Seller.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uce501Seller.FormatString = "#,##0.00;-#,##0.00"
        Me.uce501Seller.Location = New System.Drawing.Point(52, 99)
        Me.uce501Seller.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uce501Seller.Name = "uce501Seller"
        Me.uce501Seller.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uce501Seller.Size = New System.Drawing.Size(112, 23)
        Me.uce501Seller.TabIndex = 51
        Me.uce501Seller.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uce702Ret
        '
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Me.uce702Ret.Appearance = Appearance4
        Me.uce702Ret.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uce702Ret.FormatString = "#,##0.00;-#,##0.00"
        Me.uce702Ret.Location = New System.Drawing.Point(52, 41)
        Me.uce702Ret.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uce702Ret.Name = "uce702Ret"
        Me.uce702Ret.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uce702Ret.Size = New System.Drawing.Size(112, 23)
        Me.uce702Ret.TabIndex = 49
        Me.uce702Ret.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'uce704Ret
        '
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Me.uce704Ret.Appearance = Appearance5
        Me.uce704Ret.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uce704Ret.FormatString = "#,##0.00;-#,##0.00"
        Me.uce704Ret.Location = New System.Drawing.Point(52, 70)
        Me.uce704Ret.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uce704Ret.Name = "uce704Ret"
        Me.uce704Ret.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uce704Ret.Size = New System.Drawing.Size(112, 23)
        Me.uce704Ret.TabIndex = 50
        Me.uce704Ret.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label175.Location = New System.Drawing.Point(171, 17)
        Me.Label175.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(183, 13)
        Me.Label175.TabIndex = 182
        Me.Label175.Text = "Retained by Broker on line 701"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(171, 46)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 13)
        Me.Label1.TabIndex = 183
        Me.Label1.Text = "Retained by Broker on line 702"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(171, 75)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(183, 13)
        Me.Label2.TabIndex = 184
        Me.Label2.Text = "Retained by Broker on line 704"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(171, 104)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(181, 13)
        Me.Label3.TabIndex = 185
        Me.Label3.Text = "Paid directly to Seller. line 501"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(171, 133)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(210, 13)
        Me.Label4.TabIndex = 186
        Me.Label4.Text = "Paid into trust (to Settlement Agent)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(171, 162)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(199, 13)
        Me.Label5.TabIndex = 187
        Me.Label5.Text = "Line 201. Deposit/earnest money "
        '
        'uce201Total
        '
        Appearance6.BackColor = System.Drawing.Color.Red
        Appearance6.BackColorDisabled = System.Drawing.Color.Red
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uce201Total.Appearance = Appearance6
        Me.uce201Total.BackColor = System.Drawing.Color.Red
        Me.uce201Total.Enabled = False
        Me.uce201Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uce201Total.FormatString = "#,##0.00;-#,##0.00"
        Me.uce201Total.Location = New System.Drawing.Point(52, 157)
        Me.uce201Total.MaskInput = "-nnn,nnn,nnn.nn"
        Me.uce201Total.Name = "uce201Total"
        Me.uce201Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uce201Total.Size = New System.Drawing.Size(112, 23)
        Me.uce201Total.TabIndex = 188
        Me.uce201Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(220, 196)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 189
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(301, 196)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 190
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(31, 46)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 13)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "+"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(31, 75)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(14, 13)
        Me.Label7.TabIndex = 192
        Me.Label7.Text = "+"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(31, 104)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(14, 13)
        Me.Label8.TabIndex = 193
        Me.Label8.Text = "+"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(31, 133)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 13)
        Me.Label9.TabIndex = 194
        Me.Label9.Text = "+"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(31, 162)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 13)
        Me.Label10.TabIndex = 195
        Me.Label10.Text = "="
        '
        'frm201Details
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(388, 231)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.uce201Total)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label175)
        Me.Controls.Add(Me.uce701Ret)
        Me.Controls.Add(Me.uceTrustAmt)
        Me.Controls.Add(Me.uce501Seller)
        Me.Controls.Add(Me.uce702Ret)
        Me.Controls.Add(Me.uce704Ret)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm201Details"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Deposit or earnest money"
        CType(Me.uce701Ret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceTrustAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uce501Seller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uce702Ret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uce704Ret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uce201Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uce701Ret As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uceTrustAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce501Seller As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce702Ret As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents uce704Ret As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents uce201Total As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
End Namespace
