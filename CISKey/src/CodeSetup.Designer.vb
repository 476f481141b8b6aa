<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CodeSetup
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CodeSetup))
        Me.grpWebActivation = New System.Windows.Forms.GroupBox
        Me.btnDownload = New System.Windows.Forms.Button
        Me.txtProductID = New System.Windows.Forms.TextBox
        Me.lblProductID = New System.Windows.Forms.Label
        Me.grpManual = New System.Windows.Forms.GroupBox
        Me.chkManual = New System.Windows.Forms.CheckBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.txtOwnerKey4 = New System.Windows.Forms.TextBox
        Me.txtOwnerKey3 = New System.Windows.Forms.TextBox
        Me.txtOwnerKey2 = New System.Windows.Forms.TextBox
        Me.txtOwnerKey1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSerial3 = New System.Windows.Forms.TextBox
        Me.txtSerial2 = New System.Windows.Forms.TextBox
        Me.txtSerial1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtOwner = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.picActivate = New System.Windows.Forms.PictureBox
        Me.lblManual = New System.Windows.Forms.Label
        Me.grpWebActivation.SuspendLayout()
        Me.grpManual.SuspendLayout()
        CType(Me.picActivate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpWebActivation
        '
        Me.grpWebActivation.Controls.Add(Me.btnDownload)
        Me.grpWebActivation.Controls.Add(Me.txtProductID)
        Me.grpWebActivation.Controls.Add(Me.lblProductID)
        Me.grpWebActivation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpWebActivation.Location = New System.Drawing.Point(8, 57)
        Me.grpWebActivation.Name = "grpWebActivation"
        Me.grpWebActivation.Size = New System.Drawing.Size(424, 62)
        Me.grpWebActivation.TabIndex = 0
        Me.grpWebActivation.TabStop = False
        Me.grpWebActivation.Text = "Web Activation"
        '
        'btnDownload
        '
        Me.btnDownload.Location = New System.Drawing.Point(287, 22)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(130, 23)
        Me.btnDownload.TabIndex = 2
        Me.btnDownload.Text = "Download the code"
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'txtProductID
        '
        Me.txtProductID.Location = New System.Drawing.Point(181, 24)
        Me.txtProductID.MaxLength = 5
        Me.txtProductID.Name = "txtProductID"
        Me.txtProductID.Size = New System.Drawing.Size(100, 20)
        Me.txtProductID.TabIndex = 1
        '
        'lblProductID
        '
        Me.lblProductID.AutoSize = True
        Me.lblProductID.Location = New System.Drawing.Point(6, 27)
        Me.lblProductID.Name = "lblProductID"
        Me.lblProductID.Size = New System.Drawing.Size(169, 13)
        Me.lblProductID.TabIndex = 0
        Me.lblProductID.Text = "Enter your 5 digit Product ID"
        '
        'grpManual
        '
        Me.grpManual.BackgroundImage = CType(resources.GetObject("grpManual.BackgroundImage"), System.Drawing.Image)
        Me.grpManual.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.grpManual.Controls.Add(Me.chkManual)
        Me.grpManual.Controls.Add(Me.btnSave)
        Me.grpManual.Controls.Add(Me.txtOwnerKey4)
        Me.grpManual.Controls.Add(Me.txtOwnerKey3)
        Me.grpManual.Controls.Add(Me.txtOwnerKey2)
        Me.grpManual.Controls.Add(Me.txtOwnerKey1)
        Me.grpManual.Controls.Add(Me.Label4)
        Me.grpManual.Controls.Add(Me.txtSerial3)
        Me.grpManual.Controls.Add(Me.txtSerial2)
        Me.grpManual.Controls.Add(Me.txtSerial1)
        Me.grpManual.Controls.Add(Me.Label3)
        Me.grpManual.Controls.Add(Me.txtOwner)
        Me.grpManual.Controls.Add(Me.Label2)
        Me.grpManual.Controls.Add(Me.btnExit)
        Me.grpManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpManual.Location = New System.Drawing.Point(8, 125)
        Me.grpManual.Name = "grpManual"
        Me.grpManual.Size = New System.Drawing.Size(424, 170)
        Me.grpManual.TabIndex = 1
        Me.grpManual.TabStop = False
        Me.grpManual.Text = "Manual Activation"
        '
        'chkManual
        '
        Me.chkManual.AutoSize = True
        Me.chkManual.Checked = True
        Me.chkManual.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkManual.Location = New System.Drawing.Point(120, 0)
        Me.chkManual.Name = "chkManual"
        Me.chkManual.Size = New System.Drawing.Size(15, 14)
        Me.chkManual.TabIndex = 27
        Me.chkManual.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(367, 144)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(50, 23)
        Me.btnSave.TabIndex = 26
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtOwnerKey4
        '
        Me.txtOwnerKey4.Location = New System.Drawing.Point(348, 118)
        Me.txtOwnerKey4.MaxLength = 4
        Me.txtOwnerKey4.Name = "txtOwnerKey4"
        Me.txtOwnerKey4.Size = New System.Drawing.Size(69, 20)
        Me.txtOwnerKey4.TabIndex = 25
        '
        'txtOwnerKey3
        '
        Me.txtOwnerKey3.Location = New System.Drawing.Point(272, 118)
        Me.txtOwnerKey3.MaxLength = 4
        Me.txtOwnerKey3.Name = "txtOwnerKey3"
        Me.txtOwnerKey3.Size = New System.Drawing.Size(70, 20)
        Me.txtOwnerKey3.TabIndex = 24
        '
        'txtOwnerKey2
        '
        Me.txtOwnerKey2.Location = New System.Drawing.Point(196, 118)
        Me.txtOwnerKey2.MaxLength = 4
        Me.txtOwnerKey2.Name = "txtOwnerKey2"
        Me.txtOwnerKey2.Size = New System.Drawing.Size(70, 20)
        Me.txtOwnerKey2.TabIndex = 23
        '
        'txtOwnerKey1
        '
        Me.txtOwnerKey1.Location = New System.Drawing.Point(120, 118)
        Me.txtOwnerKey1.MaxLength = 4
        Me.txtOwnerKey1.Name = "txtOwnerKey1"
        Me.txtOwnerKey1.Size = New System.Drawing.Size(70, 20)
        Me.txtOwnerKey1.TabIndex = 22
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(86, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "&Key"
        '
        'txtSerial3
        '
        Me.txtSerial3.Location = New System.Drawing.Point(322, 92)
        Me.txtSerial3.Name = "txtSerial3"
        Me.txtSerial3.Size = New System.Drawing.Size(95, 20)
        Me.txtSerial3.TabIndex = 20
        '
        'txtSerial2
        '
        Me.txtSerial2.Location = New System.Drawing.Point(221, 92)
        Me.txtSerial2.Name = "txtSerial2"
        Me.txtSerial2.Size = New System.Drawing.Size(95, 20)
        Me.txtSerial2.TabIndex = 19
        '
        'txtSerial1
        '
        Me.txtSerial1.Location = New System.Drawing.Point(120, 92)
        Me.txtSerial1.Name = "txtSerial1"
        Me.txtSerial1.Size = New System.Drawing.Size(95, 20)
        Me.txtSerial1.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(28, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "&Serial Number"
        '
        'txtOwner
        '
        Me.txtOwner.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOwner.Location = New System.Drawing.Point(120, 66)
        Me.txtOwner.Name = "txtOwner"
        Me.txtOwner.Size = New System.Drawing.Size(297, 20)
        Me.txtOwner.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "&Registered Owner"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(241, 144)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(120, 23)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "Exit without Save"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'picActivate
        '
        Me.picActivate.Image = CType(resources.GetObject("picActivate.Image"), System.Drawing.Image)
        Me.picActivate.Location = New System.Drawing.Point(1, 0)
        Me.picActivate.Name = "picActivate"
        Me.picActivate.Size = New System.Drawing.Size(431, 55)
        Me.picActivate.TabIndex = 2
        Me.picActivate.TabStop = False
        '
        'lblManual
        '
        Me.lblManual.BackColor = System.Drawing.Color.Transparent
        Me.lblManual.Location = New System.Drawing.Point(14, 19)
        Me.lblManual.Name = "lblManual"
        Me.lblManual.Size = New System.Drawing.Size(30, 22)
        Me.lblManual.TabIndex = 3
        '
        'CodeSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(436, 299)
        Me.Controls.Add(Me.lblManual)
        Me.Controls.Add(Me.picActivate)
        Me.Controls.Add(Me.grpManual)
        Me.Controls.Add(Me.grpWebActivation)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CodeSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Code Setup"
        Me.grpWebActivation.ResumeLayout(False)
        Me.grpWebActivation.PerformLayout()
        Me.grpManual.ResumeLayout(False)
        Me.grpManual.PerformLayout()
        CType(Me.picActivate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpWebActivation As System.Windows.Forms.GroupBox
    Friend WithEvents lblProductID As System.Windows.Forms.Label
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents txtProductID As System.Windows.Forms.TextBox
    Friend WithEvents grpManual As System.Windows.Forms.GroupBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents txtOwner As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerKey4 As System.Windows.Forms.TextBox
    Friend WithEvents txtOwnerKey3 As System.Windows.Forms.TextBox
    Friend WithEvents txtOwnerKey2 As System.Windows.Forms.TextBox
    Friend WithEvents txtOwnerKey1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSerial3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSerial2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSerial1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents chkManual As System.Windows.Forms.CheckBox
    Friend WithEvents picActivate As System.Windows.Forms.PictureBox
    Friend WithEvents lblManual As System.Windows.Forms.Label
End Class
