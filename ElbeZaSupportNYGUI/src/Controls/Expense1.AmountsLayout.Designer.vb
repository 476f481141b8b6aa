Imports System.ComponentModel

Namespace Controls
Partial Public Class Expense1
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'uccFood_Liquor_Amt
        '
        Me.uccFood_Liquor_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccFood_Liquor_Amt.Name = "uccFood_Liquor_Amt"
        Me.uccFood_Liquor_Amt.ShowCalc = True
        Me.uccFood_Liquor_Amt.ShowHelp = True
        Me.uccFood_Liquor_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccFood_Liquor_Amt.TabIndex = 15
        '
        'uccFood_WorkLunch_Amt
        '
        Me.uccFood_WorkLunch_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccFood_WorkLunch_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccFood_WorkLunch_Amt.Name = "uccFood_WorkLunch_Amt"
        Me.uccFood_WorkLunch_Amt.ShowCalc = True
        Me.uccFood_WorkLunch_Amt.ShowHelp = True
        Me.uccFood_WorkLunch_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccFood_WorkLunch_Amt.TabIndex = 11
        '
        'uccFood_SchoolLunch_Amt
        '
        Me.uccFood_SchoolLunch_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccFood_SchoolLunch_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccFood_SchoolLunch_Amt.Name = "uccFood_SchoolLunch_Amt"
        Me.uccFood_SchoolLunch_Amt.ShowCalc = True
        Me.uccFood_SchoolLunch_Amt.ShowHelp = True
        Me.uccFood_SchoolLunch_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccFood_SchoolLunch_Amt.TabIndex = 7
        '
        'uccFood_Grocery_Amt
        '
        Me.uccFood_Grocery_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccFood_Grocery_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccFood_Grocery_Amt.Name = "uccFood_Grocery_Amt"
        Me.uccFood_Grocery_Amt.ShowCalc = True
        Me.uccFood_Grocery_Amt.ShowHelp = True
        Me.uccFood_Grocery_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccFood_Grocery_Amt.TabIndex = 3
        '
        'uccUtil_Other2_Amt
        '
        Me.uccUtil_Other2_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUtil_Other2_Amt.Location = New System.Drawing.Point(598, 184)
        Me.uccUtil_Other2_Amt.Name = "uccUtil_Other2_Amt"
        Me.uccUtil_Other2_Amt.ShowCalc = True
        Me.uccUtil_Other2_Amt.ShowHelp = True
        Me.uccUtil_Other2_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUtil_Other2_Amt.TabIndex = 29
        '
        'uccUtil_Other1_Amt
        '
        Me.uccUtil_Other1_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUtil_Other1_Amt.Location = New System.Drawing.Point(598, 155)
        Me.uccUtil_Other1_Amt.Name = "uccUtil_Other1_Amt"
        Me.uccUtil_Other1_Amt.ShowCalc = True
        Me.uccUtil_Other1_Amt.ShowHelp = True
        Me.uccUtil_Other1_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUtil_Other1_Amt.TabIndex = 24
        '
        'uccUtil_Water_Amt
        '
        Me.uccUtil_Water_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUtil_Water_Amt.Location = New System.Drawing.Point(598, 127)
        Me.uccUtil_Water_Amt.Name = "uccUtil_Water_Amt"
        Me.uccUtil_Water_Amt.ShowCalc = True
        Me.uccUtil_Water_Amt.ShowHelp = True
        Me.uccUtil_Water_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUtil_Water_Amt.TabIndex = 19
        '
        'uccUtil_Tel_Amt
        '
        Me.uccUtil_Tel_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUtil_Tel_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccUtil_Tel_Amt.Name = "uccUtil_Tel_Amt"
        Me.uccUtil_Tel_Amt.ShowCalc = True
        Me.uccUtil_Tel_Amt.ShowHelp = True
        Me.uccUtil_Tel_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUtil_Tel_Amt.TabIndex = 15
        '
        'uccUtil_Elec_Amt
        '
        Me.uccUtil_Elec_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUtil_Elec_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccUtil_Elec_Amt.Name = "uccUtil_Elec_Amt"
        Me.uccUtil_Elec_Amt.ShowCalc = True
        Me.uccUtil_Elec_Amt.ShowHelp = True
        Me.uccUtil_Elec_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUtil_Elec_Amt.TabIndex = 11
        '
        'uccUtil_Gas_Amt
        '
        Me.uccUtil_Gas_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUtil_Gas_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccUtil_Gas_Amt.Name = "uccUtil_Gas_Amt"
        Me.uccUtil_Gas_Amt.ShowCalc = True
        Me.uccUtil_Gas_Amt.ShowHelp = True
        Me.uccUtil_Gas_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUtil_Gas_Amt.TabIndex = 7
        '
        'uccUtil_Fuel_Amt
        '
        Me.uccUtil_Fuel_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccUtil_Fuel_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccUtil_Fuel_Amt.Name = "uccUtil_Fuel_Amt"
        Me.uccUtil_Fuel_Amt.ShowCalc = True
        Me.uccUtil_Fuel_Amt.ShowHelp = True
        Me.uccUtil_Fuel_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccUtil_Fuel_Amt.TabIndex = 3
        '
        'uccHome_Other_Amt
        '
        Me.uccHome_Other_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccHome_Other_Amt.Location = New System.Drawing.Point(598, 155)
        Me.uccHome_Other_Amt.Name = "uccHome_Other_Amt"
        Me.uccHome_Other_Amt.ShowCalc = True
        Me.uccHome_Other_Amt.ShowHelp = True
        Me.uccHome_Other_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccHome_Other_Amt.TabIndex = 24
        '
        'uccHome_Maint_Amt
        '
        Me.uccHome_Maint_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccHome_Maint_Amt.Location = New System.Drawing.Point(598, 127)
        Me.uccHome_Maint_Amt.Name = "uccHome_Maint_Amt"
        Me.uccHome_Maint_Amt.ShowCalc = True
        Me.uccHome_Maint_Amt.ShowHelp = True
        Me.uccHome_Maint_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccHome_Maint_Amt.TabIndex = 19
        '
        'uccHome_Condo_Amt
        '
        Me.uccHome_Condo_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccHome_Condo_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccHome_Condo_Amt.Name = "uccHome_Condo_Amt"
        Me.uccHome_Condo_Amt.ShowCalc = True
        Me.uccHome_Condo_Amt.ShowHelp = True
        Me.uccHome_Condo_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccHome_Condo_Amt.TabIndex = 15
        '
        'uccHome_RETax_Amt
        '
        Me.uccHome_RETax_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccHome_RETax_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccHome_RETax_Amt.Name = "uccHome_RETax_Amt"
        Me.uccHome_RETax_Amt.ShowCalc = True
        Me.uccHome_RETax_Amt.ShowHelp = True
        Me.uccHome_RETax_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccHome_RETax_Amt.TabIndex = 11
        '
        'uccHome_Mort_Amt
        '
        Me.uccHome_Mort_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccHome_Mort_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccHome_Mort_Amt.Name = "uccHome_Mort_Amt"
        Me.uccHome_Mort_Amt.ShowCalc = True
        Me.uccHome_Mort_Amt.ShowHelp = True
        Me.uccHome_Mort_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccHome_Mort_Amt.TabIndex = 7
        '
        'uccHome_Rent_Amt
        '
        Me.uccHome_Rent_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccHome_Rent_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccHome_Rent_Amt.Name = "uccHome_Rent_Amt"
        Me.uccHome_Rent_Amt.ShowCalc = True
        Me.uccHome_Rent_Amt.ShowHelp = True
        Me.uccHome_Rent_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccHome_Rent_Amt.TabIndex = 3
        '
        'Expense1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.pnlMain)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Expense1"
        Me.Size = New System.Drawing.Size(780, 2408)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.uneHelp_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneMaint_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneUnReimb_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneIns_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.uneLaundry_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneClothing_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneFood_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneUtil_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneHome_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
