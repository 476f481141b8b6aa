Namespace Controls
Partial Class Expense2
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents txtVeh1_Parking_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Fin_VehExp1_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_VehExp1_Insurance_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_VehExp1_Parking_EN As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents uccEdu_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccEdu_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccEdu_Supplies_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccEdu_Transportation_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccEdu_Religious_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccEdu_PostGraduate_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccEdu_College_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccEdu_PrimaryAndSec_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccEdu_PreSchool_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtEdu_Other2_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtEdu_Supplies_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtEdu_Other1_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtEdu_Transportation_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtEdu_Religious_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtEdu_PostGraduate_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtEdu_College_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtEdu_PrimaryAndSec_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtEdu_PreSchool_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Fin_Edu_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Fin_Edu_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Edu_Supplies_EN As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Fin_Edu_Transportation_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Edu_Religious_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Edu_PostGraduate_EN As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Fin_Edu_College_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Edu_PrimaryAndSec_EN As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Fin_Edu_PreSchool_EN As System.Windows.Forms.Button
    Friend WithEvents uccEdu_Events_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccEdu_Tutoring_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents txtEdu_Events_Notes As System.Windows.Forms.TextBox
    Friend WithEvents txtEdu_Tutoring_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Fin_Edu_Events_EN As System.Windows.Forms.Button
    Friend WithEvents Fin_Edu_Tutoring_EN As System.Windows.Forms.Button
    Friend WithEvents uccRec_Other3_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_Other2_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_Other1_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_BDayParties_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_SportsLessons_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_MusicDanceLessons_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
    Friend WithEvents uccRec_Hobbies_Amt As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount
End Class
End Namespace
