Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHealthCare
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
        Me.pnlHeading = New System.Windows.Forms.Panel
        Me.lblNonCustodial = New System.Windows.Forms.Label
        Me.lblCustodial = New System.Windows.Forms.Label
        Me.lblCustodialSep = New System.Windows.Forms.Label
        Me.lblNonCustodialSep = New System.Windows.Forms.Label
        Me.lblCombinedSep = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblAllAmountsMustbeWeekly = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.uccUnreimbursedExp_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccUnreimbursedExp_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccGovtBenefits_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccGovtBenefits_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccCourtApprovedExp_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccCourtApprovedExp_C = New CISCalcAmountCtl.ucCalcAmount
        Me.uccChildShareOfHealthIns_NC = New CISCalcAmountCtl.ucCalcAmount
        Me.uccChildShareOfHealthIns_C = New CISCalcAmountCtl.ucCalcAmount
        Me.pnlHeading.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHeading
        '
        Me.pnlHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeading.Controls.Add(Me.lblNonCustodial)
        Me.pnlHeading.Controls.Add(Me.lblCustodial)
        Me.pnlHeading.Controls.Add(Me.lblCustodialSep)
        Me.pnlHeading.Controls.Add(Me.lblNonCustodialSep)
        Me.pnlHeading.Controls.Add(Me.lblCombinedSep)
        Me.pnlHeading.Controls.Add(Me.Label1)
        Me.pnlHeading.Controls.Add(Me.lblAllAmountsMustbeWeekly)
        Me.pnlHeading.Location = New System.Drawing.Point(3, 4)
        Me.pnlHeading.Name = "pnlHeading"
        Me.pnlHeading.Size = New System.Drawing.Size(608, 40)
        Me.pnlHeading.TabIndex = 1
        '
        'lblNonCustodial
        '
        Me.lblNonCustodial.AutoSize = True
        Me.lblNonCustodial.Location = New System.Drawing.Point(500, 6)
        Me.lblNonCustodial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNonCustodial.Name = "lblNonCustodial"
        Me.lblNonCustodial.Size = New System.Drawing.Size(86, 15)
        Me.lblNonCustodial.TabIndex = 5
        Me.lblNonCustodial.Text = "Non-Custodial"
        '
        'lblCustodial
        '
        Me.lblCustodial.AutoSize = True
        Me.lblCustodial.Location = New System.Drawing.Point(371, 6)
        Me.lblCustodial.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCustodial.Name = "lblCustodial"
        Me.lblCustodial.Size = New System.Drawing.Size(60, 15)
        Me.lblCustodial.TabIndex = 3
        Me.lblCustodial.Text = "Custodial"
        '
        'lblCustodialSep
        '
        Me.lblCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCustodialSep.Location = New System.Drawing.Point(318, 0)
        Me.lblCustodialSep.Name = "lblCustodialSep"
        Me.lblCustodialSep.Size = New System.Drawing.Size(1, 40)
        Me.lblCustodialSep.TabIndex = 2
        Me.lblCustodialSep.Text = "Label9"
        '
        'lblNonCustodialSep
        '
        Me.lblNonCustodialSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNonCustodialSep.Location = New System.Drawing.Point(467, 0)
        Me.lblNonCustodialSep.Name = "lblNonCustodialSep"
        Me.lblNonCustodialSep.Size = New System.Drawing.Size(1, 40)
        Me.lblNonCustodialSep.TabIndex = 4
        Me.lblNonCustodialSep.Text = "Label7"
        '
        'lblCombinedSep
        '
        Me.lblCombinedSep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCombinedSep.Location = New System.Drawing.Point(635, 0)
        Me.lblCombinedSep.Name = "lblCombinedSep"
        Me.lblCombinedSep.Size = New System.Drawing.Size(1, 47)
        Me.lblCombinedSep.TabIndex = 5
        Me.lblCombinedSep.Text = "Label6"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(3, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(279, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "(use CALC button to convert amounts to weekly)"
        '
        'lblAllAmountsMustbeWeekly
        '
        Me.lblAllAmountsMustbeWeekly.AutoSize = True
        Me.lblAllAmountsMustbeWeekly.ForeColor = System.Drawing.Color.Red
        Me.lblAllAmountsMustbeWeekly.Location = New System.Drawing.Point(4, 4)
        Me.lblAllAmountsMustbeWeekly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAllAmountsMustbeWeekly.Name = "lblAllAmountsMustbeWeekly"
        Me.lblAllAmountsMustbeWeekly.Size = New System.Drawing.Size(195, 15)
        Me.lblAllAmountsMustbeWeekly.TabIndex = 0
        Me.lblAllAmountsMustbeWeekly.Text = "ALL AMOUNTS MUST BE WEEKLY"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Location = New System.Drawing.Point(5, 199)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(613, 37)
        Me.Panel2.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(530, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.pnlHeading)
        Me.Panel1.Controls.Add(Me.uccUnreimbursedExp_NC)
        Me.Panel1.Controls.Add(Me.uccUnreimbursedExp_C)
        Me.Panel1.Controls.Add(Me.uccGovtBenefits_NC)
        Me.Panel1.Controls.Add(Me.uccGovtBenefits_C)
        Me.Panel1.Controls.Add(Me.uccCourtApprovedExp_NC)
        Me.Panel1.Controls.Add(Me.uccCourtApprovedExp_C)
        Me.Panel1.Controls.Add(Me.uccChildShareOfHealthIns_NC)
        Me.Panel1.Controls.Add(Me.uccChildShareOfHealthIns_C)
        Me.Panel1.Location = New System.Drawing.Point(5, 15)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(613, 178)
        Me.Panel1.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(316, 85)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 15)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "(+)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(316, 55)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 15)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "(+)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(317, 145)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 15)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "(-)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(316, 115)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "(+)"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 78)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(296, 33)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Unreimbursed Health Care Expenses (Predictable, Recurring, In Excess of $250 per " & _
            "Child per Year)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 145)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(197, 15)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Government Benefits for the Child"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 115)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(234, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Court Approved Extraordinary Expenses"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 55)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(250, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Child’s Share of Health Insurance Premium"
        '
        'uccUnreimbursedExp_NC
        '
        Me.uccUnreimbursedExp_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccUnreimbursedExp_NC.Location = New System.Drawing.Point(483, 79)
        Me.uccUnreimbursedExp_NC.Name = "uccUnreimbursedExp_NC"
        Me.uccUnreimbursedExp_NC.ShowCalc = True
        Me.uccUnreimbursedExp_NC.ShowHelp = True
        Me.uccUnreimbursedExp_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccUnreimbursedExp_NC.TabIndex = 13
        '
        'uccUnreimbursedExp_C
        '
        Me.uccUnreimbursedExp_C.BackColor = System.Drawing.Color.Transparent
        Me.uccUnreimbursedExp_C.Location = New System.Drawing.Point(341, 79)
        Me.uccUnreimbursedExp_C.Name = "uccUnreimbursedExp_C"
        Me.uccUnreimbursedExp_C.ShowCalc = True
        Me.uccUnreimbursedExp_C.ShowHelp = True
        Me.uccUnreimbursedExp_C.Size = New System.Drawing.Size(128, 32)
        Me.uccUnreimbursedExp_C.TabIndex = 5
        '
        'uccGovtBenefits_NC
        '
        Me.uccGovtBenefits_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccGovtBenefits_NC.Location = New System.Drawing.Point(483, 140)
        Me.uccGovtBenefits_NC.Name = "uccGovtBenefits_NC"
        Me.uccGovtBenefits_NC.ShowCalc = True
        Me.uccGovtBenefits_NC.ShowHelp = True
        Me.uccGovtBenefits_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccGovtBenefits_NC.TabIndex = 15
        '
        'uccGovtBenefits_C
        '
        Me.uccGovtBenefits_C.BackColor = System.Drawing.Color.Transparent
        Me.uccGovtBenefits_C.Location = New System.Drawing.Point(341, 140)
        Me.uccGovtBenefits_C.Name = "uccGovtBenefits_C"
        Me.uccGovtBenefits_C.ShowCalc = True
        Me.uccGovtBenefits_C.ShowHelp = True
        Me.uccGovtBenefits_C.Size = New System.Drawing.Size(128, 32)
        Me.uccGovtBenefits_C.TabIndex = 11
        '
        'uccCourtApprovedExp_NC
        '
        Me.uccCourtApprovedExp_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccCourtApprovedExp_NC.Location = New System.Drawing.Point(483, 110)
        Me.uccCourtApprovedExp_NC.Name = "uccCourtApprovedExp_NC"
        Me.uccCourtApprovedExp_NC.ShowCalc = True
        Me.uccCourtApprovedExp_NC.ShowHelp = True
        Me.uccCourtApprovedExp_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccCourtApprovedExp_NC.TabIndex = 14
        '
        'uccCourtApprovedExp_C
        '
        Me.uccCourtApprovedExp_C.BackColor = System.Drawing.Color.Transparent
        Me.uccCourtApprovedExp_C.Location = New System.Drawing.Point(341, 110)
        Me.uccCourtApprovedExp_C.Name = "uccCourtApprovedExp_C"
        Me.uccCourtApprovedExp_C.ShowCalc = True
        Me.uccCourtApprovedExp_C.ShowHelp = True
        Me.uccCourtApprovedExp_C.Size = New System.Drawing.Size(128, 32)
        Me.uccCourtApprovedExp_C.TabIndex = 8
        '
        'uccChildShareOfHealthIns_NC
        '
        Me.uccChildShareOfHealthIns_NC.BackColor = System.Drawing.Color.Transparent
        Me.uccChildShareOfHealthIns_NC.Location = New System.Drawing.Point(483, 50)
        Me.uccChildShareOfHealthIns_NC.Name = "uccChildShareOfHealthIns_NC"
        Me.uccChildShareOfHealthIns_NC.ShowCalc = True
        Me.uccChildShareOfHealthIns_NC.ShowHelp = True
        Me.uccChildShareOfHealthIns_NC.Size = New System.Drawing.Size(128, 32)
        Me.uccChildShareOfHealthIns_NC.TabIndex = 12
        '
        'uccChildShareOfHealthIns_C
        '
        Me.uccChildShareOfHealthIns_C.BackColor = System.Drawing.Color.Transparent
        Me.uccChildShareOfHealthIns_C.Location = New System.Drawing.Point(341, 50)
        Me.uccChildShareOfHealthIns_C.Name = "uccChildShareOfHealthIns_C"
        Me.uccChildShareOfHealthIns_C.ShowCalc = True
        Me.uccChildShareOfHealthIns_C.ShowHelp = True
        Me.uccChildShareOfHealthIns_C.Size = New System.Drawing.Size(128, 32)
        Me.uccChildShareOfHealthIns_C.TabIndex = 2
        '
        'frmHealthCare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(622, 240)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "frmHealthCare"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Health Care"
        Me.pnlHeading.ResumeLayout(False)
        Me.pnlHeading.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHeading As System.Windows.Forms.Panel
    Friend WithEvents lblNonCustodial As System.Windows.Forms.Label
    Friend WithEvents lblCustodial As System.Windows.Forms.Label
    Friend WithEvents lblCustodialSep As System.Windows.Forms.Label
    Friend WithEvents lblNonCustodialSep As System.Windows.Forms.Label
    Friend WithEvents lblCombinedSep As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAllAmountsMustbeWeekly As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents uccChildShareOfHealthIns_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccChildShareOfHealthIns_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uccUnreimbursedExp_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccUnreimbursedExp_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccGovtBenefits_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccGovtBenefits_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccCourtApprovedExp_NC As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents uccCourtApprovedExp_C As CISCalcAmountCtl.ucCalcAmount
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
End Namespace
