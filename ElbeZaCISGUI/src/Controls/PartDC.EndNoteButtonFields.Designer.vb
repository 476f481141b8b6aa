Namespace Controls
Partial Class PartDC
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents DC_P_Other4_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Other3_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Other2_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Other1_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Other_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_ProfExp2_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_ProfExp1_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_ParentingTimeExp_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Savings_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_LifeIns_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_TaxReserve_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_NonChildDep_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Contrib_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Gifts_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_NewsPaper_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Alcohol_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Entertaintment_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_DayCare_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_BabySitting_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_ChildrenLessons_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_ParentEdu_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_PrivateSchool_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Vacations_EN As System.Windows.Forms.Button
    Friend WithEvents DC_P_Camps_EN As System.Windows.Forms.Button
    Friend WithEvents DC_Total_EN As System.Windows.Forms.Button
    Friend WithEvents D_FinalTotal_EN As System.Windows.Forms.Button
    Friend WithEvents DC_FinalTotal_EN As System.Windows.Forms.Button
    Friend WithEvents DB_FinalTotal_EN As System.Windows.Forms.Button

End Class
End Namespace
