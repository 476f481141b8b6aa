Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAlimonyChildSupportTradeoffParamGrid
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
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboAnalysisSteps = New System.Windows.Forms.ComboBox()
        Me.pnlGrid_ = New System.Windows.Forms.Panel()
        Me.llbAliValue = New System.Windows.Forms.Label()
        Me.uceAliAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboAliPayFrequency = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.uceCSAmt = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboCSPayFrequency = New System.Windows.Forms.ComboBox()
        Me.btnAutoCalcCS = New System.Windows.Forms.Button()
        Me.chkFixedCS_ = New System.Windows.Forms.CheckBox()
        Me.pnlAliAmtRange = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.uceAliFromAmt_ = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.uceAliToAmt_ = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.pnlGrid_.SuspendLayout()
        CType(Me.uceAliAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceCSAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAliAmtRange.SuspendLayout()
        CType(Me.uceAliFromAmt_, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uceAliToAmt_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "# of Analysis Steps"
        '
        'cboAnalysisSteps
        '
        Me.cboAnalysisSteps.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboAnalysisSteps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnalysisSteps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAnalysisSteps.FormattingEnabled = True
        Me.cboAnalysisSteps.Location = New System.Drawing.Point(133, 3)
        Me.cboAnalysisSteps.Name = "cboAnalysisSteps"
        Me.cboAnalysisSteps.Size = New System.Drawing.Size(63, 21)
        Me.cboAnalysisSteps.TabIndex = 1
        '
        'pnlGrid_
        '
        Me.pnlGrid_.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlGrid_.Controls.Add(Me.pnlAliAmtRange)
        Me.pnlGrid_.Controls.Add(Me.chkFixedCS_)
        Me.pnlGrid_.Controls.Add(Me.llbAliValue)
        Me.pnlGrid_.Controls.Add(Me.uceAliAmt)
        Me.pnlGrid_.Controls.Add(Me.Label4)
        Me.pnlGrid_.Controls.Add(Me.cboAliPayFrequency)
        Me.pnlGrid_.Controls.Add(Me.Label2)
        Me.pnlGrid_.Controls.Add(Me.uceCSAmt)
        Me.pnlGrid_.Controls.Add(Me.Label1)
        Me.pnlGrid_.Controls.Add(Me.cboCSPayFrequency)
        Me.pnlGrid_.Location = New System.Drawing.Point(0, 30)
        Me.pnlGrid_.Name = "pnlGrid_"
        Me.pnlGrid_.Size = New System.Drawing.Size(591, 90)
        Me.pnlGrid_.TabIndex = 2
        '
        'llbAliValue
        '
        Me.llbAliValue.AutoSize = True
        Me.llbAliValue.BackColor = System.Drawing.Color.Transparent
        Me.llbAliValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbAliValue.Location = New System.Drawing.Point(312, 33)
        Me.llbAliValue.Name = "llbAliValue"
        Me.llbAliValue.Size = New System.Drawing.Size(39, 13)
        Me.llbAliValue.TabIndex = 27
        Me.llbAliValue.Text = "Value"
        '
        'uceAliAmt
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColorDisabled = System.Drawing.Color.White
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.FontData.Name = "Courier New"
        Appearance3.ForeColorDisabled = System.Drawing.Color.White
        Me.uceAliAmt.Appearance = Appearance3
        Me.uceAliAmt.BackColor = System.Drawing.Color.White
        Me.uceAliAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAliAmt.FormatString = "#,##0;-#,##0"
        Me.uceAliAmt.Location = New System.Drawing.Point(357, 30)
        Me.uceAliAmt.MaskInput = "-nnn,nnn,nnn"
        Me.uceAliAmt.Name = "uceAliAmt"
        Me.uceAliAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAliAmt.Size = New System.Drawing.Size(91, 23)
        Me.uceAliAmt.TabIndex = 4
        Me.uceAliAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(165, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Alimony Payment Frequency"
        '
        'cboAliPayFrequency
        '
        Me.cboAliPayFrequency.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboAliPayFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAliPayFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAliPayFrequency.FormattingEnabled = True
        Me.cboAliPayFrequency.Location = New System.Drawing.Point(215, 30)
        Me.cboAliPayFrequency.Name = "cboAliPayFrequency"
        Me.cboAliPayFrequency.Size = New System.Drawing.Size(91, 21)
        Me.cboAliPayFrequency.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(312, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Value"
        '
        'uceCSAmt
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColorDisabled = System.Drawing.Color.White
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.FontData.Name = "Courier New"
        Appearance5.ForeColorDisabled = System.Drawing.Color.White
        Me.uceCSAmt.Appearance = Appearance5
        Me.uceCSAmt.BackColor = System.Drawing.Color.White
        Me.uceCSAmt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceCSAmt.FormatString = "#,##0;-#,##0"
        Me.uceCSAmt.Location = New System.Drawing.Point(357, 3)
        Me.uceCSAmt.MaskInput = "-nnn,nnn,nnn"
        Me.uceCSAmt.Name = "uceCSAmt"
        Me.uceCSAmt.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceCSAmt.Size = New System.Drawing.Size(91, 23)
        Me.uceCSAmt.TabIndex = 1
        Me.uceCSAmt.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(198, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Child Support Payment Frequency"
        '
        'cboCSPayFrequency
        '
        Me.cboCSPayFrequency.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCSPayFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCSPayFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCSPayFrequency.FormattingEnabled = True
        Me.cboCSPayFrequency.Location = New System.Drawing.Point(215, 3)
        Me.cboCSPayFrequency.Name = "cboCSPayFrequency"
        Me.cboCSPayFrequency.Size = New System.Drawing.Size(91, 21)
        Me.cboCSPayFrequency.TabIndex = 0
        '
        'btnAutoCalcCS
        '
        Me.btnAutoCalcCS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutoCalcCS.Location = New System.Drawing.Point(408, 1)
        Me.btnAutoCalcCS.Name = "btnAutoCalcCS"
        Me.btnAutoCalcCS.Size = New System.Drawing.Size(180, 23)
        Me.btnAutoCalcCS.TabIndex = 22
        Me.btnAutoCalcCS.TabStop = False
        Me.btnAutoCalcCS.Text = "Auto-Calculate NJ’s Child Support"
        Me.btnAutoCalcCS.UseVisualStyleBackColor = True
        '
        'chkFixedCS_
        '
        Me.chkFixedCS_.AutoSize = True
        Me.chkFixedCS_.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFixedCS_.Location = New System.Drawing.Point(452, 5)
        Me.chkFixedCS_.Name = "chkFixedCS_"
        Me.chkFixedCS_.Size = New System.Drawing.Size(136, 17)
        Me.chkFixedCS_.TabIndex = 2
        Me.chkFixedCS_.Text = "Fixed Child Support"
        Me.chkFixedCS_.UseVisualStyleBackColor = True
        '
        'pnlAliAmtRange
        '
        Me.pnlAliAmtRange.Controls.Add(Me.Label7)
        Me.pnlAliAmtRange.Controls.Add(Me.uceAliToAmt_)
        Me.pnlAliAmtRange.Controls.Add(Me.Label5)
        Me.pnlAliAmtRange.Controls.Add(Me.uceAliFromAmt_)
        Me.pnlAliAmtRange.Location = New System.Drawing.Point(312, 61)
        Me.pnlAliAmtRange.Name = "pnlAliAmtRange"
        Me.pnlAliAmtRange.Size = New System.Drawing.Size(273, 28)
        Me.pnlAliAmtRange.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "From"
        '
        'uceAliFromAmt_
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColorDisabled = System.Drawing.Color.White
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.Name = "Courier New"
        Appearance4.ForeColorDisabled = System.Drawing.Color.White
        Me.uceAliFromAmt_.Appearance = Appearance4
        Me.uceAliFromAmt_.BackColor = System.Drawing.Color.White
        Me.uceAliFromAmt_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAliFromAmt_.FormatString = "#,##0;-#,##0"
        Me.uceAliFromAmt_.Location = New System.Drawing.Point(45, 3)
        Me.uceAliFromAmt_.MaskInput = "-nnn,nnn,nnn"
        Me.uceAliFromAmt_.Name = "uceAliFromAmt_"
        Me.uceAliFromAmt_.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAliFromAmt_.Size = New System.Drawing.Size(91, 23)
        Me.uceAliFromAmt_.TabIndex = 0
        Me.uceAliFromAmt_.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(142, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "To"
        '
        'uceAliToAmt_
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColorDisabled = System.Drawing.Color.White
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uceAliToAmt_.Appearance = Appearance1
        Me.uceAliToAmt_.BackColor = System.Drawing.Color.White
        Me.uceAliToAmt_.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uceAliToAmt_.FormatString = "#,##0;-#,##0"
        Me.uceAliToAmt_.Location = New System.Drawing.Point(170, 2)
        Me.uceAliToAmt_.MaskInput = "-nnn,nnn,nnn"
        Me.uceAliToAmt_.Name = "uceAliToAmt_"
        Me.uceAliToAmt_.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uceAliToAmt_.Size = New System.Drawing.Size(91, 23)
        Me.uceAliToAmt_.TabIndex = 1
        Me.uceAliToAmt_.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'ucAlimonyChildSupportTradeoffParamGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnAutoCalcCS)
        Me.Controls.Add(Me.pnlGrid_)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboAnalysisSteps)
        Me.Name = "ucAlimonyChildSupportTradeoffParamGrid"
        Me.Size = New System.Drawing.Size(591, 123)
        Me.pnlGrid_.ResumeLayout(False)
        Me.pnlGrid_.PerformLayout()
        CType(Me.uceAliAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceCSAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAliAmtRange.ResumeLayout(False)
        Me.pnlAliAmtRange.PerformLayout()
        CType(Me.uceAliFromAmt_, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uceAliToAmt_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cboAnalysisSteps As System.Windows.Forms.ComboBox
    Friend WithEvents pnlGrid_ As System.Windows.Forms.Panel
    Friend WithEvents btnAutoCalcCS As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cboCSPayFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents uceCSAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents llbAliValue As System.Windows.Forms.Label
    Friend WithEvents uceAliAmt As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents cboAliPayFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents chkFixedCS_ As System.Windows.Forms.CheckBox
    Friend WithEvents pnlAliAmtRange As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents uceAliToAmt_ As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents uceAliFromAmt_ As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor

End Class
End Namespace
