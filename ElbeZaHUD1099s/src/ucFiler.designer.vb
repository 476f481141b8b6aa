<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFiler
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpFiler = New Infragistics.Win.Misc.UltraGroupBox
        Me.pnlFiler_ = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboFedIDType = New System.Windows.Forms.ComboBox
        Me.mskFedID = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.mskFilerZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.mskFax = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.mskPhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.txtContactName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboFilerState = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFilerCity = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFilerAddress = New System.Windows.Forms.TextBox
        Me.txtName2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtName1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStripFiler_ = New System.Windows.Forms.ToolStrip
        CType(Me.grpFiler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFiler.SuspendLayout()
        Me.pnlFiler_.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpFiler
        '
        Me.grpFiler.Controls.Add(Me.pnlFiler_)
        Me.grpFiler.Controls.Add(Me.ToolStripFiler_)
        Me.grpFiler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpFiler.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFiler.Location = New System.Drawing.Point(0, 0)
        Me.grpFiler.Name = "grpFiler"
        Me.grpFiler.Size = New System.Drawing.Size(687, 258)
        Me.grpFiler.TabIndex = 0
        Me.grpFiler.Text = "Filer's Information"
        Me.grpFiler.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio2005
        '
        'pnlFiler_
        '
        Me.pnlFiler_.BackColor = System.Drawing.Color.Transparent
        Me.pnlFiler_.Controls.Add(Me.Label13)
        Me.pnlFiler_.Controls.Add(Me.cboFedIDType)
        Me.pnlFiler_.Controls.Add(Me.mskFedID)
        Me.pnlFiler_.Controls.Add(Me.Label12)
        Me.pnlFiler_.Controls.Add(Me.txtEmail)
        Me.pnlFiler_.Controls.Add(Me.mskFilerZip)
        Me.pnlFiler_.Controls.Add(Me.mskFax)
        Me.pnlFiler_.Controls.Add(Me.Label11)
        Me.pnlFiler_.Controls.Add(Me.mskPhone)
        Me.pnlFiler_.Controls.Add(Me.Label10)
        Me.pnlFiler_.Controls.Add(Me.Label9)
        Me.pnlFiler_.Controls.Add(Me.txtTitle)
        Me.pnlFiler_.Controls.Add(Me.txtContactName)
        Me.pnlFiler_.Controls.Add(Me.Label4)
        Me.pnlFiler_.Controls.Add(Me.Label3)
        Me.pnlFiler_.Controls.Add(Me.Label5)
        Me.pnlFiler_.Controls.Add(Me.Label6)
        Me.pnlFiler_.Controls.Add(Me.cboFilerState)
        Me.pnlFiler_.Controls.Add(Me.Label7)
        Me.pnlFiler_.Controls.Add(Me.txtFilerCity)
        Me.pnlFiler_.Controls.Add(Me.Label8)
        Me.pnlFiler_.Controls.Add(Me.txtFilerAddress)
        Me.pnlFiler_.Controls.Add(Me.txtName2)
        Me.pnlFiler_.Controls.Add(Me.Label2)
        Me.pnlFiler_.Controls.Add(Me.txtName1)
        Me.pnlFiler_.Controls.Add(Me.Label1)
        Me.pnlFiler_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFiler_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlFiler_.Location = New System.Drawing.Point(2, 43)
        Me.pnlFiler_.Name = "pnlFiler_"
        Me.pnlFiler_.Size = New System.Drawing.Size(683, 213)
        Me.pnlFiler_.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(230, 111)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Tax ID Type"
        '
        'cboFedIDType
        '
        Me.cboFedIDType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboFedIDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFedIDType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFedIDType.FormattingEnabled = True
        Me.cboFedIDType.Location = New System.Drawing.Point(313, 108)
        Me.cboFedIDType.Name = "cboFedIDType"
        Me.cboFedIDType.Size = New System.Drawing.Size(87, 21)
        Me.cboFedIDType.TabIndex = 15
        '
        'mskFedID
        '
        Appearance1.FontData.BoldAsString = "False"
        Me.mskFedID.Appearance = Appearance1
        Me.mskFedID.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskFedID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.mskFedID.InputMask = "999999999"
        Me.mskFedID.Location = New System.Drawing.Point(96, 107)
        Me.mskFedID.Name = "mskFedID"
        Me.mskFedID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskFedID.Size = New System.Drawing.Size(103, 20)
        Me.mskFedID.TabIndex = 13
        Me.mskFedID.Text = "UltraMaskedEdit2"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(53, 188)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(96, 185)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(398, 20)
        Me.txtEmail.TabIndex = 25
        '
        'mskFilerZip
        '
        Appearance2.FontData.BoldAsString = "False"
        Me.mskFilerZip.Appearance = Appearance2
        Me.mskFilerZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskFilerZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.mskFilerZip.InputMask = "99999-9999"
        Me.mskFilerZip.Location = New System.Drawing.Point(406, 81)
        Me.mskFilerZip.Name = "mskFilerZip"
        Me.mskFilerZip.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskFilerZip.Size = New System.Drawing.Size(87, 20)
        Me.mskFilerZip.TabIndex = 11
        Me.mskFilerZip.Text = "UltraMaskedEdit2"
        '
        'mskFax
        '
        Appearance3.FontData.BoldAsString = "False"
        Me.mskFax.Appearance = Appearance3
        Me.mskFax.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskFax.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.mskFax.InputMask = "(999) 999-9999"
        Me.mskFax.Location = New System.Drawing.Point(406, 159)
        Me.mskFax.Name = "mskFax"
        Me.mskFax.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskFax.Size = New System.Drawing.Size(87, 20)
        Me.mskFax.TabIndex = 23
        Me.mskFax.Text = "UltraMaskedEdit1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(373, 162)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Fax"
        '
        'mskPhone
        '
        Appearance4.FontData.BoldAsString = "False"
        Me.mskPhone.Appearance = Appearance4
        Me.mskPhone.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.mskPhone.InputMask = "(999) 999-9999"
        Me.mskPhone.Location = New System.Drawing.Point(269, 159)
        Me.mskPhone.Name = "mskPhone"
        Me.mskPhone.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskPhone.Size = New System.Drawing.Size(87, 20)
        Me.mskPhone.TabIndex = 21
        Me.mskPhone.Text = "UltraMaskedEdit1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(220, 162)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Phone"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(58, 162)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Title"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(96, 159)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(118, 20)
        Me.txtTitle.TabIndex = 19
        '
        'txtContactName
        '
        Me.txtContactName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactName.Location = New System.Drawing.Point(96, 133)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(397, 20)
        Me.txtContactName.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Contact Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(35, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Tax ID #"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(375, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Zip"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(270, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "State"
        '
        'cboFilerState
        '
        Me.cboFilerState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboFilerState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilerState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFilerState.FormattingEnabled = True
        Me.cboFilerState.Location = New System.Drawing.Point(313, 81)
        Me.cboFilerState.Name = "cboFilerState"
        Me.cboFilerState.Size = New System.Drawing.Size(56, 21)
        Me.cboFilerState.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(62, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "City"
        '
        'txtFilerCity
        '
        Me.txtFilerCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilerCity.Location = New System.Drawing.Point(96, 81)
        Me.txtFilerCity.Name = "txtFilerCity"
        Me.txtFilerCity.Size = New System.Drawing.Size(168, 20)
        Me.txtFilerCity.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(38, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Address"
        '
        'txtFilerAddress
        '
        Me.txtFilerAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilerAddress.Location = New System.Drawing.Point(96, 55)
        Me.txtFilerAddress.Name = "txtFilerAddress"
        Me.txtFilerAddress.Size = New System.Drawing.Size(398, 20)
        Me.txtFilerAddress.TabIndex = 5
        '
        'txtName2
        '
        Me.txtName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName2.Location = New System.Drawing.Point(96, 29)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(397, 20)
        Me.txtName2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(40, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name 2"
        '
        'txtName1
        '
        Me.txtName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName1.Location = New System.Drawing.Point(96, 3)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(397, 20)
        Me.txtName1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(42, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name 1"
        '
        'ToolStripFiler_
        '
        Me.ToolStripFiler_.Location = New System.Drawing.Point(2, 18)
        Me.ToolStripFiler_.Name = "ToolStripFiler_"
        Me.ToolStripFiler_.Size = New System.Drawing.Size(683, 25)
        Me.ToolStripFiler_.TabIndex = 1
        Me.ToolStripFiler_.Text = "ToolStrip1"
        '
        'ucFiler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.grpFiler)
        Me.Name = "ucFiler"
        Me.Size = New System.Drawing.Size(687, 258)
        CType(Me.grpFiler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFiler.ResumeLayout(False)
        Me.grpFiler.PerformLayout()
        Me.pnlFiler_.ResumeLayout(False)
        Me.pnlFiler_.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpFiler As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents pnlFiler_ As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents mskFilerZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents mskFax As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents mskPhone As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtContactName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cboFilerState As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFilerCity As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFilerAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mskFedID As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Public WithEvents cboFedIDType As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ToolStripFiler_ As System.Windows.Forms.ToolStrip

End Class
