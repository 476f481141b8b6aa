Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTextDisplay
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
        Me.txDisplayText = New TXTextControl.TextControl
        Me.tsMain = New System.Windows.Forms.ToolStrip
        Me.tsPrint = New System.Windows.Forms.ToolStripButton
        Me.tsClose = New System.Windows.Forms.ToolStripButton
        Me.BBarMain = New TXTextControl.ButtonBar
        Me.tsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'txDisplayText
        '
        Me.txDisplayText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txDisplayText.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txDisplayText.Location = New System.Drawing.Point(0, 53)
        Me.txDisplayText.Name = "txDisplayText"
        Me.txDisplayText.Size = New System.Drawing.Size(682, 444)
        Me.txDisplayText.TabIndex = 2
        Me.txDisplayText.Text = "TextControl1"
        Me.txDisplayText.ViewMode = TXTextControl.ViewMode.PageView
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsPrint, Me.tsClose})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(682, 25)
        Me.tsMain.TabIndex = 3
        Me.tsMain.Text = "ToolStrip1"
        '
        'tsPrint
        '
        Me.tsPrint.Image = Global.ElbeZa.CDF.GUI.My.Resources.Main.Print
        Me.tsPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPrint.Name = "tsPrint"
        Me.tsPrint.Size = New System.Drawing.Size(49, 22)
        Me.tsPrint.Text = "&Print"
        '
        'tsClose
        '
        Me.tsClose.Image = Global.ElbeZa.CDF.GUI.My.Resources.Main.Close
        Me.tsClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsClose.Name = "tsClose"
        Me.tsClose.Size = New System.Drawing.Size(53, 22)
        Me.tsClose.Text = "&Close"
        '
        'BBarMain
        '
        Me.BBarMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.BBarMain.Location = New System.Drawing.Point(0, 25)
        Me.BBarMain.Name = "BBarMain"
        Me.BBarMain.Size = New System.Drawing.Size(682, 28)
        Me.BBarMain.TabIndex = 4
        Me.BBarMain.Text = "ButtonBar1"
        '
        'frmTextDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(682, 497)
        Me.Controls.Add(Me.txDisplayText)
        Me.Controls.Add(Me.BBarMain)
        Me.Controls.Add(Me.tsMain)
        Me.Name = "frmTextDisplay"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txDisplayText As TXTextControl.TextControl
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents BBarMain As TXTextControl.ButtonBar

End Class
End Namespace
