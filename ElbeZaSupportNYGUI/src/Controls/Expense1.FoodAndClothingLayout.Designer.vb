Namespace Controls
Partial Class Expense1
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.uneUtil_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneUtil_Total.FormatString = "#,##0;-#,##0"
        Me.uneUtil_Total.Location = New System.Drawing.Point(629, 502)
        Me.uneUtil_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneUtil_Total.Name = "uneUtil_Total"
        Me.uneUtil_Total.Nullable = True
        Me.uneUtil_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneUtil_Total.Size = New System.Drawing.Size(80, 23)
        Me.uneUtil_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneUtil_Total.TabIndex = 13
        Me.uneUtil_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uneUtil_Total.TabStop = False
        Me.uneUtil_Total.Value = Nothing
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(440, 1098)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(131, 15)
        Me.Label36.TabIndex = 25
        Me.Label36.Text = "Laundry Monthly Total"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(440, 938)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(131, 15)
        Me.Label35.TabIndex = 20
        Me.Label35.Text = "Clothing Monthly Total"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(459, 748)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(112, 15)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "Food Monthly Total"
        '
        'uneHome_Total
        '
        Appearance50.BackColor = System.Drawing.Color.Red
        Appearance50.BackColorDisabled = System.Drawing.Color.Red
        Appearance50.FontData.BoldAsString = "False"
        Appearance50.FontData.Name = "Courier New"
        Appearance50.ForeColorDisabled = System.Drawing.Color.White
        Me.uneHome_Total.Appearance = Appearance50
        Me.uneHome_Total.BackColor = System.Drawing.Color.Red
        Me.uneHome_Total.Enabled = False
        Me.uneHome_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneHome_Total.FormatString = "#,##0;-#,##0"
        Me.uneHome_Total.Location = New System.Drawing.Point(629, 259)
        Me.uneHome_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneHome_Total.Name = "uneHome_Total"
        Me.uneHome_Total.Nullable = True
        Me.uneHome_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneHome_Total.Size = New System.Drawing.Size(80, 23)
        Me.uneHome_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneHome_Total.TabIndex = 8
        Me.uneHome_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextSection
        Me.uneHome_Total.TabStop = False
        Me.uneHome_Total.Value = Nothing
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(444, 505)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(127, 15)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Utilities Monthly Total"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(439, 262)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Housing Monthly Total"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.uccLaundry_Other2_Amt)
        Me.GroupBox5.Controls.Add(Me.uccLaundry_Other1_Amt)
        Me.GroupBox5.Controls.Add(Me.uccLaundry_DryCleaning_Amt)
        Me.GroupBox5.Controls.Add(Me.txtLaundry_Other2_Notes)
        Me.GroupBox5.Controls.Add(Me.uccLaundry_Home_Amt)
        Me.GroupBox5.Controls.Add(Me.txtLaundry_Other1_Notes)
        Me.GroupBox5.Controls.Add(Me.txtLaundry_DryCleaning_Notes)
        Me.GroupBox5.Controls.Add(Me.txtLaundry_Home_Notes)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Fin_LaundryExp_Other2_EN)
        Me.GroupBox5.Controls.Add(Me.Fin_LaundryExp_Other1_EN)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.Fin_LaundryExp_DryCleaning_EN)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.Fin_LaundryExp_Home_EN)
        Me.GroupBox5.Location = New System.Drawing.Point(5, 959)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(730, 130)
        Me.GroupBox5.TabIndex = 24
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "(e) Laundry"
        '
        'txtLaundry_Other2_Notes
        '
        Me.txtLaundry_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaundry_Other2_Notes.Location = New System.Drawing.Point(233, 99)
        Me.txtLaundry_Other2_Notes.MaxLength = 40
        Me.txtLaundry_Other2_Notes.Name = "txtLaundry_Other2_Notes"
        Me.txtLaundry_Other2_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtLaundry_Other2_Notes.TabIndex = 15
        '
        'txtLaundry_Other1_Notes
        '
        Me.txtLaundry_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaundry_Other1_Notes.Location = New System.Drawing.Point(233, 70)
        Me.txtLaundry_Other1_Notes.MaxLength = 40
        Me.txtLaundry_Other1_Notes.Name = "txtLaundry_Other1_Notes"
        Me.txtLaundry_Other1_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtLaundry_Other1_Notes.TabIndex = 10
        '
        'txtLaundry_DryCleaning_Notes
        '
        Me.txtLaundry_DryCleaning_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaundry_DryCleaning_Notes.Location = New System.Drawing.Point(233, 41)
        Me.txtLaundry_DryCleaning_Notes.MaxLength = 40
        Me.txtLaundry_DryCleaning_Notes.Name = "txtLaundry_DryCleaning_Notes"
        Me.txtLaundry_DryCleaning_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtLaundry_DryCleaning_Notes.TabIndex = 5
        '
        'txtLaundry_Home_Notes
        '
        Me.txtLaundry_Home_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaundry_Home_Notes.Location = New System.Drawing.Point(233, 14)
        Me.txtLaundry_Home_Notes.MaxLength = 40
        Me.txtLaundry_Home_Notes.Name = "txtLaundry_Home_Notes"
        Me.txtLaundry_Home_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtLaundry_Home_Notes.TabIndex = 1
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(180, 101)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(50, 15)
        Me.Label30.TabIndex = 13
        Me.Label30.Text = "Other-2"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(180, 72)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(50, 15)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Other-1"
        '
        'Fin_LaundryExp_Other2_EN
        '
        Me.Fin_LaundryExp_Other2_EN.Location = New System.Drawing.Point(568, 99)
        Me.Fin_LaundryExp_Other2_EN.Name = "Fin_LaundryExp_Other2_EN"
        Me.Fin_LaundryExp_Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_LaundryExp_Other2_EN.TabIndex = 16
        Me.Fin_LaundryExp_Other2_EN.TabStop = False
        Me.Fin_LaundryExp_Other2_EN.UseVisualStyleBackColor = True
        '
        'Fin_LaundryExp_Other1_EN
        '
        Me.Fin_LaundryExp_Other1_EN.Location = New System.Drawing.Point(568, 70)
        Me.Fin_LaundryExp_Other1_EN.Name = "Fin_LaundryExp_Other1_EN"
        Me.Fin_LaundryExp_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_LaundryExp_Other1_EN.TabIndex = 11
        Me.Fin_LaundryExp_Other1_EN.TabStop = False
        Me.Fin_LaundryExp_Other1_EN.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(153, 44)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(77, 15)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Dry cleaning"
        '
        'Fin_LaundryExp_DryCleaning_EN
        '
        Me.Fin_LaundryExp_DryCleaning_EN.Location = New System.Drawing.Point(568, 42)
        Me.Fin_LaundryExp_DryCleaning_EN.Name = "Fin_LaundryExp_DryCleaning_EN"
        Me.Fin_LaundryExp_DryCleaning_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_LaundryExp_DryCleaning_EN.TabIndex = 6
        Me.Fin_LaundryExp_DryCleaning_EN.TabStop = False
        Me.Fin_LaundryExp_DryCleaning_EN.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(128, 16)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(102, 15)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Laundry at home"
        '
        'Fin_LaundryExp_Home_EN
        '
        Me.Fin_LaundryExp_Home_EN.Location = New System.Drawing.Point(568, 14)
        Me.Fin_LaundryExp_Home_EN.Name = "Fin_LaundryExp_Home_EN"
        Me.Fin_LaundryExp_Home_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_LaundryExp_Home_EN.TabIndex = 2
        Me.Fin_LaundryExp_Home_EN.TabStop = False
        Me.Fin_LaundryExp_Home_EN.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.uccClothing_Other2_Amt)
        Me.GroupBox4.Controls.Add(Me.uccClothing_Other1_Amt)
        Me.GroupBox4.Controls.Add(Me.uccClothing_Children_Amt)
        Me.GroupBox4.Controls.Add(Me.uccClothing_Wife_Amt)
        Me.GroupBox4.Controls.Add(Me.txtClothing_Other2_Notes)
        Me.GroupBox4.Controls.Add(Me.uccClothing_Husband_Amt)
        Me.GroupBox4.Controls.Add(Me.txtClothing_Other1_Notes)
        Me.GroupBox4.Controls.Add(Me.txtClothing_Children_Notes)
        Me.GroupBox4.Controls.Add(Me.txtClothing_Wife_Notes)
        Me.GroupBox4.Controls.Add(Me.txtClothing_Husband_Notes)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Fin_ClothingExp_Other2_EN)
        Me.GroupBox4.Controls.Add(Me.Fin_ClothingExp_Other1_EN)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.Fin_ClothingExp_Children_EN)
        Me.GroupBox4.Controls.Add(Me.Fin_ClothingExp_Wife_EN)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.Fin_ClothingExp_Husband_EN)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 769)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(730, 160)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "(d) Clothing"
        '
        'txtClothing_Other2_Notes
        '
        Me.txtClothing_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClothing_Other2_Notes.Location = New System.Drawing.Point(233, 128)
        Me.txtClothing_Other2_Notes.MaxLength = 40
        Me.txtClothing_Other2_Notes.Name = "txtClothing_Other2_Notes"
        Me.txtClothing_Other2_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtClothing_Other2_Notes.TabIndex = 19
        '
        'txtClothing_Other1_Notes
        '
        Me.txtClothing_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClothing_Other1_Notes.Location = New System.Drawing.Point(233, 99)
        Me.txtClothing_Other1_Notes.MaxLength = 40
        Me.txtClothing_Other1_Notes.Name = "txtClothing_Other1_Notes"
        Me.txtClothing_Other1_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtClothing_Other1_Notes.TabIndex = 14
        '
        'txtClothing_Children_Notes
        '
        Me.txtClothing_Children_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClothing_Children_Notes.Location = New System.Drawing.Point(233, 71)
        Me.txtClothing_Children_Notes.MaxLength = 40
        Me.txtClothing_Children_Notes.Name = "txtClothing_Children_Notes"
        Me.txtClothing_Children_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtClothing_Children_Notes.TabIndex = 9
        '
        'txtClothing_Wife_Notes
        '
        Me.txtClothing_Wife_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClothing_Wife_Notes.Location = New System.Drawing.Point(233, 41)
        Me.txtClothing_Wife_Notes.MaxLength = 40
        Me.txtClothing_Wife_Notes.Name = "txtClothing_Wife_Notes"
        Me.txtClothing_Wife_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtClothing_Wife_Notes.TabIndex = 5
        '
        'txtClothing_Husband_Notes
        '
        Me.txtClothing_Husband_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClothing_Husband_Notes.Location = New System.Drawing.Point(233, 14)
        Me.txtClothing_Husband_Notes.MaxLength = 40
        Me.txtClothing_Husband_Notes.Name = "txtClothing_Husband_Notes"
        Me.txtClothing_Husband_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtClothing_Husband_Notes.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(180, 130)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 15)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "Other-2"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(180, 101)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 15)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "Other-1"
        '
        'Fin_ClothingExp_Other2_EN
        '
        Me.Fin_ClothingExp_Other2_EN.Location = New System.Drawing.Point(568, 128)
        Me.Fin_ClothingExp_Other2_EN.Name = "Fin_ClothingExp_Other2_EN"
        Me.Fin_ClothingExp_Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_ClothingExp_Other2_EN.TabIndex = 20
        Me.Fin_ClothingExp_Other2_EN.TabStop = False
        Me.Fin_ClothingExp_Other2_EN.UseVisualStyleBackColor = True
        '
        'Fin_ClothingExp_Other1_EN
        '
        Me.Fin_ClothingExp_Other1_EN.Location = New System.Drawing.Point(568, 99)
        Me.Fin_ClothingExp_Other1_EN.Name = "Fin_ClothingExp_Other1_EN"
        Me.Fin_ClothingExp_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_ClothingExp_Other1_EN.TabIndex = 15
        Me.Fin_ClothingExp_Other1_EN.TabStop = False
        Me.Fin_ClothingExp_Other1_EN.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(176, 74)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(54, 15)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "Children"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(197, 45)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(33, 15)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Wife"
        '
        'Fin_ClothingExp_Children_EN
        '
        Me.Fin_ClothingExp_Children_EN.Location = New System.Drawing.Point(568, 71)
        Me.Fin_ClothingExp_Children_EN.Name = "Fin_ClothingExp_Children_EN"
        Me.Fin_ClothingExp_Children_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_ClothingExp_Children_EN.TabIndex = 10
        Me.Fin_ClothingExp_Children_EN.TabStop = False
        Me.Fin_ClothingExp_Children_EN.UseVisualStyleBackColor = True
        '
        'Fin_ClothingExp_Wife_EN
        '
        Me.Fin_ClothingExp_Wife_EN.Location = New System.Drawing.Point(568, 42)
        Me.Fin_ClothingExp_Wife_EN.Name = "Fin_ClothingExp_Wife_EN"
        Me.Fin_ClothingExp_Wife_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_ClothingExp_Wife_EN.TabIndex = 6
        Me.Fin_ClothingExp_Wife_EN.TabStop = False
        Me.Fin_ClothingExp_Wife_EN.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(173, 17)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(57, 15)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Husband"
        '
        'Fin_ClothingExp_Husband_EN
        '
        Me.Fin_ClothingExp_Husband_EN.Location = New System.Drawing.Point(568, 14)
        Me.Fin_ClothingExp_Husband_EN.Name = "Fin_ClothingExp_Husband_EN"
        Me.Fin_ClothingExp_Husband_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_ClothingExp_Husband_EN.TabIndex = 2
        Me.Fin_ClothingExp_Husband_EN.TabStop = False
        Me.Fin_ClothingExp_Husband_EN.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.uccFood_Other2_Amt)
        Me.GroupBox3.Controls.Add(Me.uccFood_Other1_Amt)
        Me.GroupBox3.Controls.Add(Me.uccFood_HomeEnt_Amt)
        Me.GroupBox3.Controls.Add(Me.uccFood_Liquor_Amt)
        Me.GroupBox3.Controls.Add(Me.uccFood_WorkLunch_Amt)
        Me.GroupBox3.Controls.Add(Me.uccFood_SchoolLunch_Amt)
        Me.GroupBox3.Controls.Add(Me.txtFood_Other2_Notes)
        Me.GroupBox3.Controls.Add(Me.uccFood_Grocery_Amt)
        Me.GroupBox3.Controls.Add(Me.txtFood_Other1_Notes)
        Me.GroupBox3.Controls.Add(Me.txtFood_HomeEnt_Notes)
        Me.GroupBox3.Controls.Add(Me.txtFood_Liquor_Notes)
        Me.GroupBox3.Controls.Add(Me.txtFood_WorkLunch_Notes)
        Me.GroupBox3.Controls.Add(Me.txtFood_SchoolLunch_Notes)
        Me.GroupBox3.Controls.Add(Me.txtFood_Grocery_Notes)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Fin_FoodExp_Other2_EN)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Fin_FoodExp_Other1_EN)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Fin_FoodExp_HomeEnt_EN)
        Me.GroupBox3.Controls.Add(Me.Fin_FoodExp_Liquor_EN)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Fin_FoodExp_WorkLunch_EN)
        Me.GroupBox3.Controls.Add(Me.Fin_FoodExp_SchoolLunch_EN)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Fin_FoodExp_Grocery_EN)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 526)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(730, 214)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "(c) Food"
        '
        'txtFood_Other2_Notes
        '
        Me.txtFood_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFood_Other2_Notes.Location = New System.Drawing.Point(233, 185)
        Me.txtFood_Other2_Notes.MaxLength = 40
        Me.txtFood_Other2_Notes.Name = "txtFood_Other2_Notes"
        Me.txtFood_Other2_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtFood_Other2_Notes.TabIndex = 27
        '
        'txtFood_Other1_Notes
        '
        Me.txtFood_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFood_Other1_Notes.Location = New System.Drawing.Point(233, 156)
        Me.txtFood_Other1_Notes.MaxLength = 40
        Me.txtFood_Other1_Notes.Name = "txtFood_Other1_Notes"
        Me.txtFood_Other1_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtFood_Other1_Notes.TabIndex = 22
        '
        'txtFood_HomeEnt_Notes
        '
        Me.txtFood_HomeEnt_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFood_HomeEnt_Notes.Location = New System.Drawing.Point(233, 128)
        Me.txtFood_HomeEnt_Notes.MaxLength = 40
        Me.txtFood_HomeEnt_Notes.Name = "txtFood_HomeEnt_Notes"
        Me.txtFood_HomeEnt_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtFood_HomeEnt_Notes.TabIndex = 17
        '
        'txtFood_Liquor_Notes
        '
        Me.txtFood_Liquor_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFood_Liquor_Notes.Location = New System.Drawing.Point(233, 99)
        Me.txtFood_Liquor_Notes.MaxLength = 40
        Me.txtFood_Liquor_Notes.Name = "txtFood_Liquor_Notes"
        Me.txtFood_Liquor_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtFood_Liquor_Notes.TabIndex = 13
        '
        'txtFood_WorkLunch_Notes
        '
        Me.txtFood_WorkLunch_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFood_WorkLunch_Notes.Location = New System.Drawing.Point(233, 71)
        Me.txtFood_WorkLunch_Notes.MaxLength = 40
        Me.txtFood_WorkLunch_Notes.Name = "txtFood_WorkLunch_Notes"
        Me.txtFood_WorkLunch_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtFood_WorkLunch_Notes.TabIndex = 9
        '
        'txtFood_SchoolLunch_Notes
        '
        Me.txtFood_SchoolLunch_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFood_SchoolLunch_Notes.Location = New System.Drawing.Point(233, 41)
        Me.txtFood_SchoolLunch_Notes.MaxLength = 40
        Me.txtFood_SchoolLunch_Notes.Name = "txtFood_SchoolLunch_Notes"
        Me.txtFood_SchoolLunch_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtFood_SchoolLunch_Notes.TabIndex = 5
        '
        'txtFood_Grocery_Notes
        '
        Me.txtFood_Grocery_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFood_Grocery_Notes.Location = New System.Drawing.Point(233, 14)
        Me.txtFood_Grocery_Notes.MaxLength = 40
        Me.txtFood_Grocery_Notes.Name = "txtFood_Grocery_Notes"
        Me.txtFood_Grocery_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtFood_Grocery_Notes.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(180, 186)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(50, 15)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "Other-2"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(180, 157)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 15)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "Other-1"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(107, 129)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(123, 15)
        Me.Label21.TabIndex = 16
        Me.Label21.Text = "Home entertainment"
        '
        'Fin_FoodExp_Other2_EN
        '
        Me.Fin_FoodExp_Other2_EN.Location = New System.Drawing.Point(568, 185)
        Me.Fin_FoodExp_Other2_EN.Name = "Fin_FoodExp_Other2_EN"
        Me.Fin_FoodExp_Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_FoodExp_Other2_EN.TabIndex = 28
        Me.Fin_FoodExp_Other2_EN.TabStop = False
        Me.Fin_FoodExp_Other2_EN.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(143, 101)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 15)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Liquor/alcohol"
        '
        'Fin_FoodExp_Other1_EN
        '
        Me.Fin_FoodExp_Other1_EN.Location = New System.Drawing.Point(568, 156)
        Me.Fin_FoodExp_Other1_EN.Name = "Fin_FoodExp_Other1_EN"
        Me.Fin_FoodExp_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_FoodExp_Other1_EN.TabIndex = 23
        Me.Fin_FoodExp_Other1_EN.TabStop = False
        Me.Fin_FoodExp_Other1_EN.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(128, 73)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(102, 15)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "Lunches at work"
        '
        'Fin_FoodExp_HomeEnt_EN
        '
        Me.Fin_FoodExp_HomeEnt_EN.Location = New System.Drawing.Point(568, 128)
        Me.Fin_FoodExp_HomeEnt_EN.Name = "Fin_FoodExp_HomeEnt_EN"
        Me.Fin_FoodExp_HomeEnt_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_FoodExp_HomeEnt_EN.TabIndex = 18
        Me.Fin_FoodExp_HomeEnt_EN.TabStop = False
        Me.Fin_FoodExp_HomeEnt_EN.UseVisualStyleBackColor = True
        '
        'Fin_FoodExp_Liquor_EN
        '
        Me.Fin_FoodExp_Liquor_EN.Location = New System.Drawing.Point(568, 99)
        Me.Fin_FoodExp_Liquor_EN.Name = "Fin_FoodExp_Liquor_EN"
        Me.Fin_FoodExp_Liquor_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_FoodExp_Liquor_EN.TabIndex = 14
        Me.Fin_FoodExp_Liquor_EN.TabStop = False
        Me.Fin_FoodExp_Liquor_EN.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(136, 44)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(94, 15)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "School lunches"
        '
        'Fin_FoodExp_WorkLunch_EN
        '
        Me.Fin_FoodExp_WorkLunch_EN.Location = New System.Drawing.Point(568, 71)
        Me.Fin_FoodExp_WorkLunch_EN.Name = "Fin_FoodExp_WorkLunch_EN"
        Me.Fin_FoodExp_WorkLunch_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_FoodExp_WorkLunch_EN.TabIndex = 10
        Me.Fin_FoodExp_WorkLunch_EN.TabStop = False
        Me.Fin_FoodExp_WorkLunch_EN.UseVisualStyleBackColor = True
        '
        'Fin_FoodExp_SchoolLunch_EN
        '
        Me.Fin_FoodExp_SchoolLunch_EN.Location = New System.Drawing.Point(568, 42)
        Me.Fin_FoodExp_SchoolLunch_EN.Name = "Fin_FoodExp_SchoolLunch_EN"
        Me.Fin_FoodExp_SchoolLunch_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_FoodExp_SchoolLunch_EN.TabIndex = 6
        Me.Fin_FoodExp_SchoolLunch_EN.TabStop = False
        Me.Fin_FoodExp_SchoolLunch_EN.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(167, 16)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 15)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Groceries"
        '
        'Fin_FoodExp_Grocery_EN
        '
        Me.Fin_FoodExp_Grocery_EN.Location = New System.Drawing.Point(568, 14)
        Me.Fin_FoodExp_Grocery_EN.Name = "Fin_FoodExp_Grocery_EN"
        Me.Fin_FoodExp_Grocery_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_FoodExp_Grocery_EN.TabIndex = 2
        Me.Fin_FoodExp_Grocery_EN.TabStop = False
        Me.Fin_FoodExp_Grocery_EN.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(641, 40)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 32)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Monthly Amount"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uccUtil_Other2_Amt)
        Me.GroupBox1.Controls.Add(Me.uccUtil_Other1_Amt)
        Me.GroupBox1.Controls.Add(Me.uccUtil_Water_Amt)
        Me.GroupBox1.Controls.Add(Me.uccUtil_Tel_Amt)
        Me.GroupBox1.Controls.Add(Me.uccUtil_Elec_Amt)
        Me.GroupBox1.Controls.Add(Me.uccUtil_Gas_Amt)
        Me.GroupBox1.Controls.Add(Me.txtUtil_Other2_Notes)
        Me.GroupBox1.Controls.Add(Me.uccUtil_Fuel_Amt)
        Me.GroupBox1.Controls.Add(Me.txtUtil_Other1_Notes)
        Me.GroupBox1.Controls.Add(Me.txtUtil_Water_Notes)
        Me.GroupBox1.Controls.Add(Me.txtUtil_Tel_Notes)
        Me.GroupBox1.Controls.Add(Me.txtUtil_Elec_Notes)
        Me.GroupBox1.Controls.Add(Me.txtUtil_Gas_Notes)
        Me.GroupBox1.Controls.Add(Me.txtUtil_Fuel_Notes)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Fin_UtilExp_Other2_EN)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Fin_UtilExp_Other1_EN)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Fin_UtilExp_Water_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_UtilExp_Tel_EN)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Fin_UtilExp_Elec_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_UtilExp_Gas_EN)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Fin_UtilExp_Fuel_EN)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 283)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(730, 214)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "(b) Utilities"
        '
        'txtUtil_Other2_Notes
        '
        Me.txtUtil_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUtil_Other2_Notes.Location = New System.Drawing.Point(233, 185)
        Me.txtUtil_Other2_Notes.MaxLength = 40
        Me.txtUtil_Other2_Notes.Name = "txtUtil_Other2_Notes"
        Me.txtUtil_Other2_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtUtil_Other2_Notes.TabIndex = 27
        '
        'txtUtil_Other1_Notes
        '
        Me.txtUtil_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUtil_Other1_Notes.Location = New System.Drawing.Point(233, 156)
        Me.txtUtil_Other1_Notes.MaxLength = 40
        Me.txtUtil_Other1_Notes.Name = "txtUtil_Other1_Notes"
        Me.txtUtil_Other1_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtUtil_Other1_Notes.TabIndex = 22
        '
        'txtUtil_Water_Notes
        '
        Me.txtUtil_Water_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUtil_Water_Notes.Location = New System.Drawing.Point(233, 128)
        Me.txtUtil_Water_Notes.MaxLength = 40
        Me.txtUtil_Water_Notes.Name = "txtUtil_Water_Notes"
        Me.txtUtil_Water_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtUtil_Water_Notes.TabIndex = 17
        '
        'txtUtil_Tel_Notes
        '
        Me.txtUtil_Tel_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUtil_Tel_Notes.Location = New System.Drawing.Point(233, 99)
        Me.txtUtil_Tel_Notes.MaxLength = 40
        Me.txtUtil_Tel_Notes.Name = "txtUtil_Tel_Notes"
        Me.txtUtil_Tel_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtUtil_Tel_Notes.TabIndex = 13
        '
        'txtUtil_Elec_Notes
        '
        Me.txtUtil_Elec_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUtil_Elec_Notes.Location = New System.Drawing.Point(233, 71)
        Me.txtUtil_Elec_Notes.MaxLength = 40
        Me.txtUtil_Elec_Notes.Name = "txtUtil_Elec_Notes"
        Me.txtUtil_Elec_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtUtil_Elec_Notes.TabIndex = 9
        '
        'txtUtil_Gas_Notes
        '
        Me.txtUtil_Gas_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUtil_Gas_Notes.Location = New System.Drawing.Point(233, 41)
        Me.txtUtil_Gas_Notes.MaxLength = 40
        Me.txtUtil_Gas_Notes.Name = "txtUtil_Gas_Notes"
        Me.txtUtil_Gas_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtUtil_Gas_Notes.TabIndex = 5
        '
        'txtUtil_Fuel_Notes
        '
        Me.txtUtil_Fuel_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUtil_Fuel_Notes.Location = New System.Drawing.Point(233, 14)
        Me.txtUtil_Fuel_Notes.MaxLength = 40
        Me.txtUtil_Fuel_Notes.Name = "txtUtil_Fuel_Notes"
        Me.txtUtil_Fuel_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtUtil_Fuel_Notes.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(180, 187)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 15)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "Other-2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(180, 158)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 15)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Other-1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(188, 130)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 15)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Water"
        '
        'Fin_UtilExp_Other2_EN
        '
        Me.Fin_UtilExp_Other2_EN.Location = New System.Drawing.Point(568, 185)
        Me.Fin_UtilExp_Other2_EN.Name = "Fin_UtilExp_Other2_EN"
        Me.Fin_UtilExp_Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_UtilExp_Other2_EN.TabIndex = 28
        Me.Fin_UtilExp_Other2_EN.TabStop = False
        Me.Fin_UtilExp_Other2_EN.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(164, 102)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 15)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Telephone"
        '
        'Fin_UtilExp_Other1_EN
        '
        Me.Fin_UtilExp_Other1_EN.Location = New System.Drawing.Point(568, 156)
        Me.Fin_UtilExp_Other1_EN.Name = "Fin_UtilExp_Other1_EN"
        Me.Fin_UtilExp_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_UtilExp_Other1_EN.TabIndex = 23
        Me.Fin_UtilExp_Other1_EN.TabStop = False
        Me.Fin_UtilExp_Other1_EN.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(167, 74)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 15)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Electricity"
        '
        'Fin_UtilExp_Water_EN
        '
        Me.Fin_UtilExp_Water_EN.Location = New System.Drawing.Point(568, 128)
        Me.Fin_UtilExp_Water_EN.Name = "Fin_UtilExp_Water_EN"
        Me.Fin_UtilExp_Water_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_UtilExp_Water_EN.TabIndex = 18
        Me.Fin_UtilExp_Water_EN.TabStop = False
        Me.Fin_UtilExp_Water_EN.UseVisualStyleBackColor = True
        '
        'Fin_UtilExp_Tel_EN
        '
        Me.Fin_UtilExp_Tel_EN.Location = New System.Drawing.Point(568, 99)
        Me.Fin_UtilExp_Tel_EN.Name = "Fin_UtilExp_Tel_EN"
        Me.Fin_UtilExp_Tel_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_UtilExp_Tel_EN.TabIndex = 14
        Me.Fin_UtilExp_Tel_EN.TabStop = False
        Me.Fin_UtilExp_Tel_EN.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(201, 45)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Gas"
        '
        'Fin_UtilExp_Elec_EN
        '
        Me.Fin_UtilExp_Elec_EN.Location = New System.Drawing.Point(568, 71)
        Me.Fin_UtilExp_Elec_EN.Name = "Fin_UtilExp_Elec_EN"
        Me.Fin_UtilExp_Elec_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_UtilExp_Elec_EN.TabIndex = 10
        Me.Fin_UtilExp_Elec_EN.TabStop = False
        Me.Fin_UtilExp_Elec_EN.UseVisualStyleBackColor = True
        '
        'Fin_UtilExp_Gas_EN
        '
        Me.Fin_UtilExp_Gas_EN.Location = New System.Drawing.Point(568, 42)
        Me.Fin_UtilExp_Gas_EN.Name = "Fin_UtilExp_Gas_EN"
        Me.Fin_UtilExp_Gas_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_UtilExp_Gas_EN.TabIndex = 6
        Me.Fin_UtilExp_Gas_EN.TabStop = False
        Me.Fin_UtilExp_Gas_EN.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(184, 17)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Fuel oil"
        '
        'Fin_UtilExp_Fuel_EN
        '
        Me.Fin_UtilExp_Fuel_EN.Location = New System.Drawing.Point(568, 14)
        Me.Fin_UtilExp_Fuel_EN.Name = "Fin_UtilExp_Fuel_EN"
        Me.Fin_UtilExp_Fuel_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_UtilExp_Fuel_EN.TabIndex = 2
        Me.Fin_UtilExp_Fuel_EN.TabStop = False
        Me.Fin_UtilExp_Fuel_EN.UseVisualStyleBackColor = True
        '
        'Fin_LaundryExp_Total_EN
        '
        Me.Fin_LaundryExp_Total_EN.Location = New System.Drawing.Point(573, 1095)
        Me.Fin_LaundryExp_Total_EN.Name = "Fin_LaundryExp_Total_EN"
        Me.Fin_LaundryExp_Total_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_LaundryExp_Total_EN.TabIndex = 27
        Me.Fin_LaundryExp_Total_EN.TabStop = False
        Me.Fin_LaundryExp_Total_EN.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.uccHome_Other_Amt)
        Me.GroupBox2.Controls.Add(Me.uccHome_Maint_Amt)
        Me.GroupBox2.Controls.Add(Me.uccHome_Condo_Amt)
        Me.GroupBox2.Controls.Add(Me.uccHome_RETax_Amt)
        Me.GroupBox2.Controls.Add(Me.uccHome_Mort_Amt)
        Me.GroupBox2.Controls.Add(Me.uccHome_Rent_Amt)
        Me.GroupBox2.Controls.Add(Me.txtHome_Other_Notes)
        Me.GroupBox2.Controls.Add(Me.txtHome_Maint_Notes)
        Me.GroupBox2.Controls.Add(Me.txtHome_Condo_Notes)
        Me.GroupBox2.Controls.Add(Me.txtHome_RETax_Notes)
        Me.GroupBox2.Controls.Add(Me.txtHome_Mort_Notes)
        Me.GroupBox2.Controls.Add(Me.txtHome_Rent_Notes)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Fin_HomeExp_Other1_EN)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Fin_HomeExp_Maint_EN)
        Me.GroupBox2.Controls.Add(Me.Fin_HomeExp_Condo_EN)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Fin_HomeExp_RETax_EN)
        Me.GroupBox2.Controls.Add(Me.Fin_HomeExp_Mort_EN)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Fin_HomeExp_Rent_EN)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 68)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(730, 185)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "(a) Housing"
        '
        'txtHome_Other_Notes
        '
        Me.txtHome_Other_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHome_Other_Notes.Location = New System.Drawing.Point(233, 156)
        Me.txtHome_Other_Notes.MaxLength = 40
        Me.txtHome_Other_Notes.Name = "txtHome_Other_Notes"
        Me.txtHome_Other_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtHome_Other_Notes.TabIndex = 22
        '
        'txtHome_Maint_Notes
        '
        Me.txtHome_Maint_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHome_Maint_Notes.Location = New System.Drawing.Point(233, 128)
        Me.txtHome_Maint_Notes.MaxLength = 40
        Me.txtHome_Maint_Notes.Name = "txtHome_Maint_Notes"
        Me.txtHome_Maint_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtHome_Maint_Notes.TabIndex = 17
    End Sub
End Class
End Namespace
