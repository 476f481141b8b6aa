Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PartF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PartF))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtF_Statement = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtG_Description = New System.Windows.Forms.TextBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.optG2_Yes = New System.Windows.Forms.RadioButton
        Me.optG2_No = New System.Windows.Forms.RadioButton
        Me.optG2_NA = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.G_W2_EN = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.G_RecentPayStubs_EN = New System.Windows.Forms.Button
        Me.optG3_NA = New System.Windows.Forms.RadioButton
        Me.optG3_Yes = New System.Windows.Forms.RadioButton
        Me.optG3_No = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.G_Bonus_EN = New System.Windows.Forms.Button
        Me.optG4_NA = New System.Windows.Forms.RadioButton
        Me.optG4_Yes = New System.Windows.Forms.RadioButton
        Me.optG4_No = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.G_CorpBenefit_EN = New System.Windows.Forms.Button
        Me.optG5_NA = New System.Windows.Forms.RadioButton
        Me.optG5_Yes = New System.Windows.Forms.RadioButton
        Me.optG5_No = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.G_InsCov_EN = New System.Windows.Forms.Button
        Me.optG6_NA = New System.Windows.Forms.RadioButton
        Me.optG6_Yes = New System.Windows.Forms.RadioButton
        Me.optG6_No = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.G_FamilyActions_EN = New System.Windows.Forms.Button
        Me.optG7_NA = New System.Windows.Forms.RadioButton
        Me.optG7_Yes = New System.Windows.Forms.RadioButton
        Me.optG7_No = New System.Windows.Forms.RadioButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.G_WageExecution_EN = New System.Windows.Forms.Button
        Me.optG8_NA = New System.Windows.Forms.RadioButton
        Me.optG8_Yes = New System.Windows.Forms.RadioButton
        Me.optG8_No = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.G_PaymentSchedule_EN = New System.Windows.Forms.Button
        Me.optG9_NA = New System.Windows.Forms.RadioButton
        Me.optG9_Yes = New System.Windows.Forms.RadioButton
        Me.optG9_No = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.G_Agreement_EN = New System.Windows.Forms.Button
        Me.optG10_NA = New System.Windows.Forms.RadioButton
        Me.optG10_Yes = New System.Windows.Forms.RadioButton
        Me.optG10_No = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.G_App9H_EN = New System.Windows.Forms.Button
        Me.optG11_NA = New System.Windows.Forms.RadioButton
        Me.optG11_Yes = New System.Windows.Forms.RadioButton
        Me.optG11_No = New System.Windows.Forms.RadioButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.G_FedStTaxReturn_EN = New System.Windows.Forms.Button
        Me.optG1_NA = New System.Windows.Forms.RadioButton
        Me.optG1_Yes = New System.Windows.Forms.RadioButton
        Me.optG1_No = New System.Windows.Forms.RadioButton
        Me.Label17 = New System.Windows.Forms.Label
        Me.chkPrintEndNotes = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(274, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = " PART F -- STATEMENT OF SPECIAL PROBLEMS "
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 25)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(776, 39)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'txtF_Statement
        '
        Me.txtF_Statement.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtF_Statement.Location = New System.Drawing.Point(7, 62)
        Me.txtF_Statement.Multiline = True
        Me.txtF_Statement.Name = "txtF_Statement"
        Me.txtF_Statement.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtF_Statement.Size = New System.Drawing.Size(773, 105)
        Me.txtF_Statement.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 178)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(210, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "PART G -- REQUIRED ATTACHMENTS"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(132, 197)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(420, 15)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "CHECK IF YOU HAVE ATTACHED THE FOLLOWING REQUIRED DOCUMENTS:"
        '
        'txtG_Description
        '
        Me.txtG_Description.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG_Description.Location = New System.Drawing.Point(9, 28)
        Me.txtG_Description.Multiline = True
        Me.txtG_Description.Name = "txtG_Description"
        Me.txtG_Description.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtG_Description.Size = New System.Drawing.Size(761, 118)
        Me.txtG_Description.TabIndex = 4
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(6, 768)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(328, 15)
        Me.lblNotes.TabIndex = 16
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with CIS) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(7, 787)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(763, 78)
        Me.txtNotes.TabIndex = 17
        '
        'optG2_Yes
        '
        Me.optG2_Yes.AutoSize = True
        Me.optG2_Yes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG2_Yes.Location = New System.Drawing.Point(633, 6)
        Me.optG2_Yes.Name = "optG2_Yes"
        Me.optG2_Yes.Size = New System.Drawing.Size(46, 19)
        Me.optG2_Yes.TabIndex = 1
        Me.optG2_Yes.TabStop = True
        Me.optG2_Yes.Text = "Yes"
        Me.optG2_Yes.UseVisualStyleBackColor = True
        '
        'optG2_No
        '
        Me.optG2_No.AutoSize = True
        Me.optG2_No.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG2_No.Location = New System.Drawing.Point(685, 6)
        Me.optG2_No.Name = "optG2_No"
        Me.optG2_No.Size = New System.Drawing.Size(40, 19)
        Me.optG2_No.TabIndex = 2
        Me.optG2_No.TabStop = True
        Me.optG2_No.Text = "No"
        Me.optG2_No.UseVisualStyleBackColor = True
        '
        'optG2_NA
        '
        Me.optG2_NA.AutoSize = True
        Me.optG2_NA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG2_NA.Location = New System.Drawing.Point(731, 6)
        Me.optG2_NA.Name = "optG2_NA"
        Me.optG2_NA.Size = New System.Drawing.Size(44, 19)
        Me.optG2_NA.TabIndex = 3
        Me.optG2_NA.TabStop = True
        Me.optG2_NA.Text = "N/A"
        Me.optG2_NA.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.G_W2_EN)
        Me.Panel1.Controls.Add(Me.optG2_NA)
        Me.Panel1.Controls.Add(Me.optG2_Yes)
        Me.Panel1.Controls.Add(Me.optG2_No)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(0, 270)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(780, 31)
        Me.Panel1.TabIndex = 6
        '
        'G_W2_EN
        '
        Me.G_W2_EN.Location = New System.Drawing.Point(607, 4)
        Me.G_W2_EN.Name = "G_W2_EN"
        Me.G_W2_EN.Size = New System.Drawing.Size(20, 21)
        Me.G_W2_EN.TabIndex = 167
        Me.G_W2_EN.TabStop = False
        Me.G_W2_EN.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 8)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(562, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "2. Your last calendar year's W-2 statements and 1099's. K-1 statement."
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.G_RecentPayStubs_EN)
        Me.Panel2.Controls.Add(Me.optG3_NA)
        Me.Panel2.Controls.Add(Me.optG3_Yes)
        Me.Panel2.Controls.Add(Me.optG3_No)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(0, 304)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(780, 31)
        Me.Panel2.TabIndex = 7
        '
        'G_RecentPayStubs_EN
        '
        Me.G_RecentPayStubs_EN.Location = New System.Drawing.Point(607, 4)
        Me.G_RecentPayStubs_EN.Name = "G_RecentPayStubs_EN"
        Me.G_RecentPayStubs_EN.Size = New System.Drawing.Size(20, 21)
        Me.G_RecentPayStubs_EN.TabIndex = 167
        Me.G_RecentPayStubs_EN.TabStop = False
        Me.G_RecentPayStubs_EN.UseVisualStyleBackColor = True
        '
        'optG3_NA
        '
        Me.optG3_NA.AutoSize = True
        Me.optG3_NA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG3_NA.Location = New System.Drawing.Point(731, 6)
        Me.optG3_NA.Name = "optG3_NA"
        Me.optG3_NA.Size = New System.Drawing.Size(44, 19)
        Me.optG3_NA.TabIndex = 3
        Me.optG3_NA.TabStop = True
        Me.optG3_NA.Text = "N/A"
        Me.optG3_NA.UseVisualStyleBackColor = True
        '
        'optG3_Yes
        '
        Me.optG3_Yes.AutoSize = True
        Me.optG3_Yes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG3_Yes.Location = New System.Drawing.Point(633, 6)
        Me.optG3_Yes.Name = "optG3_Yes"
        Me.optG3_Yes.Size = New System.Drawing.Size(46, 19)
        Me.optG3_Yes.TabIndex = 1
        Me.optG3_Yes.TabStop = True
        Me.optG3_Yes.Text = "Yes"
        Me.optG3_Yes.UseVisualStyleBackColor = True
        '
        'optG3_No
        '
        Me.optG3_No.AutoSize = True
        Me.optG3_No.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG3_No.Location = New System.Drawing.Point(685, 6)
        Me.optG3_No.Name = "optG3_No"
        Me.optG3_No.Size = New System.Drawing.Size(40, 19)
        Me.optG3_No.TabIndex = 2
        Me.optG3_No.TabStop = True
        Me.optG3_No.Text = "No"
        Me.optG3_No.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 8)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(610, 17)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "3. Your three most recent pay stubs."
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.G_Bonus_EN)
        Me.Panel3.Controls.Add(Me.optG4_NA)
        Me.Panel3.Controls.Add(Me.optG4_Yes)
        Me.Panel3.Controls.Add(Me.optG4_No)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Location = New System.Drawing.Point(0, 338)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(780, 43)
        Me.Panel3.TabIndex = 8
        '
        'G_Bonus_EN
        '
        Me.G_Bonus_EN.Location = New System.Drawing.Point(607, 6)
        Me.G_Bonus_EN.Name = "G_Bonus_EN"
        Me.G_Bonus_EN.Size = New System.Drawing.Size(20, 21)
        Me.G_Bonus_EN.TabIndex = 167
        Me.G_Bonus_EN.TabStop = False
        Me.G_Bonus_EN.UseVisualStyleBackColor = True
        '
        'optG4_NA
        '
        Me.optG4_NA.AutoSize = True
        Me.optG4_NA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG4_NA.Location = New System.Drawing.Point(731, 6)
        Me.optG4_NA.Name = "optG4_NA"
        Me.optG4_NA.Size = New System.Drawing.Size(44, 19)
        Me.optG4_NA.TabIndex = 3
        Me.optG4_NA.TabStop = True
        Me.optG4_NA.Text = "N/A"
        Me.optG4_NA.UseVisualStyleBackColor = True
        '
        'optG4_Yes
        '
        Me.optG4_Yes.AutoSize = True
        Me.optG4_Yes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG4_Yes.Location = New System.Drawing.Point(633, 6)
        Me.optG4_Yes.Name = "optG4_Yes"
        Me.optG4_Yes.Size = New System.Drawing.Size(46, 19)
        Me.optG4_Yes.TabIndex = 1
        Me.optG4_Yes.TabStop = True
        Me.optG4_Yes.Text = "Yes"
        Me.optG4_Yes.UseVisualStyleBackColor = True
        '
        'optG4_No
        '
        Me.optG4_No.AutoSize = True
        Me.optG4_No.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG4_No.Location = New System.Drawing.Point(685, 6)
        Me.optG4_No.Name = "optG4_No"
        Me.optG4_No.Size = New System.Drawing.Size(40, 19)
        Me.optG4_No.TabIndex = 2
        Me.optG4_No.TabStop = True
        Me.optG4_No.Text = "No"
        Me.optG4_No.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 8)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(622, 30)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "4. Bonus information including, but not limited to percentage overrides, timing of payments, etc.; the last               three statements of such bonuses, commissions, etc.(Part C)"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.G_CorpBenefit_EN)
        Me.Panel4.Controls.Add(Me.optG5_NA)
        Me.Panel4.Controls.Add(Me.optG5_Yes)
        Me.Panel4.Controls.Add(Me.optG5_No)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Location = New System.Drawing.Point(0, 384)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(780, 43)
        Me.Panel4.TabIndex = 9
        '
        'G_CorpBenefit_EN
        '
        Me.G_CorpBenefit_EN.Location = New System.Drawing.Point(607, 4)
        Me.G_CorpBenefit_EN.Name = "G_CorpBenefit_EN"
        Me.G_CorpBenefit_EN.Size = New System.Drawing.Size(20, 21)
        Me.G_CorpBenefit_EN.TabIndex = 167
        Me.G_CorpBenefit_EN.TabStop = False
        Me.G_CorpBenefit_EN.UseVisualStyleBackColor = True
        '
        'optG5_NA
        '
        Me.optG5_NA.AutoSize = True
        Me.optG5_NA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG5_NA.Location = New System.Drawing.Point(731, 6)
        Me.optG5_NA.Name = "optG5_NA"
        Me.optG5_NA.Size = New System.Drawing.Size(44, 19)
        Me.optG5_NA.TabIndex = 3
        Me.optG5_NA.TabStop = True
        Me.optG5_NA.Text = "N/A"
        Me.optG5_NA.UseVisualStyleBackColor = True
        '
        'optG5_Yes
        '
        Me.optG5_Yes.AutoSize = True
        Me.optG5_Yes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG5_Yes.Location = New System.Drawing.Point(633, 6)
        Me.optG5_Yes.Name = "optG5_Yes"
        Me.optG5_Yes.Size = New System.Drawing.Size(46, 19)
        Me.optG5_Yes.TabIndex = 1
        Me.optG5_Yes.TabStop = True
        Me.optG5_Yes.Text = "Yes"
        Me.optG5_Yes.UseVisualStyleBackColor = True
        '
        'optG5_No
        '
        Me.optG5_No.AutoSize = True
        Me.optG5_No.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG5_No.Location = New System.Drawing.Point(685, 6)
        Me.optG5_No.Name = "optG5_No"
        Me.optG5_No.Size = New System.Drawing.Size(40, 19)
        Me.optG5_No.TabIndex = 2
        Me.optG5_No.TabStop = True
        Me.optG5_No.Text = "No"
        Me.optG5_No.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 8)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(622, 30)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = resources.GetString("Label9.Text")
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.G_InsCov_EN)
        Me.Panel5.Controls.Add(Me.optG6_NA)
        Me.Panel5.Controls.Add(Me.optG6_Yes)
        Me.Panel5.Controls.Add(Me.optG6_No)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Location = New System.Drawing.Point(0, 430)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(780, 31)
        Me.Panel5.TabIndex = 10
        '
        'G_InsCov_EN
        '
        Me.G_InsCov_EN.Location = New System.Drawing.Point(607, 3)
        Me.G_InsCov_EN.Name = "G_InsCov_EN"
        Me.G_InsCov_EN.Size = New System.Drawing.Size(20, 21)
        Me.G_InsCov_EN.TabIndex = 167
        Me.G_InsCov_EN.TabStop = False
        Me.G_InsCov_EN.UseVisualStyleBackColor = True
        '
        'optG6_NA
        '
        Me.optG6_NA.AutoSize = True
        Me.optG6_NA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG6_NA.Location = New System.Drawing.Point(731, 6)
        Me.optG6_NA.Name = "optG6_NA"
        Me.optG6_NA.Size = New System.Drawing.Size(44, 19)
        Me.optG6_NA.TabIndex = 3
        Me.optG6_NA.TabStop = True
        Me.optG6_NA.Text = "N/A"
        Me.optG6_NA.UseVisualStyleBackColor = True
        '
        'optG6_Yes
        '
        Me.optG6_Yes.AutoSize = True
        Me.optG6_Yes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG6_Yes.Location = New System.Drawing.Point(633, 6)
        Me.optG6_Yes.Name = "optG6_Yes"
        Me.optG6_Yes.Size = New System.Drawing.Size(46, 19)
        Me.optG6_Yes.TabIndex = 1
        Me.optG6_Yes.TabStop = True
        Me.optG6_Yes.Text = "Yes"
        Me.optG6_Yes.UseVisualStyleBackColor = True
        '
        'optG6_No
        '
        Me.optG6_No.AutoSize = True
        Me.optG6_No.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG6_No.Location = New System.Drawing.Point(685, 6)
        Me.optG6_No.Name = "optG6_No"
        Me.optG6_No.Size = New System.Drawing.Size(40, 19)
        Me.optG6_No.TabIndex = 2
        Me.optG6_No.TabStop = True
        Me.optG6_No.Text = "No"
        Me.optG6_No.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 8)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(610, 17)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "6. Affidavit of Insurance Coverage as required by Court Rule 5:4-2(f) (Part B-3)"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.G_FamilyActions_EN)
        Me.Panel6.Controls.Add(Me.optG7_NA)
        Me.Panel6.Controls.Add(Me.optG7_Yes)
        Me.Panel6.Controls.Add(Me.optG7_No)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Location = New System.Drawing.Point(0, 464)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(780, 43)
        Me.Panel6.TabIndex = 11
        '
        'G_FamilyActions_EN
        '
        Me.G_FamilyActions_EN.Location = New System.Drawing.Point(607, 3)
        Me.G_FamilyActions_EN.Name = "G_FamilyActions_EN"
        Me.G_FamilyActions_EN.Size = New System.Drawing.Size(20, 21)
        Me.G_FamilyActions_EN.TabIndex = 167
        Me.G_FamilyActions_EN.TabStop = False
        Me.G_FamilyActions_EN.UseVisualStyleBackColor = True
        '
        'optG7_NA
        '
        Me.optG7_NA.AutoSize = True
        Me.optG7_NA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG7_NA.Location = New System.Drawing.Point(731, 6)
        Me.optG7_NA.Name = "optG7_NA"
        Me.optG7_NA.Size = New System.Drawing.Size(44, 19)
        Me.optG7_NA.TabIndex = 3
        Me.optG7_NA.TabStop = True
        Me.optG7_NA.Text = "N/A"
        Me.optG7_NA.UseVisualStyleBackColor = True
        '
        'optG7_Yes
        '
        Me.optG7_Yes.AutoSize = True
        Me.optG7_Yes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG7_Yes.Location = New System.Drawing.Point(633, 6)
        Me.optG7_Yes.Name = "optG7_Yes"
        Me.optG7_Yes.Size = New System.Drawing.Size(46, 19)
        Me.optG7_Yes.TabIndex = 1
        Me.optG7_Yes.TabStop = True
        Me.optG7_Yes.Text = "Yes"
        Me.optG7_Yes.UseVisualStyleBackColor = True
        '
        'optG7_No
        '
        Me.optG7_No.AutoSize = True
        Me.optG7_No.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG7_No.Location = New System.Drawing.Point(685, 6)
        Me.optG7_No.Name = "optG7_No"
        Me.optG7_No.Size = New System.Drawing.Size(40, 19)
        Me.optG7_No.TabIndex = 2
        Me.optG7_No.TabStop = True
        Me.optG7_No.Text = "No"
        Me.optG7_No.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 8)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(622, 30)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.G_WageExecution_EN)
        Me.Panel7.Controls.Add(Me.optG8_NA)
        Me.Panel7.Controls.Add(Me.optG8_Yes)
        Me.Panel7.Controls.Add(Me.optG8_No)
        Me.Panel7.Controls.Add(Me.Label12)
        Me.Panel7.Location = New System.Drawing.Point(0, 510)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(780, 31)
        Me.Panel7.TabIndex = 12
        '
        'G_WageExecution_EN
        '
        Me.G_WageExecution_EN.Location = New System.Drawing.Point(607, 4)
        Me.G_WageExecution_EN.Name = "G_WageExecution_EN"
        Me.G_WageExecution_EN.Size = New System.Drawing.Size(20, 21)
        Me.G_WageExecution_EN.TabIndex = 167
        Me.G_WageExecution_EN.TabStop = False
        Me.G_WageExecution_EN.UseVisualStyleBackColor = True
        '
        'optG8_NA
        '
        Me.optG8_NA.AutoSize = True
        Me.optG8_NA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG8_NA.Location = New System.Drawing.Point(731, 6)
        Me.optG8_NA.Name = "optG8_NA"
        Me.optG8_NA.Size = New System.Drawing.Size(44, 19)
        Me.optG8_NA.TabIndex = 3
        Me.optG8_NA.TabStop = True
        Me.optG8_NA.Text = "N/A"
        Me.optG8_NA.UseVisualStyleBackColor = True
        '
        'optG8_Yes
        '
        Me.optG8_Yes.AutoSize = True
        Me.optG8_Yes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG8_Yes.Location = New System.Drawing.Point(633, 6)
        Me.optG8_Yes.Name = "optG8_Yes"
        Me.optG8_Yes.Size = New System.Drawing.Size(46, 19)
        Me.optG8_Yes.TabIndex = 1
        Me.optG8_Yes.TabStop = True
        Me.optG8_Yes.Text = "Yes"
        Me.optG8_Yes.UseVisualStyleBackColor = True
        '
        'optG8_No
        '
        Me.optG8_No.AutoSize = True
        Me.optG8_No.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG8_No.Location = New System.Drawing.Point(685, 6)
        Me.optG8_No.Name = "optG8_No"
        Me.optG8_No.Size = New System.Drawing.Size(40, 19)
        Me.optG8_No.TabIndex = 2
        Me.optG8_No.TabStop = True
        Me.optG8_No.Text = "No"
        Me.optG8_No.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 8)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(610, 17)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "8. Attach details of each wage execution(Part C-5)."
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.G_PaymentSchedule_EN)
        Me.Panel8.Controls.Add(Me.optG9_NA)
        Me.Panel8.Controls.Add(Me.optG9_Yes)
        Me.Panel8.Controls.Add(Me.optG9_No)
        Me.Panel8.Controls.Add(Me.Label13)
        Me.Panel8.Location = New System.Drawing.Point(0, 543)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(780, 31)
        Me.Panel8.TabIndex = 13
        '
        'G_PaymentSchedule_EN
        '
        Me.G_PaymentSchedule_EN.Location = New System.Drawing.Point(607, 4)
        Me.G_PaymentSchedule_EN.Name = "G_PaymentSchedule_EN"
        Me.G_PaymentSchedule_EN.Size = New System.Drawing.Size(20, 21)
        Me.G_PaymentSchedule_EN.TabIndex = 167
        Me.G_PaymentSchedule_EN.TabStop = False
        Me.G_PaymentSchedule_EN.UseVisualStyleBackColor = True
        '
        'optG9_NA
        '
        Me.optG9_NA.AutoSize = True
        Me.optG9_NA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG9_NA.Location = New System.Drawing.Point(731, 6)
        Me.optG9_NA.Name = "optG9_NA"
        Me.optG9_NA.Size = New System.Drawing.Size(44, 19)
        Me.optG9_NA.TabIndex = 3
        Me.optG9_NA.TabStop = True
        Me.optG9_NA.Text = "N/A"
        Me.optG9_NA.UseVisualStyleBackColor = True
        '
        'optG9_Yes
        '
        Me.optG9_Yes.AutoSize = True
        Me.optG9_Yes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG9_Yes.Location = New System.Drawing.Point(633, 6)
        Me.optG9_Yes.Name = "optG9_Yes"
        Me.optG9_Yes.Size = New System.Drawing.Size(46, 19)
        Me.optG9_Yes.TabIndex = 1
        Me.optG9_Yes.TabStop = True
        Me.optG9_Yes.Text = "Yes"
        Me.optG9_Yes.UseVisualStyleBackColor = True
        '
        'optG9_No
        '
        Me.optG9_No.AutoSize = True
        Me.optG9_No.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG9_No.Location = New System.Drawing.Point(685, 6)
        Me.optG9_No.Name = "optG9_No"
        Me.optG9_No.Size = New System.Drawing.Size(40, 19)
        Me.optG9_No.TabIndex = 2
        Me.optG9_No.TabStop = True
        Me.optG9_No.Text = "No"
        Me.optG9_No.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 8)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(596, 17)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "9. Schedule of payments made for a spouse or civil union partner and/or children " & _
            "not reflected in Part D."
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.G_Agreement_EN)
        Me.Panel9.Controls.Add(Me.optG10_NA)
        Me.Panel9.Controls.Add(Me.optG10_Yes)
        Me.Panel9.Controls.Add(Me.optG10_No)
        Me.Panel9.Controls.Add(Me.Label14)
        Me.Panel9.Location = New System.Drawing.Point(0, 576)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(780, 31)
        Me.Panel9.TabIndex = 14
        '
        'G_Agreement_EN
        '
        Me.G_Agreement_EN.Location = New System.Drawing.Point(607, 4)
        Me.G_Agreement_EN.Name = "G_Agreement_EN"
        Me.G_Agreement_EN.Size = New System.Drawing.Size(20, 21)
        Me.G_Agreement_EN.TabIndex = 167
        Me.G_Agreement_EN.TabStop = False
        Me.G_Agreement_EN.UseVisualStyleBackColor = True
        '
        'optG10_NA
        '
        Me.optG10_NA.AutoSize = True
        Me.optG10_NA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG10_NA.Location = New System.Drawing.Point(731, 6)
        Me.optG10_NA.Name = "optG10_NA"
        Me.optG10_NA.Size = New System.Drawing.Size(44, 19)
        Me.optG10_NA.TabIndex = 3
        Me.optG10_NA.TabStop = True
        Me.optG10_NA.Text = "N/A"
        Me.optG10_NA.UseVisualStyleBackColor = True
        '
        'optG10_Yes
        '
        Me.optG10_Yes.AutoSize = True
        Me.optG10_Yes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG10_Yes.Location = New System.Drawing.Point(633, 6)
        Me.optG10_Yes.Name = "optG10_Yes"
        Me.optG10_Yes.Size = New System.Drawing.Size(46, 19)
        Me.optG10_Yes.TabIndex = 1
        Me.optG10_Yes.TabStop = True
        Me.optG10_Yes.Text = "Yes"
        Me.optG10_Yes.UseVisualStyleBackColor = True
        '
        'optG10_No
        '
        Me.optG10_No.AutoSize = True
        Me.optG10_No.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG10_No.Location = New System.Drawing.Point(685, 6)
        Me.optG10_No.Name = "optG10_No"
        Me.optG10_No.Size = New System.Drawing.Size(40, 19)
        Me.optG10_No.TabIndex = 2
        Me.optG10_No.TabStop = True
        Me.optG10_No.Text = "No"
        Me.optG10_No.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 8)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(610, 17)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "10. Any agreements between the parties."
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.G_App9H_EN)
        Me.Panel10.Controls.Add(Me.optG11_NA)
        Me.Panel10.Controls.Add(Me.optG11_Yes)
        Me.Panel10.Controls.Add(Me.optG11_No)
        Me.Panel10.Controls.Add(Me.Label15)
        Me.Panel10.Controls.Add(Me.txtG_Description)
        Me.Panel10.Location = New System.Drawing.Point(0, 610)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(780, 155)
        Me.Panel10.TabIndex = 15
        '
        'G_App9H_EN
        '
        Me.G_App9H_EN.Location = New System.Drawing.Point(607, 4)
        Me.G_App9H_EN.Name = "G_App9H_EN"
        Me.G_App9H_EN.Size = New System.Drawing.Size(20, 21)
        Me.G_App9H_EN.TabIndex = 167
        Me.G_App9H_EN.TabStop = False
        Me.G_App9H_EN.UseVisualStyleBackColor = True
        '
        'optG11_NA
        '
        Me.optG11_NA.AutoSize = True
        Me.optG11_NA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG11_NA.Location = New System.Drawing.Point(731, 6)
        Me.optG11_NA.Name = "optG11_NA"
        Me.optG11_NA.Size = New System.Drawing.Size(44, 19)
        Me.optG11_NA.TabIndex = 3
        Me.optG11_NA.TabStop = True
        Me.optG11_NA.Text = "N/A"
        Me.optG11_NA.UseVisualStyleBackColor = True
        '
        'optG11_Yes
        '
        Me.optG11_Yes.AutoSize = True
        Me.optG11_Yes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG11_Yes.Location = New System.Drawing.Point(633, 6)
        Me.optG11_Yes.Name = "optG11_Yes"
        Me.optG11_Yes.Size = New System.Drawing.Size(46, 19)
        Me.optG11_Yes.TabIndex = 1
        Me.optG11_Yes.TabStop = True
        Me.optG11_Yes.Text = "Yes"
        Me.optG11_Yes.UseVisualStyleBackColor = True
        '
        'optG11_No
        '
        Me.optG11_No.AutoSize = True
        Me.optG11_No.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG11_No.Location = New System.Drawing.Point(685, 6)
        Me.optG11_No.Name = "optG11_No"
        Me.optG11_No.Size = New System.Drawing.Size(40, 19)
        Me.optG11_No.TabIndex = 2
        Me.optG11_No.TabStop = True
        Me.optG11_No.Text = "No"
        Me.optG11_No.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 8)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(610, 17)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "11. An Appendix IX Child Support guidelines worksheet."
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.G_FedStTaxReturn_EN)
        Me.Panel11.Controls.Add(Me.optG1_NA)
        Me.Panel11.Controls.Add(Me.optG1_Yes)
        Me.Panel11.Controls.Add(Me.optG1_No)
        Me.Panel11.Controls.Add(Me.Label17)
        Me.Panel11.Location = New System.Drawing.Point(0, 224)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(780, 42)
        Me.Panel11.TabIndex = 5
        '
        'G_FedStTaxReturn_EN
        '
        Me.G_FedStTaxReturn_EN.Location = New System.Drawing.Point(607, 6)
        Me.G_FedStTaxReturn_EN.Name = "G_FedStTaxReturn_EN"
        Me.G_FedStTaxReturn_EN.Size = New System.Drawing.Size(20, 21)
        Me.G_FedStTaxReturn_EN.TabIndex = 167
        Me.G_FedStTaxReturn_EN.TabStop = False
        Me.G_FedStTaxReturn_EN.UseVisualStyleBackColor = True
        '
        'optG1_NA
        '
        Me.optG1_NA.AutoSize = True
        Me.optG1_NA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG1_NA.Location = New System.Drawing.Point(731, 6)
        Me.optG1_NA.Name = "optG1_NA"
        Me.optG1_NA.Size = New System.Drawing.Size(44, 19)
        Me.optG1_NA.TabIndex = 3
        Me.optG1_NA.TabStop = True
        Me.optG1_NA.Text = "N/A"
        Me.optG1_NA.UseVisualStyleBackColor = True
        '
        'optG1_Yes
        '
        Me.optG1_Yes.AutoSize = True
        Me.optG1_Yes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG1_Yes.Location = New System.Drawing.Point(633, 6)
        Me.optG1_Yes.Name = "optG1_Yes"
        Me.optG1_Yes.Size = New System.Drawing.Size(46, 19)
        Me.optG1_Yes.TabIndex = 1
        Me.optG1_Yes.TabStop = True
        Me.optG1_Yes.Text = "Yes"
        Me.optG1_Yes.UseVisualStyleBackColor = True
        '
        'optG1_No
        '
        Me.optG1_No.AutoSize = True
        Me.optG1_No.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optG1_No.Location = New System.Drawing.Point(685, 6)
        Me.optG1_No.Name = "optG1_No"
        Me.optG1_No.Size = New System.Drawing.Size(40, 19)
        Me.optG1_No.TabIndex = 2
        Me.optG1_No.TabStop = True
        Me.optG1_No.Text = "No"
        Me.optG1_No.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(5, 4)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(620, 32)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "1. A full and complete copy of your last federal and state income tax returns with all schedules and                        attachments."
        '
        'chkPrintEndNotes
        '
        Me.chkPrintEndNotes.AutoSize = True
        Me.chkPrintEndNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintEndNotes.Location = New System.Drawing.Point(8, 873)
        Me.chkPrintEndNotes.Name = "chkPrintEndNotes"
        Me.chkPrintEndNotes.Size = New System.Drawing.Size(109, 19)
        Me.chkPrintEndNotes.TabIndex = 18
        Me.chkPrintEndNotes.Text = "Print Endnotes"
        Me.chkPrintEndNotes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkPrintEndNotes.UseVisualStyleBackColor = True
        '
        'PartF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.chkPrintEndNotes)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.txtF_Statement)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Name = "PartF"
        Me.Size = New System.Drawing.Size(780, 935)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtF_Statement As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtG_Description As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents optG2_Yes As System.Windows.Forms.RadioButton
    Friend WithEvents optG2_No As System.Windows.Forms.RadioButton
    Friend WithEvents optG2_NA As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optG3_NA As System.Windows.Forms.RadioButton
    Friend WithEvents optG3_Yes As System.Windows.Forms.RadioButton
    Friend WithEvents optG3_No As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents optG4_NA As System.Windows.Forms.RadioButton
    Friend WithEvents optG4_Yes As System.Windows.Forms.RadioButton
    Friend WithEvents optG4_No As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents optG5_NA As System.Windows.Forms.RadioButton
    Friend WithEvents optG5_Yes As System.Windows.Forms.RadioButton
    Friend WithEvents optG5_No As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents optG6_NA As System.Windows.Forms.RadioButton
    Friend WithEvents optG6_Yes As System.Windows.Forms.RadioButton
    Friend WithEvents optG6_No As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents optG7_NA As System.Windows.Forms.RadioButton
    Friend WithEvents optG7_Yes As System.Windows.Forms.RadioButton
    Friend WithEvents optG7_No As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents optG8_NA As System.Windows.Forms.RadioButton
    Friend WithEvents optG8_Yes As System.Windows.Forms.RadioButton
    Friend WithEvents optG8_No As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents optG9_NA As System.Windows.Forms.RadioButton
    Friend WithEvents optG9_Yes As System.Windows.Forms.RadioButton
    Friend WithEvents optG9_No As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents optG10_NA As System.Windows.Forms.RadioButton
    Friend WithEvents optG10_Yes As System.Windows.Forms.RadioButton
    Friend WithEvents optG10_No As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents optG11_NA As System.Windows.Forms.RadioButton
    Friend WithEvents optG11_Yes As System.Windows.Forms.RadioButton
    Friend WithEvents optG11_No As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents optG1_NA As System.Windows.Forms.RadioButton
    Friend WithEvents optG1_Yes As System.Windows.Forms.RadioButton
    Friend WithEvents optG1_No As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents G_FedStTaxReturn_EN As System.Windows.Forms.Button
    Friend WithEvents G_W2_EN As System.Windows.Forms.Button
    Friend WithEvents G_RecentPayStubs_EN As System.Windows.Forms.Button
    Friend WithEvents G_Bonus_EN As System.Windows.Forms.Button
    Friend WithEvents G_CorpBenefit_EN As System.Windows.Forms.Button
    Friend WithEvents G_InsCov_EN As System.Windows.Forms.Button
    Friend WithEvents G_FamilyActions_EN As System.Windows.Forms.Button
    Friend WithEvents G_WageExecution_EN As System.Windows.Forms.Button
    Friend WithEvents G_PaymentSchedule_EN As System.Windows.Forms.Button
    Friend WithEvents G_Agreement_EN As System.Windows.Forms.Button
    Friend WithEvents G_App9H_EN As System.Windows.Forms.Button
    Friend WithEvents chkPrintEndNotes As System.Windows.Forms.CheckBox

End Class
End Namespace
