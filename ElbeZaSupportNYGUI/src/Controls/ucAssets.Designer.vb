Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAssets
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucAssets))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlMainGrid = New System.Windows.Forms.Panel()
        Me.pnlToolStrip = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.E_TotalAssets_EN = New System.Windows.Forms.Button()
        Me.uneTotalGrossAssets = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtAssetsNotes = New System.Windows.Forms.TextBox()
        Me.lblPartE = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        CType(Me.uneTotalGrossAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(549, 126)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 34)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Current Value"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(619, 127)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Status"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(682, 127)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 15)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Exempt"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(483, 126)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 15)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Owner"
        '
        'pnlMainGrid
        '
        Me.pnlMainGrid.AutoScroll = True
        Me.pnlMainGrid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMainGrid.Location = New System.Drawing.Point(6, 160)
        Me.pnlMainGrid.Name = "pnlMainGrid"
        Me.pnlMainGrid.Size = New System.Drawing.Size(771, 291)
        Me.pnlMainGrid.TabIndex = 12
        '
        'pnlToolStrip
        '
        Me.pnlToolStrip.Location = New System.Drawing.Point(5, 99)
        Me.pnlToolStrip.Name = "pnlToolStrip"
        Me.pnlToolStrip.Size = New System.Drawing.Size(772, 24)
        Me.pnlToolStrip.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(5, 78)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(426, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "     Use ""Show All"" and ""Close All"" to view or hide ALL asset items entered."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(5, 58)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(530, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "     To ""Edit"" or ""Delete"" an asset item, select the item and click on ""Edit"" or " & _
            """Delete"" buttons."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(5, 39)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(418, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "     To ""Add"" an asset, select the category and click on ""Add New"" button."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(5, 20)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(567, 15)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "      If any asset is held jointly with spouse or another, so state, and set for" & _
            "th your respective shares."
        '
        'E_TotalAssets_EN
        '
        Me.E_TotalAssets_EN.Location = New System.Drawing.Point(620, 458)
        Me.E_TotalAssets_EN.Name = "E_TotalAssets_EN"
        Me.E_TotalAssets_EN.Size = New System.Drawing.Size(20, 21)
        Me.E_TotalAssets_EN.TabIndex = 15
        Me.E_TotalAssets_EN.TabStop = False
        Me.E_TotalAssets_EN.UseVisualStyleBackColor = True
        '
        'uneTotalGrossAssets
        '
        Appearance1.BackColor = System.Drawing.Color.Red
        Appearance1.BackColorDisabled = System.Drawing.Color.Red
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.Name = "Courier New"
        Appearance1.ForeColorDisabled = System.Drawing.Color.White
        Me.uneTotalGrossAssets.Appearance = Appearance1
        Me.uneTotalGrossAssets.BackColor = System.Drawing.Color.Red
        Me.uneTotalGrossAssets.Enabled = False
        Me.uneTotalGrossAssets.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneTotalGrossAssets.FormatString = "#,##0;-#,##0"
        Me.uneTotalGrossAssets.Location = New System.Drawing.Point(522, 457)
        Me.uneTotalGrossAssets.MaskInput = "-nnn,nnn,nnn,nnn,nnn"
        Me.uneTotalGrossAssets.Name = "uneTotalGrossAssets"
        Me.uneTotalGrossAssets.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneTotalGrossAssets.Size = New System.Drawing.Size(92, 23)
        Me.uneTotalGrossAssets.TabIndex = 14
        Me.uneTotalGrossAssets.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uneTotalGrossAssets.TabStop = False
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(2, 484)
        Me.lblNotes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(360, 15)
        Me.lblNotes.TabIndex = 16
        Me.lblNotes.Text = "Notes (for internal use only - will not be printed with Finances) :"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtAssetsNotes
        '
        Me.txtAssetsNotes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssetsNotes.Location = New System.Drawing.Point(4, 503)
        Me.txtAssetsNotes.Multiline = True
        Me.txtAssetsNotes.Name = "txtAssetsNotes"
        Me.txtAssetsNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAssetsNotes.Size = New System.Drawing.Size(773, 78)
        Me.txtAssetsNotes.TabIndex = 17
        '
        'lblPartE
        '
        Me.lblPartE.AutoSize = True
        Me.lblPartE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartE.Location = New System.Drawing.Point(4, 0)
        Me.lblPartE.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPartE.Name = "lblPartE"
        Me.lblPartE.Size = New System.Drawing.Size(164, 16)
        Me.lblPartE.TabIndex = 0
        Me.lblPartE.Text = "STATEMENT OF ASSETS"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(377, 461)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(141, 15)
        Me.Label42.TabIndex = 13
        Me.Label42.Text = "TOTAL GROSS ASSETS:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(323, 127)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 15)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Source of funds"
        '
        'ucAssets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.pnlMainGrid)
        Me.Controls.Add(Me.pnlToolStrip)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.E_TotalAssets_EN)
        Me.Controls.Add(Me.uneTotalGrossAssets)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtAssetsNotes)
        Me.Controls.Add(Me.lblPartE)
        Me.Controls.Add(Me.Label42)
        Me.Name = "ucAssets"
        Me.Size = New System.Drawing.Size(780, 585)
        CType(Me.uneTotalGrossAssets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pnlMainGrid As System.Windows.Forms.Panel
    Friend WithEvents pnlToolStrip As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents E_TotalAssets_EN As System.Windows.Forms.Button
    Friend WithEvents uneTotalGrossAssets As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtAssetsNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblPartE As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
End Namespace
