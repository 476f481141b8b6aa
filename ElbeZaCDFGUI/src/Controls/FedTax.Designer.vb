Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FedTax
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tabAdjustment = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabItemDed = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabTaxCredit = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabAltMinTax = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabMain_ = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.tabShared = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grpSummary = New Infragistics.Win.Misc.UltraGroupBox
        Me.grpNotes = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        CType(Me.tabMain_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain_.SuspendLayout()
        CType(Me.grpSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNotes.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabAdjustment
        '
        Me.tabAdjustment.Location = New System.Drawing.Point(2, 24)
        Me.tabAdjustment.Name = "tabAdjustment"
        Me.tabAdjustment.Size = New System.Drawing.Size(514, 421)
        '
        'tabItemDed
        '
        Me.tabItemDed.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabItemDed.Name = "tabItemDed"
        Me.tabItemDed.Size = New System.Drawing.Size(514, 421)
        '
        'tabTaxCredit
        '
        Me.tabTaxCredit.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabTaxCredit.Name = "tabTaxCredit"
        Me.tabTaxCredit.Size = New System.Drawing.Size(514, 421)
        '
        'tabAltMinTax
        '
        Me.tabAltMinTax.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabAltMinTax.Name = "tabAltMinTax"
        Me.tabAltMinTax.Size = New System.Drawing.Size(514, 421)
        '
        'tabMain_
        '
        Me.tabMain_.Controls.Add(Me.tabShared)
        Me.tabMain_.Controls.Add(Me.tabAdjustment)
        Me.tabMain_.Controls.Add(Me.tabItemDed)
        Me.tabMain_.Controls.Add(Me.tabTaxCredit)
        Me.tabMain_.Controls.Add(Me.tabAltMinTax)
        Me.tabMain_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain_.Location = New System.Drawing.Point(0, 0)
        Me.tabMain_.Name = "tabMain_"
        Appearance1.FontData.BoldAsString = "True"
        Me.tabMain_.SelectedTabAppearance = Appearance1
        Me.tabMain_.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.tabMain_.Size = New System.Drawing.Size(518, 447)
        Me.tabMain_.TabIndex = 3
        Me.tabMain_.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowSizeToFit
        UltraTab1.AllowMoving = Infragistics.Win.DefaultableBoolean.[False]
        UltraTab1.TabPage = Me.tabAdjustment
        UltraTab1.Text = "Federal Adjustments"
        UltraTab2.AllowMoving = Infragistics.Win.DefaultableBoolean.[False]
        UltraTab2.TabPage = Me.tabItemDed
        UltraTab2.Text = "Federal Itemized Deductions"
        UltraTab3.AllowMoving = Infragistics.Win.DefaultableBoolean.[False]
        UltraTab3.TabPage = Me.tabTaxCredit
        UltraTab3.Text = "Federal Tax Credits"
        UltraTab4.Key = "tabAltMinTax"
        UltraTab4.TabPage = Me.tabAltMinTax
        UltraTab4.Text = "Alternative Minimum Tax"
        Me.tabMain_.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4})
        Me.tabMain_.TabsPerRow = 4
        Me.tabMain_.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'tabShared
        '
        Me.tabShared.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabShared.Name = "tabShared"
        Me.tabShared.Size = New System.Drawing.Size(356, 168)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(514, 421)
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(356, 168)
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(356, 168)
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(356, 168)
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(356, 168)
        '
        'grpSummary
        '
        Me.grpSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Appearance3.FontData.BoldAsString = "True"
        Me.grpSummary.HeaderAppearance = Appearance3
        Me.grpSummary.Location = New System.Drawing.Point(0, 107)
        Me.grpSummary.Name = "grpSummary"
        Me.grpSummary.Size = New System.Drawing.Size(518, 250)
        Me.grpSummary.TabIndex = 4
        Me.grpSummary.Text = "Summary"
        Me.grpSummary.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'grpNotes
        '
        Me.grpNotes.Controls.Add(Me.txtNotes)
        Me.grpNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Appearance4.FontData.BoldAsString = "True"
        Me.grpNotes.HeaderAppearance = Appearance4
        Me.grpNotes.Location = New System.Drawing.Point(0, 357)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Size = New System.Drawing.Size(518, 90)
        Me.grpNotes.TabIndex = 5
        Me.grpNotes.Text = "Notes"
        Me.grpNotes.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'txtNotes
        '
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(2, 18)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(514, 70)
        Me.txtNotes.TabIndex = 0
        '
        'FedTax
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.grpSummary)
        Me.Controls.Add(Me.grpNotes)
        Me.Controls.Add(Me.tabMain_)
        Me.Name = "FedTax"
        Me.Size = New System.Drawing.Size(518, 447)
        CType(Me.tabMain_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain_.ResumeLayout(False)
        CType(Me.grpSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNotes.ResumeLayout(False)
        Me.grpNotes.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain_ As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents tabShared As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents tabAdjustment As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabItemDed As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabTaxCredit As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabAltMinTax As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents grpSummary As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpNotes As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox

End Class
End Namespace
