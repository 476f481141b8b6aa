<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucStatementsInfo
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
        Me.grpStatementInfo = New Infragistics.Win.Misc.UltraGroupBox()
        Me.txtTotalMonths = New System.Windows.Forms.TextBox()
        Me.txtAnlyEndDt = New System.Windows.Forms.TextBox()
        Me.lblAnaEndDt = New System.Windows.Forms.Label()
        Me.lblTotalMonths = New System.Windows.Forms.Label()
        Me.txtAnlyStartDt = New System.Windows.Forms.TextBox()
        Me.lblAnaBegDt = New System.Windows.Forms.Label()
        CType(Me.grpStatementInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStatementInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpStatementInfo
        '
        Me.grpStatementInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpStatementInfo.Controls.Add(Me.txtTotalMonths)
        Me.grpStatementInfo.Controls.Add(Me.txtAnlyEndDt)
        Me.grpStatementInfo.Controls.Add(Me.lblAnaEndDt)
        Me.grpStatementInfo.Controls.Add(Me.lblTotalMonths)
        Me.grpStatementInfo.Controls.Add(Me.txtAnlyStartDt)
        Me.grpStatementInfo.Controls.Add(Me.lblAnaBegDt)
        Appearance1.FontData.BoldAsString = "True"
        Me.grpStatementInfo.HeaderAppearance = Appearance1
        Me.grpStatementInfo.Location = New System.Drawing.Point(0, 0)
        Me.grpStatementInfo.Name = "grpStatementInfo"
        Me.grpStatementInfo.Size = New System.Drawing.Size(739, 50)
        Me.grpStatementInfo.TabIndex = 1
        Me.grpStatementInfo.Text = "Analysis Range"
        Me.grpStatementInfo.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'txtTotalMonths
        '
        Me.txtTotalMonths.Enabled = False
        Me.txtTotalMonths.Location = New System.Drawing.Point(588, 21)
        Me.txtTotalMonths.Name = "txtTotalMonths"
        Me.txtTotalMonths.Size = New System.Drawing.Size(56, 20)
        Me.txtTotalMonths.TabIndex = 3
        '
        'txtAnlyEndDt
        '
        Me.txtAnlyEndDt.Enabled = False
        Me.txtAnlyEndDt.Location = New System.Drawing.Point(366, 20)
        Me.txtAnlyEndDt.Name = "txtAnlyEndDt"
        Me.txtAnlyEndDt.Size = New System.Drawing.Size(113, 20)
        Me.txtAnlyEndDt.TabIndex = 3
        '
        'lblAnaEndDt
        '
        Me.lblAnaEndDt.AutoSize = True
        Me.lblAnaEndDt.BackColor = System.Drawing.Color.Transparent
        Me.lblAnaEndDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnaEndDt.Location = New System.Drawing.Point(251, 25)
        Me.lblAnaEndDt.Name = "lblAnaEndDt"
        Me.lblAnaEndDt.Size = New System.Drawing.Size(114, 13)
        Me.lblAnaEndDt.TabIndex = 2
        Me.lblAnaEndDt.Text = "Analysis End Date:"
        '
        'lblTotalMonths
        '
        Me.lblTotalMonths.AutoSize = True
        Me.lblTotalMonths.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalMonths.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalMonths.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalMonths.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalMonths.Location = New System.Drawing.Point(497, 24)
        Me.lblTotalMonths.Name = "lblTotalMonths"
        Me.lblTotalMonths.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotalMonths.Size = New System.Drawing.Size(85, 13)
        Me.lblTotalMonths.TabIndex = 6
        Me.lblTotalMonths.Text = "Total Months:"
        '
        'txtAnlyStartDt
        '
        Me.txtAnlyStartDt.Enabled = False
        Me.txtAnlyStartDt.Location = New System.Drawing.Point(132, 21)
        Me.txtAnlyStartDt.Name = "txtAnlyStartDt"
        Me.txtAnlyStartDt.Size = New System.Drawing.Size(113, 20)
        Me.txtAnlyStartDt.TabIndex = 1
        '
        'lblAnaBegDt
        '
        Me.lblAnaBegDt.AutoSize = True
        Me.lblAnaBegDt.BackColor = System.Drawing.Color.Transparent
        Me.lblAnaBegDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnaBegDt.Location = New System.Drawing.Point(5, 24)
        Me.lblAnaBegDt.Name = "lblAnaBegDt"
        Me.lblAnaBegDt.Size = New System.Drawing.Size(124, 13)
        Me.lblAnaBegDt.TabIndex = 0
        Me.lblAnaBegDt.Text = "Analysis Begin Date:"
        '
        'ucStatementsInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpStatementInfo)
        Me.Name = "ucStatementsInfo"
        Me.Size = New System.Drawing.Size(767, 53)
        CType(Me.grpStatementInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStatementInfo.ResumeLayout(False)
        Me.grpStatementInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpStatementInfo As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtAnlyEndDt As System.Windows.Forms.TextBox
    Friend WithEvents lblAnaEndDt As System.Windows.Forms.Label
    Public WithEvents lblTotalMonths As System.Windows.Forms.Label
    Friend WithEvents txtAnlyStartDt As System.Windows.Forms.TextBox
    Friend WithEvents lblAnaBegDt As System.Windows.Forms.Label
    Friend WithEvents txtTotalMonths As System.Windows.Forms.TextBox
End Class
