Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMiscParties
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
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.cboRole_M1 = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtMisc1Cell = New System.Windows.Forms.TextBox
        Me.txtMisc1Fax = New System.Windows.Forms.TextBox
        Me.txtMisc1Phone = New System.Windows.Forms.TextBox
        Me.Label234 = New System.Windows.Forms.Label
        Me.txtMisc1FileNum = New System.Windows.Forms.TextBox
        Me.Label236 = New System.Windows.Forms.Label
        Me.txtMisc1Email = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label237 = New System.Windows.Forms.Label
        Me.Label238 = New System.Windows.Forms.Label
        Me.Label239 = New System.Windows.Forms.Label
        Me.Label240 = New System.Windows.Forms.Label
        Me.txtMisc1State = New System.Windows.Forms.TextBox
        Me.Label241 = New System.Windows.Forms.Label
        Me.txtMisc1City = New System.Windows.Forms.TextBox
        Me.Label242 = New System.Windows.Forms.Label
        Me.txtMisc1Add1 = New System.Windows.Forms.TextBox
        Me.Label243 = New System.Windows.Forms.Label
        Me.txtMisc1Firm = New System.Windows.Forms.TextBox
        Me.txtMisc1Name = New System.Windows.Forms.TextBox
        Me.Label244 = New System.Windows.Forms.Label
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.cboRole_M2 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMisc2Cell = New System.Windows.Forms.TextBox
        Me.txtMisc2Fax = New System.Windows.Forms.TextBox
        Me.txtMisc2Phone = New System.Windows.Forms.TextBox
        Me.Label233 = New System.Windows.Forms.Label
        Me.txtMisc2FileNum = New System.Windows.Forms.TextBox
        Me.Label246 = New System.Windows.Forms.Label
        Me.txtMisc2Email = New System.Windows.Forms.TextBox
        Me.Label247 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label248 = New System.Windows.Forms.Label
        Me.Label249 = New System.Windows.Forms.Label
        Me.Label250 = New System.Windows.Forms.Label
        Me.txtMisc2State = New System.Windows.Forms.TextBox
        Me.Label251 = New System.Windows.Forms.Label
        Me.txtMisc2City = New System.Windows.Forms.TextBox
        Me.Label252 = New System.Windows.Forms.Label
        Me.txtMisc2Add1 = New System.Windows.Forms.TextBox
        Me.Label253 = New System.Windows.Forms.Label
        Me.txtMisc2Firm = New System.Windows.Forms.TextBox
        Me.txtMisc2Name = New System.Windows.Forms.TextBox
        Me.Label254 = New System.Windows.Forms.Label
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.cboRole_M3 = New System.Windows.Forms.ComboBox
        Me.txtMisc3Fax = New System.Windows.Forms.TextBox
        Me.txtMisc3Cell = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMisc3Phone = New System.Windows.Forms.TextBox
        Me.Label255 = New System.Windows.Forms.Label
        Me.txtMisc3FileNum = New System.Windows.Forms.TextBox
        Me.Label257 = New System.Windows.Forms.Label
        Me.txtMisc3Email = New System.Windows.Forms.TextBox
        Me.Label258 = New System.Windows.Forms.Label
        Me.Label259 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label260 = New System.Windows.Forms.Label
        Me.Label261 = New System.Windows.Forms.Label
        Me.txtMisc3State = New System.Windows.Forms.TextBox
        Me.Label262 = New System.Windows.Forms.Label
        Me.txtMisc3City = New System.Windows.Forms.TextBox
        Me.Label263 = New System.Windows.Forms.Label
        Me.txtMisc3Add1 = New System.Windows.Forms.TextBox
        Me.Label264 = New System.Windows.Forms.Label
        Me.txtMisc3Firm = New System.Windows.Forms.TextBox
        Me.txtMisc3Name = New System.Windows.Forms.TextBox
        Me.Label265 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.txtMisc1Zip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtMisc2Zip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.txtMisc3Zip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.txtMisc1Zip)
        Me.GroupBox23.Controls.Add(Me.cboRole_M1)
        Me.GroupBox23.Controls.Add(Me.Label22)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Cell)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Fax)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Phone)
        Me.GroupBox23.Controls.Add(Me.Label234)
        Me.GroupBox23.Controls.Add(Me.txtMisc1FileNum)
        Me.GroupBox23.Controls.Add(Me.Label236)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Email)
        Me.GroupBox23.Controls.Add(Me.Label3)
        Me.GroupBox23.Controls.Add(Me.Label237)
        Me.GroupBox23.Controls.Add(Me.Label238)
        Me.GroupBox23.Controls.Add(Me.Label239)
        Me.GroupBox23.Controls.Add(Me.Label240)
        Me.GroupBox23.Controls.Add(Me.txtMisc1State)
        Me.GroupBox23.Controls.Add(Me.Label241)
        Me.GroupBox23.Controls.Add(Me.txtMisc1City)
        Me.GroupBox23.Controls.Add(Me.Label242)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Add1)
        Me.GroupBox23.Controls.Add(Me.Label243)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Firm)
        Me.GroupBox23.Controls.Add(Me.txtMisc1Name)
        Me.GroupBox23.Controls.Add(Me.Label244)
        Me.GroupBox23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox23.Size = New System.Drawing.Size(740, 247)
        Me.GroupBox23.TabIndex = 0
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Misc1 Party"
        '
        'cboRole_M1
        '
        Me.cboRole_M1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRole_M1.FormattingEnabled = True
        Me.cboRole_M1.Location = New System.Drawing.Point(78, 18)
        Me.cboRole_M1.Name = "cboRole_M1"
        Me.cboRole_M1.Size = New System.Drawing.Size(120, 23)
        Me.cboRole_M1.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(38, 21)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 15)
        Me.Label22.TabIndex = 51
        Me.Label22.Text = "Role"
        '
        'txtMisc1Cell
        '
        Me.txtMisc1Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Cell.Location = New System.Drawing.Point(426, 162)
        Me.txtMisc1Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Cell.Name = "txtMisc1Cell"
        Me.txtMisc1Cell.Size = New System.Drawing.Size(118, 21)
        Me.txtMisc1Cell.TabIndex = 9
        '
        'txtMisc1Fax
        '
        Me.txtMisc1Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Fax.Location = New System.Drawing.Point(252, 162)
        Me.txtMisc1Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Fax.Name = "txtMisc1Fax"
        Me.txtMisc1Fax.Size = New System.Drawing.Size(118, 21)
        Me.txtMisc1Fax.TabIndex = 8
        '
        'txtMisc1Phone
        '
        Me.txtMisc1Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Phone.Location = New System.Drawing.Point(78, 162)
        Me.txtMisc1Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Phone.Name = "txtMisc1Phone"
        Me.txtMisc1Phone.Size = New System.Drawing.Size(118, 21)
        Me.txtMisc1Phone.TabIndex = 7
        '
        'Label234
        '
        Me.Label234.AutoSize = True
        Me.Label234.Location = New System.Drawing.Point(34, 220)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(36, 15)
        Me.Label234.TabIndex = 20
        Me.Label234.Text = "File #"
        '
        'txtMisc1FileNum
        '
        Me.txtMisc1FileNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1FileNum.Location = New System.Drawing.Point(78, 217)
        Me.txtMisc1FileNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1FileNum.Name = "txtMisc1FileNum"
        Me.txtMisc1FileNum.Size = New System.Drawing.Size(151, 21)
        Me.txtMisc1FileNum.TabIndex = 11
        '
        'Label236
        '
        Me.Label236.AutoSize = True
        Me.Label236.Location = New System.Drawing.Point(38, 80)
        Me.Label236.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(32, 15)
        Me.Label236.TabIndex = 2
        Me.Label236.Text = "Firm"
        '
        'txtMisc1Email
        '
        Me.txtMisc1Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtMisc1Email.Location = New System.Drawing.Point(78, 189)
        Me.txtMisc1Email.Name = "txtMisc1Email"
        Me.txtMisc1Email.Size = New System.Drawing.Size(322, 21)
        Me.txtMisc1Email.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(391, 165)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 15)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Cell"
        '
        'Label237
        '
        Me.Label237.AutoSize = True
        Me.Label237.Location = New System.Drawing.Point(32, 192)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(38, 15)
        Me.Label237.TabIndex = 18
        Me.Label237.Text = "Email"
        '
        'Label238
        '
        Me.Label238.AutoSize = True
        Me.Label238.Location = New System.Drawing.Point(217, 165)
        Me.Label238.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(27, 15)
        Me.Label238.TabIndex = 16
        Me.Label238.Text = "Fax"
        '
        'Label239
        '
        Me.Label239.AutoSize = True
        Me.Label239.Location = New System.Drawing.Point(27, 165)
        Me.Label239.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(43, 15)
        Me.Label239.TabIndex = 14
        Me.Label239.Text = "Phone"
        '
        'Label240
        '
        Me.Label240.AutoSize = True
        Me.Label240.Location = New System.Drawing.Point(324, 137)
        Me.Label240.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(24, 15)
        Me.Label240.TabIndex = 12
        Me.Label240.Text = "Zip"
        '
        'txtMisc1State
        '
        Me.txtMisc1State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMisc1State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1State.Location = New System.Drawing.Point(282, 134)
        Me.txtMisc1State.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1State.MaxLength = 2
        Me.txtMisc1State.Name = "txtMisc1State"
        Me.txtMisc1State.Size = New System.Drawing.Size(34, 21)
        Me.txtMisc1State.TabIndex = 5
        '
        'Label241
        '
        Me.Label241.AutoSize = True
        Me.Label241.Location = New System.Drawing.Point(237, 137)
        Me.Label241.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(37, 15)
        Me.Label241.TabIndex = 10
        Me.Label241.Text = "State"
        '
        'txtMisc1City
        '
        Me.txtMisc1City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1City.Location = New System.Drawing.Point(78, 134)
        Me.txtMisc1City.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1City.Name = "txtMisc1City"
        Me.txtMisc1City.Size = New System.Drawing.Size(151, 21)
        Me.txtMisc1City.TabIndex = 4
        '
        'Label242
        '
        Me.Label242.AutoSize = True
        Me.Label242.Location = New System.Drawing.Point(42, 137)
        Me.Label242.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(28, 15)
        Me.Label242.TabIndex = 8
        Me.Label242.Text = "City"
        '
        'txtMisc1Add1
        '
        Me.txtMisc1Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Add1.Location = New System.Drawing.Point(78, 106)
        Me.txtMisc1Add1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Add1.Name = "txtMisc1Add1"
        Me.txtMisc1Add1.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc1Add1.TabIndex = 3
        '
        'Label243
        '
        Me.Label243.AutoSize = True
        Me.Label243.Location = New System.Drawing.Point(15, 109)
        Me.Label243.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(55, 15)
        Me.Label243.TabIndex = 4
        Me.Label243.Text = "Address"
        '
        'txtMisc1Firm
        '
        Me.txtMisc1Firm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Firm.Location = New System.Drawing.Point(78, 77)
        Me.txtMisc1Firm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Firm.Name = "txtMisc1Firm"
        Me.txtMisc1Firm.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc1Firm.TabIndex = 2
        '
        'txtMisc1Name
        '
        Me.txtMisc1Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc1Name.Location = New System.Drawing.Point(78, 48)
        Me.txtMisc1Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc1Name.Name = "txtMisc1Name"
        Me.txtMisc1Name.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc1Name.TabIndex = 1
        '
        'Label244
        '
        Me.Label244.AutoSize = True
        Me.Label244.Location = New System.Drawing.Point(30, 51)
        Me.Label244.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(40, 15)
        Me.Label244.TabIndex = 0
        Me.Label244.Text = "Name"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.txtMisc2Zip)
        Me.GroupBox24.Controls.Add(Me.cboRole_M2)
        Me.GroupBox24.Controls.Add(Me.Label1)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Cell)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Fax)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Phone)
        Me.GroupBox24.Controls.Add(Me.Label233)
        Me.GroupBox24.Controls.Add(Me.txtMisc2FileNum)
        Me.GroupBox24.Controls.Add(Me.Label246)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Email)
        Me.GroupBox24.Controls.Add(Me.Label247)
        Me.GroupBox24.Controls.Add(Me.Label4)
        Me.GroupBox24.Controls.Add(Me.Label248)
        Me.GroupBox24.Controls.Add(Me.Label249)
        Me.GroupBox24.Controls.Add(Me.Label250)
        Me.GroupBox24.Controls.Add(Me.txtMisc2State)
        Me.GroupBox24.Controls.Add(Me.Label251)
        Me.GroupBox24.Controls.Add(Me.txtMisc2City)
        Me.GroupBox24.Controls.Add(Me.Label252)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Add1)
        Me.GroupBox24.Controls.Add(Me.Label253)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Firm)
        Me.GroupBox24.Controls.Add(Me.txtMisc2Name)
        Me.GroupBox24.Controls.Add(Me.Label254)
        Me.GroupBox24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox24.Location = New System.Drawing.Point(4, 255)
        Me.GroupBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox24.Size = New System.Drawing.Size(740, 251)
        Me.GroupBox24.TabIndex = 1
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Misc2 Party"
        '
        'cboRole_M2
        '
        Me.cboRole_M2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRole_M2.FormattingEnabled = True
        Me.cboRole_M2.Location = New System.Drawing.Point(78, 19)
        Me.cboRole_M2.Name = "cboRole_M2"
        Me.cboRole_M2.Size = New System.Drawing.Size(120, 23)
        Me.cboRole_M2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 15)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Role"
        '
        'txtMisc2Cell
        '
        Me.txtMisc2Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Cell.Location = New System.Drawing.Point(426, 165)
        Me.txtMisc2Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Cell.Name = "txtMisc2Cell"
        Me.txtMisc2Cell.Size = New System.Drawing.Size(118, 21)
        Me.txtMisc2Cell.TabIndex = 9
        '
        'txtMisc2Fax
        '
        Me.txtMisc2Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Fax.Location = New System.Drawing.Point(252, 165)
        Me.txtMisc2Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Fax.Name = "txtMisc2Fax"
        Me.txtMisc2Fax.Size = New System.Drawing.Size(118, 21)
        Me.txtMisc2Fax.TabIndex = 8
        '
        'txtMisc2Phone
        '
        Me.txtMisc2Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Phone.Location = New System.Drawing.Point(78, 165)
        Me.txtMisc2Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Phone.Name = "txtMisc2Phone"
        Me.txtMisc2Phone.Size = New System.Drawing.Size(118, 21)
        Me.txtMisc2Phone.TabIndex = 7
        '
        'Label233
        '
        Me.Label233.AutoSize = True
        Me.Label233.Location = New System.Drawing.Point(34, 223)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(36, 15)
        Me.Label233.TabIndex = 20
        Me.Label233.Text = "File #"
        '
        'txtMisc2FileNum
        '
        Me.txtMisc2FileNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2FileNum.Location = New System.Drawing.Point(78, 220)
        Me.txtMisc2FileNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2FileNum.Name = "txtMisc2FileNum"
        Me.txtMisc2FileNum.Size = New System.Drawing.Size(151, 21)
        Me.txtMisc2FileNum.TabIndex = 11
        '
        'Label246
        '
        Me.Label246.AutoSize = True
        Me.Label246.Location = New System.Drawing.Point(38, 81)
        Me.Label246.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(32, 15)
        Me.Label246.TabIndex = 2
        Me.Label246.Text = "Firm"
        '
        'txtMisc2Email
        '
        Me.txtMisc2Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtMisc2Email.Location = New System.Drawing.Point(78, 192)
        Me.txtMisc2Email.Name = "txtMisc2Email"
        Me.txtMisc2Email.Size = New System.Drawing.Size(322, 21)
        Me.txtMisc2Email.TabIndex = 10
        '
        'Label247
        '
        Me.Label247.AutoSize = True
        Me.Label247.Location = New System.Drawing.Point(32, 195)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(38, 15)
        Me.Label247.TabIndex = 18
        Me.Label247.Text = "Email"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(391, 168)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 15)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Cell"
        '
        'Label248
        '
        Me.Label248.AutoSize = True
        Me.Label248.Location = New System.Drawing.Point(217, 168)
        Me.Label248.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(27, 15)
        Me.Label248.TabIndex = 16
        Me.Label248.Text = "Fax"
        '
        'Label249
        '
        Me.Label249.AutoSize = True
        Me.Label249.Location = New System.Drawing.Point(27, 168)
        Me.Label249.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(43, 15)
        Me.Label249.TabIndex = 14
        Me.Label249.Text = "Phone"
        '
        'Label250
        '
        Me.Label250.AutoSize = True
        Me.Label250.Location = New System.Drawing.Point(324, 140)
        Me.Label250.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(24, 15)
        Me.Label250.TabIndex = 12
        Me.Label250.Text = "Zip"
        '
        'txtMisc2State
        '
        Me.txtMisc2State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMisc2State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2State.Location = New System.Drawing.Point(282, 137)
        Me.txtMisc2State.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2State.MaxLength = 2
        Me.txtMisc2State.Name = "txtMisc2State"
        Me.txtMisc2State.Size = New System.Drawing.Size(34, 21)
        Me.txtMisc2State.TabIndex = 5
        '
        'Label251
        '
        Me.Label251.AutoSize = True
        Me.Label251.Location = New System.Drawing.Point(237, 140)
        Me.Label251.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(37, 15)
        Me.Label251.TabIndex = 10
        Me.Label251.Text = "State"
        '
        'txtMisc2City
        '
        Me.txtMisc2City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2City.Location = New System.Drawing.Point(78, 137)
        Me.txtMisc2City.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2City.Name = "txtMisc2City"
        Me.txtMisc2City.Size = New System.Drawing.Size(151, 21)
        Me.txtMisc2City.TabIndex = 4
        '
        'Label252
        '
        Me.Label252.AutoSize = True
        Me.Label252.Location = New System.Drawing.Point(42, 140)
        Me.Label252.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(28, 15)
        Me.Label252.TabIndex = 8
        Me.Label252.Text = "City"
        '
        'txtMisc2Add1
        '
        Me.txtMisc2Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Add1.Location = New System.Drawing.Point(78, 107)
        Me.txtMisc2Add1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Add1.Name = "txtMisc2Add1"
        Me.txtMisc2Add1.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc2Add1.TabIndex = 3
        '
        'Label253
        '
        Me.Label253.AutoSize = True
        Me.Label253.Location = New System.Drawing.Point(15, 110)
        Me.Label253.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(55, 15)
        Me.Label253.TabIndex = 4
        Me.Label253.Text = "Address"
        '
        'txtMisc2Firm
        '
        Me.txtMisc2Firm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Firm.Location = New System.Drawing.Point(78, 78)
        Me.txtMisc2Firm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Firm.Name = "txtMisc2Firm"
        Me.txtMisc2Firm.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc2Firm.TabIndex = 2
        '
        'txtMisc2Name
        '
        Me.txtMisc2Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc2Name.Location = New System.Drawing.Point(78, 49)
        Me.txtMisc2Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc2Name.Name = "txtMisc2Name"
        Me.txtMisc2Name.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc2Name.TabIndex = 1
        '
        'Label254
        '
        Me.Label254.AutoSize = True
        Me.Label254.Location = New System.Drawing.Point(30, 52)
        Me.Label254.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(40, 15)
        Me.Label254.TabIndex = 0
        Me.Label254.Text = "Name"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.txtMisc3Zip)
        Me.GroupBox25.Controls.Add(Me.cboRole_M3)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Fax)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Cell)
        Me.GroupBox25.Controls.Add(Me.Label2)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Phone)
        Me.GroupBox25.Controls.Add(Me.Label255)
        Me.GroupBox25.Controls.Add(Me.txtMisc3FileNum)
        Me.GroupBox25.Controls.Add(Me.Label257)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Email)
        Me.GroupBox25.Controls.Add(Me.Label258)
        Me.GroupBox25.Controls.Add(Me.Label259)
        Me.GroupBox25.Controls.Add(Me.Label5)
        Me.GroupBox25.Controls.Add(Me.Label260)
        Me.GroupBox25.Controls.Add(Me.Label261)
        Me.GroupBox25.Controls.Add(Me.txtMisc3State)
        Me.GroupBox25.Controls.Add(Me.Label262)
        Me.GroupBox25.Controls.Add(Me.txtMisc3City)
        Me.GroupBox25.Controls.Add(Me.Label263)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Add1)
        Me.GroupBox25.Controls.Add(Me.Label264)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Firm)
        Me.GroupBox25.Controls.Add(Me.txtMisc3Name)
        Me.GroupBox25.Controls.Add(Me.Label265)
        Me.GroupBox25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox25.Location = New System.Drawing.Point(4, 512)
        Me.GroupBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox25.Size = New System.Drawing.Size(740, 247)
        Me.GroupBox25.TabIndex = 2
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Misc3 Party"
        '
        'cboRole_M3
        '
        Me.cboRole_M3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRole_M3.FormattingEnabled = True
        Me.cboRole_M3.Location = New System.Drawing.Point(78, 19)
        Me.cboRole_M3.Name = "cboRole_M3"
        Me.cboRole_M3.Size = New System.Drawing.Size(120, 23)
        Me.cboRole_M3.TabIndex = 0
        '
        'txtMisc3Fax
        '
        Me.txtMisc3Fax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Fax.Location = New System.Drawing.Point(252, 163)
        Me.txtMisc3Fax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Fax.Name = "txtMisc3Fax"
        Me.txtMisc3Fax.Size = New System.Drawing.Size(118, 21)
        Me.txtMisc3Fax.TabIndex = 8
        '
        'txtMisc3Cell
        '
        Me.txtMisc3Cell.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Cell.Location = New System.Drawing.Point(426, 163)
        Me.txtMisc3Cell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Cell.Name = "txtMisc3Cell"
        Me.txtMisc3Cell.Size = New System.Drawing.Size(118, 21)
        Me.txtMisc3Cell.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 22)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 15)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Role"
        '
        'txtMisc3Phone
        '
        Me.txtMisc3Phone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Phone.Location = New System.Drawing.Point(78, 163)
        Me.txtMisc3Phone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Phone.Name = "txtMisc3Phone"
        Me.txtMisc3Phone.Size = New System.Drawing.Size(118, 21)
        Me.txtMisc3Phone.TabIndex = 7
        '
        'Label255
        '
        Me.Label255.AutoSize = True
        Me.Label255.Location = New System.Drawing.Point(34, 221)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(36, 15)
        Me.Label255.TabIndex = 20
        Me.Label255.Text = "File #"
        '
        'txtMisc3FileNum
        '
        Me.txtMisc3FileNum.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3FileNum.Location = New System.Drawing.Point(78, 218)
        Me.txtMisc3FileNum.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3FileNum.Name = "txtMisc3FileNum"
        Me.txtMisc3FileNum.Size = New System.Drawing.Size(151, 21)
        Me.txtMisc3FileNum.TabIndex = 11
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.Location = New System.Drawing.Point(38, 81)
        Me.Label257.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(32, 15)
        Me.Label257.TabIndex = 2
        Me.Label257.Text = "Firm"
        '
        'txtMisc3Email
        '
        Me.txtMisc3Email.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtMisc3Email.Location = New System.Drawing.Point(78, 190)
        Me.txtMisc3Email.Name = "txtMisc3Email"
        Me.txtMisc3Email.Size = New System.Drawing.Size(322, 21)
        Me.txtMisc3Email.TabIndex = 10
        '
        'Label258
        '
        Me.Label258.AutoSize = True
        Me.Label258.Location = New System.Drawing.Point(32, 193)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(38, 15)
        Me.Label258.TabIndex = 18
        Me.Label258.Text = "Email"
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.Location = New System.Drawing.Point(217, 166)
        Me.Label259.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(27, 15)
        Me.Label259.TabIndex = 16
        Me.Label259.Text = "Fax"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(391, 166)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 15)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Cell"
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.Location = New System.Drawing.Point(27, 166)
        Me.Label260.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(43, 15)
        Me.Label260.TabIndex = 14
        Me.Label260.Text = "Phone"
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Location = New System.Drawing.Point(324, 138)
        Me.Label261.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(24, 15)
        Me.Label261.TabIndex = 12
        Me.Label261.Text = "Zip"
        '
        'txtMisc3State
        '
        Me.txtMisc3State.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMisc3State.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3State.Location = New System.Drawing.Point(282, 135)
        Me.txtMisc3State.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3State.MaxLength = 2
        Me.txtMisc3State.Name = "txtMisc3State"
        Me.txtMisc3State.Size = New System.Drawing.Size(34, 21)
        Me.txtMisc3State.TabIndex = 5
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Location = New System.Drawing.Point(237, 138)
        Me.Label262.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(37, 15)
        Me.Label262.TabIndex = 10
        Me.Label262.Text = "State"
        '
        'txtMisc3City
        '
        Me.txtMisc3City.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3City.Location = New System.Drawing.Point(78, 135)
        Me.txtMisc3City.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3City.Name = "txtMisc3City"
        Me.txtMisc3City.Size = New System.Drawing.Size(151, 21)
        Me.txtMisc3City.TabIndex = 4
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.Location = New System.Drawing.Point(42, 138)
        Me.Label263.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(28, 15)
        Me.Label263.TabIndex = 8
        Me.Label263.Text = "City"
        '
        'txtMisc3Add1
        '
        Me.txtMisc3Add1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Add1.Location = New System.Drawing.Point(78, 107)
        Me.txtMisc3Add1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Add1.Name = "txtMisc3Add1"
        Me.txtMisc3Add1.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc3Add1.TabIndex = 3
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.Location = New System.Drawing.Point(15, 110)
        Me.Label264.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(55, 15)
        Me.Label264.TabIndex = 4
        Me.Label264.Text = "Address"
        '
        'txtMisc3Firm
        '
        Me.txtMisc3Firm.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Firm.Location = New System.Drawing.Point(78, 78)
        Me.txtMisc3Firm.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Firm.Name = "txtMisc3Firm"
        Me.txtMisc3Firm.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc3Firm.TabIndex = 2
        '
        'txtMisc3Name
        '
        Me.txtMisc3Name.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc3Name.Location = New System.Drawing.Point(78, 49)
        Me.txtMisc3Name.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMisc3Name.Name = "txtMisc3Name"
        Me.txtMisc3Name.Size = New System.Drawing.Size(360, 21)
        Me.txtMisc3Name.TabIndex = 1
        '
        'Label265
        '
        Me.Label265.AutoSize = True
        Me.Label265.Location = New System.Drawing.Point(30, 52)
        Me.Label265.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(40, 15)
        Me.Label265.TabIndex = 0
        Me.Label265.Text = "Name"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(11, 767)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(279, 15)
        Me.Label25.TabIndex = 87
        Me.Label25.Text = "Notes (for internal use only - will not be printed) :"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(4, 785)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(734, 86)
        Me.txtNotes.TabIndex = 3
        '
        'txtMisc1Zip
        '
        Appearance8.FontData.BoldAsString = "False"
        Me.txtMisc1Zip.Appearance = Appearance8
        Me.txtMisc1Zip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtMisc1Zip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.txtMisc1Zip.InputMask = "99999-9999"
        Me.txtMisc1Zip.Location = New System.Drawing.Point(355, 134)
        Me.txtMisc1Zip.Name = "txtMisc1Zip"
        Me.txtMisc1Zip.PromptChar = " "c
        Me.txtMisc1Zip.Size = New System.Drawing.Size(87, 21)
        Me.txtMisc1Zip.TabIndex = 6
        Me.txtMisc1Zip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.txtMisc1Zip.Text = "-"
        '
        'txtMisc2Zip
        '
        Appearance1.FontData.BoldAsString = "False"
        Me.txtMisc2Zip.Appearance = Appearance1
        Me.txtMisc2Zip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtMisc2Zip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.txtMisc2Zip.InputMask = "99999-9999"
        Me.txtMisc2Zip.Location = New System.Drawing.Point(355, 137)
        Me.txtMisc2Zip.Name = "txtMisc2Zip"
        Me.txtMisc2Zip.PromptChar = " "c
        Me.txtMisc2Zip.Size = New System.Drawing.Size(87, 21)
        Me.txtMisc2Zip.TabIndex = 6
        Me.txtMisc2Zip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.txtMisc2Zip.Text = "-"
        '
        'txtMisc3Zip
        '
        Appearance2.FontData.BoldAsString = "False"
        Me.txtMisc3Zip.Appearance = Appearance2
        Me.txtMisc3Zip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtMisc3Zip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.txtMisc3Zip.InputMask = "99999-9999"
        Me.txtMisc3Zip.Location = New System.Drawing.Point(355, 135)
        Me.txtMisc3Zip.Name = "txtMisc3Zip"
        Me.txtMisc3Zip.PromptChar = " "c
        Me.txtMisc3Zip.Size = New System.Drawing.Size(87, 21)
        Me.txtMisc3Zip.TabIndex = 6
        Me.txtMisc3Zip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.txtMisc3Zip.Text = "-"
        '
        'ucMiscParties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.GroupBox25)
        Me.Controls.Add(Me.GroupBox24)
        Me.Controls.Add(Me.GroupBox23)
        Me.Name = "ucMiscParties"
        Me.Size = New System.Drawing.Size(753, 885)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Label234 As System.Windows.Forms.Label
    Friend WithEvents txtMisc1FileNum As System.Windows.Forms.TextBox
    Friend WithEvents Label236 As System.Windows.Forms.Label
    Friend WithEvents txtMisc1Email As System.Windows.Forms.TextBox
    Friend WithEvents Label237 As System.Windows.Forms.Label
    Friend WithEvents Label238 As System.Windows.Forms.Label
    Friend WithEvents Label239 As System.Windows.Forms.Label
    Friend WithEvents Label240 As System.Windows.Forms.Label
    Friend WithEvents txtMisc1State As System.Windows.Forms.TextBox
    Friend WithEvents Label241 As System.Windows.Forms.Label
    Friend WithEvents txtMisc1City As System.Windows.Forms.TextBox
    Friend WithEvents Label242 As System.Windows.Forms.Label
    Friend WithEvents txtMisc1Add1 As System.Windows.Forms.TextBox
    Friend WithEvents Label243 As System.Windows.Forms.Label
    Friend WithEvents txtMisc1Firm As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc1Name As System.Windows.Forms.TextBox
    Friend WithEvents Label244 As System.Windows.Forms.Label
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents Label233 As System.Windows.Forms.Label
    Friend WithEvents txtMisc2FileNum As System.Windows.Forms.TextBox
    Friend WithEvents Label246 As System.Windows.Forms.Label
    Friend WithEvents txtMisc2Email As System.Windows.Forms.TextBox
    Friend WithEvents Label247 As System.Windows.Forms.Label
    Friend WithEvents Label248 As System.Windows.Forms.Label
    Friend WithEvents Label249 As System.Windows.Forms.Label
    Friend WithEvents Label250 As System.Windows.Forms.Label
    Friend WithEvents txtMisc2State As System.Windows.Forms.TextBox
    Friend WithEvents Label251 As System.Windows.Forms.Label
    Friend WithEvents txtMisc2City As System.Windows.Forms.TextBox
    Friend WithEvents Label252 As System.Windows.Forms.Label
    Friend WithEvents txtMisc2Add1 As System.Windows.Forms.TextBox
    Friend WithEvents Label253 As System.Windows.Forms.Label
    Friend WithEvents txtMisc2Firm As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc2Name As System.Windows.Forms.TextBox
    Friend WithEvents Label254 As System.Windows.Forms.Label
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents Label255 As System.Windows.Forms.Label
    Friend WithEvents txtMisc3FileNum As System.Windows.Forms.TextBox
    Friend WithEvents Label257 As System.Windows.Forms.Label
    Friend WithEvents txtMisc3Email As System.Windows.Forms.TextBox
    Friend WithEvents Label258 As System.Windows.Forms.Label
    Friend WithEvents Label259 As System.Windows.Forms.Label
    Friend WithEvents Label260 As System.Windows.Forms.Label
    Friend WithEvents Label261 As System.Windows.Forms.Label
    Friend WithEvents txtMisc3State As System.Windows.Forms.TextBox
    Friend WithEvents Label262 As System.Windows.Forms.Label
    Friend WithEvents txtMisc3City As System.Windows.Forms.TextBox
    Friend WithEvents Label263 As System.Windows.Forms.Label
    Friend WithEvents txtMisc3Add1 As System.Windows.Forms.TextBox
    Friend WithEvents Label264 As System.Windows.Forms.Label
    Friend WithEvents txtMisc3Firm As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc3Name As System.Windows.Forms.TextBox
    Friend WithEvents Label265 As System.Windows.Forms.Label
    Friend WithEvents txtMisc1Phone As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc1Fax As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc2Fax As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc2Phone As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc3Fax As System.Windows.Forms.TextBox
    Friend WithEvents txtMisc3Phone As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents cboRole_M1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboRole_M2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboRole_M3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMisc1Cell As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMisc2Cell As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMisc3Cell As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMisc1Zip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtMisc2Zip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtMisc3Zip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit

End Class
End Namespace
