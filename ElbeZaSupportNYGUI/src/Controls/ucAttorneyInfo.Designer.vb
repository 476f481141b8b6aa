Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAttorneyInfo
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpMain_ = New System.Windows.Forms.GroupBox
        Me.txtFirmParaName = New System.Windows.Forms.TextBox
        Me.Label220 = New System.Windows.Forms.Label
        Me.Label221 = New System.Windows.Forms.Label
        Me.txtFirmWebSite = New System.Windows.Forms.TextBox
        Me.txtAttFax = New System.Windows.Forms.TextBox
        Me.txtAttPhone = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.mskAttZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label194 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtAttState = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtAttEmail = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAttCity = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtAttAdd2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAttAdd1 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtFirmName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAttName = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.grpMain_.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMain_
        '
        Me.grpMain_.Controls.Add(Me.txtFirmParaName)
        Me.grpMain_.Controls.Add(Me.Label220)
        Me.grpMain_.Controls.Add(Me.Label221)
        Me.grpMain_.Controls.Add(Me.txtFirmWebSite)
        Me.grpMain_.Controls.Add(Me.txtAttFax)
        Me.grpMain_.Controls.Add(Me.txtAttPhone)
        Me.grpMain_.Controls.Add(Me.Label3)
        Me.grpMain_.Controls.Add(Me.cboCounty)
        Me.grpMain_.Controls.Add(Me.mskAttZip)
        Me.grpMain_.Controls.Add(Me.Label2)
        Me.grpMain_.Controls.Add(Me.Label194)
        Me.grpMain_.Controls.Add(Me.Label19)
        Me.grpMain_.Controls.Add(Me.txtAttState)
        Me.grpMain_.Controls.Add(Me.Label20)
        Me.grpMain_.Controls.Add(Me.txtAttEmail)
        Me.grpMain_.Controls.Add(Me.Label6)
        Me.grpMain_.Controls.Add(Me.txtAttCity)
        Me.grpMain_.Controls.Add(Me.Label21)
        Me.grpMain_.Controls.Add(Me.txtAttAdd2)
        Me.grpMain_.Controls.Add(Me.Label5)
        Me.grpMain_.Controls.Add(Me.txtAttAdd1)
        Me.grpMain_.Controls.Add(Me.Label22)
        Me.grpMain_.Controls.Add(Me.txtFirmName)
        Me.grpMain_.Controls.Add(Me.Label4)
        Me.grpMain_.Controls.Add(Me.txtAttName)
        Me.grpMain_.Controls.Add(Me.Label24)
        Me.grpMain_.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMain_.Location = New System.Drawing.Point(4, 4)
        Me.grpMain_.Margin = New System.Windows.Forms.Padding(4)
        Me.grpMain_.Name = "grpMain_"
        Me.grpMain_.Padding = New System.Windows.Forms.Padding(4)
        Me.grpMain_.Size = New System.Drawing.Size(777, 314)
        Me.grpMain_.TabIndex = 1
        Me.grpMain_.TabStop = False
        Me.grpMain_.Text = "Attorney Info"
        '
        'txtFirmParaName
        '
        Me.txtFirmParaName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmParaName.Location = New System.Drawing.Point(131, 274)
        Me.txtFirmParaName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmParaName.Name = "txtFirmParaName"
        Me.txtFirmParaName.Size = New System.Drawing.Size(356, 21)
        Me.txtFirmParaName.TabIndex = 31
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Location = New System.Drawing.Point(26, 277)
        Me.Label220.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(97, 15)
        Me.Label220.TabIndex = 30
        Me.Label220.Text = "Paralegal Name"
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(31, 248)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(58, 15)
        Me.Label221.TabIndex = 28
        Me.Label221.Text = "Web Site"
        '
        'txtFirmWebSite
        '
        Me.txtFirmWebSite.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmWebSite.Location = New System.Drawing.Point(96, 245)
        Me.txtFirmWebSite.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmWebSite.Name = "txtFirmWebSite"
        Me.txtFirmWebSite.Size = New System.Drawing.Size(391, 21)
        Me.txtFirmWebSite.TabIndex = 29
        '
        'txtAttFax
        '
        Me.txtAttFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttFax.Location = New System.Drawing.Point(347, 190)
        Me.txtAttFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttFax.Name = "txtAttFax"
        Me.txtAttFax.Size = New System.Drawing.Size(140, 21)
        Me.txtAttFax.TabIndex = 19
        '
        'txtAttPhone
        '
        Me.txtAttPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttPhone.Location = New System.Drawing.Point(96, 190)
        Me.txtAttPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttPhone.Name = "txtAttPhone"
        Me.txtAttPhone.Size = New System.Drawing.Size(140, 21)
        Me.txtAttPhone.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(43, 163)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 15)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "County"
        '
        'cboCounty
        '
        Me.cboCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.FormattingEnabled = True
        Me.cboCounty.Location = New System.Drawing.Point(96, 160)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(188, 23)
        Me.cboCounty.TabIndex = 15
        '
        'mskAttZip
        '
        Appearance1.FontData.BoldAsString = "False"
        Me.mskAttZip.Appearance = Appearance1
        Me.mskAttZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
        Me.mskAttZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.mskAttZip.InputMask = "99999-9999"
        Me.mskAttZip.Location = New System.Drawing.Point(411, 132)
        Me.mskAttZip.Name = "mskAttZip"
        Me.mskAttZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskAttZip.Size = New System.Drawing.Size(76, 21)
        Me.mskAttZip.TabIndex = 13
        Me.mskAttZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(312, 193)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Fax"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(46, 190)
        Me.Label194.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(43, 15)
        Me.Label194.TabIndex = 16
        Me.Label194.Text = "Phone"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(385, 135)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(24, 15)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Zip"
        '
        'txtAttState
        '
        Me.txtAttState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttState.Location = New System.Drawing.Point(337, 132)
        Me.txtAttState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttState.MaxLength = 2
        Me.txtAttState.Name = "txtAttState"
        Me.txtAttState.Size = New System.Drawing.Size(40, 21)
        Me.txtAttState.TabIndex = 11
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(292, 135)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 15)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "State"
        '
        'txtAttEmail
        '
        Me.txtAttEmail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttEmail.Location = New System.Drawing.Point(96, 216)
        Me.txtAttEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttEmail.Name = "txtAttEmail"
        Me.txtAttEmail.Size = New System.Drawing.Size(391, 21)
        Me.txtAttEmail.TabIndex = 21
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(51, 217)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 15)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Email"
        '
        'txtAttCity
        '
        Me.txtAttCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttCity.Location = New System.Drawing.Point(96, 132)
        Me.txtAttCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttCity.Name = "txtAttCity"
        Me.txtAttCity.Size = New System.Drawing.Size(188, 21)
        Me.txtAttCity.TabIndex = 9
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(61, 135)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 15)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "City"
        '
        'txtAttAdd2
        '
        Me.txtAttAdd2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttAdd2.Location = New System.Drawing.Point(96, 103)
        Me.txtAttAdd2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttAdd2.MaxLength = 70
        Me.txtAttAdd2.Name = "txtAttAdd2"
        Me.txtAttAdd2.Size = New System.Drawing.Size(391, 21)
        Me.txtAttAdd2.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 106)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 15)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Address2"
        '
        'txtAttAdd1
        '
        Me.txtAttAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttAdd1.Location = New System.Drawing.Point(96, 74)
        Me.txtAttAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttAdd1.MaxLength = 70
        Me.txtAttAdd1.Name = "txtAttAdd1"
        Me.txtAttAdd1.Size = New System.Drawing.Size(391, 21)
        Me.txtAttAdd1.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(27, 77)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(62, 15)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Address1"
        '
        'txtFirmName
        '
        Me.txtFirmName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmName.Location = New System.Drawing.Point(96, 47)
        Me.txtFirmName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmName.MaxLength = 70
        Me.txtFirmName.Name = "txtFirmName"
        Me.txtFirmName.Size = New System.Drawing.Size(391, 21)
        Me.txtFirmName.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(57, 50)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Firm"
        '
        'txtAttName
        '
        Me.txtAttName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttName.Location = New System.Drawing.Point(96, 20)
        Me.txtAttName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttName.MaxLength = 70
        Me.txtAttName.Name = "txtAttName"
        Me.txtAttName.Size = New System.Drawing.Size(391, 21)
        Me.txtAttName.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(49, 23)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 15)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Name"
        '
        'ucAttorneyInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpMain_)
        Me.Name = "ucAttorneyInfo"
        Me.Size = New System.Drawing.Size(787, 338)
        Me.grpMain_.ResumeLayout(False)
        Me.grpMain_.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpMain_ As System.Windows.Forms.GroupBox
    Friend WithEvents txtFirmParaName As System.Windows.Forms.TextBox
    Friend WithEvents Label220 As System.Windows.Forms.Label
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents txtFirmWebSite As System.Windows.Forms.TextBox
    Friend WithEvents txtAttFax As System.Windows.Forms.TextBox
    Friend WithEvents txtAttPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents mskAttZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtAttState As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtAttEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAttCity As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtAttAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAttAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtFirmName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAttName As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label

End Class
End Namespace
