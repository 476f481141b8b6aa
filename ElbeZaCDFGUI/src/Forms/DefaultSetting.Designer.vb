Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefaultSetting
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
        Me.grpFirmInfo = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPrepZip = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboPrepState = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPrepCity = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPrepAddress = New System.Windows.Forms.TextBox
        Me.lblPreparer = New System.Windows.Forms.Label
        Me.txtPreparer = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboTaxYear = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboFillingState = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFileLocation = New System.Windows.Forms.TextBox
        Me.btnFileLoc = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboSync = New System.Windows.Forms.ComboBox
        CType(Me.grpFirmInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFirmInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpFirmInfo
        '
        Me.grpFirmInfo.Controls.Add(Me.Label4)
        Me.grpFirmInfo.Controls.Add(Me.txtPrepZip)
        Me.grpFirmInfo.Controls.Add(Me.Label3)
        Me.grpFirmInfo.Controls.Add(Me.cboPrepState)
        Me.grpFirmInfo.Controls.Add(Me.Label2)
        Me.grpFirmInfo.Controls.Add(Me.txtPrepCity)
        Me.grpFirmInfo.Controls.Add(Me.Label1)
        Me.grpFirmInfo.Controls.Add(Me.txtPrepAddress)
        Me.grpFirmInfo.Controls.Add(Me.lblPreparer)
        Me.grpFirmInfo.Controls.Add(Me.txtPreparer)
        Appearance1.FontData.BoldAsString = "True"
        Me.grpFirmInfo.HeaderAppearance = Appearance1
        Me.grpFirmInfo.Location = New System.Drawing.Point(0, 0)
        Me.grpFirmInfo.Name = "grpFirmInfo"
        Me.grpFirmInfo.Size = New System.Drawing.Size(442, 100)
        Me.grpFirmInfo.TabIndex = 5
        Me.grpFirmInfo.Text = "Firm Information"
        Me.grpFirmInfo.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(340, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Zip"
        '
        'txtPrepZip
        '
        Me.txtPrepZip.Location = New System.Drawing.Point(371, 73)
        Me.txtPrepZip.Name = "txtPrepZip"
        Me.txtPrepZip.Size = New System.Drawing.Size(63, 20)
        Me.txtPrepZip.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(235, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "State"
        '
        'cboPrepState
        '
        Me.cboPrepState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPrepState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrepState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrepState.FormattingEnabled = True
        Me.cboPrepState.Location = New System.Drawing.Point(278, 73)
        Me.cboPrepState.Name = "cboPrepState"
        Me.cboPrepState.Size = New System.Drawing.Size(56, 21)
        Me.cboPrepState.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(46, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "City"
        '
        'txtPrepCity
        '
        Me.txtPrepCity.Location = New System.Drawing.Point(80, 73)
        Me.txtPrepCity.Name = "txtPrepCity"
        Me.txtPrepCity.Size = New System.Drawing.Size(149, 20)
        Me.txtPrepCity.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Address"
        '
        'txtPrepAddress
        '
        Me.txtPrepAddress.Location = New System.Drawing.Point(80, 47)
        Me.txtPrepAddress.Name = "txtPrepAddress"
        Me.txtPrepAddress.Size = New System.Drawing.Size(354, 20)
        Me.txtPrepAddress.TabIndex = 8
        '
        'lblPreparer
        '
        Me.lblPreparer.AutoSize = True
        Me.lblPreparer.BackColor = System.Drawing.Color.Transparent
        Me.lblPreparer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreparer.Location = New System.Drawing.Point(5, 24)
        Me.lblPreparer.Name = "lblPreparer"
        Me.lblPreparer.Size = New System.Drawing.Size(69, 13)
        Me.lblPreparer.TabIndex = 7
        Me.lblPreparer.Text = "Preparer(s)"
        '
        'txtPreparer
        '
        Me.txtPreparer.Location = New System.Drawing.Point(80, 21)
        Me.txtPreparer.Name = "txtPreparer"
        Me.txtPreparer.Size = New System.Drawing.Size(354, 20)
        Me.txtPreparer.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 191)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Default Tax Year"
        Me.Label5.Visible = False
        '
        'cboTaxYear
        '
        Me.cboTaxYear.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTaxYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTaxYear.FormattingEnabled = True
        Me.cboTaxYear.Location = New System.Drawing.Point(114, 188)
        Me.cboTaxYear.Name = "cboTaxYear"
        Me.cboTaxYear.Size = New System.Drawing.Size(115, 21)
        Me.cboTaxYear.TabIndex = 14
        Me.cboTaxYear.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Default Filling State"
        '
        'cboFillingState
        '
        Me.cboFillingState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboFillingState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFillingState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFillingState.FormattingEnabled = True
        Me.cboFillingState.Location = New System.Drawing.Point(136, 106)
        Me.cboFillingState.Name = "cboFillingState"
        Me.cboFillingState.Size = New System.Drawing.Size(63, 21)
        Me.cboFillingState.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Default File Location"
        '
        'txtFileLocation
        '
        Me.txtFileLocation.BackColor = System.Drawing.Color.White
        Me.txtFileLocation.Location = New System.Drawing.Point(136, 133)
        Me.txtFileLocation.Name = "txtFileLocation"
        Me.txtFileLocation.Size = New System.Drawing.Size(266, 20)
        Me.txtFileLocation.TabIndex = 18
        '
        'btnFileLoc
        '
        Me.btnFileLoc.Location = New System.Drawing.Point(403, 131)
        Me.btnFileLoc.Name = "btnFileLoc"
        Me.btnFileLoc.Size = New System.Drawing.Size(31, 23)
        Me.btnFileLoc.TabIndex = 20
        Me.btnFileLoc.Text = "..."
        Me.btnFileLoc.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(371, 188)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(63, 23)
        Me.btnClose.TabIndex = 21
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(302, 188)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(63, 23)
        Me.btnSave.TabIndex = 22
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 162)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(304, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Sync Divorce Financials Data with NJ's CIS Program"
        '
        'cboSync
        '
        Me.cboSync.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSync.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSync.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSync.FormattingEnabled = True
        Me.cboSync.Location = New System.Drawing.Point(315, 159)
        Me.cboSync.Name = "cboSync"
        Me.cboSync.Size = New System.Drawing.Size(119, 21)
        Me.cboSync.TabIndex = 23
        '
        'DefaultSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(438, 213)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboSync)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnFileLoc)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtFileLocation)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboFillingState)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboTaxYear)
        Me.Controls.Add(Me.grpFirmInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DefaultSetting"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Default Settings"
        CType(Me.grpFirmInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFirmInfo.ResumeLayout(False)
        Me.grpFirmInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpFirmInfo As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtPreparer As System.Windows.Forms.TextBox
    Friend WithEvents lblPreparer As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPrepAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPrepCity As System.Windows.Forms.TextBox
    Public WithEvents cboPrepState As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPrepZip As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents cboTaxYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cboFillingState As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnFileLoc As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents cboSync As System.Windows.Forms.ComboBox
End Class
End Namespace
