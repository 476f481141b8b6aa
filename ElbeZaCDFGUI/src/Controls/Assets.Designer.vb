Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Assets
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
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.tabRealEstate = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabBankCD = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabVehicles = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabTangibleProperty = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabStocksBonds = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabPensionRetirement = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabIRAs = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabBusinessPartner = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabLifeInsurance = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabLoanReceivables = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabOtherAssets = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabAssets = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        CType(Me.tabAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAssets.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabRealEstate
        '
        Me.tabRealEstate.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabRealEstate.Name = "tabRealEstate"
        Me.tabRealEstate.Size = New System.Drawing.Size(601, 300)
        '
        'tabBankCD
        '
        Me.tabBankCD.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabBankCD.Name = "tabBankCD"
        Me.tabBankCD.Size = New System.Drawing.Size(601, 300)
        '
        'tabVehicles
        '
        Me.tabVehicles.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabVehicles.Name = "tabVehicles"
        Me.tabVehicles.Size = New System.Drawing.Size(601, 300)
        '
        'tabTangibleProperty
        '
        Me.tabTangibleProperty.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabTangibleProperty.Name = "tabTangibleProperty"
        Me.tabTangibleProperty.Size = New System.Drawing.Size(601, 300)
        '
        'tabStocksBonds
        '
        Me.tabStocksBonds.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabStocksBonds.Name = "tabStocksBonds"
        Me.tabStocksBonds.Size = New System.Drawing.Size(601, 300)
        '
        'tabPensionRetirement
        '
        Me.tabPensionRetirement.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabPensionRetirement.Name = "tabPensionRetirement"
        Me.tabPensionRetirement.Size = New System.Drawing.Size(601, 300)
        '
        'tabIRAs
        '
        Me.tabIRAs.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabIRAs.Name = "tabIRAs"
        Me.tabIRAs.Size = New System.Drawing.Size(601, 300)
        '
        'tabBusinessPartner
        '
        Me.tabBusinessPartner.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabBusinessPartner.Name = "tabBusinessPartner"
        Me.tabBusinessPartner.Size = New System.Drawing.Size(601, 300)
        '
        'tabLifeInsurance
        '
        Me.tabLifeInsurance.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabLifeInsurance.Name = "tabLifeInsurance"
        Me.tabLifeInsurance.Size = New System.Drawing.Size(601, 300)
        '
        'tabLoanReceivables
        '
        Me.tabLoanReceivables.Location = New System.Drawing.Point(-10000, -10000)
        Me.tabLoanReceivables.Name = "tabLoanReceivables"
        Me.tabLoanReceivables.Size = New System.Drawing.Size(601, 300)
        '
        'tabOtherAssets
        '
        Me.tabOtherAssets.Location = New System.Drawing.Point(2, 64)
        Me.tabOtherAssets.Name = "tabOtherAssets"
        Me.tabOtherAssets.Size = New System.Drawing.Size(601, 300)
        '
        'tabAssets
        '
        Me.tabAssets.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabAssets.Controls.Add(Me.tabRealEstate)
        Me.tabAssets.Controls.Add(Me.tabBankCD)
        Me.tabAssets.Controls.Add(Me.tabVehicles)
        Me.tabAssets.Controls.Add(Me.tabTangibleProperty)
        Me.tabAssets.Controls.Add(Me.tabStocksBonds)
        Me.tabAssets.Controls.Add(Me.tabPensionRetirement)
        Me.tabAssets.Controls.Add(Me.tabIRAs)
        Me.tabAssets.Controls.Add(Me.tabBusinessPartner)
        Me.tabAssets.Controls.Add(Me.tabLifeInsurance)
        Me.tabAssets.Controls.Add(Me.tabLoanReceivables)
        Me.tabAssets.Controls.Add(Me.tabOtherAssets)
        Me.tabAssets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAssets.Location = New System.Drawing.Point(0, 0)
        Me.tabAssets.MultiRowSelectionStyle = CType(2, Infragistics.Win.UltraWinTabs.MultiRowSelectionStyle)
        Me.tabAssets.Name = "tabAssets"
        Appearance1.FontData.BoldAsString = "True"
        Me.tabAssets.SelectedTabAppearance = Appearance1
        Me.tabAssets.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabAssets.Size = New System.Drawing.Size(605, 366)
        Me.tabAssets.TabIndex = 0
        Me.tabAssets.TabLayoutStyle = CType(8, Infragistics.Win.UltraWinTabs.TabLayoutStyle)
        UltraTab1.TabPage = Me.tabRealEstate
        UltraTab1.Text = "Real Property"
        UltraTab7.TabPage = Me.tabBankCD
        UltraTab7.Text = "Bank Accts/CDs"
        UltraTab2.TabPage = Me.tabVehicles
        UltraTab2.Text = "Vehicles"
        UltraTab3.TabPage = Me.tabTangibleProperty
        UltraTab3.Text = "Tangible Personal Property"
        UltraTab4.TabPage = Me.tabStocksBonds
        UltraTab4.Text = "Stocks and Bonds"
        UltraTab5.TabPage = Me.tabPensionRetirement
        UltraTab5.Text = "Pension/Retirement Plans"
        UltraTab6.TabPage = Me.tabIRAs
        UltraTab6.Text = "IRAs"
        UltraTab8.TabPage = Me.tabBusinessPartner
        UltraTab8.Text = "Businesses/Partnerships"
        UltraTab9.TabPage = Me.tabLifeInsurance
        UltraTab9.Text = "Life Insurance (cash surrender value)"
        UltraTab10.TabPage = Me.tabLoanReceivables
        UltraTab10.Text = "Loan Receivables"
        UltraTab11.TabPage = Me.tabOtherAssets
        UltraTab11.Text = "Other Assets"
        Me.tabAssets.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab7, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab8, UltraTab9, UltraTab10, UltraTab11})
        Me.tabAssets.TabsPerRow = 6
        Me.tabAssets.ViewStyle = CType(1, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(601, 300)
        '
        'Assets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tabAssets)
        Me.Name = "Assets"
        Me.Size = New System.Drawing.Size(605, 366)
        CType(Me.tabAssets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAssets.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabAssets As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents tabRealEstate As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabBankCD As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabVehicles As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabTangibleProperty As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabStocksBonds As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabPensionRetirement As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabIRAs As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabBusinessPartner As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabLifeInsurance As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabLoanReceivables As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tabOtherAssets As Infragistics.Win.UltraWinTabControl.UltraTabPageControl

End Class
End Namespace
