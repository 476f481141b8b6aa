Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PartA
#Region " Component Designer generated code "

    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtHusbandAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtHusbandCity As System.Windows.Forms.TextBox
    Friend WithEvents txtHusbandState As System.Windows.Forms.TextBox
    Friend WithEvents grpHusbandNameAndAdress As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtOtherPartyState As System.Windows.Forms.TextBox
    Friend WithEvents grpWifeNameAndAdress As System.Windows.Forms.GroupBox
    Friend WithEvents txtOtherPartyCity As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherPartyAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents pnlOtherPartyChildrenInfo As System.Windows.Forms.Panel
    Friend WithEvents lblPartB As System.Windows.Forms.Label
    Friend WithEvents pnlYourPartyChildrenInfo As System.Windows.Forms.Panel
    Friend WithEvents grpChildrenInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grpIssuesInDispute As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAttorneyState As System.Windows.Forms.TextBox
    Friend WithEvents txtAttorneyCity As System.Windows.Forms.TextBox
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAttorneyFor As System.Windows.Forms.Label
    Friend WithEvents txtAttorneyAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblBCity As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents cboPlaintiffIs As System.Windows.Forms.ComboBox
    Friend WithEvents cboAttorneyFor As System.Windows.Forms.ComboBox
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents grpMainInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label194 As System.Windows.Forms.Label
    Friend WithEvents txtDocketNo As System.Windows.Forms.TextBox
    Friend WithEvents lblDocketNo As System.Windows.Forms.Label
    Friend WithEvents txtAttorneyName As System.Windows.Forms.TextBox
    Friend WithEvents lblAttorney As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpComplaintDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSeparationDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpMarriageDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpWifeBirthdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpHusbandBirthdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grpPartADates As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpDivorceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpSettlementDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents grpOtherChildren As System.Windows.Forms.GroupBox
    Friend WithEvents grpThisChildren As System.Windows.Forms.GroupBox
    Friend WithEvents txtHusband_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents chkOther As System.Windows.Forms.CheckBox
    Friend WithEvents chkCounselFees As System.Windows.Forms.CheckBox
    Friend WithEvents chkEquitableDistribution As System.Windows.Forms.CheckBox
    Friend WithEvents chkChildSupport As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlimony As System.Windows.Forms.CheckBox
    Friend WithEvents chkParentingTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustody As System.Windows.Forms.CheckBox
    Friend WithEvents chkCauseOfAction As System.Windows.Forms.CheckBox
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents txtPriorStatementsDates As System.Windows.Forms.TextBox
    Friend WithEvents chkAgreementYes As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents chkAgreementNo As System.Windows.Forms.CheckBox
    Friend WithEvents mskHusbandZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents mskOtherPartyZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents mskAttorneyZip As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
    Friend WithEvents txtHusband_MiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtHusband_LastName As System.Windows.Forms.TextBox
    Friend WithEvents PartA_Summary_EN As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtWife_FirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtWife_LastName As System.Windows.Forms.TextBox
    Friend WithEvents txtWife_MiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtFileNoCaseName As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.txtHusbandAddress = New System.Windows.Forms.TextBox
        Me.txtHusbandCity = New System.Windows.Forms.TextBox
        Me.txtHusbandState = New System.Windows.Forms.TextBox
        Me.grpHusbandNameAndAdress = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.mskHusbandZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtHusband_FirstName = New System.Windows.Forms.TextBox
        Me.txtHusband_MiddleName = New System.Windows.Forms.TextBox
        Me.txtHusband_LastName = New System.Windows.Forms.TextBox
        Me.txtOtherPartyState = New System.Windows.Forms.TextBox
        Me.grpWifeNameAndAdress = New System.Windows.Forms.GroupBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.mskOtherPartyZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtOtherPartyCity = New System.Windows.Forms.TextBox
        Me.txtOtherPartyAddress = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtWife_FirstName = New System.Windows.Forms.TextBox
        Me.txtWife_LastName = New System.Windows.Forms.TextBox
        Me.txtWife_MiddleName = New System.Windows.Forms.TextBox
        Me.pnlOtherPartyChildrenInfo = New System.Windows.Forms.Panel
        Me.lblPartB = New System.Windows.Forms.Label
        Me.pnlYourPartyChildrenInfo = New System.Windows.Forms.Panel
        Me.grpChildrenInfo = New System.Windows.Forms.GroupBox
        Me.grpOtherChildren = New System.Windows.Forms.GroupBox
        Me.grpThisChildren = New System.Windows.Forms.GroupBox
        Me.grpIssuesInDispute = New System.Windows.Forms.GroupBox
        Me.PartA_Summary_EN = New System.Windows.Forms.Button
        Me.chkAgreementNo = New System.Windows.Forms.CheckBox
        Me.chkAgreementYes = New System.Windows.Forms.CheckBox
        Me.chkOther = New System.Windows.Forms.CheckBox
        Me.chkCounselFees = New System.Windows.Forms.CheckBox
        Me.chkEquitableDistribution = New System.Windows.Forms.CheckBox
        Me.chkChildSupport = New System.Windows.Forms.CheckBox
        Me.chkAlimony = New System.Windows.Forms.CheckBox
        Me.chkParentingTime = New System.Windows.Forms.CheckBox
        Me.chkCustody = New System.Windows.Forms.CheckBox
        Me.chkCauseOfAction = New System.Windows.Forms.CheckBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtOther = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtAttorneyState = New System.Windows.Forms.TextBox
        Me.txtAttorneyCity = New System.Windows.Forms.TextBox
        Me.lblCounty = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblAttorneyFor = New System.Windows.Forms.Label
        Me.txtAttorneyAddress = New System.Windows.Forms.TextBox
        Me.lblBCity = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.cboPlaintiffIs = New System.Windows.Forms.ComboBox
        Me.cboAttorneyFor = New System.Windows.Forms.ComboBox
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.grpMainInfo = New System.Windows.Forms.GroupBox
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.txtFileNoCaseName = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.mskAttorneyZip = New Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label194 = New System.Windows.Forms.Label
        Me.txtDocketNo = New System.Windows.Forms.TextBox
        Me.lblDocketNo = New System.Windows.Forms.Label
        Me.txtAttorneyName = New System.Windows.Forms.TextBox
        Me.lblAttorney = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.dtpComplaintDate = New System.Windows.Forms.DateTimePicker
        Me.dtpSeparationDate = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtpMarriageDate = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpWifeBirthdate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpHusbandBirthdate = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.grpPartADates = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpDivorceDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpSettlementDate = New System.Windows.Forms.DateTimePicker
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtPriorStatementsDates = New System.Windows.Forms.TextBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.grpHusbandNameAndAdress.SuspendLayout()
        Me.grpWifeNameAndAdress.SuspendLayout()
        Me.grpChildrenInfo.SuspendLayout()
        Me.grpOtherChildren.SuspendLayout()
        Me.grpThisChildren.SuspendLayout()
        Me.grpIssuesInDispute.SuspendLayout()
        Me.grpMainInfo.SuspendLayout()
        Me.grpPartADates.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtHusbandAddress
        '
        Me.txtHusbandAddress.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandAddress.Location = New System.Drawing.Point(59, 66)
        Me.txtHusbandAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandAddress.MaxLength = 33
        Me.txtHusbandAddress.Name = "txtHusbandAddress"
        Me.txtHusbandAddress.Size = New System.Drawing.Size(289, 21)
        Me.txtHusbandAddress.TabIndex = 3
        '
        'txtHusbandCity
        '
        Me.txtHusbandCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandCity.Location = New System.Drawing.Point(59, 91)
        Me.txtHusbandCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandCity.Name = "txtHusbandCity"
        Me.txtHusbandCity.Size = New System.Drawing.Size(289, 21)
        Me.txtHusbandCity.TabIndex = 4
        '
        'txtHusbandState
        '
        Me.txtHusbandState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHusbandState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusbandState.Location = New System.Drawing.Point(59, 116)
        Me.txtHusbandState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusbandState.MaxLength = 2
        Me.txtHusbandState.Name = "txtHusbandState"
        Me.txtHusbandState.Size = New System.Drawing.Size(54, 21)
        Me.txtHusbandState.TabIndex = 5
        '
        'grpHusbandNameAndAdress
        '
        Me.grpHusbandNameAndAdress.Controls.Add(Me.Label21)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.Label22)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.Label39)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.mskHusbandZip)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.txtHusbandState)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.txtHusbandCity)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.txtHusbandAddress)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.Label20)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.Label17)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.Label18)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.Label19)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.txtHusband_FirstName)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.txtHusband_MiddleName)
        Me.grpHusbandNameAndAdress.Controls.Add(Me.txtHusband_LastName)
        Me.grpHusbandNameAndAdress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHusbandNameAndAdress.Location = New System.Drawing.Point(400, 554)
        Me.grpHusbandNameAndAdress.Name = "grpHusbandNameAndAdress"
        Me.grpHusbandNameAndAdress.Size = New System.Drawing.Size(373, 145)
        Me.grpHusbandNameAndAdress.TabIndex = 5
        Me.grpHusbandNameAndAdress.TabStop = False
        Me.grpHusbandNameAndAdress.Text = "1b. Defendant's Name and address"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(270, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 15)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "Last"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(152, 17)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 15)
        Me.Label22.TabIndex = 26
        Me.Label22.Text = "Middle"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(56, 17)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(32, 15)
        Me.Label39.TabIndex = 25
        Me.Label39.Text = "First"
        '
        'mskHusbandZip
        '
        Appearance1.FontData.BoldAsString = "False"
        Me.mskHusbandZip.Appearance = Appearance1
        Me.mskHusbandZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskHusbandZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.mskHusbandZip.InputMask = "99999-9999"
        Me.mskHusbandZip.Location = New System.Drawing.Point(261, 116)
        Me.mskHusbandZip.Name = "mskHusbandZip"
        Me.mskHusbandZip.PromptChar = " "c
        Me.mskHusbandZip.Size = New System.Drawing.Size(87, 21)
        Me.mskHusbandZip.TabIndex = 6
        Me.mskHusbandZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.mskHusbandZip.Text = "-"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(232, 119)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 15)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Zip"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 69)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(55, 15)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Address"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(23, 92)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(28, 15)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "City"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 119)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 15)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "State"
        '
        'txtHusband_FirstName
        '
        Me.txtHusband_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusband_FirstName.Location = New System.Drawing.Point(3, 37)
        Me.txtHusband_FirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusband_FirstName.MaxLength = 33
        Me.txtHusband_FirstName.Name = "txtHusband_FirstName"
        Me.txtHusband_FirstName.Size = New System.Drawing.Size(140, 21)
        Me.txtHusband_FirstName.TabIndex = 0
        '
        'txtHusband_MiddleName
        '
        Me.txtHusband_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusband_MiddleName.Location = New System.Drawing.Point(147, 37)
        Me.txtHusband_MiddleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusband_MiddleName.MaxLength = 33
        Me.txtHusband_MiddleName.Name = "txtHusband_MiddleName"
        Me.txtHusband_MiddleName.Size = New System.Drawing.Size(56, 21)
        Me.txtHusband_MiddleName.TabIndex = 1
        '
        'txtHusband_LastName
        '
        Me.txtHusband_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHusband_LastName.Location = New System.Drawing.Point(208, 37)
        Me.txtHusband_LastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHusband_LastName.MaxLength = 33
        Me.txtHusband_LastName.Name = "txtHusband_LastName"
        Me.txtHusband_LastName.Size = New System.Drawing.Size(140, 21)
        Me.txtHusband_LastName.TabIndex = 2
        '
        'txtOtherPartyState
        '
        Me.txtOtherPartyState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOtherPartyState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherPartyState.Location = New System.Drawing.Point(61, 114)
        Me.txtOtherPartyState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherPartyState.MaxLength = 2
        Me.txtOtherPartyState.Name = "txtOtherPartyState"
        Me.txtOtherPartyState.Size = New System.Drawing.Size(40, 21)
        Me.txtOtherPartyState.TabIndex = 5
        '
        'grpWifeNameAndAdress
        '
        Me.grpWifeNameAndAdress.Controls.Add(Me.Label42)
        Me.grpWifeNameAndAdress.Controls.Add(Me.mskOtherPartyZip)
        Me.grpWifeNameAndAdress.Controls.Add(Me.Label41)
        Me.grpWifeNameAndAdress.Controls.Add(Me.txtOtherPartyState)
        Me.grpWifeNameAndAdress.Controls.Add(Me.Label40)
        Me.grpWifeNameAndAdress.Controls.Add(Me.txtOtherPartyCity)
        Me.grpWifeNameAndAdress.Controls.Add(Me.txtOtherPartyAddress)
        Me.grpWifeNameAndAdress.Controls.Add(Me.Label23)
        Me.grpWifeNameAndAdress.Controls.Add(Me.Label24)
        Me.grpWifeNameAndAdress.Controls.Add(Me.Label26)
        Me.grpWifeNameAndAdress.Controls.Add(Me.Label27)
        Me.grpWifeNameAndAdress.Controls.Add(Me.txtWife_FirstName)
        Me.grpWifeNameAndAdress.Controls.Add(Me.txtWife_LastName)
        Me.grpWifeNameAndAdress.Controls.Add(Me.txtWife_MiddleName)
        Me.grpWifeNameAndAdress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpWifeNameAndAdress.Location = New System.Drawing.Point(1, 553)
        Me.grpWifeNameAndAdress.Name = "grpWifeNameAndAdress"
        Me.grpWifeNameAndAdress.Size = New System.Drawing.Size(397, 143)
        Me.grpWifeNameAndAdress.TabIndex = 4
        Me.grpWifeNameAndAdress.TabStop = False
        Me.grpWifeNameAndAdress.Text = "1a. Plaintiff's  Name and address"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(280, 15)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(32, 15)
        Me.Label42.TabIndex = 27
        Me.Label42.Text = "Last"
        '
        'mskOtherPartyZip
        '
        Appearance2.FontData.BoldAsString = "False"
        Me.mskOtherPartyZip.Appearance = Appearance2
        Me.mskOtherPartyZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskOtherPartyZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.mskOtherPartyZip.InputMask = "99999-9999"
        Me.mskOtherPartyZip.Location = New System.Drawing.Point(269, 115)
        Me.mskOtherPartyZip.Name = "mskOtherPartyZip"
        Me.mskOtherPartyZip.PromptChar = " "c
        Me.mskOtherPartyZip.Size = New System.Drawing.Size(87, 21)
        Me.mskOtherPartyZip.TabIndex = 6
        Me.mskOtherPartyZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.mskOtherPartyZip.Text = "-"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(162, 15)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(44, 15)
        Me.Label41.TabIndex = 26
        Me.Label41.Text = "Middle"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(66, 15)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(32, 15)
        Me.Label40.TabIndex = 25
        Me.Label40.Text = "First"
        '
        'txtOtherPartyCity
        '
        Me.txtOtherPartyCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherPartyCity.Location = New System.Drawing.Point(61, 89)
        Me.txtOtherPartyCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherPartyCity.Name = "txtOtherPartyCity"
        Me.txtOtherPartyCity.Size = New System.Drawing.Size(296, 21)
        Me.txtOtherPartyCity.TabIndex = 4
        '
        'txtOtherPartyAddress
        '
        Me.txtOtherPartyAddress.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherPartyAddress.Location = New System.Drawing.Point(61, 64)
        Me.txtOtherPartyAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOtherPartyAddress.MaxLength = 33
        Me.txtOtherPartyAddress.Name = "txtOtherPartyAddress"
        Me.txtOtherPartyAddress.Size = New System.Drawing.Size(297, 21)
        Me.txtOtherPartyAddress.TabIndex = 3
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(238, 118)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 15)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "Zip"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 67)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 15)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Address"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(31, 90)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(28, 15)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "City"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(21, 118)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 15)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "State"
        '
        'txtWife_FirstName
        '
        Me.txtWife_FirstName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWife_FirstName.Location = New System.Drawing.Point(13, 35)
        Me.txtWife_FirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWife_FirstName.MaxLength = 33
        Me.txtWife_FirstName.Name = "txtWife_FirstName"
        Me.txtWife_FirstName.Size = New System.Drawing.Size(140, 21)
        Me.txtWife_FirstName.TabIndex = 0
        '
        'txtWife_LastName
        '
        Me.txtWife_LastName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWife_LastName.Location = New System.Drawing.Point(218, 35)
        Me.txtWife_LastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWife_LastName.MaxLength = 33
        Me.txtWife_LastName.Name = "txtWife_LastName"
        Me.txtWife_LastName.Size = New System.Drawing.Size(140, 21)
        Me.txtWife_LastName.TabIndex = 2
        '
        'txtWife_MiddleName
        '
        Me.txtWife_MiddleName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWife_MiddleName.Location = New System.Drawing.Point(157, 35)
        Me.txtWife_MiddleName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWife_MiddleName.MaxLength = 33
        Me.txtWife_MiddleName.Name = "txtWife_MiddleName"
        Me.txtWife_MiddleName.Size = New System.Drawing.Size(56, 21)
        Me.txtWife_MiddleName.TabIndex = 1
        '
        'pnlOtherPartyChildrenInfo
        '
        Me.pnlOtherPartyChildrenInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOtherPartyChildrenInfo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlOtherPartyChildrenInfo.Location = New System.Drawing.Point(3, 17)
        Me.pnlOtherPartyChildrenInfo.Name = "pnlOtherPartyChildrenInfo"
        Me.pnlOtherPartyChildrenInfo.Size = New System.Drawing.Size(758, 190)
        Me.pnlOtherPartyChildrenInfo.TabIndex = 0
        '
        'lblPartB
        '
        Me.lblPartB.AutoSize = True
        Me.lblPartB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartB.Location = New System.Drawing.Point(-3, 246)
        Me.lblPartB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPartB.Name = "lblPartB"
        Me.lblPartB.Size = New System.Drawing.Size(194, 16)
        Me.lblPartB.TabIndex = 1
        Me.lblPartB.Text = "PART &A. CASE INFORMATION"
        '
        'pnlYourPartyChildrenInfo
        '
        Me.pnlYourPartyChildrenInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlYourPartyChildrenInfo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlYourPartyChildrenInfo.Location = New System.Drawing.Point(3, 17)
        Me.pnlYourPartyChildrenInfo.Name = "pnlYourPartyChildrenInfo"
        Me.pnlYourPartyChildrenInfo.Size = New System.Drawing.Size(758, 190)
        Me.pnlYourPartyChildrenInfo.TabIndex = 0
        '
        'grpChildrenInfo
        '
        Me.grpChildrenInfo.Controls.Add(Me.grpOtherChildren)
        Me.grpChildrenInfo.Controls.Add(Me.grpThisChildren)
        Me.grpChildrenInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChildrenInfo.Location = New System.Drawing.Point(1, 705)
        Me.grpChildrenInfo.Name = "grpChildrenInfo"
        Me.grpChildrenInfo.Size = New System.Drawing.Size(777, 452)
        Me.grpChildrenInfo.TabIndex = 6
        Me.grpChildrenInfo.TabStop = False
        Me.grpChildrenInfo.Text = "2. Name, Address, Birthdate of all Children"
        '
        'grpOtherChildren
        '
        Me.grpOtherChildren.Controls.Add(Me.pnlOtherPartyChildrenInfo)
        Me.grpOtherChildren.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOtherChildren.Location = New System.Drawing.Point(7, 233)
        Me.grpOtherChildren.Name = "grpOtherChildren"
        Me.grpOtherChildren.Size = New System.Drawing.Size(764, 210)
        Me.grpOtherChildren.TabIndex = 1
        Me.grpOtherChildren.TabStop = False
        Me.grpOtherChildren.Text = "b. Children From Other Relationships"
        '
        'grpThisChildren
        '
        Me.grpThisChildren.Controls.Add(Me.pnlYourPartyChildrenInfo)
        Me.grpThisChildren.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpThisChildren.Location = New System.Drawing.Point(7, 20)
        Me.grpThisChildren.Name = "grpThisChildren"
        Me.grpThisChildren.Size = New System.Drawing.Size(764, 210)
        Me.grpThisChildren.TabIndex = 0
        Me.grpThisChildren.TabStop = False
        Me.grpThisChildren.Text = "a. Child(ren) From This Relationship"
        '
        'grpIssuesInDispute
        '
        Me.grpIssuesInDispute.Controls.Add(Me.PartA_Summary_EN)
        Me.grpIssuesInDispute.Controls.Add(Me.chkAgreementNo)
        Me.grpIssuesInDispute.Controls.Add(Me.chkAgreementYes)
        Me.grpIssuesInDispute.Controls.Add(Me.chkOther)
        Me.grpIssuesInDispute.Controls.Add(Me.chkCounselFees)
        Me.grpIssuesInDispute.Controls.Add(Me.chkEquitableDistribution)
        Me.grpIssuesInDispute.Controls.Add(Me.chkChildSupport)
        Me.grpIssuesInDispute.Controls.Add(Me.chkAlimony)
        Me.grpIssuesInDispute.Controls.Add(Me.chkParentingTime)
        Me.grpIssuesInDispute.Controls.Add(Me.chkCustody)
        Me.grpIssuesInDispute.Controls.Add(Me.chkCauseOfAction)
        Me.grpIssuesInDispute.Controls.Add(Me.Label34)
        Me.grpIssuesInDispute.Controls.Add(Me.Label33)
        Me.grpIssuesInDispute.Controls.Add(Me.Label16)
        Me.grpIssuesInDispute.Controls.Add(Me.Label15)
        Me.grpIssuesInDispute.Controls.Add(Me.Label14)
        Me.grpIssuesInDispute.Controls.Add(Me.Label13)
        Me.grpIssuesInDispute.Controls.Add(Me.Label12)
        Me.grpIssuesInDispute.Controls.Add(Me.Label11)
        Me.grpIssuesInDispute.Controls.Add(Me.Label10)
        Me.grpIssuesInDispute.Controls.Add(Me.txtOther)
        Me.grpIssuesInDispute.Controls.Add(Me.Label9)
        Me.grpIssuesInDispute.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpIssuesInDispute.Location = New System.Drawing.Point(381, 262)
        Me.grpIssuesInDispute.Name = "grpIssuesInDispute"
        Me.grpIssuesInDispute.Size = New System.Drawing.Size(397, 285)
        Me.grpIssuesInDispute.TabIndex = 3
        Me.grpIssuesInDispute.TabStop = False
        Me.grpIssuesInDispute.Text = "Issues In Dispute"
        '
        'PartA_Summary_EN
        '
        Me.PartA_Summary_EN.Location = New System.Drawing.Point(372, 238)
        Me.PartA_Summary_EN.Name = "PartA_Summary_EN"
        Me.PartA_Summary_EN.Size = New System.Drawing.Size(20, 21)
        Me.PartA_Summary_EN.TabIndex = 165
        Me.PartA_Summary_EN.TabStop = False
        Me.PartA_Summary_EN.UseVisualStyleBackColor = True
        '
        'chkAgreementNo
        '
        Me.chkAgreementNo.AutoSize = True
        Me.chkAgreementNo.Location = New System.Drawing.Point(53, 259)
        Me.chkAgreementNo.Name = "chkAgreementNo"
        Me.chkAgreementNo.Size = New System.Drawing.Size(41, 19)
        Me.chkAgreementNo.TabIndex = 19
        Me.chkAgreementNo.Text = "No"
        Me.chkAgreementNo.UseVisualStyleBackColor = True
        '
        'chkAgreementYes
        '
        Me.chkAgreementYes.AutoSize = True
        Me.chkAgreementYes.Location = New System.Drawing.Point(10, 259)
        Me.chkAgreementYes.Name = "chkAgreementYes"
        Me.chkAgreementYes.Size = New System.Drawing.Size(47, 19)
        Me.chkAgreementYes.TabIndex = 18
        Me.chkAgreementYes.Text = "Yes"
        Me.chkAgreementYes.UseVisualStyleBackColor = True
        '
        'chkOther
        '
        Me.chkOther.AutoSize = True
        Me.chkOther.Location = New System.Drawing.Point(162, 194)
        Me.chkOther.Name = "chkOther"
        Me.chkOther.Size = New System.Drawing.Size(47, 19)
        Me.chkOther.TabIndex = 15
        Me.chkOther.Text = "Yes"
        Me.chkOther.UseVisualStyleBackColor = True
        '
        'chkCounselFees
        '
        Me.chkCounselFees.AutoSize = True
        Me.chkCounselFees.Location = New System.Drawing.Point(162, 169)
        Me.chkCounselFees.Name = "chkCounselFees"
        Me.chkCounselFees.Size = New System.Drawing.Size(47, 19)
        Me.chkCounselFees.TabIndex = 13
        Me.chkCounselFees.Text = "Yes"
        Me.chkCounselFees.UseVisualStyleBackColor = True
        '
        'chkEquitableDistribution
        '
        Me.chkEquitableDistribution.AutoSize = True
        Me.chkEquitableDistribution.Location = New System.Drawing.Point(162, 143)
        Me.chkEquitableDistribution.Name = "chkEquitableDistribution"
        Me.chkEquitableDistribution.Size = New System.Drawing.Size(47, 19)
        Me.chkEquitableDistribution.TabIndex = 11
        Me.chkEquitableDistribution.Text = "Yes"
        Me.chkEquitableDistribution.UseVisualStyleBackColor = True
        '
        'chkChildSupport
        '
        Me.chkChildSupport.AutoSize = True
        Me.chkChildSupport.Location = New System.Drawing.Point(162, 119)
        Me.chkChildSupport.Name = "chkChildSupport"
        Me.chkChildSupport.Size = New System.Drawing.Size(47, 19)
        Me.chkChildSupport.TabIndex = 9
        Me.chkChildSupport.Text = "Yes"
        Me.chkChildSupport.UseVisualStyleBackColor = True
        '
        'chkAlimony
        '
        Me.chkAlimony.AutoSize = True
        Me.chkAlimony.Location = New System.Drawing.Point(162, 94)
        Me.chkAlimony.Name = "chkAlimony"
        Me.chkAlimony.Size = New System.Drawing.Size(47, 19)
        Me.chkAlimony.TabIndex = 7
        Me.chkAlimony.Text = "Yes"
        Me.chkAlimony.UseVisualStyleBackColor = True
        '
        'chkParentingTime
        '
        Me.chkParentingTime.AutoSize = True
        Me.chkParentingTime.Location = New System.Drawing.Point(162, 69)
        Me.chkParentingTime.Name = "chkParentingTime"
        Me.chkParentingTime.Size = New System.Drawing.Size(47, 19)
        Me.chkParentingTime.TabIndex = 5
        Me.chkParentingTime.Text = "Yes"
        Me.chkParentingTime.UseVisualStyleBackColor = True
        '
        'chkCustody
        '
        Me.chkCustody.AutoSize = True
        Me.chkCustody.Location = New System.Drawing.Point(162, 44)
        Me.chkCustody.Name = "chkCustody"
        Me.chkCustody.Size = New System.Drawing.Size(47, 19)
        Me.chkCustody.TabIndex = 3
        Me.chkCustody.Text = "Yes"
        Me.chkCustody.UseVisualStyleBackColor = True
        '
        'chkCauseOfAction
        '
        Me.chkCauseOfAction.AutoSize = True
        Me.chkCauseOfAction.Location = New System.Drawing.Point(162, 19)
        Me.chkCauseOfAction.Name = "chkCauseOfAction"
        Me.chkCauseOfAction.Size = New System.Drawing.Size(47, 19)
        Me.chkCauseOfAction.TabIndex = 1
        Me.chkCauseOfAction.Text = "Yes"
        Me.chkCauseOfAction.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(91, 260)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(308, 15)
        Me.Label34.TabIndex = 20
        Me.Label34.Text = "If yes, attach a copy (if written) or a summary (if oral)."
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(7, 241)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(367, 15)
        Me.Label33.TabIndex = 17
        Me.Label33.Text = "Does an agreement exist between parties relative to any issue?"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 194)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 15)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Other:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(7, 169)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 15)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Counsel Fees:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 143)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(130, 15)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Equitable Distribution:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 119)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 15)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Child Support:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 94)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 15)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Alimony:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 69)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Parenting Time:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 44)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Custody:"
        '
        'txtOther
        '
        Me.txtOther.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOther.Location = New System.Drawing.Point(10, 216)
        Me.txtOther.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOther.MaxLength = 33
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(361, 21)
        Me.txtOther.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 19)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Cause of Action:"
        '
        'txtAttorneyState
        '
        Me.txtAttorneyState.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAttorneyState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttorneyState.Location = New System.Drawing.Point(328, 61)
        Me.txtAttorneyState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttorneyState.MaxLength = 2
        Me.txtAttorneyState.Name = "txtAttorneyState"
        Me.txtAttorneyState.Size = New System.Drawing.Size(40, 21)
        Me.txtAttorneyState.TabIndex = 3
        '
        'txtAttorneyCity
        '
        Me.txtAttorneyCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttorneyCity.Location = New System.Drawing.Point(149, 61)
        Me.txtAttorneyCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttorneyCity.Name = "txtAttorneyCity"
        Me.txtAttorneyCity.Size = New System.Drawing.Size(164, 21)
        Me.txtAttorneyCity.TabIndex = 2
        '
        'lblCounty
        '
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Location = New System.Drawing.Point(97, 168)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(46, 15)
        Me.lblCounty.TabIndex = 19
        Me.lblCounty.Text = "County"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(80, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 15)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Plaintiff is"
        '
        'lblAttorneyFor
        '
        Me.lblAttorneyFor.AutoSize = True
        Me.lblAttorneyFor.Location = New System.Drawing.Point(67, 116)
        Me.lblAttorneyFor.Name = "lblAttorneyFor"
        Me.lblAttorneyFor.Size = New System.Drawing.Size(76, 15)
        Me.lblAttorneyFor.TabIndex = 15
        Me.lblAttorneyFor.Text = "Attorney For"
        '
        'txtAttorneyAddress
        '
        Me.txtAttorneyAddress.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttorneyAddress.Location = New System.Drawing.Point(149, 36)
        Me.txtAttorneyAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAttorneyAddress.MaxLength = 70
        Me.txtAttorneyAddress.Name = "txtAttorneyAddress"
        Me.txtAttorneyAddress.Size = New System.Drawing.Size(272, 21)
        Me.txtAttorneyAddress.TabIndex = 1
        '
        'lblBCity
        '
        Me.lblBCity.AutoSize = True
        Me.lblBCity.Location = New System.Drawing.Point(56, 64)
        Me.lblBCity.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBCity.Name = "lblBCity"
        Me.lblBCity.Size = New System.Drawing.Size(87, 15)
        Me.lblBCity.TabIndex = 4
        Me.lblBCity.Text = "City, State, Zip"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(88, 39)
        Me.lblAddress.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(55, 15)
        Me.lblAddress.TabIndex = 2
        Me.lblAddress.Text = "Address"
        '
        'cboPlaintiffIs
        '
        Me.cboPlaintiffIs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlaintiffIs.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlaintiffIs.FormattingEnabled = True
        Me.cboPlaintiffIs.Location = New System.Drawing.Point(149, 140)
        Me.cboPlaintiffIs.Name = "cboPlaintiffIs"
        Me.cboPlaintiffIs.Size = New System.Drawing.Size(219, 23)
        Me.cboPlaintiffIs.TabIndex = 8
        '
        'cboAttorneyFor
        '
        Me.cboAttorneyFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAttorneyFor.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAttorneyFor.FormattingEnabled = True
        Me.cboAttorneyFor.Location = New System.Drawing.Point(149, 114)
        Me.cboAttorneyFor.Name = "cboAttorneyFor"
        Me.cboAttorneyFor.Size = New System.Drawing.Size(219, 23)
        Me.cboAttorneyFor.TabIndex = 7
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounty.FormattingEnabled = True
        Me.cboCounty.Location = New System.Drawing.Point(149, 166)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(219, 23)
        Me.cboCounty.TabIndex = 9
        '
        'grpMainInfo
        '
        Me.grpMainInfo.Controls.Add(Me.txtFax)
        Me.grpMainInfo.Controls.Add(Me.txtPhone)
        Me.grpMainInfo.Controls.Add(Me.txtFileNoCaseName)
        Me.grpMainInfo.Controls.Add(Me.Label28)
        Me.grpMainInfo.Controls.Add(Me.mskAttorneyZip)
        Me.grpMainInfo.Controls.Add(Me.Label32)
        Me.grpMainInfo.Controls.Add(Me.cboCounty)
        Me.grpMainInfo.Controls.Add(Me.cboPlaintiffIs)
        Me.grpMainInfo.Controls.Add(Me.cboAttorneyFor)
        Me.grpMainInfo.Controls.Add(Me.Label194)
        Me.grpMainInfo.Controls.Add(Me.txtDocketNo)
        Me.grpMainInfo.Controls.Add(Me.lblDocketNo)
        Me.grpMainInfo.Controls.Add(Me.txtAttorneyState)
        Me.grpMainInfo.Controls.Add(Me.txtAttorneyCity)
        Me.grpMainInfo.Controls.Add(Me.lblBCity)
        Me.grpMainInfo.Controls.Add(Me.txtAttorneyAddress)
        Me.grpMainInfo.Controls.Add(Me.lblAddress)
        Me.grpMainInfo.Controls.Add(Me.lblCounty)
        Me.grpMainInfo.Controls.Add(Me.Label1)
        Me.grpMainInfo.Controls.Add(Me.lblAttorneyFor)
        Me.grpMainInfo.Controls.Add(Me.txtAttorneyName)
        Me.grpMainInfo.Controls.Add(Me.lblAttorney)
        Me.grpMainInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMainInfo.Location = New System.Drawing.Point(1, 1)
        Me.grpMainInfo.Name = "grpMainInfo"
        Me.grpMainInfo.Size = New System.Drawing.Size(778, 241)
        Me.grpMainInfo.TabIndex = 0
        Me.grpMainInfo.TabStop = False
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Location = New System.Drawing.Point(320, 86)
        Me.txtFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(140, 21)
        Me.txtFax.TabIndex = 6
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(149, 86)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(140, 21)
        Me.txtPhone.TabIndex = 5
        '
        'txtFileNoCaseName
        '
        Me.txtFileNoCaseName.AcceptsTab = True
        Me.txtFileNoCaseName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileNoCaseName.Location = New System.Drawing.Point(149, 215)
        Me.txtFileNoCaseName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFileNoCaseName.MaxLength = 30
        Me.txtFileNoCaseName.Name = "txtFileNoCaseName"
        Me.txtFileNoCaseName.Size = New System.Drawing.Size(191, 21)
        Me.txtFileNoCaseName.TabIndex = 11
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(71, 215)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 15)
        Me.Label28.TabIndex = 33
        Me.Label28.Text = "Case Name"
        '
        'mskAttorneyZip
        '
        Appearance3.FontData.BoldAsString = "False"
        Me.mskAttorneyZip.Appearance = Appearance3
        Me.mskAttorneyZip.DataMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.mskAttorneyZip.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.UseSpecifiedMask
        Me.mskAttorneyZip.InputMask = "99999-9999"
        Me.mskAttorneyZip.Location = New System.Drawing.Point(382, 61)
        Me.mskAttorneyZip.Name = "mskAttorneyZip"
        Me.mskAttorneyZip.PromptChar = " "c
        Me.mskAttorneyZip.Size = New System.Drawing.Size(87, 21)
        Me.mskAttorneyZip.TabIndex = 4
        Me.mskAttorneyZip.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.mskAttorneyZip.Text = "-"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(303, 89)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(10, 15)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "/"
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(51, 89)
        Me.Label194.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(92, 15)
        Me.Label194.TabIndex = 8
        Me.Label194.Text = "Tel. No./Fax No."
        '
        'txtDocketNo
        '
        Me.txtDocketNo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocketNo.Location = New System.Drawing.Point(149, 192)
        Me.txtDocketNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDocketNo.MaxLength = 20
        Me.txtDocketNo.Name = "txtDocketNo"
        Me.txtDocketNo.Size = New System.Drawing.Size(140, 21)
        Me.txtDocketNo.TabIndex = 10
        '
        'lblDocketNo
        '
        Me.lblDocketNo.AutoSize = True
        Me.lblDocketNo.Location = New System.Drawing.Point(75, 192)
        Me.lblDocketNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDocketNo.Name = "lblDocketNo"
        Me.lblDocketNo.Size = New System.Drawing.Size(68, 15)
        Me.lblDocketNo.TabIndex = 29
        Me.lblDocketNo.Text = "Docket No:"
        '
        'txtAttorneyName
        '
        Me.txtAttorneyName.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttorneyName.Location = New System.Drawing.Point(149, 11)
        Me.txtAttorneyName.Name = "txtAttorneyName"
        Me.txtAttorneyName.Size = New System.Drawing.Size(272, 21)
        Me.txtAttorneyName.TabIndex = 0
        '
        'lblAttorney
        '
        Me.lblAttorney.AutoSize = True
        Me.lblAttorney.Location = New System.Drawing.Point(88, 14)
        Me.lblAttorney.Name = "lblAttorney"
        Me.lblAttorney.Size = New System.Drawing.Size(55, 15)
        Me.lblAttorney.TabIndex = 0
        Me.lblAttorney.Text = "Attorney"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 262)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Date of Complaint"
        '
        'dtpComplaintDate
        '
        Me.dtpComplaintDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpComplaintDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpComplaintDate.Location = New System.Drawing.Point(254, 259)
        Me.dtpComplaintDate.Name = "dtpComplaintDate"
        Me.dtpComplaintDate.ShowCheckBox = True
        Me.dtpComplaintDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpComplaintDate.TabIndex = 15
        '
        'dtpSeparationDate
        '
        Me.dtpSeparationDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSeparationDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpSeparationDate.Location = New System.Drawing.Point(254, 233)
        Me.dtpSeparationDate.Name = "dtpSeparationDate"
        Me.dtpSeparationDate.ShowCheckBox = True
        Me.dtpSeparationDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpSeparationDate.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 239)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 15)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Date of Separation"
        '
        'dtpMarriageDate
        '
        Me.dtpMarriageDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpMarriageDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpMarriageDate.Location = New System.Drawing.Point(254, 203)
        Me.dtpMarriageDate.Name = "dtpMarriageDate"
        Me.dtpMarriageDate.ShowCheckBox = True
        Me.dtpMarriageDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpMarriageDate.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 201)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(233, 31)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Date of Marriage/Entry into Civil Union or Domestic Partnership"
        '
        'dtpWifeBirthdate
        '
        Me.dtpWifeBirthdate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpWifeBirthdate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpWifeBirthdate.Location = New System.Drawing.Point(254, 173)
        Me.dtpWifeBirthdate.Name = "dtpWifeBirthdate"
        Me.dtpWifeBirthdate.ShowCheckBox = True
        Me.dtpWifeBirthdate.Size = New System.Drawing.Size(113, 21)
        Me.dtpWifeBirthdate.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 177)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Plaintiff’s Birthdate"
        '
        'dtpHusbandBirthdate
        '
        Me.dtpHusbandBirthdate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpHusbandBirthdate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpHusbandBirthdate.Location = New System.Drawing.Point(254, 147)
        Me.dtpHusbandBirthdate.Name = "dtpHusbandBirthdate"
        Me.dtpHusbandBirthdate.ShowCheckBox = True
        Me.dtpHusbandBirthdate.Size = New System.Drawing.Size(113, 21)
        Me.dtpHusbandBirthdate.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 151)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Defendant’s Birthdate"
        '
        'grpPartADates
        '
        Me.grpPartADates.Controls.Add(Me.dtpComplaintDate)
        Me.grpPartADates.Controls.Add(Me.Label8)
        Me.grpPartADates.Controls.Add(Me.dtpSeparationDate)
        Me.grpPartADates.Controls.Add(Me.Label7)
        Me.grpPartADates.Controls.Add(Me.dtpMarriageDate)
        Me.grpPartADates.Controls.Add(Me.Label6)
        Me.grpPartADates.Controls.Add(Me.dtpWifeBirthdate)
        Me.grpPartADates.Controls.Add(Me.Label5)
        Me.grpPartADates.Controls.Add(Me.dtpHusbandBirthdate)
        Me.grpPartADates.Controls.Add(Me.Label4)
        Me.grpPartADates.Controls.Add(Me.Label3)
        Me.grpPartADates.Controls.Add(Me.dtpDivorceDate)
        Me.grpPartADates.Controls.Add(Me.Label2)
        Me.grpPartADates.Controls.Add(Me.dtpSettlementDate)
        Me.grpPartADates.Controls.Add(Me.Label25)
        Me.grpPartADates.Controls.Add(Me.txtPriorStatementsDates)
        Me.grpPartADates.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPartADates.Location = New System.Drawing.Point(2, 261)
        Me.grpPartADates.Name = "grpPartADates"
        Me.grpPartADates.Size = New System.Drawing.Size(373, 286)
        Me.grpPartADates.TabIndex = 2
        Me.grpPartADates.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 97)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(170, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Date(s) of Prior Statement(s)"
        '
        'dtpDivorceDate
        '
        Me.dtpDivorceDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDivorceDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDivorceDate.Location = New System.Drawing.Point(254, 55)
        Me.dtpDivorceDate.Name = "dtpDivorceDate"
        Me.dtpDivorceDate.ShowCheckBox = True
        Me.dtpDivorceDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpDivorceDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 42)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(247, 46)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Date of Divorce, Dissolution of Civil Union or Termination of Domestic Partnership (Post Judgment Matters)"
        '
        'dtpSettlementDate
        '
        Me.dtpSettlementDate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSettlementDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpSettlementDate.Location = New System.Drawing.Point(254, 15)
        Me.dtpSettlementDate.Name = "dtpSettlementDate"
        Me.dtpSettlementDate.ShowCheckBox = True
        Me.dtpSettlementDate.Size = New System.Drawing.Size(113, 21)
        Me.dtpSettlementDate.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 19)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(109, 15)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Date of Statement"
        '
        'txtPriorStatementsDates
        '
        Me.txtPriorStatementsDates.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriorStatementsDates.Location = New System.Drawing.Point(6, 119)
        Me.txtPriorStatementsDates.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPriorStatementsDates.MaxLength = 33
        Me.txtPriorStatementsDates.Name = "txtPriorStatementsDates"
        Me.txtPriorStatementsDates.Size = New System.Drawing.Size(361, 21)
        Me.txtPriorStatementsDates.TabIndex = 5
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(3, 1160)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(328, 15)
        Me.lblNotes.TabIndex = 7
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with CIS) :"
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(2, 1179)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(777, 78)
        Me.txtNotes.TabIndex = 8
        '
        'PartA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.grpHusbandNameAndAdress)
        Me.Controls.Add(Me.grpWifeNameAndAdress)
        Me.Controls.Add(Me.lblPartB)
        Me.Controls.Add(Me.grpChildrenInfo)
        Me.Controls.Add(Me.grpIssuesInDispute)
        Me.Controls.Add(Me.grpMainInfo)
        Me.Controls.Add(Me.grpPartADates)
        Me.Name = "PartA"
        Me.Size = New System.Drawing.Size(780, 1293)
        Me.grpHusbandNameAndAdress.ResumeLayout(False)
        Me.grpHusbandNameAndAdress.PerformLayout()
        Me.grpWifeNameAndAdress.ResumeLayout(False)
        Me.grpWifeNameAndAdress.PerformLayout()
        Me.grpChildrenInfo.ResumeLayout(False)
        Me.grpOtherChildren.ResumeLayout(False)
        Me.grpThisChildren.ResumeLayout(False)
        Me.grpIssuesInDispute.ResumeLayout(False)
        Me.grpIssuesInDispute.PerformLayout()
        Me.grpMainInfo.ResumeLayout(False)
        Me.grpMainInfo.PerformLayout()
        Me.grpPartADates.ResumeLayout(False)
        Me.grpPartADates.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
End Namespace
