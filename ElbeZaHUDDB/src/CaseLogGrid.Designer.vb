<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaseLogGrid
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CaseLogGrid))
        Me.spMain = New System.Windows.Forms.SplitContainer
        Me.panelTop = New System.Windows.Forms.Panel
        Me.pnlCaseLog_ = New System.Windows.Forms.Panel
        Me.Label159 = New System.Windows.Forms.Label
        Me.spMain.Panel1.SuspendLayout()
        Me.spMain.SuspendLayout()
        Me.panelTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'spMain
        '
        Me.spMain.BackColor = System.Drawing.SystemColors.Control
        Me.spMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spMain.Location = New System.Drawing.Point(0, 0)
        Me.spMain.Name = "spMain"
        Me.spMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spMain.Panel1
        '
        Me.spMain.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.spMain.Panel1.Controls.Add(Me.panelTop)
        Me.spMain.Size = New System.Drawing.Size(597, 449)
        Me.spMain.SplitterDistance = 251
        Me.spMain.TabIndex = 1
        '
        'panelTop
        '
        Me.panelTop.Controls.Add(Me.Label159)
        Me.panelTop.Controls.Add(Me.pnlCaseLog_)
        Me.panelTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelTop.Location = New System.Drawing.Point(0, 0)
        Me.panelTop.Name = "panelTop"
        Me.panelTop.Size = New System.Drawing.Size(597, 251)
        Me.panelTop.TabIndex = 0
        '
        'pnlCaseLog_
        '
        Me.pnlCaseLog_.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaseLog_.Location = New System.Drawing.Point(1, 38)
        Me.pnlCaseLog_.Name = "pnlCaseLog_"
        Me.pnlCaseLog_.Size = New System.Drawing.Size(596, 207)
        Me.pnlCaseLog_.TabIndex = 2
        '
        'Label159
        '
        Me.Label159.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label159.BackColor = System.Drawing.SystemColors.Window
        Me.Label159.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label159.ForeColor = System.Drawing.Color.Blue
        Me.Label159.Location = New System.Drawing.Point(1, 2)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(593, 35)
        Me.Label159.TabIndex = 6
        Me.Label159.Text = resources.GetString("Label159.Text")
        '
        'CaseLogGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.spMain)
        Me.Name = "CaseLogGrid"
        Me.Size = New System.Drawing.Size(597, 449)
        Me.spMain.Panel1.ResumeLayout(False)
        Me.spMain.ResumeLayout(False)
        Me.panelTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents spMain As System.Windows.Forms.SplitContainer
    Friend WithEvents panelTop As System.Windows.Forms.Panel
    Friend WithEvents pnlCaseLog_ As System.Windows.Forms.Panel
    Friend WithEvents Label159 As System.Windows.Forms.Label

End Class
