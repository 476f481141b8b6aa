<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMoreBuySellLineDetail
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
        Me.grpMain_ = New System.Windows.Forms.GroupBox()
        Me.txtSign2 = New System.Windows.Forms.TextBox()
        Me.txtSign1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAdd2 = New System.Windows.Forms.TextBox()
        Me.txtAdd1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtName2 = New System.Windows.Forms.TextBox()
        Me.txtName1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTIN = New System.Windows.Forms.TextBox()
        Me.lblTin = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.grpMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMain_
        '
        Me.grpMain_.Controls.Add(Me.txtSign2)
        Me.grpMain_.Controls.Add(Me.txtSign1)
        Me.grpMain_.Controls.Add(Me.Label1)
        Me.grpMain_.Controls.Add(Me.txtZip)
        Me.grpMain_.Controls.Add(Me.Label2)
        Me.grpMain_.Controls.Add(Me.txtState)
        Me.grpMain_.Controls.Add(Me.Label3)
        Me.grpMain_.Controls.Add(Me.txtCity)
        Me.grpMain_.Controls.Add(Me.Label4)
        Me.grpMain_.Controls.Add(Me.txtAdd2)
        Me.grpMain_.Controls.Add(Me.txtAdd1)
        Me.grpMain_.Controls.Add(Me.Label5)
        Me.grpMain_.Controls.Add(Me.txtName2)
        Me.grpMain_.Controls.Add(Me.txtName1)
        Me.grpMain_.Controls.Add(Me.Label6)
        Me.grpMain_.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMain_.Location = New System.Drawing.Point(3, -4)
        Me.grpMain_.Margin = New System.Windows.Forms.Padding(4)
        Me.grpMain_.Name = "grpMain_"
        Me.grpMain_.Padding = New System.Windows.Forms.Padding(4)
        Me.grpMain_.Size = New System.Drawing.Size(251, 303)
        Me.grpMain_.TabIndex = 0
        Me.grpMain_.TabStop = False
        '
        'txtSign2
        '
        Me.txtSign2.BackColor = System.Drawing.Color.Blue
        Me.txtSign2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSign2.ForeColor = System.Drawing.Color.White
        Me.txtSign2.Location = New System.Drawing.Point(11, 278)
        Me.txtSign2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSign2.MaxLength = 33
        Me.txtSign2.Name = "txtSign2"
        Me.txtSign2.Size = New System.Drawing.Size(231, 21)
        Me.txtSign2.TabIndex = 14
        '
        'txtSign1
        '
        Me.txtSign1.BackColor = System.Drawing.Color.Blue
        Me.txtSign1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSign1.ForeColor = System.Drawing.Color.White
        Me.txtSign1.Location = New System.Drawing.Point(11, 249)
        Me.txtSign1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSign1.MaxLength = 33
        Me.txtSign1.Name = "txtSign1"
        Me.txtSign1.Size = New System.Drawing.Size(231, 21)
        Me.txtSign1.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 229)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 15)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Name(s) for Signature"
        '
        'txtZip
        '
        Me.txtZip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZip.Location = New System.Drawing.Point(132, 200)
        Me.txtZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtZip.MaxLength = 10
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(110, 21)
        Me.txtZip.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(101, 203)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 15)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Zip"
        '
        'txtState
        '
        Me.txtState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.Location = New System.Drawing.Point(49, 200)
        Me.txtState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtState.MaxLength = 2
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(40, 21)
        Me.txtState.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 203)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "State"
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(49, 171)
        Me.txtCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCity.MaxLength = 22
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(193, 21)
        Me.txtCity.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 174)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "City"
        '
        'txtAdd2
        '
        Me.txtAdd2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd2.Location = New System.Drawing.Point(11, 141)
        Me.txtAdd2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdd2.MaxLength = 33
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Size = New System.Drawing.Size(231, 21)
        Me.txtAdd2.TabIndex = 5
        '
        'txtAdd1
        '
        Me.txtAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd1.Location = New System.Drawing.Point(11, 111)
        Me.txtAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdd1.MaxLength = 33
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(231, 21)
        Me.txtAdd1.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 91)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Address"
        '
        'txtName2
        '
        Me.txtName2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName2.Location = New System.Drawing.Point(11, 62)
        Me.txtName2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName2.MaxLength = 33
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(231, 21)
        Me.txtName2.TabIndex = 2
        '
        'txtName1
        '
        Me.txtName1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName1.Location = New System.Drawing.Point(11, 33)
        Me.txtName1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName1.MaxLength = 33
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(231, 21)
        Me.txtName1.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 13)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Name(s)"
        '
        'txtTIN
        '
        Me.txtTIN.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTIN.Location = New System.Drawing.Point(38, 306)
        Me.txtTIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTIN.MaxLength = 11
        Me.txtTIN.Name = "txtTIN"
        Me.txtTIN.Size = New System.Drawing.Size(87, 21)
        Me.txtTIN.TabIndex = 2
        Me.txtTIN.Visible = False
        '
        'lblTin
        '
        Me.lblTin.AutoSize = True
        Me.lblTin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTin.Location = New System.Drawing.Point(9, 309)
        Me.lblTin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTin.Name = "lblTin"
        Me.lblTin.Size = New System.Drawing.Size(25, 15)
        Me.lblTin.TabIndex = 1
        Me.lblTin.Text = "TIN"
        Me.lblTin.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(199, 305)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(139, 305)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(54, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmMoreBuySellLineDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(258, 336)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpMain_)
        Me.Controls.Add(Me.txtTIN)
        Me.Controls.Add(Me.lblTin)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMoreBuySellLineDetail"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "More Line Detail"
        Me.grpMain_.ResumeLayout(False)
        Me.grpMain_.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpMain_ As System.Windows.Forms.GroupBox
    Friend WithEvents txtTIN As System.Windows.Forms.TextBox
    Friend WithEvents lblTin As System.Windows.Forms.Label
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtSign2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSign1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
