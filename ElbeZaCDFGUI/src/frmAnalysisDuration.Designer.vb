<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnalysisDuration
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
    Me.btnOK = New System.Windows.Forms.Button
    Me.lblFromStEndDT = New System.Windows.Forms.Label
    Me.btnClose = New System.Windows.Forms.Button
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.lblToStEndDT = New System.Windows.Forms.Label
    Me.cboFromDate = New System.Windows.Forms.ComboBox
    Me.cboToDate = New System.Windows.Forms.ComboBox
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'btnOK
    '
    Me.btnOK.Location = New System.Drawing.Point(243, 69)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(72, 25)
    Me.btnOK.TabIndex = 0
    Me.btnOK.Text = "OK"
    Me.btnOK.UseVisualStyleBackColor = True
    '
    'lblFromStEndDT
    '
    Me.lblFromStEndDT.AutoSize = True
    Me.lblFromStEndDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFromStEndDT.Location = New System.Drawing.Point(6, 23)
    Me.lblFromStEndDT.Name = "lblFromStEndDT"
    Me.lblFromStEndDT.Size = New System.Drawing.Size(69, 13)
    Me.lblFromStEndDT.TabIndex = 0
    Me.lblFromStEndDT.Text = "From Date:"
    '
    'btnClose
    '
    Me.btnClose.Location = New System.Drawing.Point(321, 69)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(72, 25)
    Me.btnClose.TabIndex = 1
    Me.btnClose.Text = "Cancel"
    Me.btnClose.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.cboToDate)
    Me.GroupBox1.Controls.Add(Me.cboFromDate)
    Me.GroupBox1.Controls.Add(Me.lblToStEndDT)
    Me.GroupBox1.Controls.Add(Me.lblFromStEndDT)
    Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(381, 51)
    Me.GroupBox1.TabIndex = 5
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Select Statement End Date Range"
    '
    'lblToStEndDT
    '
    Me.lblToStEndDT.AutoSize = True
    Me.lblToStEndDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblToStEndDT.Location = New System.Drawing.Point(198, 23)
    Me.lblToStEndDT.Name = "lblToStEndDT"
    Me.lblToStEndDT.Size = New System.Drawing.Size(57, 13)
    Me.lblToStEndDT.TabIndex = 0
    Me.lblToStEndDT.Text = "To Date:"
    '
    'cboFromDate
    '
    Me.cboFromDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboFromDate.FormattingEnabled = True
    Me.cboFromDate.Location = New System.Drawing.Point(81, 19)
    Me.cboFromDate.Name = "cboFromDate"
    Me.cboFromDate.Size = New System.Drawing.Size(111, 21)
    Me.cboFromDate.TabIndex = 9
    '
    'cboToDate
    '
    Me.cboToDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboToDate.FormattingEnabled = True
    Me.cboToDate.Location = New System.Drawing.Point(261, 20)
    Me.cboToDate.Name = "cboToDate"
    Me.cboToDate.Size = New System.Drawing.Size(111, 21)
    Me.cboToDate.TabIndex = 10
    '
    'frmAnalysisDuration
    '
    Me.AcceptButton = Me.btnOK
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.ClientSize = New System.Drawing.Size(400, 103)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.btnOK)
    Me.Controls.Add(Me.btnClose)
    Me.Name = "frmAnalysisDuration"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Analysis Statement Duration"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents btnOK As System.Windows.Forms.Button
  Friend WithEvents lblFromStEndDT As System.Windows.Forms.Label
  Friend WithEvents btnClose As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents lblToStEndDT As System.Windows.Forms.Label
  Friend WithEvents cboToDate As System.Windows.Forms.ComboBox
  Friend WithEvents cboFromDate As System.Windows.Forms.ComboBox
End Class
