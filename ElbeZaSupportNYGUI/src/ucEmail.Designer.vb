<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucEmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucEmail))
        Me.pnlMain_ = New System.Windows.Forms.Panel
        Me.btnEmailTest = New System.Windows.Forms.Button
        Me.txtMessageBox = New System.Windows.Forms.RichTextBox
        Me.txtAuthName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkAuth = New System.Windows.Forms.CheckBox
        Me.txtPwd = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSenderEmail = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSenderName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSMTP = New System.Windows.Forms.TextBox
        Me.lblLocation = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.mskPort = New System.Windows.Forms.MaskedTextBox
        Me.pnlMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain_
        '
        Me.pnlMain_.Controls.Add(Me.Label5)
        Me.pnlMain_.Controls.Add(Me.mskPort)
        Me.pnlMain_.Controls.Add(Me.btnEmailTest)
        Me.pnlMain_.Controls.Add(Me.txtMessageBox)
        Me.pnlMain_.Controls.Add(Me.txtAuthName)
        Me.pnlMain_.Controls.Add(Me.Label4)
        Me.pnlMain_.Controls.Add(Me.chkAuth)
        Me.pnlMain_.Controls.Add(Me.txtPwd)
        Me.pnlMain_.Controls.Add(Me.Label3)
        Me.pnlMain_.Controls.Add(Me.txtSenderEmail)
        Me.pnlMain_.Controls.Add(Me.Label2)
        Me.pnlMain_.Controls.Add(Me.txtSenderName)
        Me.pnlMain_.Controls.Add(Me.Label1)
        Me.pnlMain_.Controls.Add(Me.txtSMTP)
        Me.pnlMain_.Controls.Add(Me.lblLocation)
        Me.pnlMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain_.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain_.Name = "pnlMain_"
        Me.pnlMain_.Size = New System.Drawing.Size(444, 310)
        Me.pnlMain_.TabIndex = 0
        '
        'btnEmailTest
        '
        Me.btnEmailTest.Location = New System.Drawing.Point(7, 273)
        Me.btnEmailTest.Name = "btnEmailTest"
        Me.btnEmailTest.Size = New System.Drawing.Size(132, 23)
        Me.btnEmailTest.TabIndex = 14
        Me.btnEmailTest.Text = "Test Account Settings"
        Me.btnEmailTest.UseVisualStyleBackColor = True
        '
        'txtMessageBox
        '
        Me.txtMessageBox.BackColor = System.Drawing.Color.PowderBlue
        Me.txtMessageBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessageBox.Location = New System.Drawing.Point(7, 165)
        Me.txtMessageBox.Name = "txtMessageBox"
        Me.txtMessageBox.ReadOnly = True
        Me.txtMessageBox.Size = New System.Drawing.Size(421, 102)
        Me.txtMessageBox.TabIndex = 13
        Me.txtMessageBox.TabStop = False
        Me.txtMessageBox.Text = resources.GetString("txtMessageBox.Text")
        '
        'txtAuthName
        '
        Me.txtAuthName.Location = New System.Drawing.Point(155, 113)
        Me.txtAuthName.Name = "txtAuthName"
        Me.txtAuthName.Size = New System.Drawing.Size(273, 20)
        Me.txtAuthName.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(89, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "User Name"
        '
        'chkAuth
        '
        Me.chkAuth.AutoSize = True
        Me.chkAuth.Location = New System.Drawing.Point(155, 90)
        Me.chkAuth.Name = "chkAuth"
        Me.chkAuth.Size = New System.Drawing.Size(265, 17)
        Me.chkAuth.TabIndex = 6
        Me.chkAuth.Text = "My outgoing server (SMTP) requires authentication"
        Me.chkAuth.UseVisualStyleBackColor = True
        '
        'txtPwd
        '
        Me.txtPwd.Location = New System.Drawing.Point(155, 139)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(160, 20)
        Me.txtPwd.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(96, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Password"
        '
        'txtSenderEmail
        '
        Me.txtSenderEmail.Location = New System.Drawing.Point(155, 64)
        Me.txtSenderEmail.Name = "txtSenderEmail"
        Me.txtSenderEmail.Size = New System.Drawing.Size(273, 20)
        Me.txtSenderEmail.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(76, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Email Address"
        '
        'txtSenderName
        '
        Me.txtSenderName.Location = New System.Drawing.Point(155, 38)
        Me.txtSenderName.Name = "txtSenderName"
        Me.txtSenderName.Size = New System.Drawing.Size(273, 20)
        Me.txtSenderName.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(89, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Your Name"
        '
        'txtSMTP
        '
        Me.txtSMTP.Location = New System.Drawing.Point(155, 12)
        Me.txtSMTP.Name = "txtSMTP"
        Me.txtSMTP.Size = New System.Drawing.Size(273, 20)
        Me.txtSMTP.TabIndex = 1
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(4, 15)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(145, 13)
        Me.lblLocation.TabIndex = 0
        Me.lblLocation.Text = "Outgoing Mail Server (SMTP)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(321, 142)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Port"
        '
        'mskPort
        '
        Me.mskPort.Location = New System.Drawing.Point(353, 139)
        Me.mskPort.Mask = "00000"
        Me.mskPort.Name = "mskPort"
        Me.mskPort.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskPort.Size = New System.Drawing.Size(75, 20)
        Me.mskPort.TabIndex = 12
        Me.mskPort.ValidatingType = GetType(Integer)
        '
        'ucEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlMain_)
        Me.Name = "ucEmail"
        Me.Size = New System.Drawing.Size(444, 310)
        Me.pnlMain_.ResumeLayout(False)
        Me.pnlMain_.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain_ As System.Windows.Forms.Panel
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSenderEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSenderName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSMTP As System.Windows.Forms.TextBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents chkAuth As System.Windows.Forms.CheckBox
    Friend WithEvents txtAuthName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMessageBox As System.Windows.Forms.RichTextBox
    Friend WithEvents btnEmailTest As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents mskPort As System.Windows.Forms.MaskedTextBox

End Class
