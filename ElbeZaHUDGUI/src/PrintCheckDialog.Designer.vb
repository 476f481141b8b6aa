<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintCheckDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrintCheckDialog))
        Me.lblPrinter = New System.Windows.Forms.Label
        Me.cboPrinter = New System.Windows.Forms.ComboBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.optCCC = New System.Windows.Forms.RadioButton
        Me.grpCheckType = New System.Windows.Forms.GroupBox
        Me.optCSS = New System.Windows.Forms.RadioButton
        Me.cboPaperSource = New System.Windows.Forms.ComboBox
        Me.lblInputTray = New System.Windows.Forms.Label
        Me.lblCheckNum = New System.Windows.Forms.Label
        Me.grpCheckType.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPrinter
        '
        Me.lblPrinter.AutoSize = True
        Me.lblPrinter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinter.Location = New System.Drawing.Point(31, 43)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.Size = New System.Drawing.Size(84, 13)
        Me.lblPrinter.TabIndex = 0
        Me.lblPrinter.Text = "Select Printer"
        '
        'cboPrinter
        '
        Me.cboPrinter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinter.FormattingEnabled = True
        Me.cboPrinter.Location = New System.Drawing.Point(121, 40)
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.Size = New System.Drawing.Size(344, 21)
        Me.cboPrinter.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(383, 184)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(82, 38)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Cancel"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(295, 184)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(82, 38)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'optCCC
        '
        Me.optCCC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.optCCC.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.optCCC.Image = CType(resources.GetObject("optCCC.Image"), System.Drawing.Image)
        Me.optCCC.Location = New System.Drawing.Point(6, 17)
        Me.optCCC.Name = "optCCC"
        Me.optCCC.Size = New System.Drawing.Size(75, 104)
        Me.optCCC.TabIndex = 17
        Me.optCCC.TabStop = True
        Me.optCCC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.optCCC.UseVisualStyleBackColor = True
        '
        'grpCheckType
        '
        Me.grpCheckType.Controls.Add(Me.optCSS)
        Me.grpCheckType.Controls.Add(Me.optCCC)
        Me.grpCheckType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCheckType.Location = New System.Drawing.Point(121, 94)
        Me.grpCheckType.Name = "grpCheckType"
        Me.grpCheckType.Size = New System.Drawing.Size(168, 128)
        Me.grpCheckType.TabIndex = 18
        Me.grpCheckType.TabStop = False
        Me.grpCheckType.Text = "Check Type"
        '
        'optCSS
        '
        Me.optCSS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.optCSS.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.optCSS.Image = CType(resources.GetObject("optCSS.Image"), System.Drawing.Image)
        Me.optCSS.Location = New System.Drawing.Point(87, 17)
        Me.optCSS.Name = "optCSS"
        Me.optCSS.Size = New System.Drawing.Size(75, 104)
        Me.optCSS.TabIndex = 18
        Me.optCSS.TabStop = True
        Me.optCSS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.optCSS.UseVisualStyleBackColor = True
        '
        'cboPaperSource
        '
        Me.cboPaperSource.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPaperSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaperSource.FormattingEnabled = True
        Me.cboPaperSource.Location = New System.Drawing.Point(121, 67)
        Me.cboPaperSource.Name = "cboPaperSource"
        Me.cboPaperSource.Size = New System.Drawing.Size(271, 21)
        Me.cboPaperSource.TabIndex = 20
        '
        'lblInputTray
        '
        Me.lblInputTray.AutoSize = True
        Me.lblInputTray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputTray.Location = New System.Drawing.Point(46, 70)
        Me.lblInputTray.Name = "lblInputTray"
        Me.lblInputTray.Size = New System.Drawing.Size(65, 13)
        Me.lblInputTray.TabIndex = 21
        Me.lblInputTray.Text = "Input Tray"
        '
        'lblCheckNum
        '
        Me.lblCheckNum.AutoSize = True
        Me.lblCheckNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckNum.Location = New System.Drawing.Point(12, 17)
        Me.lblCheckNum.Name = "lblCheckNum"
        Me.lblCheckNum.Size = New System.Drawing.Size(103, 13)
        Me.lblCheckNum.TabIndex = 24
        Me.lblCheckNum.Text = "Starting Check #"
        '
        'PrintCheckDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(477, 232)
        Me.Controls.Add(Me.lblCheckNum)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblInputTray)
        Me.Controls.Add(Me.cboPaperSource)
        Me.Controls.Add(Me.grpCheckType)
        Me.Controls.Add(Me.cboPrinter)
        Me.Controls.Add(Me.lblPrinter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrintCheckDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Printer"
        Me.grpCheckType.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPrinter As System.Windows.Forms.Label
    Friend WithEvents cboPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents optCCC As System.Windows.Forms.RadioButton
    Friend WithEvents grpCheckType As System.Windows.Forms.GroupBox
    Friend WithEvents optCSS As System.Windows.Forms.RadioButton
    Friend WithEvents cboPaperSource As System.Windows.Forms.ComboBox
    Friend WithEvents lblInputTray As System.Windows.Forms.Label
    Friend WithEvents lblCheckNum As System.Windows.Forms.Label
    Friend WithEvents mskStartCheckNum As Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit
End Class
