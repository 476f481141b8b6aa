Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Liabilities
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
        Dim Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab18 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab19 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab20 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab21 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.tabMortgage = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabOLTDebts = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabRevolvingCharge = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabOSTDebts = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabLiabilities = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        CType(Me.tabLiabilities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabLiabilities.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMortgage
        '
        Me.tabMortgage.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabMortgage.Name = "tabMortgage"
        Me.tabMortgage.Size = New System.Drawing.Size(458, 300)
        '
        'tabOLTDebts
        '
        Me.tabOLTDebts.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabOLTDebts.Name = "tabOLTDebts"
        Me.tabOLTDebts.Size = New System.Drawing.Size(458, 300)
        '
        'tabRevolvingCharge
        '
        Me.tabRevolvingCharge.Location = New System.Drawing.Point(2, 24)
        Me.tabRevolvingCharge.Name = "tabRevolvingCharge"
        Me.tabRevolvingCharge.Size = New System.Drawing.Size(458, 300)
        '
        'tabOSTDebts
        '
        Me.tabOSTDebts.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabOSTDebts.Name = "tabOSTDebts"
        Me.tabOSTDebts.Size = New System.Drawing.Size(458, 300)
        '
        'tabLiabilities
        '
        Me.tabLiabilities.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabLiabilities.Controls.Add(Me.tabMortgage)
        Me.tabLiabilities.Controls.Add(Me.tabOLTDebts)
        Me.tabLiabilities.Controls.Add(Me.tabRevolvingCharge)
        Me.tabLiabilities.Controls.Add(Me.tabOSTDebts)
        Me.tabLiabilities.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabLiabilities.Location = New System.Drawing.Point(0, 0)
        Me.tabLiabilities.Name = "tabLiabilities"
        Appearance.FontData.BoldAsString = "True"
        Me.tabLiabilities.SelectedTabAppearance = Appearance
        Me.tabLiabilities.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabLiabilities.Size = New System.Drawing.Size(462, 326)
        Me.tabLiabilities.TabIndex = 0
        Me.tabLiabilities.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowSizeToFit
        UltraTab18.TabPage = Me.tabMortgage
        UltraTab18.Text = "Mortgages"
        UltraTab19.TabPage = Me.tabOLTDebts
        UltraTab19.Text = "Other Long Term Debts"
        UltraTab20.TabPage = Me.tabRevolvingCharge
        UltraTab20.Text = "Revolving Charges"
        UltraTab21.TabPage = Me.tabOSTDebts
        UltraTab21.Text = "Other Short Term Debts"
        Me.tabLiabilities.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab18, UltraTab19, UltraTab20, UltraTab21})
        Me.tabLiabilities.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(458, 300)
        '
        'Liabilities
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tabLiabilities)
        Me.Name = "Liabilities"
        Me.Size = New System.Drawing.Size(462, 326)
        CType(Me.tabLiabilities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabLiabilities.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabLiabilities As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents tabMortgage As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabOLTDebts As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabRevolvingCharge As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabOSTDebts As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
End Class
End Namespace
