<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HudDB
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HudDB))
        Me.spMain = New System.Windows.Forms.SplitContainer
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.spMain.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'spMain
        '
        Me.spMain.BackColor = System.Drawing.Color.Transparent
        Me.spMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spMain.Location = New System.Drawing.Point(0, 72)
        Me.spMain.Name = "spMain"
        '
        'spMain.Panel2
        '
        Me.spMain.Panel2.BackColor = System.Drawing.Color.White
        Me.spMain.Size = New System.Drawing.Size(834, 430)
        Me.spMain.SplitterDistance = 167
        Me.spMain.TabIndex = 0
        Me.spMain.TabStop = False
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.AliceBlue
        Me.pnlTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTop.Controls.Add(Me.PictureBox1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(834, 72)
        Me.pnlTop.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Image = My.Resources.Resources.elbezaBar
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1124, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        ' The first commit has no art for the list: four blank placeholders stand in for it.
        If Me.imgList.Images.Count = 0 Then Me.imgList.Images.AddRange(Enumerable.Repeat(ElbeZa.Registrar.Instance().GetImage("imgList"), 4).ToArray())
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "cog.png")
        Me.imgList.Images.SetKeyName(1, "page.png")
        Me.imgList.Images.SetKeyName(2, "vcard.png")
        Me.imgList.Images.SetKeyName(3, "")
        '
        'HudDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.spMain)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "HudDB"
        Me.Size = New System.Drawing.Size(834, 502)
        Me.spMain.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents spMain As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgList As System.Windows.Forms.ImageList

End Class
