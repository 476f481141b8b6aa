Namespace Controls
Partial Class Expense2
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim uneEdu_Total_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim uneAuto_Total_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label51.Location = New System.Drawing.Point(137, 332)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(93, 15)
        Me.Label51.TabIndex = 44
        Me.Label51.Text = "Sporting goods"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(180, 504)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(50, 15)
        Me.Label54.TabIndex = 68
        Me.Label54.Text = "Other-2"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(151, 215)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(79, 15)
        Me.Label49.TabIndex = 28
        Me.Label49.Text = "Team sports"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(160, 302)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(70, 15)
        Me.Label40.TabIndex = 40
        Me.Label40.Text = "Health club"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(134, 187)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(96, 15)
        Me.Label48.TabIndex = 24
        Me.Label48.Text = "Cable television"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(133, 446)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(97, 15)
        Me.Label52.TabIndex = 60
        Me.Label52.Text = "Birthday parties"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(180, 475)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(50, 15)
        Me.Label39.TabIndex = 64
        Me.Label39.Text = "Other-1"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(129, 159)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(101, 15)
        Me.Label47.TabIndex = 20
        Me.Label47.Text = "Tapes, CD's, etc."
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(137, 418)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(93, 15)
        Me.Label38.TabIndex = 56
        Me.Label38.Text = "Sports lessons"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(98, 273)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(132, 15)
        Me.Label41.TabIndex = 36
        Me.Label41.Text = "Country club/pool club"
        '
        'Fin_Rec_Other3_EN
        '
        Me.Fin_Rec_Other3_EN.Location = New System.Drawing.Point(568, 531)
        Me.Fin_Rec_Other3_EN.Name = "Fin_Rec_Other3_EN"
        Me.Fin_Rec_Other3_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_Other3_EN.TabIndex = 74
        Me.Fin_Rec_Other3_EN.TabStop = False
        Me.Fin_Rec_Other3_EN.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(148, 131)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(82, 15)
        Me.Label42.TabIndex = 16
        Me.Label42.Text = "Video rentals"
        '
        'Fin_Rec_SportingGoods_EN
        '
        Me.Fin_Rec_SportingGoods_EN.Location = New System.Drawing.Point(568, 329)
        Me.Fin_Rec_SportingGoods_EN.Name = "Fin_Rec_SportingGoods_EN"
        Me.Fin_Rec_SportingGoods_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_SportingGoods_EN.TabIndex = 46
        Me.Fin_Rec_SportingGoods_EN.TabStop = False
        Me.Fin_Rec_SportingGoods_EN.UseVisualStyleBackColor = True
        '
        'Fin_Rec_Other2_EN
        '
        Me.Fin_Rec_Other2_EN.Location = New System.Drawing.Point(568, 501)
        Me.Fin_Rec_Other2_EN.Name = "Fin_Rec_Other2_EN"
        Me.Fin_Rec_Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_Other2_EN.TabIndex = 70
        Me.Fin_Rec_Other2_EN.TabStop = False
        Me.Fin_Rec_Other2_EN.UseVisualStyleBackColor = True
        '
        'Fin_Rec_DiningOut_EN
        '
        Me.Fin_Rec_DiningOut_EN.Location = New System.Drawing.Point(568, 241)
        Me.Fin_Rec_DiningOut_EN.Name = "Fin_Rec_DiningOut_EN"
        Me.Fin_Rec_DiningOut_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_DiningOut_EN.TabIndex = 34
        Me.Fin_Rec_DiningOut_EN.TabStop = False
        Me.Fin_Rec_DiningOut_EN.UseVisualStyleBackColor = True
        '
        'Fin_Rec_HealthClub_EN
        '
        Me.Fin_Rec_HealthClub_EN.Location = New System.Drawing.Point(568, 299)
        Me.Fin_Rec_HealthClub_EN.Name = "Fin_Rec_HealthClub_EN"
        Me.Fin_Rec_HealthClub_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_HealthClub_EN.TabIndex = 42
        Me.Fin_Rec_HealthClub_EN.TabStop = False
        Me.Fin_Rec_HealthClub_EN.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(103, 390)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(127, 15)
        Me.Label37.TabIndex = 52
        Me.Label37.Text = "Music/dance lessons"
        '
        'Fin_Rec_TeamSports_EN
        '
        Me.Fin_Rec_TeamSports_EN.Location = New System.Drawing.Point(568, 212)
        Me.Fin_Rec_TeamSports_EN.Name = "Fin_Rec_TeamSports_EN"
        Me.Fin_Rec_TeamSports_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_TeamSports_EN.TabIndex = 30
        Me.Fin_Rec_TeamSports_EN.TabStop = False
        Me.Fin_Rec_TeamSports_EN.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(115, 103)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(115, 15)
        Me.Label43.TabIndex = 12
        Me.Label43.Text = "Theatre, ballet, etc."
        '
        'Fin_Rec_Other1_EN
        '
        Me.Fin_Rec_Other1_EN.Location = New System.Drawing.Point(568, 472)
        Me.Fin_Rec_Other1_EN.Name = "Fin_Rec_Other1_EN"
        Me.Fin_Rec_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_Other1_EN.TabIndex = 66
        Me.Fin_Rec_Other1_EN.TabStop = False
        Me.Fin_Rec_Other1_EN.UseVisualStyleBackColor = True
        '
        'Fin_Rec_CableTV_EN
        '
        Me.Fin_Rec_CableTV_EN.Location = New System.Drawing.Point(568, 184)
        Me.Fin_Rec_CableTV_EN.Name = "Fin_Rec_CableTV_EN"
        Me.Fin_Rec_CableTV_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_CableTV_EN.TabIndex = 26
        Me.Fin_Rec_CableTV_EN.TabStop = False
        Me.Fin_Rec_CableTV_EN.UseVisualStyleBackColor = True
        '
        'Fin_Rec_BDayParties_EN
        '
        Me.Fin_Rec_BDayParties_EN.Location = New System.Drawing.Point(568, 443)
        Me.Fin_Rec_BDayParties_EN.Name = "Fin_Rec_BDayParties_EN"
        Me.Fin_Rec_BDayParties_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_BDayParties_EN.TabIndex = 62
        Me.Fin_Rec_BDayParties_EN.TabStop = False
        Me.Fin_Rec_BDayParties_EN.UseVisualStyleBackColor = True
        '
        'Fin_Rec_PoolClub_EN
        '
        Me.Fin_Rec_PoolClub_EN.Location = New System.Drawing.Point(568, 270)
        Me.Fin_Rec_PoolClub_EN.Name = "Fin_Rec_PoolClub_EN"
        Me.Fin_Rec_PoolClub_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_PoolClub_EN.TabIndex = 38
        Me.Fin_Rec_PoolClub_EN.TabStop = False
        Me.Fin_Rec_PoolClub_EN.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(177, 362)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(53, 15)
        Me.Label36.TabIndex = 48
        Me.Label36.Text = "Hobbies"
        '
        'Fin_Rec_CDs_EN
        '
        Me.Fin_Rec_CDs_EN.Location = New System.Drawing.Point(568, 156)
        Me.Fin_Rec_CDs_EN.Name = "Fin_Rec_CDs_EN"
        Me.Fin_Rec_CDs_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_CDs_EN.TabIndex = 22
        Me.Fin_Rec_CDs_EN.TabStop = False
        Me.Fin_Rec_CDs_EN.UseVisualStyleBackColor = True
        '
        'Fin_Rec_SportsLessons_EN
        '
        Me.Fin_Rec_SportsLessons_EN.Location = New System.Drawing.Point(568, 415)
        Me.Fin_Rec_SportsLessons_EN.Name = "Fin_Rec_SportsLessons_EN"
        Me.Fin_Rec_SportsLessons_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_SportsLessons_EN.TabIndex = 58
        Me.Fin_Rec_SportsLessons_EN.TabStop = False
        Me.Fin_Rec_SportsLessons_EN.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(183, 75)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(47, 15)
        Me.Label44.TabIndex = 8
        Me.Label44.Text = "Movies"
        '
        'Fin_Rec_MusicDanceLessons_EN
        '
        Me.Fin_Rec_MusicDanceLessons_EN.Location = New System.Drawing.Point(568, 386)
        Me.Fin_Rec_MusicDanceLessons_EN.Name = "Fin_Rec_MusicDanceLessons_EN"
        Me.Fin_Rec_MusicDanceLessons_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_MusicDanceLessons_EN.TabIndex = 54
        Me.Fin_Rec_MusicDanceLessons_EN.TabStop = False
        Me.Fin_Rec_MusicDanceLessons_EN.UseVisualStyleBackColor = True
        '
        'Fin_Rec_VideoRentals_EN
        '
        Me.Fin_Rec_VideoRentals_EN.Location = New System.Drawing.Point(568, 128)
        Me.Fin_Rec_VideoRentals_EN.Name = "Fin_Rec_VideoRentals_EN"
        Me.Fin_Rec_VideoRentals_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_VideoRentals_EN.TabIndex = 18
        Me.Fin_Rec_VideoRentals_EN.TabStop = False
        Me.Fin_Rec_VideoRentals_EN.UseVisualStyleBackColor = True
        '
        'Fin_Rec_Theatre_EN
        '
        Me.Fin_Rec_Theatre_EN.Location = New System.Drawing.Point(568, 99)
        Me.Fin_Rec_Theatre_EN.Name = "Fin_Rec_Theatre_EN"
        Me.Fin_Rec_Theatre_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_Theatre_EN.TabIndex = 14
        Me.Fin_Rec_Theatre_EN.TabStop = False
        Me.Fin_Rec_Theatre_EN.UseVisualStyleBackColor = True
        '
        'Fin_Rec_Hobbies_EN
        '
        Me.Fin_Rec_Hobbies_EN.Location = New System.Drawing.Point(568, 358)
        Me.Fin_Rec_Hobbies_EN.Name = "Fin_Rec_Hobbies_EN"
        Me.Fin_Rec_Hobbies_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_Hobbies_EN.TabIndex = 50
        Me.Fin_Rec_Hobbies_EN.TabStop = False
        Me.Fin_Rec_Hobbies_EN.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(166, 46)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(64, 15)
        Me.Label45.TabIndex = 4
        Me.Label45.Text = "Vacations"
        '
        'Fin_Rec_Movies_EN
        '
        Me.Fin_Rec_Movies_EN.Location = New System.Drawing.Point(568, 71)
        Me.Fin_Rec_Movies_EN.Name = "Fin_Rec_Movies_EN"
        Me.Fin_Rec_Movies_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_Movies_EN.TabIndex = 10
        Me.Fin_Rec_Movies_EN.TabStop = False
        Me.Fin_Rec_Movies_EN.UseVisualStyleBackColor = True
        '
        'Fin_Rec_Vacations_EN
        '
        Me.Fin_Rec_Vacations_EN.Location = New System.Drawing.Point(568, 42)
        Me.Fin_Rec_Vacations_EN.Name = "Fin_Rec_Vacations_EN"
        Me.Fin_Rec_Vacations_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_Vacations_EN.TabIndex = 6
        Me.Fin_Rec_Vacations_EN.TabStop = False
        Me.Fin_Rec_Vacations_EN.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(139, 18)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(91, 15)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Summer camp"
        '
        'Fin_Rec_SummerCamp_EN
        '
        Me.Fin_Rec_SummerCamp_EN.Location = New System.Drawing.Point(568, 14)
        Me.Fin_Rec_SummerCamp_EN.Name = "Fin_Rec_SummerCamp_EN"
        Me.Fin_Rec_SummerCamp_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Rec_SummerCamp_EN.TabIndex = 2
        Me.Fin_Rec_SummerCamp_EN.TabStop = False
        Me.Fin_Rec_SummerCamp_EN.UseVisualStyleBackColor = True
        '
        'uneEdu_Total
        '
        uneEdu_Total_Appearance.BackColor = System.Drawing.Color.Red
        uneEdu_Total_Appearance.BackColorDisabled = System.Drawing.Color.Red
        uneEdu_Total_Appearance.FontData.BoldAsString = "False"
        uneEdu_Total_Appearance.FontData.Name = "Courier New"
        uneEdu_Total_Appearance.ForeColorDisabled = System.Drawing.Color.White
        Me.uneEdu_Total.Appearance = uneEdu_Total_Appearance
        Me.uneEdu_Total.BackColor = System.Drawing.Color.Red
        Me.uneEdu_Total.Enabled = False
        Me.uneEdu_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneEdu_Total.FormatString = "#,##0;-#,##0"
        Me.uneEdu_Total.Location = New System.Drawing.Point(629, 988)
        Me.uneEdu_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneEdu_Total.Name = "uneEdu_Total"
        Me.uneEdu_Total.Nullable = True
        Me.uneEdu_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneEdu_Total.Size = New System.Drawing.Size(80, 23)
        Me.uneEdu_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneEdu_Total.TabIndex = 12
        Me.uneEdu_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneEdu_Total.TabStop = False
        Me.uneEdu_Total.Value = Nothing
        '
        'uneAuto_Total
        '
        uneAuto_Total_Appearance.BackColor = System.Drawing.Color.Red
        uneAuto_Total_Appearance.BackColorDisabled = System.Drawing.Color.Red
        uneAuto_Total_Appearance.FontData.BoldAsString = "False"
        uneAuto_Total_Appearance.FontData.Name = "Courier New"
        uneAuto_Total_Appearance.ForeColorDisabled = System.Drawing.Color.White
        Me.uneAuto_Total.Appearance = uneAuto_Total_Appearance
        Me.uneAuto_Total.BackColor = System.Drawing.Color.Red
        Me.uneAuto_Total.Enabled = False
        Me.uneAuto_Total.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uneAuto_Total.FormatString = "#,##0;-#,##0"
        Me.uneAuto_Total.Location = New System.Drawing.Point(629, 629)
        Me.uneAuto_Total.MaskInput = "-nnn,nnn,nnn"
        Me.uneAuto_Total.Name = "uneAuto_Total"
        Me.uneAuto_Total.Nullable = True
        Me.uneAuto_Total.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uneAuto_Total.Size = New System.Drawing.Size(80, 23)
        Me.uneAuto_Total.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Left
        Me.uneAuto_Total.TabIndex = 8
        Me.uneAuto_Total.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uneAuto_Total.TabStop = False
        Me.uneAuto_Total.Value = Nothing
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(420, 991)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(151, 15)
        Me.Label35.TabIndex = 10
        Me.Label35.Text = "Educational Monthly Total"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(422, 632)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(149, 15)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Automotive Monthly Total"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(641, 43)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 32)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Monthly Amount"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.uccEdu_Other2_Amt)
        Me.GroupBox3.Controls.Add(Me.uccEdu_Other1_Amt)
        Me.GroupBox3.Controls.Add(Me.uccEdu_Events_Amt)
        Me.GroupBox3.Controls.Add(Me.uccEdu_Supplies_Amt)
        Me.GroupBox3.Controls.Add(Me.uccEdu_Tutoring_Amt)
        Me.GroupBox3.Controls.Add(Me.uccEdu_Transportation_Amt)
        Me.GroupBox3.Controls.Add(Me.uccEdu_Religious_Amt)
        Me.GroupBox3.Controls.Add(Me.uccEdu_PostGraduate_Amt)
        Me.GroupBox3.Controls.Add(Me.uccEdu_College_Amt)
        Me.GroupBox3.Controls.Add(Me.uccEdu_PrimaryAndSec_Amt)
        Me.GroupBox3.Controls.Add(Me.uccEdu_PreSchool_Amt)
        Me.GroupBox3.Controls.Add(Me.txtEdu_Events_Notes)
        Me.GroupBox3.Controls.Add(Me.txtEdu_Other2_Notes)
        Me.GroupBox3.Controls.Add(Me.txtEdu_Supplies_Notes)
        Me.GroupBox3.Controls.Add(Me.txtEdu_Tutoring_Notes)
        Me.GroupBox3.Controls.Add(Me.txtEdu_Other1_Notes)
        Me.GroupBox3.Controls.Add(Me.txtEdu_Transportation_Notes)
        Me.GroupBox3.Controls.Add(Me.txtEdu_Religious_Notes)
        Me.GroupBox3.Controls.Add(Me.txtEdu_PostGraduate_Notes)
        Me.GroupBox3.Controls.Add(Me.txtEdu_College_Notes)
        Me.GroupBox3.Controls.Add(Me.txtEdu_PrimaryAndSec_Notes)
        Me.GroupBox3.Controls.Add(Me.txtEdu_PreSchool_Notes)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Fin_Edu_Other2_EN)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Fin_Edu_Events_EN)
        Me.GroupBox3.Controls.Add(Me.Fin_Edu_Other1_EN)
        Me.GroupBox3.Controls.Add(Me.Fin_Edu_Supplies_EN)
        Me.GroupBox3.Controls.Add(Me.Fin_Edu_Tutoring_EN)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.Fin_Edu_Transportation_EN)
        Me.GroupBox3.Controls.Add(Me.Fin_Edu_Religious_EN)
        Me.GroupBox3.Controls.Add(Me.Fin_Edu_PostGraduate_EN)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Fin_Edu_College_EN)
        Me.GroupBox3.Controls.Add(Me.Fin_Edu_PrimaryAndSec_EN)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Fin_Edu_PreSchool_EN)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 650)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(730, 334)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "(k) Educational"
        '
        'txtEdu_Events_Notes
        '
        Me.txtEdu_Events_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdu_Events_Notes.Location = New System.Drawing.Point(233, 245)
        Me.txtEdu_Events_Notes.MaxLength = 40
        Me.txtEdu_Events_Notes.Name = "txtEdu_Events_Notes"
        Me.txtEdu_Events_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtEdu_Events_Notes.TabIndex = 33
        '
        'txtEdu_Other2_Notes
        '
        Me.txtEdu_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdu_Other2_Notes.Location = New System.Drawing.Point(233, 305)
        Me.txtEdu_Other2_Notes.MaxLength = 40
        Me.txtEdu_Other2_Notes.Name = "txtEdu_Other2_Notes"
        Me.txtEdu_Other2_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtEdu_Other2_Notes.TabIndex = 41
        '
        'txtEdu_Supplies_Notes
        '
        Me.txtEdu_Supplies_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdu_Supplies_Notes.Location = New System.Drawing.Point(233, 186)
        Me.txtEdu_Supplies_Notes.MaxLength = 40
        Me.txtEdu_Supplies_Notes.Name = "txtEdu_Supplies_Notes"
        Me.txtEdu_Supplies_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtEdu_Supplies_Notes.TabIndex = 25
        '
        'txtEdu_Tutoring_Notes
        '
        Me.txtEdu_Tutoring_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdu_Tutoring_Notes.Location = New System.Drawing.Point(233, 216)
        Me.txtEdu_Tutoring_Notes.MaxLength = 40
        Me.txtEdu_Tutoring_Notes.Name = "txtEdu_Tutoring_Notes"
        Me.txtEdu_Tutoring_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtEdu_Tutoring_Notes.TabIndex = 29
        '
        'txtEdu_Other1_Notes
        '
        Me.txtEdu_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdu_Other1_Notes.Location = New System.Drawing.Point(233, 276)
        Me.txtEdu_Other1_Notes.MaxLength = 40
        Me.txtEdu_Other1_Notes.Name = "txtEdu_Other1_Notes"
        Me.txtEdu_Other1_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtEdu_Other1_Notes.TabIndex = 37
        '
        'txtEdu_Transportation_Notes
        '
        Me.txtEdu_Transportation_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdu_Transportation_Notes.Location = New System.Drawing.Point(233, 157)
        Me.txtEdu_Transportation_Notes.MaxLength = 40
        Me.txtEdu_Transportation_Notes.Name = "txtEdu_Transportation_Notes"
        Me.txtEdu_Transportation_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtEdu_Transportation_Notes.TabIndex = 21
        '
        'txtEdu_Religious_Notes
        '
        Me.txtEdu_Religious_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdu_Religious_Notes.Location = New System.Drawing.Point(233, 128)
        Me.txtEdu_Religious_Notes.MaxLength = 40
        Me.txtEdu_Religious_Notes.Name = "txtEdu_Religious_Notes"
        Me.txtEdu_Religious_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtEdu_Religious_Notes.TabIndex = 17
        '
        'txtEdu_PostGraduate_Notes
        '
        Me.txtEdu_PostGraduate_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdu_PostGraduate_Notes.Location = New System.Drawing.Point(233, 99)
        Me.txtEdu_PostGraduate_Notes.MaxLength = 40
        Me.txtEdu_PostGraduate_Notes.Name = "txtEdu_PostGraduate_Notes"
        Me.txtEdu_PostGraduate_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtEdu_PostGraduate_Notes.TabIndex = 13
        '
        'txtEdu_College_Notes
        '
        Me.txtEdu_College_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdu_College_Notes.Location = New System.Drawing.Point(233, 71)
        Me.txtEdu_College_Notes.MaxLength = 40
        Me.txtEdu_College_Notes.Name = "txtEdu_College_Notes"
        Me.txtEdu_College_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtEdu_College_Notes.TabIndex = 9
        '
        'txtEdu_PrimaryAndSec_Notes
        '
        Me.txtEdu_PrimaryAndSec_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdu_PrimaryAndSec_Notes.Location = New System.Drawing.Point(233, 41)
        Me.txtEdu_PrimaryAndSec_Notes.MaxLength = 40
        Me.txtEdu_PrimaryAndSec_Notes.Name = "txtEdu_PrimaryAndSec_Notes"
        Me.txtEdu_PrimaryAndSec_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtEdu_PrimaryAndSec_Notes.TabIndex = 5
        '
        'txtEdu_PreSchool_Notes
        '
        Me.txtEdu_PreSchool_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdu_PreSchool_Notes.Location = New System.Drawing.Point(233, 14)
        Me.txtEdu_PreSchool_Notes.MaxLength = 40
        Me.txtEdu_PreSchool_Notes.Name = "txtEdu_PreSchool_Notes"
        Me.txtEdu_PreSchool_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtEdu_PreSchool_Notes.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(143, 247)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(87, 15)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "School events"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(180, 307)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 15)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "Other-2"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(95, 188)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(135, 15)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "School supplies/books"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(176, 219)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(54, 15)
        Me.Label30.TabIndex = 28
        Me.Label30.Text = "Tutoring"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(180, 278)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 15)
        Me.Label24.TabIndex = 36
        Me.Label24.Text = "Other-1"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(100, 160)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(130, 15)
        Me.Label25.TabIndex = 20
        Me.Label25.Text = "School transportation"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(107, 130)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(123, 15)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "Religious instruction"
        '
        'Fin_Edu_Other2_EN
        '
        Me.Fin_Edu_Other2_EN.Location = New System.Drawing.Point(568, 305)
        Me.Fin_Edu_Other2_EN.Name = "Fin_Edu_Other2_EN"
        Me.Fin_Edu_Other2_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Edu_Other2_EN.TabIndex = 42
        Me.Fin_Edu_Other2_EN.TabStop = False
        Me.Fin_Edu_Other2_EN.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(142, 102)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 15)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "Post-graduate"
        '
        'Fin_Edu_Events_EN
        '
        Me.Fin_Edu_Events_EN.Location = New System.Drawing.Point(568, 245)
        Me.Fin_Edu_Events_EN.Name = "Fin_Edu_Events_EN"
        Me.Fin_Edu_Events_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Edu_Events_EN.TabIndex = 34
        Me.Fin_Edu_Events_EN.TabStop = False
        Me.Fin_Edu_Events_EN.UseVisualStyleBackColor = True
        '
        'Fin_Edu_Other1_EN
        '
        Me.Fin_Edu_Other1_EN.Location = New System.Drawing.Point(568, 276)
        Me.Fin_Edu_Other1_EN.Name = "Fin_Edu_Other1_EN"
        Me.Fin_Edu_Other1_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Edu_Other1_EN.TabIndex = 38
        Me.Fin_Edu_Other1_EN.TabStop = False
        Me.Fin_Edu_Other1_EN.UseVisualStyleBackColor = True
        '
        'Fin_Edu_Supplies_EN
        '
        Me.Fin_Edu_Supplies_EN.Location = New System.Drawing.Point(568, 186)
        Me.Fin_Edu_Supplies_EN.Name = "Fin_Edu_Supplies_EN"
        Me.Fin_Edu_Supplies_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Edu_Supplies_EN.TabIndex = 26
        Me.Fin_Edu_Supplies_EN.TabStop = False
        Me.Fin_Edu_Supplies_EN.UseVisualStyleBackColor = True
        '
        'Fin_Edu_Tutoring_EN
        '
        Me.Fin_Edu_Tutoring_EN.Location = New System.Drawing.Point(568, 216)
        Me.Fin_Edu_Tutoring_EN.Name = "Fin_Edu_Tutoring_EN"
        Me.Fin_Edu_Tutoring_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Edu_Tutoring_EN.TabIndex = 30
        Me.Fin_Edu_Tutoring_EN.TabStop = False
        Me.Fin_Edu_Tutoring_EN.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(181, 74)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(49, 15)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "College"
        '
        'Fin_Edu_Transportation_EN
        '
        Me.Fin_Edu_Transportation_EN.Location = New System.Drawing.Point(568, 157)
        Me.Fin_Edu_Transportation_EN.Name = "Fin_Edu_Transportation_EN"
        Me.Fin_Edu_Transportation_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Edu_Transportation_EN.TabIndex = 22
        Me.Fin_Edu_Transportation_EN.TabStop = False
        Me.Fin_Edu_Transportation_EN.UseVisualStyleBackColor = True
        '
        'Fin_Edu_Religious_EN
        '
        Me.Fin_Edu_Religious_EN.Location = New System.Drawing.Point(568, 128)
        Me.Fin_Edu_Religious_EN.Name = "Fin_Edu_Religious_EN"
        Me.Fin_Edu_Religious_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Edu_Religious_EN.TabIndex = 18
        Me.Fin_Edu_Religious_EN.TabStop = False
        Me.Fin_Edu_Religious_EN.UseVisualStyleBackColor = True
        '
        'Fin_Edu_PostGraduate_EN
        '
        Me.Fin_Edu_PostGraduate_EN.Location = New System.Drawing.Point(568, 99)
        Me.Fin_Edu_PostGraduate_EN.Name = "Fin_Edu_PostGraduate_EN"
        Me.Fin_Edu_PostGraduate_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Edu_PostGraduate_EN.TabIndex = 14
        Me.Fin_Edu_PostGraduate_EN.TabStop = False
        Me.Fin_Edu_PostGraduate_EN.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(91, 45)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(139, 15)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Primary and secondary"
        '
        'Fin_Edu_College_EN
        '
        Me.Fin_Edu_College_EN.Location = New System.Drawing.Point(568, 71)
        Me.Fin_Edu_College_EN.Name = "Fin_Edu_College_EN"
        Me.Fin_Edu_College_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Edu_College_EN.TabIndex = 10
        Me.Fin_Edu_College_EN.TabStop = False
        Me.Fin_Edu_College_EN.UseVisualStyleBackColor = True
        '
        'Fin_Edu_PrimaryAndSec_EN
        '
        Me.Fin_Edu_PrimaryAndSec_EN.Location = New System.Drawing.Point(568, 42)
        Me.Fin_Edu_PrimaryAndSec_EN.Name = "Fin_Edu_PrimaryAndSec_EN"
        Me.Fin_Edu_PrimaryAndSec_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Edu_PrimaryAndSec_EN.TabIndex = 6
        Me.Fin_Edu_PrimaryAndSec_EN.TabStop = False
        Me.Fin_Edu_PrimaryAndSec_EN.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(90, 17)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(140, 15)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Nursery and pre-school"
        '
        'Fin_Edu_PreSchool_EN
        '
        Me.Fin_Edu_PreSchool_EN.Location = New System.Drawing.Point(568, 14)
        Me.Fin_Edu_PreSchool_EN.Name = "Fin_Edu_PreSchool_EN"
        Me.Fin_Edu_PreSchool_EN.Size = New System.Drawing.Size(20, 21)
        Me.Fin_Edu_PreSchool_EN.TabIndex = 2
        Me.Fin_Edu_PreSchool_EN.TabStop = False
        Me.Fin_Edu_PreSchool_EN.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uccVeh2_Other2_Amt)
        Me.GroupBox1.Controls.Add(Me.uccVeh2_Other1_Amt)
        Me.GroupBox1.Controls.Add(Me.uccVeh2_Insurance_Amt)
        Me.GroupBox1.Controls.Add(Me.uccVeh2_Parking_Amt)
        Me.GroupBox1.Controls.Add(Me.uccVeh2_Registration_Amt)
        Me.GroupBox1.Controls.Add(Me.uccVeh2_CarWash_Amt)
        Me.GroupBox1.Controls.Add(Me.uccVeh2_Repairs_Amt)
        Me.GroupBox1.Controls.Add(Me.uccVeh2_Gas_Amt)
        Me.GroupBox1.Controls.Add(Me.uccVeh2_Payments_Amt)
        Me.GroupBox1.Controls.Add(Me.txtVeh2_Other2_Notes)
        Me.GroupBox1.Controls.Add(Me.txtVeh2_Insurance_Notes)
        Me.GroupBox1.Controls.Add(Me.txtVeh2_Other1_Notes)
        Me.GroupBox1.Controls.Add(Me.txtVeh2_Parking_Notes)
        Me.GroupBox1.Controls.Add(Me.txtVeh2_Registration_Notes)
        Me.GroupBox1.Controls.Add(Me.txtVeh2_CarWash_Notes)
        Me.GroupBox1.Controls.Add(Me.txtVeh2_Repairs_Notes)
        Me.GroupBox1.Controls.Add(Me.txtVeh2_Gas_Notes)
        Me.GroupBox1.Controls.Add(Me.txtVeh2_Payments_Notes)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Fin_VehExp2_Other2_EN)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Fin_VehExp2_Other1_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_VehExp2_Insurance_EN)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Fin_VehExp2_Parking_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_VehExp2_Registration_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_VehExp2_CarWash_EN)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Fin_VehExp2_Repairs_EN)
        Me.GroupBox1.Controls.Add(Me.Fin_VehExp2_Gas_EN)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.btnVeh2_Details)
        Me.GroupBox1.Controls.Add(Me.Fin_VehExp2_Payments_EN)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 349)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(730, 274)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "(j) Vehicle #2"
        '
        'txtVeh2_Other2_Notes
        '
        Me.txtVeh2_Other2_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVeh2_Other2_Notes.Location = New System.Drawing.Point(233, 244)
        Me.txtVeh2_Other2_Notes.MaxLength = 40
        Me.txtVeh2_Other2_Notes.Name = "txtVeh2_Other2_Notes"
        Me.txtVeh2_Other2_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtVeh2_Other2_Notes.TabIndex = 33
        '
        'txtVeh2_Insurance_Notes
        '
        Me.txtVeh2_Insurance_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVeh2_Insurance_Notes.Location = New System.Drawing.Point(233, 186)
        Me.txtVeh2_Insurance_Notes.MaxLength = 40
        Me.txtVeh2_Insurance_Notes.Name = "txtVeh2_Insurance_Notes"
        Me.txtVeh2_Insurance_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtVeh2_Insurance_Notes.TabIndex = 25
        '
        'txtVeh2_Other1_Notes
        '
        Me.txtVeh2_Other1_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVeh2_Other1_Notes.Location = New System.Drawing.Point(233, 215)
        Me.txtVeh2_Other1_Notes.MaxLength = 40
        Me.txtVeh2_Other1_Notes.Name = "txtVeh2_Other1_Notes"
        Me.txtVeh2_Other1_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtVeh2_Other1_Notes.TabIndex = 29
        '
        'txtVeh2_Parking_Notes
        '
        Me.txtVeh2_Parking_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVeh2_Parking_Notes.Location = New System.Drawing.Point(233, 157)
        Me.txtVeh2_Parking_Notes.MaxLength = 40
        Me.txtVeh2_Parking_Notes.Name = "txtVeh2_Parking_Notes"
        Me.txtVeh2_Parking_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtVeh2_Parking_Notes.TabIndex = 21
        '
        'txtVeh2_Registration_Notes
        '
        Me.txtVeh2_Registration_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVeh2_Registration_Notes.Location = New System.Drawing.Point(233, 128)
        Me.txtVeh2_Registration_Notes.MaxLength = 40
        Me.txtVeh2_Registration_Notes.Name = "txtVeh2_Registration_Notes"
        Me.txtVeh2_Registration_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtVeh2_Registration_Notes.TabIndex = 17
        '
        'txtVeh2_CarWash_Notes
        '
        Me.txtVeh2_CarWash_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVeh2_CarWash_Notes.Location = New System.Drawing.Point(233, 99)
        Me.txtVeh2_CarWash_Notes.MaxLength = 40
        Me.txtVeh2_CarWash_Notes.Name = "txtVeh2_CarWash_Notes"
        Me.txtVeh2_CarWash_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtVeh2_CarWash_Notes.TabIndex = 13
        '
        'txtVeh2_Repairs_Notes
        '
        Me.txtVeh2_Repairs_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVeh2_Repairs_Notes.Location = New System.Drawing.Point(233, 71)
        Me.txtVeh2_Repairs_Notes.MaxLength = 40
        Me.txtVeh2_Repairs_Notes.Name = "txtVeh2_Repairs_Notes"
        Me.txtVeh2_Repairs_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtVeh2_Repairs_Notes.TabIndex = 9
        '
        'txtVeh2_Gas_Notes
        '
        Me.txtVeh2_Gas_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVeh2_Gas_Notes.Location = New System.Drawing.Point(233, 41)
        Me.txtVeh2_Gas_Notes.MaxLength = 40
        Me.txtVeh2_Gas_Notes.Name = "txtVeh2_Gas_Notes"
        Me.txtVeh2_Gas_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtVeh2_Gas_Notes.TabIndex = 5
        '
        'txtVeh2_Payments_Notes
        '
        Me.txtVeh2_Payments_Notes.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVeh2_Payments_Notes.Location = New System.Drawing.Point(233, 14)
        Me.txtVeh2_Payments_Notes.MaxLength = 40
        Me.txtVeh2_Payments_Notes.Name = "txtVeh2_Payments_Notes"
        Me.txtVeh2_Payments_Notes.Size = New System.Drawing.Size(329, 21)
        Me.txtVeh2_Payments_Notes.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(180, 246)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 15)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Other-2"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(166, 188)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 15)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Insurance"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(180, 217)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 15)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Other-1"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(128, 160)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(102, 15)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Parking and tolls"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(86, 130)
    End Sub

End Class
End Namespace
