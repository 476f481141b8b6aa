<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettlementAgent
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.grpMain_ = New System.Windows.Forms.GroupBox
        Me.cboDocsDefState = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtSignature = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtBlockCap = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtLotCap = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label194 = New System.Windows.Forms.Label
        Me.mskSettleAgentPhone = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtSettleZip = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtSettleState = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtSettleCity = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.txtSettleAdd1 = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.txtSettleAgentZip = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtSettleAgentState = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtSettleAgentCity = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtSettleAgentAdd1 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtSettleAgentTin = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtSettleAgentName = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtStaticDescription = New System.Windows.Forms.TextBox
        Me.grpMain_.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMain_
        '
        Me.grpMain_.Controls.Add(Me.txtStaticDescription)
        Me.grpMain_.Controls.Add(Me.cboDocsDefState)
        Me.grpMain_.Controls.Add(Me.Label14)
        Me.grpMain_.Controls.Add(Me.txtSignature)
        Me.grpMain_.Controls.Add(Me.Label3)
        Me.grpMain_.Controls.Add(Me.txtBlockCap)
        Me.grpMain_.Controls.Add(Me.Label2)
        Me.grpMain_.Controls.Add(Me.txtLotCap)
        Me.grpMain_.Controls.Add(Me.Label1)
        Me.grpMain_.Controls.Add(Me.Label194)
        Me.grpMain_.Controls.Add(Me.mskSettleAgentPhone)
        Me.grpMain_.Controls.Add(Me.GroupBox3)
        Me.grpMain_.Controls.Add(Me.txtSettleAgentZip)
        Me.grpMain_.Controls.Add(Me.Label19)
        Me.grpMain_.Controls.Add(Me.txtSettleAgentState)
        Me.grpMain_.Controls.Add(Me.Label20)
        Me.grpMain_.Controls.Add(Me.txtSettleAgentCity)
        Me.grpMain_.Controls.Add(Me.Label21)
        Me.grpMain_.Controls.Add(Me.txtSettleAgentAdd1)
        Me.grpMain_.Controls.Add(Me.Label22)
        Me.grpMain_.Controls.Add(Me.txtSettleAgentTin)
        Me.grpMain_.Controls.Add(Me.Label17)
        Me.grpMain_.Controls.Add(Me.txtSettleAgentName)
        Me.grpMain_.Controls.Add(Me.Label24)
        Me.grpMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpMain_.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMain_.Location = New System.Drawing.Point(0, 0)
        Me.grpMain_.Margin = New System.Windows.Forms.Padding(4)
        Me.grpMain_.Name = "grpMain_"
        Me.grpMain_.Padding = New System.Windows.Forms.Padding(4)
        Me.grpMain_.Size = New System.Drawing.Size(490, 333)
        Me.grpMain_.TabIndex = 8
        Me.grpMain_.TabStop = False
        Me.grpMain_.Text = "Settlement Agent"
        '
        'cboDocsDefState
        '
        Me.cboDocsDefState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDocsDefState.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.cboDocsDefState.FormattingEnabled = True
        Me.cboDocsDefState.Location = New System.Drawing.Point(181, 244)
        Me.cboDocsDefState.Name = "cboDocsDefState"
        Me.cboDocsDefState.Size = New System.Drawing.Size(291, 23)
        Me.cboDocsDefState.TabIndex = 24
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(14, 247)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(161, 15)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "RE Templates Default State"
        '
        'txtSignature
        '
        Me.txtSignature.BackColor = System.Drawing.Color.Blue
        Me.txtSignature.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSignature.ForeColor = System.Drawing.Color.White
        Me.txtSignature.Location = New System.Drawing.Point(139, 216)
        Me.txtSignature.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSignature.MaxLength = 33
        Me.txtSignature.Name = "txtSignature"
        Me.txtSignature.Size = New System.Drawing.Size(333, 21)
        Me.txtSignature.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 219)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 15)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Name for Signature"
        '
        'txtBlockCap
        '
        Me.txtBlockCap.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBlockCap.Location = New System.Drawing.Point(318, 187)
        Me.txtBlockCap.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBlockCap.MaxLength = 24
        Me.txtBlockCap.Name = "txtBlockCap"
        Me.txtBlockCap.Size = New System.Drawing.Size(154, 21)
        Me.txtBlockCap.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(230, 190)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 15)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Block Caption"
        '
        'txtLotCap
        '
        Me.txtLotCap.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLotCap.Location = New System.Drawing.Point(93, 187)
        Me.txtLotCap.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLotCap.MaxLength = 24
        Me.txtLotCap.Name = "txtLotCap"
        Me.txtLotCap.Size = New System.Drawing.Size(129, 21)
        Me.txtLotCap.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 190)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 15)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Lot Caption"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(304, 53)
        Me.Label194.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(43, 15)
        Me.Label194.TabIndex = 6
        Me.Label194.Text = "Phone"
        '
        'mskSettleAgentPhone
        '
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Me.mskSettleAgentPhone.Appearance = Appearance1
        Me.mskSettleAgentPhone.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.mskSettleAgentPhone.InputMask = "(###) ###-####"
        Me.mskSettleAgentPhone.Location = New System.Drawing.Point(354, 48)
        Me.mskSettleAgentPhone.Name = "mskSettleAgentPhone"
        Me.mskSettleAgentPhone.Size = New System.Drawing.Size(118, 21)
        Me.mskSettleAgentPhone.TabIndex = 7
        Me.mskSettleAgentPhone.Text = "UltraMaskedEdit1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtSettleZip)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.txtSettleState)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.txtSettleCity)
        Me.GroupBox3.Controls.Add(Me.Label97)
        Me.GroupBox3.Controls.Add(Me.txtSettleAdd1)
        Me.GroupBox3.Controls.Add(Me.Label98)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(7, 109)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(473, 75)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Place of Settlement"
        '
        'txtSettleZip
        '
        Me.txtSettleZip.BackColor = System.Drawing.Color.Blue
        Me.txtSettleZip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettleZip.ForeColor = System.Drawing.Color.White
        Me.txtSettleZip.Location = New System.Drawing.Point(390, 48)
        Me.txtSettleZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSettleZip.Name = "txtSettleZip"
        Me.txtSettleZip.Size = New System.Drawing.Size(75, 21)
        Me.txtSettleZip.TabIndex = 7
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(362, 51)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(24, 15)
        Me.Label36.TabIndex = 6
        Me.Label36.Text = "Zip"
        '
        'txtSettleState
        '
        Me.txtSettleState.BackColor = System.Drawing.Color.Blue
        Me.txtSettleState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettleState.ForeColor = System.Drawing.Color.White
        Me.txtSettleState.Location = New System.Drawing.Point(311, 48)
        Me.txtSettleState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSettleState.MaxLength = 2
        Me.txtSettleState.Name = "txtSettleState"
        Me.txtSettleState.Size = New System.Drawing.Size(40, 21)
        Me.txtSettleState.TabIndex = 5
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(271, 51)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(37, 15)
        Me.Label49.TabIndex = 4
        Me.Label49.Text = "State"
        '
        'txtSettleCity
        '
        Me.txtSettleCity.BackColor = System.Drawing.Color.Blue
        Me.txtSettleCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettleCity.ForeColor = System.Drawing.Color.White
        Me.txtSettleCity.Location = New System.Drawing.Point(64, 48)
        Me.txtSettleCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSettleCity.Name = "txtSettleCity"
        Me.txtSettleCity.Size = New System.Drawing.Size(199, 21)
        Me.txtSettleCity.TabIndex = 3
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(7, 51)
        Me.Label97.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(28, 15)
        Me.Label97.TabIndex = 2
        Me.Label97.Text = "City"
        '
        'txtSettleAdd1
        '
        Me.txtSettleAdd1.BackColor = System.Drawing.Color.Blue
        Me.txtSettleAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettleAdd1.ForeColor = System.Drawing.Color.White
        Me.txtSettleAdd1.Location = New System.Drawing.Point(64, 20)
        Me.txtSettleAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSettleAdd1.MaxLength = 33
        Me.txtSettleAdd1.Name = "txtSettleAdd1"
        Me.txtSettleAdd1.Size = New System.Drawing.Size(401, 21)
        Me.txtSettleAdd1.TabIndex = 1
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(7, 23)
        Me.Label98.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(55, 15)
        Me.Label98.TabIndex = 0
        Me.Label98.Text = "Address"
        '
        'txtSettleAgentZip
        '
        Me.txtSettleAgentZip.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettleAgentZip.Location = New System.Drawing.Point(397, 80)
        Me.txtSettleAgentZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSettleAgentZip.Name = "txtSettleAgentZip"
        Me.txtSettleAgentZip.Size = New System.Drawing.Size(75, 21)
        Me.txtSettleAgentZip.TabIndex = 13
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(369, 84)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(24, 15)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Zip"
        '
        'txtSettleAgentState
        '
        Me.txtSettleAgentState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettleAgentState.Location = New System.Drawing.Point(318, 80)
        Me.txtSettleAgentState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSettleAgentState.MaxLength = 2
        Me.txtSettleAgentState.Name = "txtSettleAgentState"
        Me.txtSettleAgentState.Size = New System.Drawing.Size(40, 21)
        Me.txtSettleAgentState.TabIndex = 11
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(278, 84)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 15)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "State"
        '
        'txtSettleAgentCity
        '
        Me.txtSettleAgentCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettleAgentCity.Location = New System.Drawing.Point(71, 80)
        Me.txtSettleAgentCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSettleAgentCity.Name = "txtSettleAgentCity"
        Me.txtSettleAgentCity.Size = New System.Drawing.Size(199, 21)
        Me.txtSettleAgentCity.TabIndex = 9
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(14, 80)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 15)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "City"
        '
        'txtSettleAgentAdd1
        '
        Me.txtSettleAgentAdd1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettleAgentAdd1.Location = New System.Drawing.Point(71, 50)
        Me.txtSettleAgentAdd1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSettleAgentAdd1.MaxLength = 33
        Me.txtSettleAgentAdd1.Name = "txtSettleAgentAdd1"
        Me.txtSettleAgentAdd1.Size = New System.Drawing.Size(203, 21)
        Me.txtSettleAgentAdd1.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 53)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 15)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Address"
        '
        'txtSettleAgentTin
        '
        Me.txtSettleAgentTin.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettleAgentTin.Location = New System.Drawing.Point(354, 20)
        Me.txtSettleAgentTin.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSettleAgentTin.MaxLength = 11
        Me.txtSettleAgentTin.Name = "txtSettleAgentTin"
        Me.txtSettleAgentTin.Size = New System.Drawing.Size(118, 21)
        Me.txtSettleAgentTin.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(321, 23)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 15)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "TIN"
        '
        'txtSettleAgentName
        '
        Me.txtSettleAgentName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettleAgentName.Location = New System.Drawing.Point(71, 20)
        Me.txtSettleAgentName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSettleAgentName.MaxLength = 33
        Me.txtSettleAgentName.Name = "txtSettleAgentName"
        Me.txtSettleAgentName.Size = New System.Drawing.Size(233, 21)
        Me.txtSettleAgentName.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(14, 23)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 15)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Name"
        '
        'txtStaticDescription
        '
        Me.txtStaticDescription.BackColor = System.Drawing.SystemColors.Info
        Me.txtStaticDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStaticDescription.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtStaticDescription.ForeColor = System.Drawing.Color.Blue
        Me.txtStaticDescription.Location = New System.Drawing.Point(4, 291)
        Me.txtStaticDescription.Multiline = True
        Me.txtStaticDescription.Name = "txtStaticDescription"
        Me.txtStaticDescription.ReadOnly = True
        Me.txtStaticDescription.Size = New System.Drawing.Size(482, 38)
        Me.txtStaticDescription.TabIndex = 33
        Me.txtStaticDescription.TabStop = False
        Me.txtStaticDescription.Text = "Default information for settlement agents. New case files will be initially popu" & _
            "lated with entered data."
        '
        'SettlementAgent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.grpMain_)
        Me.Name = "SettlementAgent"
        Me.Size = New System.Drawing.Size(490, 333)
        Me.grpMain_.ResumeLayout(False)
        Me.grpMain_.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpMain_ As System.Windows.Forms.GroupBox
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents mskSettleAgentPhone As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSettleZip As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtSettleState As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtSettleCity As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAgentZip As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAgentState As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAgentCity As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAgentAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAgentTin As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtSettleAgentName As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtLotCap As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBlockCap As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSignature As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboDocsDefState As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtStaticDescription As System.Windows.Forms.TextBox

End Class
