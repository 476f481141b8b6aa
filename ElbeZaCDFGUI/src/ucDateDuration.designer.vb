<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDateDuration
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
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpDateDuration = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpResult = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtDays = New System.Windows.Forms.TextBox
        Me.txtMonths = New System.Windows.Forms.TextBox
        Me.txtYears = New System.Windows.Forms.TextBox
        Me.txtDuration = New System.Windows.Forms.TextBox
        Me.lblDays = New Infragistics.Win.Misc.UltraLabel
        Me.lblMonths = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.lblDuration = New Infragistics.Win.Misc.UltraLabel
        Me.grpDates = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtLabel1 = New System.Windows.Forms.TextBox
        Me.btnCalculateDuration = New System.Windows.Forms.Button
        Me.ckIncludeEndDt = New System.Windows.Forms.CheckBox
        Me.dtEndDt = New System.Windows.Forms.DateTimePicker
        Me.dtStartDt = New System.Windows.Forms.DateTimePicker
        Me.lblEnddt = New System.Windows.Forms.Label
        Me.lblStartDt = New System.Windows.Forms.Label
        CType(Me.grpDateDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDateDuration.SuspendLayout()
        CType(Me.grpResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpResult.SuspendLayout()
        CType(Me.grpDates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDates.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDateDuration
        '
        Me.grpDateDuration.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDateDuration.Controls.Add(Me.grpResult)
        Me.grpDateDuration.Controls.Add(Me.grpDates)
        Appearance12.FontData.BoldAsString = "True"
        Me.grpDateDuration.HeaderAppearance = Appearance12
        Me.grpDateDuration.Location = New System.Drawing.Point(21, 3)
        Me.grpDateDuration.Name = "grpDateDuration"
        Me.grpDateDuration.Size = New System.Drawing.Size(810, 249)
        Me.grpDateDuration.TabIndex = 2
        Me.grpDateDuration.Text = "Date Duration Calculator"
        Me.grpDateDuration.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'grpResult
        '
        Me.grpResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpResult.Controls.Add(Me.txtDays)
        Me.grpResult.Controls.Add(Me.txtMonths)
        Me.grpResult.Controls.Add(Me.txtYears)
        Me.grpResult.Controls.Add(Me.txtDuration)
        Me.grpResult.Controls.Add(Me.lblDays)
        Me.grpResult.Controls.Add(Me.lblMonths)
        Me.grpResult.Controls.Add(Me.UltraLabel2)
        Me.grpResult.Controls.Add(Me.UltraLabel3)
        Me.grpResult.Controls.Add(Me.lblDuration)
        Appearance6.FontData.BoldAsString = "True"
        Me.grpResult.HeaderAppearance = Appearance6
        Me.grpResult.Location = New System.Drawing.Point(3, 146)
        Me.grpResult.Name = "grpResult"
        Me.grpResult.Size = New System.Drawing.Size(803, 100)
        Me.grpResult.TabIndex = 5
        Me.grpResult.Text = "Duration calculation results"
        Me.grpResult.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'txtDays
        '
        Me.txtDays.Location = New System.Drawing.Point(254, 72)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(100, 20)
        Me.txtDays.TabIndex = 5
        '
        'txtMonths
        '
        Me.txtMonths.Location = New System.Drawing.Point(150, 72)
        Me.txtMonths.Name = "txtMonths"
        Me.txtMonths.Size = New System.Drawing.Size(100, 20)
        Me.txtMonths.TabIndex = 5
        '
        'txtYears
        '
        Me.txtYears.Location = New System.Drawing.Point(45, 72)
        Me.txtYears.Name = "txtYears"
        Me.txtYears.Size = New System.Drawing.Size(100, 20)
        Me.txtYears.TabIndex = 5
        '
        'txtDuration
        '
        Me.txtDuration.Location = New System.Drawing.Point(45, 35)
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.Size = New System.Drawing.Size(100, 20)
        Me.txtDuration.TabIndex = 5
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Location = New System.Drawing.Point(254, 58)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(30, 14)
        Me.lblDays.TabIndex = 4
        Me.lblDays.Text = "Days"
        '
        'lblMonths
        '
        Me.lblMonths.AutoSize = True
        Me.lblMonths.Location = New System.Drawing.Point(150, 58)
        Me.lblMonths.Name = "lblMonths"
        Me.lblMonths.Size = New System.Drawing.Size(41, 14)
        Me.lblMonths.TabIndex = 4
        Me.lblMonths.Text = "Months"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.AutoSize = True
        Me.UltraLabel2.Location = New System.Drawing.Point(45, 58)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(34, 14)
        Me.UltraLabel2.TabIndex = 4
        Me.UltraLabel2.Text = "Years"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.Location = New System.Drawing.Point(18, 58)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(17, 14)
        Me.UltraLabel3.TabIndex = 4
        Me.UltraLabel3.Text = "Or"
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.Location = New System.Drawing.Point(45, 21)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(30, 14)
        Me.lblDuration.TabIndex = 4
        Me.lblDuration.Text = "Days"
        '
        'grpDates
        '
        Me.grpDates.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDates.Controls.Add(Me.txtLabel1)
        Me.grpDates.Controls.Add(Me.btnCalculateDuration)
        Me.grpDates.Controls.Add(Me.ckIncludeEndDt)
        Me.grpDates.Controls.Add(Me.dtEndDt)
        Me.grpDates.Controls.Add(Me.dtStartDt)
        Me.grpDates.Controls.Add(Me.lblEnddt)
        Me.grpDates.Controls.Add(Me.lblStartDt)
        Appearance7.FontData.BoldAsString = "True"
        Me.grpDates.HeaderAppearance = Appearance7
        Me.grpDates.Location = New System.Drawing.Point(3, 18)
        Me.grpDates.Name = "grpDates"
        Me.grpDates.Size = New System.Drawing.Size(805, 128)
        Me.grpDates.TabIndex = 1
        Me.grpDates.Text = "Date Information"
        Me.grpDates.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'txtLabel1
        '
        Me.txtLabel1.BackColor = System.Drawing.Color.PowderBlue
        Me.txtLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabel1.ForeColor = System.Drawing.Color.Blue
        Me.txtLabel1.Location = New System.Drawing.Point(289, 25)
        Me.txtLabel1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLabel1.MaxLength = 31
        Me.txtLabel1.Multiline = True
        Me.txtLabel1.Name = "txtLabel1"
        Me.txtLabel1.ReadOnly = True
        Me.txtLabel1.Size = New System.Drawing.Size(227, 42)
        Me.txtLabel1.TabIndex = 15
        Me.txtLabel1.TabStop = False
        Me.txtLabel1.Text = "Computes number of days contained in between 2 dates entered."
        '
        'btnCalculateDuration
        '
        Me.btnCalculateDuration.Location = New System.Drawing.Point(96, 101)
        Me.btnCalculateDuration.Name = "btnCalculateDuration"
        Me.btnCalculateDuration.Size = New System.Drawing.Size(121, 23)
        Me.btnCalculateDuration.TabIndex = 4
        Me.btnCalculateDuration.Text = "Calculate Duration"
        Me.btnCalculateDuration.UseVisualStyleBackColor = True
        Me.btnCalculateDuration.Visible = False
        '
        'ckIncludeEndDt
        '
        Me.ckIncludeEndDt.AutoSize = True
        Me.ckIncludeEndDt.Location = New System.Drawing.Point(44, 78)
        Me.ckIncludeEndDt.Name = "ckIncludeEndDt"
        Me.ckIncludeEndDt.Size = New System.Drawing.Size(249, 17)
        Me.ckIncludeEndDt.TabIndex = 3
        Me.ckIncludeEndDt.Text = "Include end date in calculation (1 day is added)"
        Me.ckIncludeEndDt.UseVisualStyleBackColor = True
        '
        'dtEndDt
        '
        Me.dtEndDt.CustomFormat = "MM/dd/yyyy"
        Me.dtEndDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEndDt.Location = New System.Drawing.Point(131, 54)
        Me.dtEndDt.Name = "dtEndDt"
        Me.dtEndDt.Size = New System.Drawing.Size(86, 20)
        Me.dtEndDt.TabIndex = 2
        '
        'dtStartDt
        '
        Me.dtStartDt.CustomFormat = "MM/dd/yyyy"
        Me.dtStartDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtStartDt.Location = New System.Drawing.Point(132, 25)
        Me.dtStartDt.Name = "dtStartDt"
        Me.dtStartDt.Size = New System.Drawing.Size(86, 20)
        Me.dtStartDt.TabIndex = 1
        '
        'lblEnddt
        '
        Me.lblEnddt.AutoSize = True
        Me.lblEnddt.Location = New System.Drawing.Point(41, 54)
        Me.lblEnddt.Name = "lblEnddt"
        Me.lblEnddt.Size = New System.Drawing.Size(80, 13)
        Me.lblEnddt.TabIndex = 0
        Me.lblEnddt.Text = "Enter end date:"
        '
        'lblStartDt
        '
        Me.lblStartDt.AutoSize = True
        Me.lblStartDt.Location = New System.Drawing.Point(41, 28)
        Me.lblStartDt.Name = "lblStartDt"
        Me.lblStartDt.Size = New System.Drawing.Size(82, 13)
        Me.lblStartDt.TabIndex = 0
        Me.lblStartDt.Text = "Enter start date:"
        '
        'ucDateDuration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.grpDateDuration)
        Me.Name = "ucDateDuration"
        Me.Size = New System.Drawing.Size(831, 257)
        CType(Me.grpDateDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDateDuration.ResumeLayout(False)
        CType(Me.grpResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpResult.ResumeLayout(False)
        Me.grpResult.PerformLayout()
        CType(Me.grpDates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDates.ResumeLayout(False)
        Me.grpDates.PerformLayout()
        Me.ResumeLayout(False)

  End Sub
  Friend WithEvents grpDateDuration As Infragistics.Win.Misc.UltraGroupBox
  Friend WithEvents grpResult As Infragistics.Win.Misc.UltraGroupBox
  Friend WithEvents grpDates As Infragistics.Win.Misc.UltraGroupBox
  Friend WithEvents dtEndDt As System.Windows.Forms.DateTimePicker
  Friend WithEvents dtStartDt As System.Windows.Forms.DateTimePicker
  Friend WithEvents lblEnddt As System.Windows.Forms.Label
  Friend WithEvents lblStartDt As System.Windows.Forms.Label
  Friend WithEvents ckIncludeEndDt As System.Windows.Forms.CheckBox
    Friend WithEvents btnCalculateDuration As System.Windows.Forms.Button
    Private WithEvents lblDays As Infragistics.Win.Misc.UltraLabel
    Private WithEvents lblMonths As Infragistics.Win.Misc.UltraLabel
    Private WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Private WithEvents lblDuration As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDays As System.Windows.Forms.TextBox
    Friend WithEvents txtMonths As System.Windows.Forms.TextBox
    Friend WithEvents txtYears As System.Windows.Forms.TextBox
    Friend WithEvents txtDuration As System.Windows.Forms.TextBox
    Private WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtLabel1 As System.Windows.Forms.TextBox

End Class
