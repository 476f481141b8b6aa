<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucLifeStyleAnalysis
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tbMain = New System.Windows.Forms.TabPage
        Me.tbReports = New System.Windows.Forms.TabPage
        Me.Panel1.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tabMain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(816, 476)
        Me.Panel1.TabIndex = 0
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbMain)
        Me.tabMain.Controls.Add(Me.tbReports)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(816, 476)
        Me.tabMain.TabIndex = 0
        '
        'tbMain
        '
        Me.tbMain.Location = New System.Drawing.Point(4, 22)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tbMain.Size = New System.Drawing.Size(808, 450)
        Me.tbMain.TabIndex = 0
        Me.tbMain.Text = "Main"
        Me.tbMain.UseVisualStyleBackColor = True
        '
        'tbReports
        '
        Me.tbReports.Location = New System.Drawing.Point(4, 22)
        Me.tbReports.Name = "tbReports"
        Me.tbReports.Padding = New System.Windows.Forms.Padding(3)
        Me.tbReports.Size = New System.Drawing.Size(808, 450)
        Me.tbReports.TabIndex = 1
        Me.tbReports.Text = "Reports"
        Me.tbReports.UseVisualStyleBackColor = True
        '
        'ucLifeStyleAnalysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ucLifeStyleAnalysis"
        Me.Size = New System.Drawing.Size(816, 476)
        Me.Panel1.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tbMain As System.Windows.Forms.TabPage
    Friend WithEvents tbReports As System.Windows.Forms.TabPage
End Class
