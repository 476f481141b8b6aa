Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaseInfo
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
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpCaseInfo = New Infragistics.Win.Misc.UltraGroupBox
        Me.dtMarriage = New System.Windows.Forms.DateTimePicker
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboPayorStatus = New System.Windows.Forms.ComboBox
        Me.txtFileNum = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboCaseYear = New System.Windows.Forms.ComboBox
        Me.txtDocketNum = New System.Windows.Forms.TextBox
        Me.lblDocketNum = New System.Windows.Forms.Label
        Me.cboPayorFilingStatus = New System.Windows.Forms.ComboBox
        Me.cboPayorTaxState = New System.Windows.Forms.ComboBox
        Me.txtPayorName = New System.Windows.Forms.TextBox
        Me.lblPayorName = New System.Windows.Forms.Label
        Me.cboReceiverFilingStatus = New System.Windows.Forms.ComboBox
        Me.cboReceiverTaxState = New System.Windows.Forms.ComboBox
        Me.txtReceiverName = New System.Windows.Forms.TextBox
        Me.grpNotes = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtCaseNotes = New System.Windows.Forms.TextBox
        Me.tlpParty = New System.Windows.Forms.TableLayoutPanel
        Me.udtReceiverDOB = New System.Windows.Forms.DateTimePicker
        Me.udtPayorDOB = New System.Windows.Forms.DateTimePicker
        Me.txtDOBNotes = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtGenderNotes = New System.Windows.Forms.TextBox
        Me.cboReceiverGender = New System.Windows.Forms.ComboBox
        Me.cboPayorGender = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNameNotes = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboPayorOther = New System.Windows.Forms.ComboBox
        Me.cboReceiverOther = New System.Windows.Forms.ComboBox
        Me.txtOthersNotes = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboPayorEducation = New System.Windows.Forms.ComboBox
        Me.cboReceiverEducation = New System.Windows.Forms.ComboBox
        Me.txtEducationNotes = New System.Windows.Forms.TextBox
        Me.txtDisableNotes = New System.Windows.Forms.TextBox
        Me.cboReceiverDisable = New System.Windows.Forms.ComboBox
        Me.cboPayorDisable = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboPayorBlind = New System.Windows.Forms.ComboBox
        Me.cboReceiverBlind = New System.Windows.Forms.ComboBox
        Me.txtBlindNotes = New System.Windows.Forms.TextBox
        Me.txtAgeNotes = New System.Windows.Forms.TextBox
        Me.cboReceiverAge = New System.Windows.Forms.ComboBox
        Me.cboPayorAge = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboPayorDependant = New System.Windows.Forms.ComboBox
        Me.cboReceiverDependant = New System.Windows.Forms.ComboBox
        Me.txtNumDependentNotes = New System.Windows.Forms.TextBox
        Me.txtFilingStatusNotes = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtFilingStateNotes = New System.Windows.Forms.TextBox
        Me.grpChildSupport = New Infragistics.Win.Misc.UltraGroupBox
        Me.ucePChildExp = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label29 = New System.Windows.Forms.Label
        Me.uceRChildExp = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.ucePHealthExp = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label28 = New System.Windows.Forms.Label
        Me.uceRHealthExp = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.Label24 = New System.Windows.Forms.Label
        Me.optShared = New System.Windows.Forms.RadioButton
        Me.optSole = New System.Windows.Forms.RadioButton
        Me.Label22 = New System.Windows.Forms.Label
        Me.mskTotOverNights = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label21 = New System.Windows.Forms.Label
        Me.mskROverNights = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.mskPOverNights = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label18 = New System.Windows.Forms.Label
        Me.mskChildrenBetween12And17 = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.mskNumChildrenBelow12 = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        CType(Me.grpCaseInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCaseInfo.SuspendLayout()
        CType(Me.grpNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNotes.SuspendLayout()
        Me.tlpParty.SuspendLayout()
        CType(Me.grpChildSupport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpChildSupport.SuspendLayout()
        CType(Me.ucePChildExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceRChildExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucePHealthExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceRHealthExp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpCaseInfo
        '
        Me.grpCaseInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCaseInfo.Controls.Add(Me.dtMarriage)
        Me.grpCaseInfo.Controls.Add(Me.Label27)
        Me.grpCaseInfo.Controls.Add(Me.Label9)
        Me.grpCaseInfo.Controls.Add(Me.cboPayorStatus)
        Me.grpCaseInfo.Controls.Add(Me.txtFileNum)
        Me.grpCaseInfo.Controls.Add(Me.Label8)
        Me.grpCaseInfo.Controls.Add(Me.Label5)
        Me.grpCaseInfo.Controls.Add(Me.cboCaseYear)
        Me.grpCaseInfo.Controls.Add(Me.txtDocketNum)
        Me.grpCaseInfo.Controls.Add(Me.lblDocketNum)
        Appearance1.FontData.BoldAsString = "True"
        Me.grpCaseInfo.HeaderAppearance = Appearance1
        Me.grpCaseInfo.Location = New System.Drawing.Point(0, 0)
        Me.grpCaseInfo.Name = "grpCaseInfo"
        Me.grpCaseInfo.Size = New System.Drawing.Size(683, 103)
        Me.grpCaseInfo.TabIndex = 0
        Me.grpCaseInfo.Text = "Case Information"
        Me.grpCaseInfo.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'dtMarriage
        '
        Me.dtMarriage.CustomFormat = "MM/dd/yyyy"
        Me.dtMarriage.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtMarriage.Location = New System.Drawing.Point(276, 46)
        Me.dtMarriage.Name = "dtMarriage"
        Me.dtMarriage.Size = New System.Drawing.Size(86, 20)
        Me.dtMarriage.TabIndex = 17
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(168, 50)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(102, 13)
        Me.Label27.TabIndex = 18
        Me.Label27.Text = "Date of Marriage"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(410, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Payor Is"
        '
        'cboPayorStatus
        '
        Me.cboPayorStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPayorStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayorStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayorStatus.FormattingEnabled = True
        Me.cboPayorStatus.Location = New System.Drawing.Point(469, 21)
        Me.cboPayorStatus.Name = "cboPayorStatus"
        Me.cboPayorStatus.Size = New System.Drawing.Size(130, 21)
        Me.cboPayorStatus.TabIndex = 5
        '
        'txtFileNum
        '
        Me.txtFileNum.Location = New System.Drawing.Point(276, 21)
        Me.txtFileNum.Name = "txtFileNum"
        Me.txtFileNum.Size = New System.Drawing.Size(113, 20)
        Me.txtFileNum.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(231, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "File #"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Tax Year"
        '
        'cboCaseYear
        '
        Me.cboCaseYear.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCaseYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCaseYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCaseYear.FormattingEnabled = True
        Me.cboCaseYear.Location = New System.Drawing.Point(80, 47)
        Me.cboCaseYear.Name = "cboCaseYear"
        Me.cboCaseYear.Size = New System.Drawing.Size(82, 21)
        Me.cboCaseYear.TabIndex = 7
        '
        'txtDocketNum
        '
        Me.txtDocketNum.Location = New System.Drawing.Point(80, 21)
        Me.txtDocketNum.Name = "txtDocketNum"
        Me.txtDocketNum.Size = New System.Drawing.Size(113, 20)
        Me.txtDocketNum.TabIndex = 1
        '
        'lblDocketNum
        '
        Me.lblDocketNum.AutoSize = True
        Me.lblDocketNum.BackColor = System.Drawing.Color.Transparent
        Me.lblDocketNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocketNum.Location = New System.Drawing.Point(5, 24)
        Me.lblDocketNum.Name = "lblDocketNum"
        Me.lblDocketNum.Size = New System.Drawing.Size(60, 13)
        Me.lblDocketNum.TabIndex = 0
        Me.lblDocketNum.Text = "Docket #"
        '
        'cboPayorFilingStatus
        '
        Me.cboPayorFilingStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPayorFilingStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPayorFilingStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayorFilingStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayorFilingStatus.FormattingEnabled = True
        Me.cboPayorFilingStatus.Location = New System.Drawing.Point(200, 125)
        Me.cboPayorFilingStatus.Name = "cboPayorFilingStatus"
        Me.cboPayorFilingStatus.Size = New System.Drawing.Size(144, 21)
        Me.cboPayorFilingStatus.TabIndex = 13
        '
        'cboPayorTaxState
        '
        Me.cboPayorTaxState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPayorTaxState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPayorTaxState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayorTaxState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayorTaxState.FormattingEnabled = True
        Me.cboPayorTaxState.Location = New System.Drawing.Point(200, 100)
        Me.cboPayorTaxState.Name = "cboPayorTaxState"
        Me.cboPayorTaxState.Size = New System.Drawing.Size(144, 21)
        Me.cboPayorTaxState.TabIndex = 9
        '
        'txtPayorName
        '
        Me.txtPayorName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPayorName.Location = New System.Drawing.Point(200, 25)
        Me.txtPayorName.Name = "txtPayorName"
        Me.txtPayorName.Size = New System.Drawing.Size(144, 20)
        Me.txtPayorName.TabIndex = 5
        '
        'lblPayorName
        '
        Me.lblPayorName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPayorName.AutoSize = True
        Me.lblPayorName.BackColor = System.Drawing.Color.Transparent
        Me.lblPayorName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayorName.Location = New System.Drawing.Point(4, 27)
        Me.lblPayorName.Name = "lblPayorName"
        Me.lblPayorName.Size = New System.Drawing.Size(35, 13)
        Me.lblPayorName.TabIndex = 4
        Me.lblPayorName.Text = "Name"
        Me.lblPayorName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboReceiverFilingStatus
        '
        Me.cboReceiverFilingStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboReceiverFilingStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboReceiverFilingStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReceiverFilingStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReceiverFilingStatus.FormattingEnabled = True
        Me.cboReceiverFilingStatus.Location = New System.Drawing.Point(351, 125)
        Me.cboReceiverFilingStatus.Name = "cboReceiverFilingStatus"
        Me.cboReceiverFilingStatus.Size = New System.Drawing.Size(144, 21)
        Me.cboReceiverFilingStatus.TabIndex = 14
        '
        'cboReceiverTaxState
        '
        Me.cboReceiverTaxState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboReceiverTaxState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboReceiverTaxState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReceiverTaxState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReceiverTaxState.FormattingEnabled = True
        Me.cboReceiverTaxState.Location = New System.Drawing.Point(351, 100)
        Me.cboReceiverTaxState.Name = "cboReceiverTaxState"
        Me.cboReceiverTaxState.Size = New System.Drawing.Size(144, 21)
        Me.cboReceiverTaxState.TabIndex = 10
        '
        'txtReceiverName
        '
        Me.txtReceiverName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReceiverName.Location = New System.Drawing.Point(351, 25)
        Me.txtReceiverName.Name = "txtReceiverName"
        Me.txtReceiverName.Size = New System.Drawing.Size(144, 20)
        Me.txtReceiverName.TabIndex = 6
        '
        'grpNotes
        '
        Me.grpNotes.Controls.Add(Me.txtCaseNotes)
        Me.grpNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Appearance2.FontData.BoldAsString = "True"
        Me.grpNotes.HeaderAppearance = Appearance2
        Me.grpNotes.Location = New System.Drawing.Point(0, 607)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Size = New System.Drawing.Size(683, 90)
        Me.grpNotes.TabIndex = 3
        Me.grpNotes.Text = "Notes"
        Me.grpNotes.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'txtCaseNotes
        '
        Me.txtCaseNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCaseNotes.Location = New System.Drawing.Point(2, 18)
        Me.txtCaseNotes.Multiline = True
        Me.txtCaseNotes.Name = "txtCaseNotes"
        Me.txtCaseNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCaseNotes.Size = New System.Drawing.Size(679, 70)
        Me.txtCaseNotes.TabIndex = 0
        '
        'tlpParty
        '
        Me.tlpParty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpParty.BackColor = System.Drawing.Color.Transparent
        Me.tlpParty.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpParty.ColumnCount = 4
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 195.0!))
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tlpParty.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpParty.Controls.Add(Me.udtReceiverDOB, 2, 3)
        Me.tlpParty.Controls.Add(Me.udtPayorDOB, 1, 3)
        Me.tlpParty.Controls.Add(Me.txtDOBNotes, 3, 3)
        Me.tlpParty.Controls.Add(Me.Label26, 0, 3)
        Me.tlpParty.Controls.Add(Me.txtGenderNotes, 3, 2)
        Me.tlpParty.Controls.Add(Me.cboReceiverGender, 2, 2)
        Me.tlpParty.Controls.Add(Me.cboPayorGender, 1, 2)
        Me.tlpParty.Controls.Add(Me.Label25, 0, 2)
        Me.tlpParty.Controls.Add(Me.Label7, 3, 0)
        Me.tlpParty.Controls.Add(Me.txtNameNotes, 3, 1)
        Me.tlpParty.Controls.Add(Me.Label12, 2, 0)
        Me.tlpParty.Controls.Add(Me.Label11, 1, 0)
        Me.tlpParty.Controls.Add(Me.Label10, 0, 0)
        Me.tlpParty.Controls.Add(Me.lblPayorName, 0, 1)
        Me.tlpParty.Controls.Add(Me.txtReceiverName, 2, 1)
        Me.tlpParty.Controls.Add(Me.txtPayorName, 1, 1)
        Me.tlpParty.Controls.Add(Me.Label6, 0, 12)
        Me.tlpParty.Controls.Add(Me.cboPayorOther, 1, 12)
        Me.tlpParty.Controls.Add(Me.cboReceiverOther, 2, 12)
        Me.tlpParty.Controls.Add(Me.txtOthersNotes, 3, 12)
        Me.tlpParty.Controls.Add(Me.Label4, 0, 11)
        Me.tlpParty.Controls.Add(Me.cboPayorEducation, 1, 11)
        Me.tlpParty.Controls.Add(Me.cboReceiverEducation, 2, 11)
        Me.tlpParty.Controls.Add(Me.txtEducationNotes, 3, 11)
        Me.tlpParty.Controls.Add(Me.txtDisableNotes, 3, 10)
        Me.tlpParty.Controls.Add(Me.cboReceiverDisable, 2, 10)
        Me.tlpParty.Controls.Add(Me.cboPayorDisable, 1, 10)
        Me.tlpParty.Controls.Add(Me.Label3, 0, 10)
        Me.tlpParty.Controls.Add(Me.Label2, 0, 9)
        Me.tlpParty.Controls.Add(Me.cboPayorBlind, 1, 9)
        Me.tlpParty.Controls.Add(Me.cboReceiverBlind, 2, 9)
        Me.tlpParty.Controls.Add(Me.txtBlindNotes, 3, 9)
        Me.tlpParty.Controls.Add(Me.txtAgeNotes, 3, 8)
        Me.tlpParty.Controls.Add(Me.cboReceiverAge, 2, 8)
        Me.tlpParty.Controls.Add(Me.cboPayorAge, 1, 8)
        Me.tlpParty.Controls.Add(Me.Label1, 0, 8)
        Me.tlpParty.Controls.Add(Me.Label16, 0, 7)
        Me.tlpParty.Controls.Add(Me.Label15, 0, 6)
        Me.tlpParty.Controls.Add(Me.cboPayorDependant, 1, 6)
        Me.tlpParty.Controls.Add(Me.cboReceiverDependant, 2, 6)
        Me.tlpParty.Controls.Add(Me.txtNumDependentNotes, 3, 6)
        Me.tlpParty.Controls.Add(Me.txtFilingStatusNotes, 3, 5)
        Me.tlpParty.Controls.Add(Me.cboReceiverFilingStatus, 2, 5)
        Me.tlpParty.Controls.Add(Me.cboPayorFilingStatus, 1, 5)
        Me.tlpParty.Controls.Add(Me.Label14, 0, 5)
        Me.tlpParty.Controls.Add(Me.Label13, 0, 4)
        Me.tlpParty.Controls.Add(Me.cboPayorTaxState, 1, 4)
        Me.tlpParty.Controls.Add(Me.cboReceiverTaxState, 2, 4)
        Me.tlpParty.Controls.Add(Me.txtFilingStateNotes, 3, 4)
        Me.tlpParty.Location = New System.Drawing.Point(0, 79)
        Me.tlpParty.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.tlpParty.Name = "tlpParty"
        Me.tlpParty.RowCount = 13
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpParty.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpParty.Size = New System.Drawing.Size(681, 326)
        Me.tlpParty.TabIndex = 1
        '
        'udtReceiverDOB
        '
        Me.udtReceiverDOB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.udtReceiverDOB.CustomFormat = "MM/dd/yyyy"
        Me.udtReceiverDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.udtReceiverDOB.Location = New System.Drawing.Point(351, 75)
        Me.udtReceiverDOB.Name = "udtReceiverDOB"
        Me.udtReceiverDOB.Size = New System.Drawing.Size(144, 20)
        Me.udtReceiverDOB.TabIndex = 18
        '
        'udtPayorDOB
        '
        Me.udtPayorDOB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.udtPayorDOB.CustomFormat = "MM/dd/yyyy"
        Me.udtPayorDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.udtPayorDOB.Location = New System.Drawing.Point(200, 75)
        Me.udtPayorDOB.Name = "udtPayorDOB"
        Me.udtPayorDOB.Size = New System.Drawing.Size(144, 20)
        Me.udtPayorDOB.TabIndex = 18
        '
        'txtDOBNotes
        '
        Me.txtDOBNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDOBNotes.Location = New System.Drawing.Point(502, 75)
        Me.txtDOBNotes.Name = "txtDOBNotes"
        Me.txtDOBNotes.Size = New System.Drawing.Size(175, 20)
        Me.txtDOBNotes.TabIndex = 18
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(4, 77)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(36, 13)
        Me.Label26.TabIndex = 42
        Me.Label26.Text = "D.O.B"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGenderNotes
        '
        Me.txtGenderNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGenderNotes.Location = New System.Drawing.Point(502, 50)
        Me.txtGenderNotes.Name = "txtGenderNotes"
        Me.txtGenderNotes.Size = New System.Drawing.Size(175, 20)
        Me.txtGenderNotes.TabIndex = 17
        '
        'cboReceiverGender
        '
        Me.cboReceiverGender.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboReceiverGender.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboReceiverGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReceiverGender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReceiverGender.FormattingEnabled = True
        Me.cboReceiverGender.Location = New System.Drawing.Point(351, 50)
        Me.cboReceiverGender.Name = "cboReceiverGender"
        Me.cboReceiverGender.Size = New System.Drawing.Size(144, 21)
        Me.cboReceiverGender.TabIndex = 17
        '
        'cboPayorGender
        '
        Me.cboPayorGender.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPayorGender.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPayorGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayorGender.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayorGender.FormattingEnabled = True
        Me.cboPayorGender.Location = New System.Drawing.Point(200, 50)
        Me.cboPayorGender.Name = "cboPayorGender"
        Me.cboPayorGender.Size = New System.Drawing.Size(144, 21)
        Me.cboPayorGender.TabIndex = 17
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(4, 52)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 13)
        Me.Label25.TabIndex = 41
        Me.Label25.Text = "Gender"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(502, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(175, 20)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Notes"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNameNotes
        '
        Me.txtNameNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNameNotes.Location = New System.Drawing.Point(502, 25)
        Me.txtNameNotes.Name = "txtNameNotes"
        Me.txtNameNotes.Size = New System.Drawing.Size(175, 20)
        Me.txtNameNotes.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(351, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 20)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Receiver"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(200, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Payor"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(189, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Description"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(160, 304)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Other"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPayorOther
        '
        Me.cboPayorOther.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPayorOther.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPayorOther.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayorOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayorOther.FormattingEnabled = True
        Me.cboPayorOther.Location = New System.Drawing.Point(200, 300)
        Me.cboPayorOther.Name = "cboPayorOther"
        Me.cboPayorOther.Size = New System.Drawing.Size(144, 21)
        Me.cboPayorOther.TabIndex = 38
        '
        'cboReceiverOther
        '
        Me.cboReceiverOther.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboReceiverOther.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboReceiverOther.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReceiverOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReceiverOther.FormattingEnabled = True
        Me.cboReceiverOther.Location = New System.Drawing.Point(351, 300)
        Me.cboReceiverOther.Name = "cboReceiverOther"
        Me.cboReceiverOther.Size = New System.Drawing.Size(144, 21)
        Me.cboReceiverOther.TabIndex = 39
        '
        'txtOthersNotes
        '
        Me.txtOthersNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOthersNotes.Location = New System.Drawing.Point(502, 300)
        Me.txtOthersNotes.Name = "txtOthersNotes"
        Me.txtOthersNotes.Size = New System.Drawing.Size(175, 20)
        Me.txtOthersNotes.TabIndex = 40
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(138, 277)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Education"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPayorEducation
        '
        Me.cboPayorEducation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPayorEducation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPayorEducation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayorEducation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayorEducation.FormattingEnabled = True
        Me.cboPayorEducation.Location = New System.Drawing.Point(200, 275)
        Me.cboPayorEducation.Name = "cboPayorEducation"
        Me.cboPayorEducation.Size = New System.Drawing.Size(144, 21)
        Me.cboPayorEducation.TabIndex = 34
        '
        'cboReceiverEducation
        '
        Me.cboReceiverEducation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboReceiverEducation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboReceiverEducation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReceiverEducation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReceiverEducation.FormattingEnabled = True
        Me.cboReceiverEducation.Location = New System.Drawing.Point(351, 275)
        Me.cboReceiverEducation.Name = "cboReceiverEducation"
        Me.cboReceiverEducation.Size = New System.Drawing.Size(144, 21)
        Me.cboReceiverEducation.TabIndex = 35
        '
        'txtEducationNotes
        '
        Me.txtEducationNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEducationNotes.Location = New System.Drawing.Point(502, 275)
        Me.txtEducationNotes.Name = "txtEducationNotes"
        Me.txtEducationNotes.Size = New System.Drawing.Size(175, 20)
        Me.txtEducationNotes.TabIndex = 36
        '
        'txtDisableNotes
        '
        Me.txtDisableNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDisableNotes.Location = New System.Drawing.Point(502, 250)
        Me.txtDisableNotes.Name = "txtDisableNotes"
        Me.txtDisableNotes.Size = New System.Drawing.Size(175, 20)
        Me.txtDisableNotes.TabIndex = 32
        '
        'cboReceiverDisable
        '
        Me.cboReceiverDisable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboReceiverDisable.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboReceiverDisable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReceiverDisable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReceiverDisable.FormattingEnabled = True
        Me.cboReceiverDisable.Location = New System.Drawing.Point(351, 250)
        Me.cboReceiverDisable.Name = "cboReceiverDisable"
        Me.cboReceiverDisable.Size = New System.Drawing.Size(144, 21)
        Me.cboReceiverDisable.TabIndex = 31
        '
        'cboPayorDisable
        '
        Me.cboPayorDisable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPayorDisable.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPayorDisable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayorDisable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayorDisable.FormattingEnabled = True
        Me.cboPayorDisable.Location = New System.Drawing.Point(200, 250)
        Me.cboPayorDisable.Name = "cboPayorDisable"
        Me.cboPayorDisable.Size = New System.Drawing.Size(144, 21)
        Me.cboPayorDisable.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(151, 252)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Disable"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(163, 227)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Blind"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPayorBlind
        '
        Me.cboPayorBlind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPayorBlind.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPayorBlind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayorBlind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayorBlind.FormattingEnabled = True
        Me.cboPayorBlind.Location = New System.Drawing.Point(200, 225)
        Me.cboPayorBlind.Name = "cboPayorBlind"
        Me.cboPayorBlind.Size = New System.Drawing.Size(144, 21)
        Me.cboPayorBlind.TabIndex = 26
        '
        'cboReceiverBlind
        '
        Me.cboReceiverBlind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboReceiverBlind.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboReceiverBlind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReceiverBlind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReceiverBlind.FormattingEnabled = True
        Me.cboReceiverBlind.Location = New System.Drawing.Point(351, 225)
        Me.cboReceiverBlind.Name = "cboReceiverBlind"
        Me.cboReceiverBlind.Size = New System.Drawing.Size(144, 21)
        Me.cboReceiverBlind.TabIndex = 27
        '
        'txtBlindNotes
        '
        Me.txtBlindNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBlindNotes.Location = New System.Drawing.Point(502, 225)
        Me.txtBlindNotes.Name = "txtBlindNotes"
        Me.txtBlindNotes.Size = New System.Drawing.Size(175, 20)
        Me.txtBlindNotes.TabIndex = 28
        '
        'txtAgeNotes
        '
        Me.txtAgeNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAgeNotes.Location = New System.Drawing.Point(502, 200)
        Me.txtAgeNotes.Name = "txtAgeNotes"
        Me.txtAgeNotes.Size = New System.Drawing.Size(175, 20)
        Me.txtAgeNotes.TabIndex = 24
        '
        'cboReceiverAge
        '
        Me.cboReceiverAge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboReceiverAge.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboReceiverAge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReceiverAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReceiverAge.FormattingEnabled = True
        Me.cboReceiverAge.Location = New System.Drawing.Point(351, 200)
        Me.cboReceiverAge.Name = "cboReceiverAge"
        Me.cboReceiverAge.Size = New System.Drawing.Size(144, 21)
        Me.cboReceiverAge.TabIndex = 23
        '
        'cboPayorAge
        '
        Me.cboPayorAge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPayorAge.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPayorAge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayorAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayorAge.FormattingEnabled = True
        Me.cboPayorAge.Location = New System.Drawing.Point(200, 200)
        Me.cboPayorAge.Name = "cboPayorAge"
        Me.cboPayorAge.Size = New System.Drawing.Size(144, 21)
        Me.cboPayorAge.TabIndex = 22
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(167, 202)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Age"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(4, 177)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(186, 13)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Additional Standard Deductions"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(4, 152)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 13)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "# of Dependents"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPayorDependant
        '
        Me.cboPayorDependant.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPayorDependant.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPayorDependant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayorDependant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayorDependant.FormattingEnabled = True
        Me.cboPayorDependant.Location = New System.Drawing.Point(200, 150)
        Me.cboPayorDependant.Name = "cboPayorDependant"
        Me.cboPayorDependant.Size = New System.Drawing.Size(144, 21)
        Me.cboPayorDependant.TabIndex = 17
        '
        'cboReceiverDependant
        '
        Me.cboReceiverDependant.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboReceiverDependant.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboReceiverDependant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReceiverDependant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReceiverDependant.FormattingEnabled = True
        Me.cboReceiverDependant.Location = New System.Drawing.Point(351, 150)
        Me.cboReceiverDependant.Name = "cboReceiverDependant"
        Me.cboReceiverDependant.Size = New System.Drawing.Size(144, 21)
        Me.cboReceiverDependant.TabIndex = 18
        '
        'txtNumDependentNotes
        '
        Me.txtNumDependentNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumDependentNotes.Location = New System.Drawing.Point(502, 150)
        Me.txtNumDependentNotes.Name = "txtNumDependentNotes"
        Me.txtNumDependentNotes.Size = New System.Drawing.Size(175, 20)
        Me.txtNumDependentNotes.TabIndex = 19
        '
        'txtFilingStatusNotes
        '
        Me.txtFilingStatusNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilingStatusNotes.Location = New System.Drawing.Point(502, 125)
        Me.txtFilingStatusNotes.Name = "txtFilingStatusNotes"
        Me.txtFilingStatusNotes.Size = New System.Drawing.Size(175, 20)
        Me.txtFilingStatusNotes.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 127)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Filing Status"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 102)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Tax Filing State"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFilingStateNotes
        '
        Me.txtFilingStateNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilingStateNotes.Location = New System.Drawing.Point(502, 100)
        Me.txtFilingStateNotes.Name = "txtFilingStateNotes"
        Me.txtFilingStateNotes.Size = New System.Drawing.Size(175, 20)
        Me.txtFilingStateNotes.TabIndex = 11
        '
        'grpChildSupport
        '
        Me.grpChildSupport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpChildSupport.Controls.Add(Me.ucePChildExp)
        Me.grpChildSupport.Controls.Add(Me.Label29)
        Me.grpChildSupport.Controls.Add(Me.uceRChildExp)
        Me.grpChildSupport.Controls.Add(Me.ucePHealthExp)
        Me.grpChildSupport.Controls.Add(Me.Label28)
        Me.grpChildSupport.Controls.Add(Me.uceRHealthExp)
        Me.grpChildSupport.Controls.Add(Me.Label24)
        Me.grpChildSupport.Controls.Add(Me.optShared)
        Me.grpChildSupport.Controls.Add(Me.optSole)
        Me.grpChildSupport.Controls.Add(Me.Label22)
        Me.grpChildSupport.Controls.Add(Me.mskTotOverNights)
        Me.grpChildSupport.Controls.Add(Me.Label21)
        Me.grpChildSupport.Controls.Add(Me.mskROverNights)
        Me.grpChildSupport.Controls.Add(Me.Label20)
        Me.grpChildSupport.Controls.Add(Me.Label19)
        Me.grpChildSupport.Controls.Add(Me.mskPOverNights)
        Me.grpChildSupport.Controls.Add(Me.Label18)
        Me.grpChildSupport.Controls.Add(Me.mskChildrenBetween12And17)
        Me.grpChildSupport.Controls.Add(Me.Label17)
        Me.grpChildSupport.Controls.Add(Me.mskNumChildrenBelow12)
        Appearance3.FontData.BoldAsString = "True"
        Me.grpChildSupport.HeaderAppearance = Appearance3
        Me.grpChildSupport.Location = New System.Drawing.Point(0, 416)
        Me.grpChildSupport.Name = "grpChildSupport"
        Me.grpChildSupport.Size = New System.Drawing.Size(683, 186)
        Me.grpChildSupport.TabIndex = 2
        Me.grpChildSupport.Text = "NJ Child Support"
        Me.grpChildSupport.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'ucePChildExp
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColorDisabled = System.Drawing.Color.White
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.ucePChildExp.Appearance = Appearance4
        Me.ucePChildExp.BackColor = System.Drawing.Color.White
        Me.ucePChildExp.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePChildExp.FormatString = "#,##0;-#,##0"
        Me.ucePChildExp.Location = New System.Drawing.Point(254, 153)
        Me.ucePChildExp.MaskInput = "-nnn,nnn,nnn"
        Me.ucePChildExp.Name = "ucePChildExp"
        Me.ucePChildExp.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePChildExp.Size = New System.Drawing.Size(59, 23)
        Me.ucePChildExp.TabIndex = 13
        Me.ucePChildExp.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(5, 158)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(143, 13)
        Me.Label29.TabIndex = 11
        Me.Label29.Text = "Child Exp Paid (Weekly)"
        '
        'uceRChildExp
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColorDisabled = System.Drawing.Color.White
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.FontData.Name = "Courier New"
        Appearance6.ForeColorDisabled = System.Drawing.Color.White
        Me.uceRChildExp.Appearance = Appearance6
        Me.uceRChildExp.BackColor = System.Drawing.Color.White
        Me.uceRChildExp.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceRChildExp.FormatString = "#,##0;-#,##0"
        Me.uceRChildExp.Location = New System.Drawing.Point(164, 153)
        Me.uceRChildExp.MaskInput = "-nnn,nnn,nnn"
        Me.uceRChildExp.Name = "uceRChildExp"
        Me.uceRChildExp.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceRChildExp.Size = New System.Drawing.Size(59, 23)
        Me.uceRChildExp.TabIndex = 12
        Me.uceRChildExp.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'ucePHealthExp
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColorDisabled = System.Drawing.Color.White
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.Name = "Courier New"
        Appearance8.ForeColorDisabled = System.Drawing.Color.White
        Me.ucePHealthExp.Appearance = Appearance8
        Me.ucePHealthExp.BackColor = System.Drawing.Color.White
        Me.ucePHealthExp.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucePHealthExp.FormatString = "#,##0;-#,##0"
        Me.ucePHealthExp.Location = New System.Drawing.Point(254, 124)
        Me.ucePHealthExp.MaskInput = "-nnn,nnn,nnn"
        Me.ucePHealthExp.Name = "ucePHealthExp"
        Me.ucePHealthExp.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ucePHealthExp.Size = New System.Drawing.Size(59, 23)
        Me.ucePHealthExp.TabIndex = 10
        Me.ucePHealthExp.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(5, 129)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(152, 13)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "Health Exp Paid (Weekly)"
        '
        'uceRHealthExp
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColorDisabled = System.Drawing.Color.White
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.FontData.Name = "Courier New"
        Appearance7.ForeColorDisabled = System.Drawing.Color.White
        Me.uceRHealthExp.Appearance = Appearance7
        Me.uceRHealthExp.BackColor = System.Drawing.Color.White
        Me.uceRHealthExp.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceRHealthExp.FormatString = "#,##0;-#,##0"
        Me.uceRHealthExp.Location = New System.Drawing.Point(164, 124)
        Me.uceRHealthExp.MaskInput = "-nnn,nnn,nnn"
        Me.uceRHealthExp.Name = "uceRHealthExp"
        Me.uceRHealthExp.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceRHealthExp.Size = New System.Drawing.Size(59, 23)
        Me.uceRHealthExp.TabIndex = 9
        Me.uceRHealthExp.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(381, 125)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(284, 13)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "(Shared parenting threshold is > 28 % overnights with NCP)"
        '
        'optShared
        '
        Me.optShared.AutoSize = True
        Me.optShared.Location = New System.Drawing.Point(488, 99)
        Me.optShared.Margin = New System.Windows.Forms.Padding(4)
        Me.optShared.Name = "optShared"
        Me.optShared.Size = New System.Drawing.Size(107, 17)
        Me.optShared.TabIndex = 16
        Me.optShared.TabStop = True
        Me.optShared.Text = "Shared Parenting"
        Me.optShared.UseVisualStyleBackColor = True
        '
        'optSole
        '
        Me.optSole.AutoSize = True
        Me.optSole.Location = New System.Drawing.Point(386, 99)
        Me.optSole.Margin = New System.Windows.Forms.Padding(4)
        Me.optSole.Name = "optSole"
        Me.optSole.Size = New System.Drawing.Size(94, 17)
        Me.optSole.TabIndex = 15
        Me.optSole.TabStop = True
        Me.optSole.Text = "Sole Parenting"
        Me.optSole.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(342, 82)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 13)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Total"
        '
        'mskTotOverNights
        '
        Me.mskTotOverNights.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.mskTotOverNights.InputMask = "nnn"
        Me.mskTotOverNights.Location = New System.Drawing.Point(342, 98)
        Me.mskTotOverNights.Name = "mskTotOverNights"
        Me.mskTotOverNights.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskTotOverNights.Size = New System.Drawing.Size(37, 20)
        Me.mskTotOverNights.TabIndex = 7
        Me.mskTotOverNights.Text = "UltraMaskedEdit3"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(161, 82)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 13)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "CP (Receiver)"
        '
        'mskROverNights
        '
        Me.mskROverNights.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.mskROverNights.InputMask = "nnn"
        Me.mskROverNights.Location = New System.Drawing.Point(186, 98)
        Me.mskROverNights.Name = "mskROverNights"
        Me.mskROverNights.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskROverNights.Size = New System.Drawing.Size(37, 20)
        Me.mskROverNights.TabIndex = 5
        Me.mskROverNights.Text = "UltraMaskedEdit2"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(257, 82)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "NCP (Payor)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(5, 101)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(138, 13)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "# of Annual Overnights"
        '
        'mskPOverNights
        '
        Me.mskPOverNights.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.mskPOverNights.InputMask = "nnn"
        Me.mskPOverNights.Location = New System.Drawing.Point(276, 98)
        Me.mskPOverNights.Name = "mskPOverNights"
        Me.mskPOverNights.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskPOverNights.Size = New System.Drawing.Size(37, 20)
        Me.mskPOverNights.TabIndex = 6
        Me.mskPOverNights.Text = "UltraMaskedEdit1"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(5, 55)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(313, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "# of Children (current marriage) between 12-17yrs age"
        '
        'mskChildrenBetween12And17
        '
        Me.mskChildrenBetween12And17.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.mskChildrenBetween12And17.InputMask = "nn"
        Me.mskChildrenBetween12And17.Location = New System.Drawing.Point(330, 52)
        Me.mskChildrenBetween12And17.Name = "mskChildrenBetween12And17"
        Me.mskChildrenBetween12And17.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskChildrenBetween12And17.Size = New System.Drawing.Size(37, 20)
        Me.mskChildrenBetween12And17.TabIndex = 3
        Me.mskChildrenBetween12And17.Text = "UltraMaskedEdit1"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(5, 29)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(280, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "# of Children (current marriage) below 12yrs age"
        '
        'mskNumChildrenBelow12
        '
        Me.mskNumChildrenBelow12.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.mskNumChildrenBelow12.InputMask = "nn"
        Me.mskNumChildrenBelow12.Location = New System.Drawing.Point(330, 26)
        Me.mskNumChildrenBelow12.Name = "mskNumChildrenBelow12"
        Me.mskNumChildrenBelow12.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskNumChildrenBelow12.Size = New System.Drawing.Size(37, 20)
        Me.mskNumChildrenBelow12.TabIndex = 1
        Me.mskNumChildrenBelow12.Text = "UltraMaskedEdit1"
        '
        'CaseInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.grpChildSupport)
        Me.Controls.Add(Me.tlpParty)
        Me.Controls.Add(Me.grpNotes)
        Me.Controls.Add(Me.grpCaseInfo)
        Me.Name = "CaseInfo"
        Me.Size = New System.Drawing.Size(683, 697)
        CType(Me.grpCaseInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCaseInfo.ResumeLayout(False)
        Me.grpCaseInfo.PerformLayout()
        CType(Me.grpNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNotes.ResumeLayout(False)
        Me.grpNotes.PerformLayout()
        Me.tlpParty.ResumeLayout(False)
        Me.tlpParty.PerformLayout()
        CType(Me.grpChildSupport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpChildSupport.ResumeLayout(False)
        Me.grpChildSupport.PerformLayout()
        CType(Me.ucePChildExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceRChildExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucePHealthExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceRHealthExp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpCaseInfo As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtDocketNum As System.Windows.Forms.TextBox
    Friend WithEvents lblDocketNum As System.Windows.Forms.Label
    Friend WithEvents txtPayorName As System.Windows.Forms.TextBox
    Friend WithEvents lblPayorName As System.Windows.Forms.Label
    Friend WithEvents txtReceiverName As System.Windows.Forms.TextBox
    Public WithEvents cboReceiverTaxState As System.Windows.Forms.ComboBox
    Public WithEvents cboPayorTaxState As System.Windows.Forms.ComboBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents cboCaseYear As System.Windows.Forms.ComboBox
    Public WithEvents cboReceiverFilingStatus As System.Windows.Forms.ComboBox
    Public WithEvents cboPayorFilingStatus As System.Windows.Forms.ComboBox
    Friend WithEvents grpNotes As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtCaseNotes As System.Windows.Forms.TextBox
    Friend WithEvents tlpParty As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cboReceiverAge As System.Windows.Forms.ComboBox
    Public WithEvents cboPayorAge As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents cboPayorBlind As System.Windows.Forms.ComboBox
    Public WithEvents cboReceiverBlind As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cboPayorOther As System.Windows.Forms.ComboBox
    Public WithEvents cboReceiverOther As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents cboPayorDisable As System.Windows.Forms.ComboBox
    Public WithEvents cboReceiverDisable As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents cboPayorEducation As System.Windows.Forms.ComboBox
    Public WithEvents cboReceiverEducation As System.Windows.Forms.ComboBox
    Public WithEvents cboPayorDependant As System.Windows.Forms.ComboBox
    Public WithEvents cboReceiverDependant As System.Windows.Forms.ComboBox
    Friend WithEvents txtOthersNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtEducationNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtDisableNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtBlindNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtAgeNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtNumDependentNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtFilingStatusNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtFilingStateNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtNameNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFileNum As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents cboPayorStatus As System.Windows.Forms.ComboBox
    Friend WithEvents grpChildSupport As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents mskNumChildrenBelow12 As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents mskChildrenBetween12And17 As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents mskPOverNights As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents mskTotOverNights As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents mskROverNights As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents optShared As System.Windows.Forms.RadioButton
    Friend WithEvents optSole As System.Windows.Forms.RadioButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtGenderNotes As System.Windows.Forms.TextBox
    Public WithEvents cboReceiverGender As System.Windows.Forms.ComboBox
    Public WithEvents cboPayorGender As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtDOBNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents dtMarriage As System.Windows.Forms.DateTimePicker
    Friend WithEvents udtPayorDOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents udtReceiverDOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents ucePHealthExp As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents uceRHealthExp As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents ucePChildExp As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents uceRChildExp As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
End Class
End Namespace
