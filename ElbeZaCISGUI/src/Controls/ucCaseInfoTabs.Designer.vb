Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCaseInfoTabs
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
        Me.tabCaseInfo_ = New System.Windows.Forms.TabControl()
        Me.tabGeneralInfo_ = New System.Windows.Forms.TabPage()
        Me.tabPlaintiffInfo_ = New System.Windows.Forms.TabPage()
        Me.tabDefendantInfo_ = New System.Windows.Forms.TabPage()
        Me.tabChildrenInfo_ = New System.Windows.Forms.TabPage()
        Me.tabCourtInfo_ = New System.Windows.Forms.TabPage()
        Me.tabAttorneyInfo_ = New System.Windows.Forms.TabPage()
        Me.tabOppAttorney_ = New System.Windows.Forms.TabPage()
        Me.tbMiscParties_ = New System.Windows.Forms.TabPage()
        Me.tbMiscValues_ = New System.Windows.Forms.TabPage()
        Me.tabCaseInfo_.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabCaseInfo_
        '
        Me.tabCaseInfo_.Controls.Add(Me.tabGeneralInfo_)
        Me.tabCaseInfo_.Controls.Add(Me.tabPlaintiffInfo_)
        Me.tabCaseInfo_.Controls.Add(Me.tabDefendantInfo_)
        Me.tabCaseInfo_.Controls.Add(Me.tabChildrenInfo_)
        Me.tabCaseInfo_.Controls.Add(Me.tabCourtInfo_)
        Me.tabCaseInfo_.Controls.Add(Me.tabAttorneyInfo_)
        Me.tabCaseInfo_.Controls.Add(Me.tabOppAttorney_)
        Me.tabCaseInfo_.Controls.Add(Me.tbMiscParties_)
        Me.tabCaseInfo_.Controls.Add(Me.tbMiscValues_)
        Me.tabCaseInfo_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabCaseInfo_.ItemSize = New System.Drawing.Size(49, 18)
        Me.tabCaseInfo_.Location = New System.Drawing.Point(0, 0)
        Me.tabCaseInfo_.Name = "tabCaseInfo_"
        Me.tabCaseInfo_.SelectedIndex = 0
        Me.tabCaseInfo_.Size = New System.Drawing.Size(717, 451)
        Me.tabCaseInfo_.TabIndex = 1
        '
        'tabGeneralInfo_
        '
        Me.tabGeneralInfo_.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneralInfo_.Name = "tabGeneralInfo_"
        Me.tabGeneralInfo_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneralInfo_.Size = New System.Drawing.Size(709, 425)
        Me.tabGeneralInfo_.TabIndex = 0
        Me.tabGeneralInfo_.Text = "General"
        Me.tabGeneralInfo_.UseVisualStyleBackColor = True
        '
        'tabPlaintiffInfo_
        '
        Me.tabPlaintiffInfo_.Location = New System.Drawing.Point(4, 22)
        Me.tabPlaintiffInfo_.Name = "tabPlaintiffInfo_"
        Me.tabPlaintiffInfo_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPlaintiffInfo_.Size = New System.Drawing.Size(709, 425)
        Me.tabPlaintiffInfo_.TabIndex = 1
        Me.tabPlaintiffInfo_.Text = "Plaintiff"
        Me.tabPlaintiffInfo_.UseVisualStyleBackColor = True
        '
        'tabDefendantInfo_
        '
        Me.tabDefendantInfo_.Location = New System.Drawing.Point(4, 22)
        Me.tabDefendantInfo_.Name = "tabDefendantInfo_"
        Me.tabDefendantInfo_.Size = New System.Drawing.Size(709, 425)
        Me.tabDefendantInfo_.TabIndex = 2
        Me.tabDefendantInfo_.Text = "Defendant"
        Me.tabDefendantInfo_.UseVisualStyleBackColor = True
        '
        'tabChildrenInfo_
        '
        Me.tabChildrenInfo_.Location = New System.Drawing.Point(4, 22)
        Me.tabChildrenInfo_.Name = "tabChildrenInfo_"
        Me.tabChildrenInfo_.Size = New System.Drawing.Size(709, 425)
        Me.tabChildrenInfo_.TabIndex = 3
        Me.tabChildrenInfo_.Text = "Children"
        Me.tabChildrenInfo_.UseVisualStyleBackColor = True
        '
        'tabCourtInfo_
        '
        Me.tabCourtInfo_.Location = New System.Drawing.Point(4, 22)
        Me.tabCourtInfo_.Name = "tabCourtInfo_"
        Me.tabCourtInfo_.Size = New System.Drawing.Size(709, 425)
        Me.tabCourtInfo_.TabIndex = 4
        Me.tabCourtInfo_.Text = "Court Info"
        Me.tabCourtInfo_.UseVisualStyleBackColor = True
        '
        'tabAttorneyInfo_
        '
        Me.tabAttorneyInfo_.Location = New System.Drawing.Point(4, 22)
        Me.tabAttorneyInfo_.Name = "tabAttorneyInfo_"
        Me.tabAttorneyInfo_.Size = New System.Drawing.Size(709, 425)
        Me.tabAttorneyInfo_.TabIndex = 5
        Me.tabAttorneyInfo_.Text = "Your Firm"
        Me.tabAttorneyInfo_.UseVisualStyleBackColor = True
        '
        'tabOppAttorney_
        '
        Me.tabOppAttorney_.Location = New System.Drawing.Point(4, 22)
        Me.tabOppAttorney_.Name = "tabOppAttorney_"
        Me.tabOppAttorney_.Size = New System.Drawing.Size(709, 425)
        Me.tabOppAttorney_.TabIndex = 6
        Me.tabOppAttorney_.Text = "Opposing Attorney"
        Me.tabOppAttorney_.UseVisualStyleBackColor = True
        '
        'tbMiscParties_
        '
        Me.tbMiscParties_.Location = New System.Drawing.Point(4, 22)
        Me.tbMiscParties_.Name = "tbMiscParties_"
        Me.tbMiscParties_.Size = New System.Drawing.Size(709, 425)
        Me.tbMiscParties_.TabIndex = 7
        Me.tbMiscParties_.Text = "Misc Parties"
        Me.tbMiscParties_.UseVisualStyleBackColor = True
        '
        'tbMiscValues_
        '
        Me.tbMiscValues_.Location = New System.Drawing.Point(4, 22)
        Me.tbMiscValues_.Name = "tbMiscValues_"
        Me.tbMiscValues_.Size = New System.Drawing.Size(709, 425)
        Me.tbMiscValues_.TabIndex = 8
        Me.tbMiscValues_.Text = "Misc Values"
        Me.tbMiscValues_.UseVisualStyleBackColor = True
        '
        'ucCaseInfoTabs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tabCaseInfo_)
        Me.Name = "ucCaseInfoTabs"
        Me.Size = New System.Drawing.Size(717, 451)
        Me.tabCaseInfo_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabCaseInfo_ As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneralInfo_ As System.Windows.Forms.TabPage
    Friend WithEvents tabPlaintiffInfo_ As System.Windows.Forms.TabPage
    Friend WithEvents tabDefendantInfo_ As System.Windows.Forms.TabPage
    Friend WithEvents tabChildrenInfo_ As System.Windows.Forms.TabPage
    Friend WithEvents tabCourtInfo_ As System.Windows.Forms.TabPage
    Friend WithEvents tabAttorneyInfo_ As System.Windows.Forms.TabPage
    Friend WithEvents tabOppAttorney_ As System.Windows.Forms.TabPage
    Friend WithEvents tbMiscParties_ As System.Windows.Forms.TabPage
    Friend WithEvents tbMiscValues_ As System.Windows.Forms.TabPage
End Class
End Namespace
