Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCorrespondent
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
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.grpMain_ = New System.Windows.Forms.GroupBox()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.mskZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtAdd1 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtAttFax = New System.Windows.Forms.TextBox()
        Me.txtAttPhone = New System.Windows.Forms.TextBox()
        Me.mskAttZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAttState = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAttEmail = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAttCity = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAttAdd1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAttName = New System.Windows.Forms.TextBox()
        Me.txtFirmName = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.grpMain_.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMain_
        '
        Me.grpMain_.Controls.Add(Me.txtFax)
        Me.grpMain_.Controls.Add(Me.txtPhone)
        Me.grpMain_.Controls.Add(Me.mskZip)
        Me.grpMain_.Controls.Add(Me.Label2)
        Me.grpMain_.Controls.Add(Me.Label194)
        Me.grpMain_.Controls.Add(Me.Label19)
        Me.grpMain_.Controls.Add(Me.txtState)
        Me.grpMain_.Controls.Add(Me.Label20)
        Me.grpMain_.Controls.Add(Me.txtEmail)
        Me.grpMain_.Controls.Add(Me.Label6)
        Me.grpMain_.Controls.Add(Me.txtCity)
        Me.grpMain_.Controls.Add(Me.Label21)
        Me.grpMain_.Controls.Add(Me.txtAdd1)
        Me.grpMain_.Controls.Add(Me.Label22)
        Me.grpMain_.Controls.Add(Me.txtName)
        Me.grpMain_.Controls.Add(Me.Label24)
        Me.grpMain_.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMain_.Location = New System.Drawing.Point(5, -2)
        Me.grpMain_.Margin = New System.Windows.Forms.Padding(4)
        Me.grpMain_.Name = "grpMain_"
        Me.grpMain_.Padding = New System.Windows.Forms.Padding(4)
        Me.grpMain_.Size = New System.Drawing.Size(777, 157)
        Me.grpMain_.TabIndex = 0
        Me.grpMain_.TabStop = False
        Me.grpMain_.Text = "Correspondent"
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Location = New System.Drawing.Point(347, 103)
        Me.txtFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(140, 21)
        Me.txtFax.TabIndex = 6
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(96, 103)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(140, 21)
        Me.txtPhone.TabIndex = 5
        '
        'mskZip
        '
        Appearance6.FontData.BoldAsString = "False"
        Me.mskZip.Appearance = Appearance6
        Me.mskZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.mskZip.InputMask = "99999-9999"
        Me.mskZip.Location = New System.Drawing.Point(411, 75)
        Me.mskZip.Name = "mskZip"
        Me.mskZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskZip.Size = New System.Drawing.Size(76, 21)
        Me.mskZip.TabIndex = 4
        Me.mskZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(312, 106)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Fax"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(46, 103)
        Me.Label194.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(43, 15)
        Me.Label194.TabIndex = 16
        Me.Label194.Text = "Phone"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(385, 78)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(24, 15)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Zip"
        '
        'txtState
        '
        Me.txtState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.Location = New System.Drawing.Point(337, 75)
        Me.txtState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtState.MaxLength = 2
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(40, 21)
        Me.txtState.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(292, 78)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 15)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "State"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(96, 129)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(391, 21)
        Me.txtEmail.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(51, 130)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 15)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Email"
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(96, 75)
        Me.txtCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(188, 21)
        Me.txtCity.TabIndex = 2
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(61, 78)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 15)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "City"
        '
        'txtAdd1
        '
        Me.txtAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd1.Location = New System.Drawing.Point(96, 47)
        Me.txtAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAdd1.MaxLength = 70
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(391, 21)
        Me.txtAdd1.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(30, 50)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 15)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Address"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(96, 20)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName.MaxLength = 70
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(391, 21)
        Me.txtName.TabIndex = 0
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtAttFax)
        Me.GroupBox1.Controls.Add(Me.txtAttPhone)
        Me.GroupBox1.Controls.Add(Me.mskAttZip)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtAttState)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtAttEmail)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtAttCity)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtAttAdd1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtAttName)
        Me.GroupBox1.Controls.Add(Me.txtFirmName)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 163)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(777, 203)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Correspondent's Law Firm"
        '
        'txtAttFax
        '
        Me.txtAttFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttFax.Location = New System.Drawing.Point(347, 133)
        Me.txtAttFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttFax.Name = "txtAttFax"
        Me.txtAttFax.Size = New System.Drawing.Size(140, 21)
        Me.txtAttFax.TabIndex = 8
        '
        'txtAttPhone
        '
        Me.txtAttPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttPhone.Location = New System.Drawing.Point(96, 133)
        Me.txtAttPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttPhone.Name = "txtAttPhone"
        Me.txtAttPhone.Size = New System.Drawing.Size(140, 21)
        Me.txtAttPhone.TabIndex = 7
        '
        'mskAttZip
        '
        Appearance5.FontData.BoldAsString = "False"
        Me.mskAttZip.Appearance = Appearance5
        Me.mskAttZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskAttZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.mskAttZip.InputMask = "99999-9999"
        Me.mskAttZip.Location = New System.Drawing.Point(411, 105)
        Me.mskAttZip.Name = "mskAttZip"
        Me.mskAttZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskAttZip.Size = New System.Drawing.Size(76, 21)
        Me.mskAttZip.TabIndex = 6
        Me.mskAttZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(312, 136)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 15)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Fax"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(46, 133)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 15)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Phone"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(385, 108)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 15)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Zip"
        '
        'txtAttState
        '
        Me.txtAttState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttState.Location = New System.Drawing.Point(337, 105)
        Me.txtAttState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttState.MaxLength = 2
        Me.txtAttState.Name = "txtAttState"
        Me.txtAttState.Size = New System.Drawing.Size(40, 21)
        Me.txtAttState.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(292, 108)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "State"
        '
        'txtAttEmail
        '
        Me.txtAttEmail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttEmail.Location = New System.Drawing.Point(96, 159)
        Me.txtAttEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttEmail.Name = "txtAttEmail"
        Me.txtAttEmail.Size = New System.Drawing.Size(391, 21)
        Me.txtAttEmail.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(51, 160)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 15)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Email"
        '
        'txtAttCity
        '
        Me.txtAttCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttCity.Location = New System.Drawing.Point(96, 105)
        Me.txtAttCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttCity.Name = "txtAttCity"
        Me.txtAttCity.Size = New System.Drawing.Size(188, 21)
        Me.txtAttCity.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(61, 108)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 15)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "City"
        '
        'txtAttAdd1
        '
        Me.txtAttAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttAdd1.Location = New System.Drawing.Point(96, 77)
        Me.txtAttAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttAdd1.MaxLength = 70
        Me.txtAttAdd1.Name = "txtAttAdd1"
        Me.txtAttAdd1.Size = New System.Drawing.Size(391, 21)
        Me.txtAttAdd1.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(27, 80)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 15)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Address"
        '
        'txtAttName
        '
        Me.txtAttName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAttName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttName.Location = New System.Drawing.Point(96, 22)
        Me.txtAttName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttName.MaxLength = 70
        Me.txtAttName.Name = "txtAttName"
        Me.txtAttName.Size = New System.Drawing.Size(391, 21)
        Me.txtAttName.TabIndex = 1
        '
        'txtFirmName
        '
        Me.txtFirmName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmName.Location = New System.Drawing.Point(96, 50)
        Me.txtFirmName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirmName.MaxLength = 70
        Me.txtFirmName.Name = "txtFirmName"
        Me.txtFirmName.Size = New System.Drawing.Size(391, 21)
        Me.txtFirmName.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(49, 25)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Name"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(21, 56)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Firm Name"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(12, 380)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(279, 15)
        Me.Label25.TabIndex = 89
        Me.Label25.Text = "Notes (for internal use only - will not be printed) :"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(5, 398)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(761, 78)
        Me.txtNotes.TabIndex = 2
        '
        'ucCorrespondent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpMain_)
        Me.Name = "ucCorrespondent"
        Me.Size = New System.Drawing.Size(787, 523)
        Me.grpMain_.ResumeLayout(False)
        Me.grpMain_.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpMain_ As System.Windows.Forms.GroupBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents mskZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAttFax As System.Windows.Forms.TextBox
    Friend WithEvents txtAttPhone As System.Windows.Forms.TextBox
    Friend WithEvents mskAttZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAttState As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAttEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAttCity As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAttAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFirmName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtAttName As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label

End Class
End Namespace
