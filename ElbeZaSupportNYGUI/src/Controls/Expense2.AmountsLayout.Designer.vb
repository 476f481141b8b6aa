Namespace Controls
Partial Class Expense2
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        '
        'uccRec_PoolClub_Amt
        '
        Me.uccRec_PoolClub_Amt.Location = New System.Drawing.Point(598, 269)
        Me.uccRec_PoolClub_Amt.Name = "uccRec_PoolClub_Amt"
        Me.uccRec_PoolClub_Amt.ShowCalc = True
        Me.uccRec_PoolClub_Amt.ShowHelp = True
        Me.uccRec_PoolClub_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_PoolClub_Amt.TabIndex = 39
        '
        'uccRec_DiningOut_Amt
        '
        Me.uccRec_DiningOut_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_DiningOut_Amt.Location = New System.Drawing.Point(598, 240)
        Me.uccRec_DiningOut_Amt.Name = "uccRec_DiningOut_Amt"
        Me.uccRec_DiningOut_Amt.ShowCalc = True
        Me.uccRec_DiningOut_Amt.ShowHelp = True
        Me.uccRec_DiningOut_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_DiningOut_Amt.TabIndex = 35
        '
        'uccRec_TeamSports_Amt
        '
        Me.uccRec_TeamSports_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_TeamSports_Amt.Location = New System.Drawing.Point(598, 211)
        Me.uccRec_TeamSports_Amt.Name = "uccRec_TeamSports_Amt"
        Me.uccRec_TeamSports_Amt.ShowCalc = True
        Me.uccRec_TeamSports_Amt.ShowHelp = True
        Me.uccRec_TeamSports_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_TeamSports_Amt.TabIndex = 31
        '
        'uccRec_CableTV_Amt
        '
        Me.uccRec_CableTV_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_CableTV_Amt.Location = New System.Drawing.Point(598, 183)
        Me.uccRec_CableTV_Amt.Name = "uccRec_CableTV_Amt"
        Me.uccRec_CableTV_Amt.ShowCalc = True
        Me.uccRec_CableTV_Amt.ShowHelp = True
        Me.uccRec_CableTV_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_CableTV_Amt.TabIndex = 27
        '
        'uccRec_BDayParties_Amt
        '
        Me.uccRec_BDayParties_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_BDayParties_Amt.Location = New System.Drawing.Point(598, 442)
        Me.uccRec_BDayParties_Amt.Name = "uccRec_BDayParties_Amt"
        Me.uccRec_BDayParties_Amt.ShowCalc = True
        Me.uccRec_BDayParties_Amt.ShowHelp = True
        Me.uccRec_BDayParties_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_BDayParties_Amt.TabIndex = 63
        '
        'uccRec_CDs_Amt
        '
        Me.uccRec_CDs_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_CDs_Amt.Location = New System.Drawing.Point(598, 155)
        Me.uccRec_CDs_Amt.Name = "uccRec_CDs_Amt"
        Me.uccRec_CDs_Amt.ShowCalc = True
        Me.uccRec_CDs_Amt.ShowHelp = True
        Me.uccRec_CDs_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_CDs_Amt.TabIndex = 23
        '
        'uccRec_SportsLessons_Amt
        '
        Me.uccRec_SportsLessons_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_SportsLessons_Amt.Location = New System.Drawing.Point(598, 414)
        Me.uccRec_SportsLessons_Amt.Name = "uccRec_SportsLessons_Amt"
        Me.uccRec_SportsLessons_Amt.ShowCalc = True
        Me.uccRec_SportsLessons_Amt.ShowHelp = True
        Me.uccRec_SportsLessons_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_SportsLessons_Amt.TabIndex = 59
        '
        'uccRec_VideoRentals_Amt
        '
        Me.uccRec_VideoRentals_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_VideoRentals_Amt.Location = New System.Drawing.Point(598, 127)
        Me.uccRec_VideoRentals_Amt.Name = "uccRec_VideoRentals_Amt"
        Me.uccRec_VideoRentals_Amt.ShowCalc = True
        Me.uccRec_VideoRentals_Amt.ShowHelp = True
        Me.uccRec_VideoRentals_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_VideoRentals_Amt.TabIndex = 19
        '
        'uccRec_MusicDanceLessons_Amt
        '
        Me.uccRec_MusicDanceLessons_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_MusicDanceLessons_Amt.Location = New System.Drawing.Point(598, 385)
        Me.uccRec_MusicDanceLessons_Amt.Name = "uccRec_MusicDanceLessons_Amt"
        Me.uccRec_MusicDanceLessons_Amt.ShowCalc = True
        Me.uccRec_MusicDanceLessons_Amt.ShowHelp = True
        Me.uccRec_MusicDanceLessons_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_MusicDanceLessons_Amt.TabIndex = 55
        '
        'uccRec_Theatre_Amt
        '
        Me.uccRec_Theatre_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_Theatre_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccRec_Theatre_Amt.Name = "uccRec_Theatre_Amt"
        Me.uccRec_Theatre_Amt.ShowCalc = True
        Me.uccRec_Theatre_Amt.ShowHelp = True
        Me.uccRec_Theatre_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_Theatre_Amt.TabIndex = 15
        '
        'uccRec_Hobbies_Amt
        '
        Me.uccRec_Hobbies_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_Hobbies_Amt.Location = New System.Drawing.Point(598, 356)
        Me.uccRec_Hobbies_Amt.Name = "uccRec_Hobbies_Amt"
        Me.uccRec_Hobbies_Amt.ShowCalc = True
        Me.uccRec_Hobbies_Amt.ShowHelp = True
        Me.uccRec_Hobbies_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_Hobbies_Amt.TabIndex = 51
        '
        'uccRec_Movies_Amt
        '
        Me.uccRec_Movies_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_Movies_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccRec_Movies_Amt.Name = "uccRec_Movies_Amt"
        Me.uccRec_Movies_Amt.ShowCalc = True
        Me.uccRec_Movies_Amt.ShowHelp = True
        Me.uccRec_Movies_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_Movies_Amt.TabIndex = 11
        '
        'uccRec_Vacations_Amt
        '
        Me.uccRec_Vacations_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_Vacations_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccRec_Vacations_Amt.Name = "uccRec_Vacations_Amt"
        Me.uccRec_Vacations_Amt.ShowCalc = True
        Me.uccRec_Vacations_Amt.ShowHelp = True
        Me.uccRec_Vacations_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_Vacations_Amt.TabIndex = 7
        '
        'uccRec_SummerCamp_Amt
        '
        Me.uccRec_SummerCamp_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccRec_SummerCamp_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccRec_SummerCamp_Amt.Name = "uccRec_SummerCamp_Amt"
        Me.uccRec_SummerCamp_Amt.ShowCalc = True
        Me.uccRec_SummerCamp_Amt.ShowHelp = True
        Me.uccRec_SummerCamp_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccRec_SummerCamp_Amt.TabIndex = 3
        '
        'uccEdu_Other2_Amt
        '
        Me.uccEdu_Other2_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccEdu_Other2_Amt.Location = New System.Drawing.Point(598, 304)
        Me.uccEdu_Other2_Amt.Name = "uccEdu_Other2_Amt"
        Me.uccEdu_Other2_Amt.ShowCalc = True
        Me.uccEdu_Other2_Amt.ShowHelp = True
        Me.uccEdu_Other2_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccEdu_Other2_Amt.TabIndex = 43
        '
        'uccEdu_Other1_Amt
        '
        Me.uccEdu_Other1_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccEdu_Other1_Amt.Location = New System.Drawing.Point(598, 275)
        Me.uccEdu_Other1_Amt.Name = "uccEdu_Other1_Amt"
        Me.uccEdu_Other1_Amt.ShowCalc = True
        Me.uccEdu_Other1_Amt.ShowHelp = True
        Me.uccEdu_Other1_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccEdu_Other1_Amt.TabIndex = 39
        '
        'uccEdu_Events_Amt
        '
        Me.uccEdu_Events_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccEdu_Events_Amt.Location = New System.Drawing.Point(598, 244)
        Me.uccEdu_Events_Amt.Name = "uccEdu_Events_Amt"
        Me.uccEdu_Events_Amt.ShowCalc = True
        Me.uccEdu_Events_Amt.ShowHelp = True
        Me.uccEdu_Events_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccEdu_Events_Amt.TabIndex = 35
        '
        'uccEdu_Supplies_Amt
        '
        Me.uccEdu_Supplies_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccEdu_Supplies_Amt.Location = New System.Drawing.Point(598, 185)
        Me.uccEdu_Supplies_Amt.Name = "uccEdu_Supplies_Amt"
        Me.uccEdu_Supplies_Amt.ShowCalc = True
        Me.uccEdu_Supplies_Amt.ShowHelp = True
        Me.uccEdu_Supplies_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccEdu_Supplies_Amt.TabIndex = 27
        '
        'uccEdu_Tutoring_Amt
        '
        Me.uccEdu_Tutoring_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccEdu_Tutoring_Amt.Location = New System.Drawing.Point(598, 215)
        Me.uccEdu_Tutoring_Amt.Name = "uccEdu_Tutoring_Amt"
        Me.uccEdu_Tutoring_Amt.ShowCalc = True
        Me.uccEdu_Tutoring_Amt.ShowHelp = True
        Me.uccEdu_Tutoring_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccEdu_Tutoring_Amt.TabIndex = 31
        '
        'uccEdu_Transportation_Amt
        '
        Me.uccEdu_Transportation_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccEdu_Transportation_Amt.Location = New System.Drawing.Point(598, 156)
        Me.uccEdu_Transportation_Amt.Name = "uccEdu_Transportation_Amt"
        Me.uccEdu_Transportation_Amt.ShowCalc = True
        Me.uccEdu_Transportation_Amt.ShowHelp = True
        Me.uccEdu_Transportation_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccEdu_Transportation_Amt.TabIndex = 23
        '
        'uccEdu_Religious_Amt
        '
        Me.uccEdu_Religious_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccEdu_Religious_Amt.Location = New System.Drawing.Point(598, 127)
        Me.uccEdu_Religious_Amt.Name = "uccEdu_Religious_Amt"
        Me.uccEdu_Religious_Amt.ShowCalc = True
        Me.uccEdu_Religious_Amt.ShowHelp = True
        Me.uccEdu_Religious_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccEdu_Religious_Amt.TabIndex = 19
        '
        'uccEdu_PostGraduate_Amt
        '
        Me.uccEdu_PostGraduate_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccEdu_PostGraduate_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccEdu_PostGraduate_Amt.Name = "uccEdu_PostGraduate_Amt"
        Me.uccEdu_PostGraduate_Amt.ShowCalc = True
        Me.uccEdu_PostGraduate_Amt.ShowHelp = True
        Me.uccEdu_PostGraduate_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccEdu_PostGraduate_Amt.TabIndex = 15
        '
        'uccEdu_College_Amt
        '
        Me.uccEdu_College_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccEdu_College_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccEdu_College_Amt.Name = "uccEdu_College_Amt"
        Me.uccEdu_College_Amt.ShowCalc = True
        Me.uccEdu_College_Amt.ShowHelp = True
        Me.uccEdu_College_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccEdu_College_Amt.TabIndex = 11
        '
        'uccEdu_PrimaryAndSec_Amt
        '
        Me.uccEdu_PrimaryAndSec_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccEdu_PrimaryAndSec_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccEdu_PrimaryAndSec_Amt.Name = "uccEdu_PrimaryAndSec_Amt"
        Me.uccEdu_PrimaryAndSec_Amt.ShowCalc = True
        Me.uccEdu_PrimaryAndSec_Amt.ShowHelp = True
        Me.uccEdu_PrimaryAndSec_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccEdu_PrimaryAndSec_Amt.TabIndex = 7
        '
        'uccEdu_PreSchool_Amt
        '
        Me.uccEdu_PreSchool_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccEdu_PreSchool_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccEdu_PreSchool_Amt.Name = "uccEdu_PreSchool_Amt"
        Me.uccEdu_PreSchool_Amt.ShowCalc = True
        Me.uccEdu_PreSchool_Amt.ShowHelp = True
        Me.uccEdu_PreSchool_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccEdu_PreSchool_Amt.TabIndex = 3
        '
        'uccVeh2_Other2_Amt
        '
        Me.uccVeh2_Other2_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh2_Other2_Amt.Location = New System.Drawing.Point(598, 243)
        Me.uccVeh2_Other2_Amt.Name = "uccVeh2_Other2_Amt"
        Me.uccVeh2_Other2_Amt.ShowCalc = True
        Me.uccVeh2_Other2_Amt.ShowHelp = True
        Me.uccVeh2_Other2_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh2_Other2_Amt.TabIndex = 35
        '
        'uccVeh2_Other1_Amt
        '
        Me.uccVeh2_Other1_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh2_Other1_Amt.Location = New System.Drawing.Point(598, 214)
        Me.uccVeh2_Other1_Amt.Name = "uccVeh2_Other1_Amt"
        Me.uccVeh2_Other1_Amt.ShowCalc = True
        Me.uccVeh2_Other1_Amt.ShowHelp = True
        Me.uccVeh2_Other1_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh2_Other1_Amt.TabIndex = 31
        '
        'uccVeh2_Insurance_Amt
        '
        Me.uccVeh2_Insurance_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh2_Insurance_Amt.Location = New System.Drawing.Point(598, 185)
        Me.uccVeh2_Insurance_Amt.Name = "uccVeh2_Insurance_Amt"
        Me.uccVeh2_Insurance_Amt.ShowCalc = True
        Me.uccVeh2_Insurance_Amt.ShowHelp = True
        Me.uccVeh2_Insurance_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh2_Insurance_Amt.TabIndex = 27
        '
        'uccVeh2_Parking_Amt
        '
        Me.uccVeh2_Parking_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh2_Parking_Amt.Location = New System.Drawing.Point(598, 156)
        Me.uccVeh2_Parking_Amt.Name = "uccVeh2_Parking_Amt"
        Me.uccVeh2_Parking_Amt.ShowCalc = True
        Me.uccVeh2_Parking_Amt.ShowHelp = True
        Me.uccVeh2_Parking_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh2_Parking_Amt.TabIndex = 23
        '
        'uccVeh2_Registration_Amt
        '
        Me.uccVeh2_Registration_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh2_Registration_Amt.Location = New System.Drawing.Point(598, 127)
        Me.uccVeh2_Registration_Amt.Name = "uccVeh2_Registration_Amt"
        Me.uccVeh2_Registration_Amt.ShowCalc = True
        Me.uccVeh2_Registration_Amt.ShowHelp = True
        Me.uccVeh2_Registration_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh2_Registration_Amt.TabIndex = 19
        '
        'uccVeh2_CarWash_Amt
        '
        Me.uccVeh2_CarWash_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh2_CarWash_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccVeh2_CarWash_Amt.Name = "uccVeh2_CarWash_Amt"
        Me.uccVeh2_CarWash_Amt.ShowCalc = True
        Me.uccVeh2_CarWash_Amt.ShowHelp = True
        Me.uccVeh2_CarWash_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh2_CarWash_Amt.TabIndex = 15
        '
        'uccVeh2_Repairs_Amt
        '
        Me.uccVeh2_Repairs_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh2_Repairs_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccVeh2_Repairs_Amt.Name = "uccVeh2_Repairs_Amt"
        Me.uccVeh2_Repairs_Amt.ShowCalc = True
        Me.uccVeh2_Repairs_Amt.ShowHelp = True
        Me.uccVeh2_Repairs_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh2_Repairs_Amt.TabIndex = 11
        '
        'uccVeh2_Gas_Amt
        '
        Me.uccVeh2_Gas_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh2_Gas_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccVeh2_Gas_Amt.Name = "uccVeh2_Gas_Amt"
        Me.uccVeh2_Gas_Amt.ShowCalc = True
        Me.uccVeh2_Gas_Amt.ShowHelp = True
        Me.uccVeh2_Gas_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh2_Gas_Amt.TabIndex = 7
        '
        'uccVeh2_Payments_Amt
        '
        Me.uccVeh2_Payments_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh2_Payments_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccVeh2_Payments_Amt.Name = "uccVeh2_Payments_Amt"
        Me.uccVeh2_Payments_Amt.ShowCalc = True
        Me.uccVeh2_Payments_Amt.ShowHelp = True
        Me.uccVeh2_Payments_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh2_Payments_Amt.TabIndex = 3
        '
        'uccVeh1_Other2_Amt
        '
        Me.uccVeh1_Other2_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh1_Other2_Amt.Location = New System.Drawing.Point(598, 243)
        Me.uccVeh1_Other2_Amt.Name = "uccVeh1_Other2_Amt"
        Me.uccVeh1_Other2_Amt.ShowCalc = True
        Me.uccVeh1_Other2_Amt.ShowHelp = True
        Me.uccVeh1_Other2_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh1_Other2_Amt.TabIndex = 35
        '
        'uccVeh1_Other1_Amt
        '
        Me.uccVeh1_Other1_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh1_Other1_Amt.Location = New System.Drawing.Point(598, 214)
        Me.uccVeh1_Other1_Amt.Name = "uccVeh1_Other1_Amt"
        Me.uccVeh1_Other1_Amt.ShowCalc = True
        Me.uccVeh1_Other1_Amt.ShowHelp = True
        Me.uccVeh1_Other1_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh1_Other1_Amt.TabIndex = 31
        '
        'uccVeh1_Insurance_Amt
        '
        Me.uccVeh1_Insurance_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh1_Insurance_Amt.Location = New System.Drawing.Point(598, 185)
        Me.uccVeh1_Insurance_Amt.Name = "uccVeh1_Insurance_Amt"
        Me.uccVeh1_Insurance_Amt.ShowCalc = True
        Me.uccVeh1_Insurance_Amt.ShowHelp = True
        Me.uccVeh1_Insurance_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh1_Insurance_Amt.TabIndex = 27
        '
        'uccVeh1_Parking_Amt
        '
        Me.uccVeh1_Parking_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh1_Parking_Amt.Location = New System.Drawing.Point(598, 156)
        Me.uccVeh1_Parking_Amt.Name = "uccVeh1_Parking_Amt"
        Me.uccVeh1_Parking_Amt.ShowCalc = True
        Me.uccVeh1_Parking_Amt.ShowHelp = True
        Me.uccVeh1_Parking_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh1_Parking_Amt.TabIndex = 23
        '
        'uccVeh1_Registration_Amt
        '
        Me.uccVeh1_Registration_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh1_Registration_Amt.Location = New System.Drawing.Point(598, 127)
        Me.uccVeh1_Registration_Amt.Name = "uccVeh1_Registration_Amt"
        Me.uccVeh1_Registration_Amt.ShowCalc = True
        Me.uccVeh1_Registration_Amt.ShowHelp = True
        Me.uccVeh1_Registration_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh1_Registration_Amt.TabIndex = 19
        '
        'uccVeh1_CarWash_Amt
        '
        Me.uccVeh1_CarWash_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh1_CarWash_Amt.Location = New System.Drawing.Point(598, 98)
        Me.uccVeh1_CarWash_Amt.Name = "uccVeh1_CarWash_Amt"
        Me.uccVeh1_CarWash_Amt.ShowCalc = True
        Me.uccVeh1_CarWash_Amt.ShowHelp = True
        Me.uccVeh1_CarWash_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh1_CarWash_Amt.TabIndex = 15
        '
        'uccVeh1_Repairs_Amt
        '
        Me.uccVeh1_Repairs_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh1_Repairs_Amt.Location = New System.Drawing.Point(598, 69)
        Me.uccVeh1_Repairs_Amt.Name = "uccVeh1_Repairs_Amt"
        Me.uccVeh1_Repairs_Amt.ShowCalc = True
        Me.uccVeh1_Repairs_Amt.ShowHelp = True
        Me.uccVeh1_Repairs_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh1_Repairs_Amt.TabIndex = 11
        '
        'uccVeh1_Gas_Amt
        '
        Me.uccVeh1_Gas_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh1_Gas_Amt.Location = New System.Drawing.Point(598, 40)
        Me.uccVeh1_Gas_Amt.Name = "uccVeh1_Gas_Amt"
        Me.uccVeh1_Gas_Amt.ShowCalc = True
        Me.uccVeh1_Gas_Amt.ShowHelp = True
        Me.uccVeh1_Gas_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh1_Gas_Amt.TabIndex = 7
        '
        'uccVeh1_Payments_Amt
        '
        Me.uccVeh1_Payments_Amt.BackColor = System.Drawing.Color.Transparent
        Me.uccVeh1_Payments_Amt.Location = New System.Drawing.Point(598, 12)
        Me.uccVeh1_Payments_Amt.Name = "uccVeh1_Payments_Amt"
        Me.uccVeh1_Payments_Amt.ShowCalc = True
        Me.uccVeh1_Payments_Amt.ShowHelp = True
        Me.uccVeh1_Payments_Amt.Size = New System.Drawing.Size(128, 27)
        Me.uccVeh1_Payments_Amt.TabIndex = 3
        '
        'Expense2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.Fin_Exp_TotalExpenses_EN)
        Me.Controls.Add(Me.uneFin_TotalExpenses)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Expense2"
        Me.Size = New System.Drawing.Size(767, 2823)
        CType(Me.uneMisc_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneRec_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.uneOther_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneIncomeTax_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.uneEdu_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uneAuto_Total, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.uneFin_TotalExpenses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
