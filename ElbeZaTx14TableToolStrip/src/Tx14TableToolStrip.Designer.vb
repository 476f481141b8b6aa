<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tx14TableToolStrip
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
        Me.tsTable_ = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsInsertTbl = New System.Windows.Forms.ToolStripButton
        Me.tsRemoveTbl = New System.Windows.Forms.ToolStripButton
        Me.tsPropTbl = New System.Windows.Forms.ToolStripButton
        Me.tsInsRowBelow = New System.Windows.Forms.ToolStripButton
        Me.tsInsRowAbove = New System.Windows.Forms.ToolStripButton
        Me.tsInsColRight = New System.Windows.Forms.ToolStripButton
        Me.tsInsColLeft = New System.Windows.Forms.ToolStripButton
        Me.tsDelRow = New System.Windows.Forms.ToolStripButton
        Me.tsDelCol = New System.Windows.Forms.ToolStripButton
        Me.tsTable_.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsTable_
        '
        Me.tsTable_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tsTable_.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsInsertTbl, Me.tsRemoveTbl, Me.tsPropTbl, Me.ToolStripSeparator1, Me.tsInsRowBelow, Me.tsInsRowAbove, Me.tsInsColRight, Me.tsInsColLeft, Me.ToolStripSeparator2, Me.tsDelRow, Me.tsDelCol})
        Me.tsTable_.Location = New System.Drawing.Point(0, 0)
        Me.tsTable_.Name = "tsTable_"
        Me.tsTable_.Size = New System.Drawing.Size(464, 25)
        Me.tsTable_.TabIndex = 6
        Me.tsTable_.Text = "tsTable"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsInsertTbl
        '
        Me.tsInsertTbl.Image = Global.Elbeza.My.Resources.Main.table_add
        Me.tsInsertTbl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsInsertTbl.Name = "tsInsertTbl"
        Me.tsInsertTbl.Size = New System.Drawing.Size(85, 22)
        Me.tsInsertTbl.Text = "Insert Table"
        '
        'tsRemoveTbl
        '
        Me.tsRemoveTbl.Image = Global.Elbeza.My.Resources.Main.table_delete
        Me.tsRemoveTbl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsRemoveTbl.Name = "tsRemoveTbl"
        Me.tsRemoveTbl.Size = New System.Drawing.Size(95, 22)
        Me.tsRemoveTbl.Text = "Remove Table"
        '
        'tsPropTbl
        '
        Me.tsPropTbl.Image = Global.Elbeza.My.Resources.Main.table_edit
        Me.tsPropTbl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPropTbl.Name = "tsPropTbl"
        Me.tsPropTbl.Size = New System.Drawing.Size(105, 22)
        Me.tsPropTbl.Text = "Table Properties"
        '
        'tsInsRowBelow
        '
        Me.tsInsRowBelow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsInsRowBelow.Image = Global.Elbeza.My.Resources.Main.table_row_insert_Below
        Me.tsInsRowBelow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsInsRowBelow.Name = "tsInsRowBelow"
        Me.tsInsRowBelow.Size = New System.Drawing.Size(23, 22)
        Me.tsInsRowBelow.Text = "Insert Row Below"
        '
        'tsInsRowAbove
        '
        Me.tsInsRowAbove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsInsRowAbove.Image = Global.Elbeza.My.Resources.Main.table_row_insert_Above
        Me.tsInsRowAbove.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsInsRowAbove.Name = "tsInsRowAbove"
        Me.tsInsRowAbove.Size = New System.Drawing.Size(23, 22)
        Me.tsInsRowAbove.Text = "Insert Row Above"
        '
        'tsInsColRight
        '
        Me.tsInsColRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsInsColRight.Image = Global.Elbeza.My.Resources.Main.table_col_insert_Right
        Me.tsInsColRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsInsColRight.Name = "tsInsColRight"
        Me.tsInsColRight.Size = New System.Drawing.Size(23, 22)
        Me.tsInsColRight.Text = "Insert Column to the Right"
        '
        'tsInsColLeft
        '
        Me.tsInsColLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsInsColLeft.Image = Global.Elbeza.My.Resources.Main.table_col_insert_Left
        Me.tsInsColLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsInsColLeft.Name = "tsInsColLeft"
        Me.tsInsColLeft.Size = New System.Drawing.Size(23, 22)
        Me.tsInsColLeft.Text = "Insert Column to the Left"
        '
        'tsDelRow
        '
        Me.tsDelRow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsDelRow.Image = Global.Elbeza.My.Resources.Main.table_row_delete
        Me.tsDelRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsDelRow.Name = "tsDelRow"
        Me.tsDelRow.Size = New System.Drawing.Size(23, 22)
        Me.tsDelRow.Text = "Delete Rows"
        '
        'tsDelCol
        '
        Me.tsDelCol.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsDelCol.Image = Global.Elbeza.My.Resources.Main.table_col_delete
        Me.tsDelCol.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsDelCol.Name = "tsDelCol"
        Me.tsDelCol.Size = New System.Drawing.Size(23, 22)
        Me.tsDelCol.Text = "Delete Columns"
        '
        'Tx14TableToolStrip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tsTable_)
        Me.Name = "Tx14TableToolStrip"
        Me.Size = New System.Drawing.Size(464, 25)
        Me.tsTable_.ResumeLayout(False)
        Me.tsTable_.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsTable_ As System.Windows.Forms.ToolStrip
    Friend WithEvents tsInsertTbl As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsRemoveTbl As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsPropTbl As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsInsRowBelow As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsInsRowAbove As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsInsColRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsInsColLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsDelRow As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsDelCol As System.Windows.Forms.ToolStripButton
End Class
