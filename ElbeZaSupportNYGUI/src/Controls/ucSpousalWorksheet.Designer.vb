Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSpousalWorksheet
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
        Me.tabCtlWorkSheet_ = New System.Windows.Forms.TabControl
        Me.tabCaseInfo_ = New System.Windows.Forms.TabPage
        Me.tabIncome_ = New System.Windows.Forms.TabPage
        Me.tabDeductions_ = New System.Windows.Forms.TabPage
        Me.tabSpousalWksheet_ = New System.Windows.Forms.TabPage
        Me.tabChildrenWksheet_ = New System.Windows.Forms.TabPage
        Me.tabCtlWorkSheet_.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabCtlWorkSheet_
        '
        Me.tabCtlWorkSheet_.Controls.Add(Me.tabCaseInfo_)
        Me.tabCtlWorkSheet_.Controls.Add(Me.tabIncome_)
        Me.tabCtlWorkSheet_.Controls.Add(Me.tabDeductions_)
        Me.tabCtlWorkSheet_.Controls.Add(Me.tabChildrenWksheet_)
        Me.tabCtlWorkSheet_.Controls.Add(Me.tabSpousalWksheet_)
        Me.tabCtlWorkSheet_.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabCtlWorkSheet_.Location = New System.Drawing.Point(0, 0)
        Me.tabCtlWorkSheet_.Name = "tabCtlWorkSheet_"
        Me.tabCtlWorkSheet_.SelectedIndex = 0
        Me.tabCtlWorkSheet_.Size = New System.Drawing.Size(447, 240)
        Me.tabCtlWorkSheet_.TabIndex = 4
        Me.tabCtlWorkSheet_.TabStop = False
        '
        'tabCaseInfo_
        '
        Me.tabCaseInfo_.Location = New System.Drawing.Point(4, 22)
        Me.tabCaseInfo_.Name = "tabCaseInfo_"
        Me.tabCaseInfo_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCaseInfo_.Size = New System.Drawing.Size(439, 214)
        Me.tabCaseInfo_.TabIndex = 0
        Me.tabCaseInfo_.Text = "Basic Info"
        Me.tabCaseInfo_.UseVisualStyleBackColor = True
        '
        'tabIncome_
        '
        Me.tabIncome_.Location = New System.Drawing.Point(4, 22)
        Me.tabIncome_.Name = "tabIncome_"
        Me.tabIncome_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabIncome_.Size = New System.Drawing.Size(439, 214)
        Me.tabIncome_.TabIndex = 1
        Me.tabIncome_.Text = "Income"
        Me.tabIncome_.UseVisualStyleBackColor = True
        '
        'tabDeductions_
        '
        Me.tabDeductions_.Location = New System.Drawing.Point(4, 22)
        Me.tabDeductions_.Name = "tabDeductions_"
        Me.tabDeductions_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDeductions_.Size = New System.Drawing.Size(439, 214)
        Me.tabDeductions_.TabIndex = 4
        Me.tabDeductions_.Text = "Deductions"
        Me.tabDeductions_.UseVisualStyleBackColor = True
        '
        'tabSpousalWksheet_
        '
        Me.tabSpousalWksheet_.Location = New System.Drawing.Point(4, 22)
        Me.tabSpousalWksheet_.Name = "tabSpousalWksheet_"
        Me.tabSpousalWksheet_.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSpousalWksheet_.Size = New System.Drawing.Size(439, 214)
        Me.tabSpousalWksheet_.TabIndex = 3
        Me.tabSpousalWksheet_.Text = "Spousal Support"
        Me.tabSpousalWksheet_.UseVisualStyleBackColor = True
        '
        'tabChildrenWksheet_
        '
        Me.tabChildrenWksheet_.Location = New System.Drawing.Point(4, 22)
        Me.tabChildrenWksheet_.Name = "tabChildrenWksheet_"
        Me.tabChildrenWksheet_.Size = New System.Drawing.Size(439, 214)
        Me.tabChildrenWksheet_.TabIndex = 5
        Me.tabChildrenWksheet_.Text = "Child Support"
        Me.tabChildrenWksheet_.UseVisualStyleBackColor = True
        '
        'ucSpousalWorksheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tabCtlWorkSheet_)
        Me.Name = "ucSpousalWorksheet"
        Me.Size = New System.Drawing.Size(447, 240)
        Me.tabCtlWorkSheet_.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabCtlWorkSheet_ As System.Windows.Forms.TabControl
    Friend WithEvents tabCaseInfo_ As System.Windows.Forms.TabPage
    Friend WithEvents tabIncome_ As System.Windows.Forms.TabPage
    Friend WithEvents tabSpousalWksheet_ As System.Windows.Forms.TabPage
    Friend WithEvents tabDeductions_ As System.Windows.Forms.TabPage
    Friend WithEvents tabChildrenWksheet_ As System.Windows.Forms.TabPage

End Class
End Namespace
