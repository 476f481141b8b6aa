<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetOffs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetOffs))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.pnlMain_ = New System.Windows.Forms.Panel
        Me.lblBuyerSeller = New System.Windows.Forms.Label
        Me.lblBuyerSellerAmt = New System.Windows.Forms.Label
        Me.lblBuyerLenderAmt = New System.Windows.Forms.Label
        Me.lblBuyerLender = New System.Windows.Forms.Label
        Me.lblSellerLenderAmt = New System.Windows.Forms.Label
        Me.lblSellerLender = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(396, 335)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(469, 335)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(67, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'pnlMain_
        '
        Me.pnlMain_.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMain_.Location = New System.Drawing.Point(0, 33)
        Me.pnlMain_.Name = "pnlMain_"
        Me.pnlMain_.Size = New System.Drawing.Size(540, 255)
        Me.pnlMain_.TabIndex = 0
        '
        'lblBuyerSeller
        '
        Me.lblBuyerSeller.AutoSize = True
        Me.lblBuyerSeller.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyerSeller.Location = New System.Drawing.Point(12, 300)
        Me.lblBuyerSeller.Name = "lblBuyerSeller"
        Me.lblBuyerSeller.Size = New System.Drawing.Size(171, 13)
        Me.lblBuyerSeller.TabIndex = 1
        Me.lblBuyerSeller.Text = "Buyer charges paid by seller:"
        '
        'lblBuyerSellerAmt
        '
        Me.lblBuyerSellerAmt.Location = New System.Drawing.Point(189, 300)
        Me.lblBuyerSellerAmt.Name = "lblBuyerSellerAmt"
        Me.lblBuyerSellerAmt.Size = New System.Drawing.Size(100, 16)
        Me.lblBuyerSellerAmt.TabIndex = 2
        Me.lblBuyerSellerAmt.Text = "0.00"
        Me.lblBuyerSellerAmt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBuyerLenderAmt
        '
        Me.lblBuyerLenderAmt.Location = New System.Drawing.Point(189, 320)
        Me.lblBuyerLenderAmt.Name = "lblBuyerLenderAmt"
        Me.lblBuyerLenderAmt.Size = New System.Drawing.Size(100, 16)
        Me.lblBuyerLenderAmt.TabIndex = 4
        Me.lblBuyerLenderAmt.Text = "0.00"
        Me.lblBuyerLenderAmt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBuyerLender
        '
        Me.lblBuyerLender.AutoSize = True
        Me.lblBuyerLender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyerLender.Location = New System.Drawing.Point(12, 320)
        Me.lblBuyerLender.Name = "lblBuyerLender"
        Me.lblBuyerLender.Size = New System.Drawing.Size(176, 13)
        Me.lblBuyerLender.TabIndex = 3
        Me.lblBuyerLender.Text = "Buyer charges paid by lender:"
        '
        'lblSellerLenderAmt
        '
        Me.lblSellerLenderAmt.Location = New System.Drawing.Point(189, 340)
        Me.lblSellerLenderAmt.Name = "lblSellerLenderAmt"
        Me.lblSellerLenderAmt.Size = New System.Drawing.Size(100, 16)
        Me.lblSellerLenderAmt.TabIndex = 6
        Me.lblSellerLenderAmt.Text = "0.00"
        Me.lblSellerLenderAmt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSellerLender
        '
        Me.lblSellerLender.AutoSize = True
        Me.lblSellerLender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellerLender.Location = New System.Drawing.Point(12, 340)
        Me.lblSellerLender.Name = "lblSellerLender"
        Me.lblSellerLender.Size = New System.Drawing.Size(176, 13)
        Me.lblSellerLender.TabIndex = 5
        Me.lblSellerLender.Text = "Seller charges paid by lender:"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(311, 335)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(67, 23)
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(540, 31)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'frmSetOffs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(541, 363)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblSellerLenderAmt)
        Me.Controls.Add(Me.lblSellerLender)
        Me.Controls.Add(Me.lblBuyerLenderAmt)
        Me.Controls.Add(Me.lblBuyerLender)
        Me.Controls.Add(Me.lblBuyerSellerAmt)
        Me.Controls.Add(Me.lblBuyerSeller)
        Me.Controls.Add(Me.pnlMain_)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetOffs"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set-Offs Detail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents pnlMain_ As System.Windows.Forms.Panel
    Friend WithEvents lblBuyerSeller As System.Windows.Forms.Label
    Friend WithEvents lblBuyerSellerAmt As System.Windows.Forms.Label
    Friend WithEvents lblBuyerLenderAmt As System.Windows.Forms.Label
    Friend WithEvents lblBuyerLender As System.Windows.Forms.Label
    Friend WithEvents lblSellerLenderAmt As System.Windows.Forms.Label
    Friend WithEvents lblSellerLender As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
