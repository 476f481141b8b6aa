<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IEGeneralInfo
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
        Me.grpHouseholdInfo = New System.Windows.Forms.GroupBox
        Me.pnlHouseholdInfo = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.grpDetails = New System.Windows.Forms.GroupBox
        Me.dtpStatementDate = New System.Windows.Forms.DateTimePicker
        Me.lblDate = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboStatementsFor = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pnlHouseholdInfo1 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label194 = New System.Windows.Forms.Label
        Me.txtSourceOfFound = New System.Windows.Forms.TextBox
        Me.ucAttFeesPaid = New ElbeZa.SupportAZ.AmountCtl.ucAmount
        Me.FinBasicInfo_SourceOfFound_EN = New System.Windows.Forms.Button
        Me.FinBasicInfo_AttFee_EN = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkPrintEndNotes = New System.Windows.Forms.CheckBox
        Me.grpHouseholdInfo.SuspendLayout()
        Me.grpDetails.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpHouseholdInfo
        '
        Me.grpHouseholdInfo.Controls.Add(Me.pnlHouseholdInfo)
        Me.grpHouseholdInfo.Controls.Add(Me.Label3)
        Me.grpHouseholdInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHouseholdInfo.Location = New System.Drawing.Point(1, 112)
        Me.grpHouseholdInfo.Name = "grpHouseholdInfo"
        Me.grpHouseholdInfo.Size = New System.Drawing.Size(778, 206)
        Me.grpHouseholdInfo.TabIndex = 2
        Me.grpHouseholdInfo.TabStop = False
        Me.grpHouseholdInfo.Text = "Household Info"
        '
        'pnlHouseholdInfo
        '
        Me.pnlHouseholdInfo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlHouseholdInfo.Location = New System.Drawing.Point(10, 43)
        Me.pnlHouseholdInfo.Name = "pnlHouseholdInfo"
        Me.pnlHouseholdInfo.Size = New System.Drawing.Size(758, 152)
        Me.pnlHouseholdInfo.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(7, 20)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(517, 21)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Information for each individual and their monthly income who lives in your househ" & _
            "old:"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(2, 639)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(360, 15)
        Me.lblNotes.TabIndex = 2
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Finances) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(1, 658)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(775, 78)
        Me.txtNotes.TabIndex = 5
        '
        'grpDetails
        '
        Me.grpDetails.Controls.Add(Me.chkPrintEndNotes)
        Me.grpDetails.Controls.Add(Me.dtpStatementDate)
        Me.grpDetails.Controls.Add(Me.lblDate)
        Me.grpDetails.Controls.Add(Me.Label2)
        Me.grpDetails.Controls.Add(Me.cboStatementsFor)
        Me.grpDetails.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetails.Location = New System.Drawing.Point(1, 21)
        Me.grpDetails.Name = "grpDetails"
        Me.grpDetails.Size = New System.Drawing.Size(778, 84)
        Me.grpDetails.TabIndex = 1
        Me.grpDetails.TabStop = False
        '
        'dtpStatementDate
        '
        Me.dtpStatementDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpStatementDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStatementDate.Location = New System.Drawing.Point(185, 46)
        Me.dtpStatementDate.Name = "dtpStatementDate"
        Me.dtpStatementDate.ShowCheckBox = True
        Me.dtpStatementDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpStatementDate.TabIndex = 1
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(16, 47)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(95, 15)
        Me.lblDate.TabIndex = 2
        Me.lblDate.Text = "Statement Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Information Entered is for:"
        '
        'cboStatementsFor
        '
        Me.cboStatementsFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatementsFor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStatementsFor.FormattingEnabled = True
        Me.cboStatementsFor.Location = New System.Drawing.Point(185, 16)
        Me.cboStatementsFor.Name = "cboStatementsFor"
        Me.cboStatementsFor.Size = New System.Drawing.Size(156, 23)
        Me.cboStatementsFor.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(776, 21)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Prior to entering data in ""Financials"" sections, ensure to complete ""Case Info"" s" & _
            "ections."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlHouseholdInfo1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(1, 328)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(778, 207)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Household Info"
        '
        'pnlHouseholdInfo1
        '
        Me.pnlHouseholdInfo1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlHouseholdInfo1.Location = New System.Drawing.Point(10, 43)
        Me.pnlHouseholdInfo1.Name = "pnlHouseholdInfo1"
        Me.pnlHouseholdInfo1.Size = New System.Drawing.Size(758, 152)
        Me.pnlHouseholdInfo1.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(7, 20)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(291, 21)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Your support contribution for other person(s)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label194)
        Me.GroupBox2.Controls.Add(Me.txtSourceOfFound)
        Me.GroupBox2.Controls.Add(Me.ucAttFeesPaid)
        Me.GroupBox2.Controls.Add(Me.FinBasicInfo_SourceOfFound_EN)
        Me.GroupBox2.Controls.Add(Me.FinBasicInfo_AttFee_EN)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(1, 540)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(778, 90)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Misc"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(19, 58)
        Me.Label194.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(100, 15)
        Me.Label194.TabIndex = 15
        Me.Label194.Text = "Source of funds "
        '
        'txtSourceOfFound
        '
        Me.txtSourceOfFound.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSourceOfFound.Location = New System.Drawing.Point(151, 55)
        Me.txtSourceOfFound.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSourceOfFound.MaxLength = 50
        Me.txtSourceOfFound.Name = "txtSourceOfFound"
        Me.txtSourceOfFound.Size = New System.Drawing.Size(427, 21)
        Me.txtSourceOfFound.TabIndex = 1
        '
        'ucAttFeesPaid
        '
        Me.ucAttFeesPaid.BackColor = System.Drawing.Color.Transparent
        Me.ucAttFeesPaid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucAttFeesPaid.Location = New System.Drawing.Point(256, 15)
        Me.ucAttFeesPaid.Name = "ucAttFeesPaid"
        Me.ucAttFeesPaid.ShowCalc = True
        Me.ucAttFeesPaid.ShowHelp = True
        Me.ucAttFeesPaid.Size = New System.Drawing.Size(117, 32)
        Me.ucAttFeesPaid.TabIndex = 0
        '
        'FinBasicInfo_SourceOfFound_EN
        '
        Me.FinBasicInfo_SourceOfFound_EN.Location = New System.Drawing.Point(122, 55)
        Me.FinBasicInfo_SourceOfFound_EN.Name = "FinBasicInfo_SourceOfFound_EN"
        Me.FinBasicInfo_SourceOfFound_EN.Size = New System.Drawing.Size(20, 21)
        Me.FinBasicInfo_SourceOfFound_EN.TabIndex = 5
        Me.FinBasicInfo_SourceOfFound_EN.TabStop = False
        Me.FinBasicInfo_SourceOfFound_EN.UseVisualStyleBackColor = True
        '
        'FinBasicInfo_AttFee_EN
        '
        Me.FinBasicInfo_AttFee_EN.Location = New System.Drawing.Point(227, 21)
        Me.FinBasicInfo_AttFee_EN.Name = "FinBasicInfo_AttFee_EN"
        Me.FinBasicInfo_AttFee_EN.Size = New System.Drawing.Size(20, 21)
        Me.FinBasicInfo_AttFee_EN.TabIndex = 5
        Me.FinBasicInfo_AttFee_EN.TabStop = False
        Me.FinBasicInfo_AttFee_EN.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 24)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(201, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Attorney’s Fees Paid in this matter"
        '
        'chkPrintEndNotes
        '
        Me.chkPrintEndNotes.AutoSize = True
        Me.chkPrintEndNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintEndNotes.Location = New System.Drawing.Point(663, 16)
        Me.chkPrintEndNotes.Name = "chkPrintEndNotes"
        Me.chkPrintEndNotes.Size = New System.Drawing.Size(109, 19)
        Me.chkPrintEndNotes.TabIndex = 20
        Me.chkPrintEndNotes.Text = "Print Endnotes"
        Me.chkPrintEndNotes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkPrintEndNotes.UseVisualStyleBackColor = True
        '
        'IEGeneralInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpDetails)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpHouseholdInfo)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "IEGeneralInfo"
        Me.Size = New System.Drawing.Size(780, 755)
        Me.grpHouseholdInfo.ResumeLayout(False)
        Me.grpDetails.ResumeLayout(False)
        Me.grpDetails.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpHouseholdInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents grpDetails As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboStatementsFor As System.Windows.Forms.ComboBox
    Friend WithEvents dtpStatementDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlHouseholdInfo As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlHouseholdInfo1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ucAttFeesPaid As ElbeZa.SupportAZ.AmountCtl.ucAmount
    Friend WithEvents FinBasicInfo_AttFee_EN As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents txtSourceOfFound As System.Windows.Forms.TextBox
    Friend WithEvents FinBasicInfo_SourceOfFound_EN As System.Windows.Forms.Button
    Friend WithEvents chkPrintEndNotes As System.Windows.Forms.CheckBox

End Class
