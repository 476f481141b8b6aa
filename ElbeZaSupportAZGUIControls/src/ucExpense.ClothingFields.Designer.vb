Partial Class ucExpense
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents grpClothingExpenses As System.Windows.Forms.GroupBox
    Private WithEvents uneCE_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents CETotal_EN As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CELaundAndDryClen_EN As System.Windows.Forms.Button
    Friend WithEvents CEWorkClothis_EN As System.Windows.Forms.Button
    Friend WithEvents CEChothingForKids_EN As System.Windows.Forms.Button
    Friend WithEvents CEClothingForYou_EN As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents grpTransportationExpenses As System.Windows.Forms.GroupBox
    Private WithEvents uneAE_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents txtAE_Other As System.Windows.Forms.TextBox
    Friend WithEvents AETotal_EN As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents AEOther_EN As System.Windows.Forms.Button
    Friend WithEvents AEFareParking_EN As System.Windows.Forms.Button
    Friend WithEvents AEGas_EN As System.Windows.Forms.Button
    Friend WithEvents AECarPayment_EN As System.Windows.Forms.Button
    Friend WithEvents AERepair_EN As System.Windows.Forms.Button
    Friend WithEvents AEIns_EN As System.Windows.Forms.Button
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtAE_Car3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAE_Car2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAE_Car1 As System.Windows.Forms.TextBox
    Friend WithEvents grpMisc As System.Windows.Forms.GroupBox
    Private WithEvents uneME_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents METotal_EN As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents MENewsPaper_EN As System.Windows.Forms.Button
    Friend WithEvents MEChrchContribution_EN As System.Windows.Forms.Button
    Friend WithEvents MEExtraCurActivities_EN As System.Windows.Forms.Button
    Friend WithEvents MESchoolSup_EN As System.Windows.Forms.Button
    Friend WithEvents MESchoolActivitiesFee_EN As System.Windows.Forms.Button
    Friend WithEvents MESchoolTution_EN As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents MEUnionDues_EN As System.Windows.Forms.Button
    Friend WithEvents MEAlochol_EN As System.Windows.Forms.Button
    Friend WithEvents MEOther4_EN As System.Windows.Forms.Button
    Friend WithEvents MEChildrenAllowance_EN As System.Windows.Forms.Button
    Friend WithEvents MECigrate_EN As System.Windows.Forms.Button
    Friend WithEvents MEOther3_EN As System.Windows.Forms.Button
    Friend WithEvents MEEntertment_EN As System.Windows.Forms.Button

#End Region

End Class
