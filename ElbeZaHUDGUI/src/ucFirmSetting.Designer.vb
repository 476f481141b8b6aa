<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFirmSetting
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
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.Label177 = New System.Windows.Forms.Label
        Me.txtFirmCounty = New System.Windows.Forms.TextBox
        Me.txtSettleAgentTin = New System.Windows.Forms.TextBox
        Me.Label165 = New System.Windows.Forms.Label
        Me.txtFirmParaName = New System.Windows.Forms.TextBox
        Me.Label220 = New System.Windows.Forms.Label
        Me.Label221 = New System.Windows.Forms.Label
        Me.txtFirmWebSite = New System.Windows.Forms.TextBox
        Me.Label222 = New System.Windows.Forms.Label
        Me.Label224 = New System.Windows.Forms.Label
        Me.txtFirmEmail = New System.Windows.Forms.TextBox
        Me.Label225 = New System.Windows.Forms.Label
        Me.Label226 = New System.Windows.Forms.Label
        Me.mskFirmFax = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label227 = New System.Windows.Forms.Label
        Me.mskFirmPhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtFirmZip = New System.Windows.Forms.TextBox
        Me.Label228 = New System.Windows.Forms.Label
        Me.txtFirmState = New System.Windows.Forms.TextBox
        Me.Label229 = New System.Windows.Forms.Label
        Me.txtFirmCity = New System.Windows.Forms.TextBox
        Me.Label230 = New System.Windows.Forms.Label
        Me.txtFirmAdd2 = New System.Windows.Forms.TextBox
        Me.txtFirmAdd1 = New System.Windows.Forms.TextBox
        Me.Label231 = New System.Windows.Forms.Label
        Me.txtFirmName = New System.Windows.Forms.TextBox
        Me.txtFirmAttName = New System.Windows.Forms.TextBox
        Me.Label232 = New System.Windows.Forms.Label
        Me.txtStaticDescription = New System.Windows.Forms.TextBox
        Me.GroupBox22.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.txtStaticDescription)
        Me.GroupBox22.Controls.Add(Me.Label177)
        Me.GroupBox22.Controls.Add(Me.txtFirmCounty)
        Me.GroupBox22.Controls.Add(Me.txtSettleAgentTin)
        Me.GroupBox22.Controls.Add(Me.Label165)
        Me.GroupBox22.Controls.Add(Me.txtFirmParaName)
        Me.GroupBox22.Controls.Add(Me.Label220)
        Me.GroupBox22.Controls.Add(Me.Label221)
        Me.GroupBox22.Controls.Add(Me.txtFirmWebSite)
        Me.GroupBox22.Controls.Add(Me.Label222)
        Me.GroupBox22.Controls.Add(Me.Label224)
        Me.GroupBox22.Controls.Add(Me.txtFirmEmail)
        Me.GroupBox22.Controls.Add(Me.Label225)
        Me.GroupBox22.Controls.Add(Me.Label226)
        Me.GroupBox22.Controls.Add(Me.mskFirmFax)
        Me.GroupBox22.Controls.Add(Me.Label227)
        Me.GroupBox22.Controls.Add(Me.mskFirmPhone)
        Me.GroupBox22.Controls.Add(Me.txtFirmZip)
        Me.GroupBox22.Controls.Add(Me.Label228)
        Me.GroupBox22.Controls.Add(Me.txtFirmState)
        Me.GroupBox22.Controls.Add(Me.Label229)
        Me.GroupBox22.Controls.Add(Me.txtFirmCity)
        Me.GroupBox22.Controls.Add(Me.Label230)
        Me.GroupBox22.Controls.Add(Me.txtFirmAdd2)
        Me.GroupBox22.Controls.Add(Me.txtFirmAdd1)
        Me.GroupBox22.Controls.Add(Me.Label231)
        Me.GroupBox22.Controls.Add(Me.txtFirmName)
        Me.GroupBox22.Controls.Add(Me.txtFirmAttName)
        Me.GroupBox22.Controls.Add(Me.Label232)
        Me.GroupBox22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox22.Size = New System.Drawing.Size(513, 436)
        Me.GroupBox22.TabIndex = 1
        Me.GroupBox22.TabStop = False
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(24, 172)
        Me.Label177.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(46, 15)
        Me.Label177.TabIndex = 16
        Me.Label177.Text = "County"
        '
        'txtFirmCounty
        '
        Me.txtFirmCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmCounty.Location = New System.Drawing.Point(78, 169)
        Me.txtFirmCounty.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmCounty.Name = "txtFirmCounty"
        Me.txtFirmCounty.Size = New System.Drawing.Size(199, 21)
        Me.txtFirmCounty.TabIndex = 17
        '
        'txtSettleAgentTin
        '
        Me.txtSettleAgentTin.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettleAgentTin.Location = New System.Drawing.Point(320, 22)
        Me.txtSettleAgentTin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSettleAgentTin.MaxLength = 11
        Me.txtSettleAgentTin.Name = "txtSettleAgentTin"
        Me.txtSettleAgentTin.Size = New System.Drawing.Size(118, 21)
        Me.txtSettleAgentTin.TabIndex = 3
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(287, 25)
        Me.Label165.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(25, 15)
        Me.Label165.TabIndex = 2
        Me.Label165.Text = "TIN"
        '
        'txtFirmParaName
        '
        Me.txtFirmParaName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmParaName.Location = New System.Drawing.Point(113, 281)
        Me.txtFirmParaName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmParaName.Name = "txtFirmParaName"
        Me.txtFirmParaName.Size = New System.Drawing.Size(287, 21)
        Me.txtFirmParaName.TabIndex = 27
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Location = New System.Drawing.Point(8, 284)
        Me.Label220.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(97, 15)
        Me.Label220.TabIndex = 26
        Me.Label220.Text = "Paralegal Name"
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(13, 255)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(58, 15)
        Me.Label221.TabIndex = 24
        Me.Label221.Text = "Web Site"
        '
        'txtFirmWebSite
        '
        Me.txtFirmWebSite.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmWebSite.Location = New System.Drawing.Point(78, 252)
        Me.txtFirmWebSite.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmWebSite.Name = "txtFirmWebSite"
        Me.txtFirmWebSite.Size = New System.Drawing.Size(322, 21)
        Me.txtFirmWebSite.TabIndex = 25
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(8, 114)
        Me.Label222.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(62, 15)
        Me.Label222.TabIndex = 8
        Me.Label222.Text = "Address2"
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(39, 54)
        Me.Label224.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(32, 15)
        Me.Label224.TabIndex = 4
        Me.Label224.Text = "Firm"
        '
        'txtFirmEmail
        '
        Me.txtFirmEmail.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtFirmEmail.Location = New System.Drawing.Point(78, 224)
        Me.txtFirmEmail.Name = "txtFirmEmail"
        Me.txtFirmEmail.Size = New System.Drawing.Size(322, 21)
        Me.txtFirmEmail.TabIndex = 23
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Location = New System.Drawing.Point(32, 227)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(38, 15)
        Me.Label225.TabIndex = 22
        Me.Label225.Text = "Email"
        '
        'Label226
        '
        Me.Label226.AutoSize = True
        Me.Label226.Location = New System.Drawing.Point(247, 200)
        Me.Label226.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(27, 15)
        Me.Label226.TabIndex = 20
        Me.Label226.Text = "Fax"
        '
        'mskFirmFax
        '
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.FontData.Name = "Courier New"
        Me.mskFirmFax.Appearance = Appearance11
        Me.mskFirmFax.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.PhoneNumber
        Me.mskFirmFax.InputMask = "(###) ###-####"
        Me.mskFirmFax.Location = New System.Drawing.Point(282, 197)
        Me.mskFirmFax.Name = "mskFirmFax"
        Me.mskFirmFax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskFirmFax.Size = New System.Drawing.Size(118, 21)
        Me.mskFirmFax.TabIndex = 21
        Me.mskFirmFax.Text = "UltraMaskedEdit1"
        '
        'Label227
        '
        Me.Label227.AutoSize = True
        Me.Label227.Location = New System.Drawing.Point(28, 200)
        Me.Label227.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(43, 15)
        Me.Label227.TabIndex = 18
        Me.Label227.Text = "Phone"
        '
        'mskFirmPhone
        '
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.FontData.Name = "Courier New"
        Me.mskFirmPhone.Appearance = Appearance12
        Me.mskFirmPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.PhoneNumber
        Me.mskFirmPhone.InputMask = "(###) ###-####"
        Me.mskFirmPhone.Location = New System.Drawing.Point(78, 197)
        Me.mskFirmPhone.Name = "mskFirmPhone"
        Me.mskFirmPhone.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskFirmPhone.Size = New System.Drawing.Size(118, 21)
        Me.mskFirmPhone.TabIndex = 19
        Me.mskFirmPhone.Text = "UltraMaskedEdit1"
        '
        'txtFirmZip
        '
        Me.txtFirmZip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmZip.Location = New System.Drawing.Point(356, 140)
        Me.txtFirmZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmZip.MaxLength = 10
        Me.txtFirmZip.Name = "txtFirmZip"
        Me.txtFirmZip.Size = New System.Drawing.Size(82, 21)
        Me.txtFirmZip.TabIndex = 15
        '
        'Label228
        '
        Me.Label228.AutoSize = True
        Me.Label228.Location = New System.Drawing.Point(324, 143)
        Me.Label228.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(24, 15)
        Me.Label228.TabIndex = 14
        Me.Label228.Text = "Zip"
        '
        'txtFirmState
        '
        Me.txtFirmState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirmState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmState.Location = New System.Drawing.Point(282, 140)
        Me.txtFirmState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmState.MaxLength = 2
        Me.txtFirmState.Name = "txtFirmState"
        Me.txtFirmState.Size = New System.Drawing.Size(34, 21)
        Me.txtFirmState.TabIndex = 13
        '
        'Label229
        '
        Me.Label229.AutoSize = True
        Me.Label229.Location = New System.Drawing.Point(237, 143)
        Me.Label229.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(37, 15)
        Me.Label229.TabIndex = 12
        Me.Label229.Text = "State"
        '
        'txtFirmCity
        '
        Me.txtFirmCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmCity.Location = New System.Drawing.Point(78, 140)
        Me.txtFirmCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmCity.MaxLength = 23
        Me.txtFirmCity.Name = "txtFirmCity"
        Me.txtFirmCity.Size = New System.Drawing.Size(151, 21)
        Me.txtFirmCity.TabIndex = 11
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.Location = New System.Drawing.Point(42, 143)
        Me.Label230.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(28, 15)
        Me.Label230.TabIndex = 10
        Me.Label230.Text = "City"
        '
        'txtFirmAdd2
        '
        Me.txtFirmAdd2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmAdd2.Location = New System.Drawing.Point(78, 111)
        Me.txtFirmAdd2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmAdd2.Name = "txtFirmAdd2"
        Me.txtFirmAdd2.Size = New System.Drawing.Size(360, 21)
        Me.txtFirmAdd2.TabIndex = 9
        '
        'txtFirmAdd1
        '
        Me.txtFirmAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmAdd1.Location = New System.Drawing.Point(78, 80)
        Me.txtFirmAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmAdd1.MaxLength = 33
        Me.txtFirmAdd1.Name = "txtFirmAdd1"
        Me.txtFirmAdd1.Size = New System.Drawing.Size(360, 21)
        Me.txtFirmAdd1.TabIndex = 7
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.Location = New System.Drawing.Point(8, 83)
        Me.Label231.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(62, 15)
        Me.Label231.TabIndex = 6
        Me.Label231.Text = "Address1"
        '
        'txtFirmName
        '
        Me.txtFirmName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmName.Location = New System.Drawing.Point(78, 51)
        Me.txtFirmName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmName.Name = "txtFirmName"
        Me.txtFirmName.Size = New System.Drawing.Size(360, 21)
        Me.txtFirmName.TabIndex = 5
        '
        'txtFirmAttName
        '
        Me.txtFirmAttName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmAttName.Location = New System.Drawing.Point(78, 22)
        Me.txtFirmAttName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmAttName.MaxLength = 33
        Me.txtFirmAttName.Name = "txtFirmAttName"
        Me.txtFirmAttName.Size = New System.Drawing.Size(201, 21)
        Me.txtFirmAttName.TabIndex = 1
        '
        'Label232
        '
        Me.Label232.AutoSize = True
        Me.Label232.Location = New System.Drawing.Point(30, 25)
        Me.Label232.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(40, 15)
        Me.Label232.TabIndex = 0
        Me.Label232.Text = "Name"
        '
        'txtStaticDescription
        '
        Me.txtStaticDescription.BackColor = System.Drawing.SystemColors.Info
        Me.txtStaticDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStaticDescription.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtStaticDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStaticDescription.ForeColor = System.Drawing.Color.Blue
        Me.txtStaticDescription.Location = New System.Drawing.Point(4, 394)
        Me.txtStaticDescription.Multiline = True
        Me.txtStaticDescription.Name = "txtStaticDescription"
        Me.txtStaticDescription.ReadOnly = True
        Me.txtStaticDescription.Size = New System.Drawing.Size(505, 38)
        Me.txtStaticDescription.TabIndex = 35
        Me.txtStaticDescription.TabStop = False
        Me.txtStaticDescription.Text = "Your firm’s information. This data is only used in Real Estate Documents and new" & _
            " case files will be initially populated with entered data."
        '
        'ucFirmSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox22)
        Me.Name = "ucFirmSetting"
        Me.Size = New System.Drawing.Size(513, 436)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents txtFirmCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtSettleAgentTin As System.Windows.Forms.TextBox
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents txtFirmParaName As System.Windows.Forms.TextBox
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents txtFirmWebSite As System.Windows.Forms.TextBox
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents txtFirmEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label225 As System.Windows.Forms.Label
    Friend WithEvents Label226 As System.Windows.Forms.Label
    Friend WithEvents mskFirmFax As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label227 As System.Windows.Forms.Label
    Friend WithEvents mskFirmPhone As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtFirmZip As System.Windows.Forms.TextBox
    Friend WithEvents Label228 As System.Windows.Forms.Label
    Friend WithEvents txtFirmState As System.Windows.Forms.TextBox
    Friend WithEvents Label229 As System.Windows.Forms.Label
    Friend WithEvents txtFirmCity As System.Windows.Forms.TextBox
    Friend WithEvents Label230 As System.Windows.Forms.Label
    Friend WithEvents txtFirmAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFirmAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label231 As System.Windows.Forms.Label
    Friend WithEvents txtFirmName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirmAttName As System.Windows.Forms.TextBox
    Friend WithEvents Label232 As System.Windows.Forms.Label
    Friend WithEvents txtStaticDescription As System.Windows.Forms.TextBox

End Class
