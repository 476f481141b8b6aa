Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InsuranceCoverage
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
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.lblNotes = New System.Windows.Forms.Label
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpLifeInsurance = New System.Windows.Forms.GroupBox
        Me.pnlLifeInsurance = New System.Windows.Forms.Panel
        Me.grpHealthInsurance = New System.Windows.Forms.GroupBox
        Me.pnlHealthInsurance = New System.Windows.Forms.Panel
        Me.grpAutoInsurance = New System.Windows.Forms.GroupBox
        Me.pnlAutoInsurance = New System.Windows.Forms.Panel
        Me.grpHomeInsurance = New System.Windows.Forms.GroupBox
        Me.pnlHomeInsurance = New System.Windows.Forms.Panel
        Me.grpMisInsurances = New System.Windows.Forms.GroupBox
        Me.pnlMisInsurances = New System.Windows.Forms.Panel
        Me.grpLifeInsurance.SuspendLayout()
        Me.grpHealthInsurance.SuspendLayout()
        Me.grpAutoInsurance.SuspendLayout()
        Me.grpHomeInsurance.SuspendLayout()
        Me.grpMisInsurances.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(3, 725)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(762, 78)
        Me.txtNotes.TabIndex = 7
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(4, 706)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(328, 15)
        Me.lblNotes.TabIndex = 6
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with CIS) :"
        '
        'txtComments
        '
        Me.txtComments.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.Location = New System.Drawing.Point(5, 656)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(760, 45)
        Me.txtComments.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 639)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Comments"
        '
        'grpLifeInsurance
        '
        Me.grpLifeInsurance.Controls.Add(Me.pnlLifeInsurance)
        Me.grpLifeInsurance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLifeInsurance.Location = New System.Drawing.Point(3, -1)
        Me.grpLifeInsurance.Name = "grpLifeInsurance"
        Me.grpLifeInsurance.Size = New System.Drawing.Size(764, 123)
        Me.grpLifeInsurance.TabIndex = 0
        Me.grpLifeInsurance.TabStop = False
        Me.grpLifeInsurance.Text = "Life Insurance"
        '
        'pnlLifeInsurance
        '
        Me.pnlLifeInsurance.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLifeInsurance.Location = New System.Drawing.Point(3, 16)
        Me.pnlLifeInsurance.Name = "pnlLifeInsurance"
        Me.pnlLifeInsurance.Size = New System.Drawing.Size(758, 104)
        Me.pnlLifeInsurance.TabIndex = 0
        '
        'grpHealthInsurance
        '
        Me.grpHealthInsurance.Controls.Add(Me.pnlHealthInsurance)
        Me.grpHealthInsurance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHealthInsurance.Location = New System.Drawing.Point(3, 126)
        Me.grpHealthInsurance.Name = "grpHealthInsurance"
        Me.grpHealthInsurance.Size = New System.Drawing.Size(764, 123)
        Me.grpHealthInsurance.TabIndex = 1
        Me.grpHealthInsurance.TabStop = False
        Me.grpHealthInsurance.Text = "Health Insurance"
        '
        'pnlHealthInsurance
        '
        Me.pnlHealthInsurance.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlHealthInsurance.Location = New System.Drawing.Point(3, 16)
        Me.pnlHealthInsurance.Name = "pnlHealthInsurance"
        Me.pnlHealthInsurance.Size = New System.Drawing.Size(758, 104)
        Me.pnlHealthInsurance.TabIndex = 0
        '
        'grpAutoInsurance
        '
        Me.grpAutoInsurance.Controls.Add(Me.pnlAutoInsurance)
        Me.grpAutoInsurance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAutoInsurance.Location = New System.Drawing.Point(3, 254)
        Me.grpAutoInsurance.Name = "grpAutoInsurance"
        Me.grpAutoInsurance.Size = New System.Drawing.Size(764, 123)
        Me.grpAutoInsurance.TabIndex = 2
        Me.grpAutoInsurance.TabStop = False
        Me.grpAutoInsurance.Text = "Auto Insurance"
        '
        'pnlAutoInsurance
        '
        Me.pnlAutoInsurance.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlAutoInsurance.Location = New System.Drawing.Point(3, 15)
        Me.pnlAutoInsurance.Name = "pnlAutoInsurance"
        Me.pnlAutoInsurance.Size = New System.Drawing.Size(758, 104)
        Me.pnlAutoInsurance.TabIndex = 0
        '
        'grpHomeInsurance
        '
        Me.grpHomeInsurance.Controls.Add(Me.pnlHomeInsurance)
        Me.grpHomeInsurance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHomeInsurance.Location = New System.Drawing.Point(3, 382)
        Me.grpHomeInsurance.Name = "grpHomeInsurance"
        Me.grpHomeInsurance.Size = New System.Drawing.Size(764, 123)
        Me.grpHomeInsurance.TabIndex = 3
        Me.grpHomeInsurance.TabStop = False
        Me.grpHomeInsurance.Text = "Home Insurance"
        '
        'pnlHomeInsurance
        '
        Me.pnlHomeInsurance.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlHomeInsurance.Location = New System.Drawing.Point(3, 15)
        Me.pnlHomeInsurance.Name = "pnlHomeInsurance"
        Me.pnlHomeInsurance.Size = New System.Drawing.Size(758, 104)
        Me.pnlHomeInsurance.TabIndex = 0
        '
        'grpMisInsurances
        '
        Me.grpMisInsurances.Controls.Add(Me.pnlMisInsurances)
        Me.grpMisInsurances.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMisInsurances.Location = New System.Drawing.Point(3, 510)
        Me.grpMisInsurances.Name = "grpMisInsurances"
        Me.grpMisInsurances.Size = New System.Drawing.Size(764, 123)
        Me.grpMisInsurances.TabIndex = 0
        Me.grpMisInsurances.TabStop = False
        Me.grpMisInsurances.Text = "Miscellaneous Insurances"
        '
        'pnlMisInsurances
        '
        Me.pnlMisInsurances.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMisInsurances.Location = New System.Drawing.Point(3, 16)
        Me.pnlMisInsurances.Name = "pnlMisInsurances"
        Me.pnlMisInsurances.Size = New System.Drawing.Size(758, 104)
        Me.pnlMisInsurances.TabIndex = 0
        '
        'InsuranceCoverage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpHomeInsurance)
        Me.Controls.Add(Me.grpAutoInsurance)
        Me.Controls.Add(Me.grpHealthInsurance)
        Me.Controls.Add(Me.grpMisInsurances)
        Me.Controls.Add(Me.grpLifeInsurance)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblNotes)
        Me.Name = "InsuranceCoverage"
        Me.Size = New System.Drawing.Size(780, 815)
        Me.grpLifeInsurance.ResumeLayout(False)
        Me.grpHealthInsurance.ResumeLayout(False)
        Me.grpAutoInsurance.ResumeLayout(False)
        Me.grpHomeInsurance.ResumeLayout(False)
        Me.grpMisInsurances.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpLifeInsurance As System.Windows.Forms.GroupBox
    Friend WithEvents pnlLifeInsurance As System.Windows.Forms.Panel
    Friend WithEvents grpHealthInsurance As System.Windows.Forms.GroupBox
    Friend WithEvents pnlHealthInsurance As System.Windows.Forms.Panel
    Friend WithEvents grpAutoInsurance As System.Windows.Forms.GroupBox
    Friend WithEvents pnlAutoInsurance As System.Windows.Forms.Panel
    Friend WithEvents grpHomeInsurance As System.Windows.Forms.GroupBox
    Friend WithEvents pnlHomeInsurance As System.Windows.Forms.Panel
    Friend WithEvents grpMisInsurances As System.Windows.Forms.GroupBox
    Friend WithEvents pnlMisInsurances As System.Windows.Forms.Panel

End Class
End Namespace
