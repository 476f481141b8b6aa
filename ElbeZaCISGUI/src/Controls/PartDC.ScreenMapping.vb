' Binds the screen controls of this user control to properties of several business objects through
' WinForms data bindings, and reacts to events from those objects. Each Map routine clears a
' control's bindings before adding new ones, so it can be run again when a bound object is
' replaced or recalculated. MapDCControls sends each expense row through
' MapCommentsCurAndJointControls, which binds the row's comment box and passes five amount
' sub-objects to ucCalcAmount controls. Event handlers recompute debt-service totals before
' rebinding, and switch grpHE3 on or off. Option Strict Off is what lets the focus handler call
' SelectAll on an untyped sender.
Option Strict Off
Option Explicit On 

Imports ElbeZa.CIS.BO
Imports System.Windows.Forms
Imports ElbeZa.CIS.Print.DataAdapters
Imports ElbeZa.CIS.Print
Imports CISCalcAmountCtl
Imports ElbeZa.Utility
Imports Infragistics.Win.UltraWinGrid
Imports CISAmountCtl
Imports ElbeZa.CIS.Common
Imports ElbeZa.Registrar

Namespace Controls
    Partial Public Class PartDC
        Inherits System.Windows.Forms.UserControl


        Implements ICISControl

        ''' <summary>
        ''' Binds the two free-text note boxes to PartDCBO_ and then each expense category row to
        ''' its matching sub-object of PartDCBO_.Personal. Every argument, including
        ''' PartDCBO_.Personal and each category property, is read at call time, so PartDCBO_ and
        ''' Personal must already be set. Adding a category needs its own call here, with controls
        ''' named after the same pattern.
        ''' </summary>
        Private Sub MapDCControls()
            With txtNotes
                ' A WinForms control accepts only one binding per property, so adding a second
                ' "Text" binding without clearing first would throw. Clearing is what lets this
                ' routine run again safely after a rebind.
                .DataBindings.Clear()
                .DataBindings.Add("Text", PartDCBO_, "Notes")
            End With
            With txtDC_Other_Notes
                .DataBindings.Clear()
                .DataBindings.Add("Text", PartDCBO_, "OtherDesc")
            End With

            ' The five amount controls must stay in the order Joint, Current, Mother, Father,
            ' Child (suffixes _J, _C, _M, _F, _Child), matching the parameter order of
            ' MapCommentsCurAndJointControls. Swapping two of them would show and edit the wrong
            ' amount column without any error.
            MapCommentsCurAndJointControls(txtDC_Food_Desc, uccDC_Food_J, uccDC_Food_C, uccDC_Food_M, uccDC_Food_F, uccDC_Food_Child, PartDCBO_.Personal.FoodSupplies)
            MapCommentsCurAndJointControls(txtDC_PresDrugs_Desc, uccDC_PresDrugs_J, uccDC_PresDrugs_C, uccDC_PresDrugs_M, uccDC_PresDrugs_F, uccDC_PresDrugs_Child, PartDCBO_.Personal.PrescriptionDrugs)
            MapCommentsCurAndJointControls(txtDC_NonPresDrugs_Desc, uccDC_NonPresDrugs_J, uccDC_NonPresDrugs_C, uccDC_NonPresDrugs_M, uccDC_NonPresDrugs_F, uccDC_NonPresDrugs_Child, PartDCBO_.Personal.NonPrescriptionDrugs)
            MapCommentsCurAndJointControls(txtDC_SchoolLunch_Desc, uccDC_SchoolLunch_J, uccDC_SchoolLunch_C, uccDC_SchoolLunch_M, uccDC_SchoolLunch_F, uccDC_SchoolLunch_Child, PartDCBO_.Personal.SchoolLunch)
            MapCommentsCurAndJointControls(txtDC_Restaurants_Desc, uccDC_Restaurants_J, uccDC_Restaurants_C, uccDC_Restaurants_M, uccDC_Restaurants_F, uccDC_Restaurants_Child, PartDCBO_.Personal.Restaurants)
            MapCommentsCurAndJointControls(txtDC_Clothing_Desc, uccDC_Clothing_J, uccDC_Clothing_C, uccDC_Clothing_M, uccDC_Clothing_F, uccDC_Clothing_Child, PartDCBO_.Personal.Clothing)
            MapCommentsCurAndJointControls(txtDC_DryCleaning_Desc, uccDC_DryCleaning_J, uccDC_DryCleaning_C, uccDC_DryCleaning_M, uccDC_DryCleaning_F, uccDC_DryCleaning_Child, PartDCBO_.Personal.DryCleaning)
            MapCommentsCurAndJointControls(txtDC_HairCare_Desc, uccDC_HairCare_J, uccDC_HairCare_C, uccDC_HairCare_M, uccDC_HairCare_F, uccDC_HairCare_Child, PartDCBO_.Personal.HairCare)
            MapCommentsCurAndJointControls(txtDC_DomesticHelp_Desc, uccDC_DomesticHelp_J, uccDC_DomesticHelp_C, uccDC_DomesticHelp_M, uccDC_DomesticHelp_F, uccDC_DomesticHelp_Child, PartDCBO_.Personal.DomesticHelp)
            MapCommentsCurAndJointControls(txtDC_Medical_Desc, uccDC_Medical_J, uccDC_Medical_C, uccDC_Medical_M, uccDC_Medical_F, uccDC_Medical_Child, PartDCBO_.Personal.Medical)
            MapCommentsCurAndJointControls(txtDC_EyeCare_Desc, uccDC_EyeCare_J, uccDC_EyeCare_C, uccDC_EyeCare_M, uccDC_EyeCare_F, uccDC_EyeCare_Child, PartDCBO_.Personal.EyeCare)
            MapCommentsCurAndJointControls(txtDC_Psychiatric_Desc, uccDC_Psychiatric_J, uccDC_Psychiatric_C, uccDC_Psychiatric_M, uccDC_Psychiatric_F, uccDC_Psychiatric_Child, PartDCBO_.Personal.Psychiatric)
            MapCommentsCurAndJointControls(txtDC_Dental_Desc, uccDC_Dental_J, uccDC_Dental_C, uccDC_Dental_M, uccDC_Dental_F, uccDC_Dental_Child, PartDCBO_.Personal.Dental)
            MapCommentsCurAndJointControls(txtDC_Orthodontic_Desc, uccDC_Orthodontic_J, uccDC_Orthodontic_C, uccDC_Orthodontic_M, uccDC_Orthodontic_F, uccDC_Orthodontic_Child, PartDCBO_.Personal.Orthodontic)
            MapCommentsCurAndJointControls(txtDC_MedIns_Desc, uccDC_MedIns_J, uccDC_MedIns_C, uccDC_MedIns_M, uccDC_MedIns_F, uccDC_MedIns_Child, PartDCBO_.Personal.MedicalIns)
            MapCommentsCurAndJointControls(txtDC_Club_Desc, uccDC_Club_J, uccDC_Club_C, uccDC_Club_M, uccDC_Club_F, uccDC_Club_Child, PartDCBO_.Personal.ClubMembership)
            MapCommentsCurAndJointControls(txtDC_Sports_Desc, uccDC_Sports_J, uccDC_Sports_C, uccDC_Sports_M, uccDC_Sports_F, uccDC_Sports_Child, PartDCBO_.Personal.SportsHobbies)
            MapCommentsCurAndJointControls(txtDC_Camps_Desc, uccDC_Camps_J, uccDC_Camps_C, uccDC_Camps_M, uccDC_Camps_F, uccDC_Camps_Child, PartDCBO_.Personal.Camps)
            MapCommentsCurAndJointControls(txtDC_Vacation_Desc, uccDC_Vacation_J, uccDC_Vacation_C, uccDC_Vacation_M, uccDC_Vacation_F, uccDC_Vacation_Child, PartDCBO_.Personal.Vacation)
            MapCommentsCurAndJointControls(txtDC_PrivateSchool_Desc, uccDC_PrivateSchool_J, uccDC_PrivateSchool_C, uccDC_PrivateSchool_M, uccDC_PrivateSchool_F, uccDC_PrivateSchool_Child, PartDCBO_.Personal.Children_PrivateSchoolCost)
            MapCommentsCurAndJointControls(txtDC_ParentEdu_Desc, uccDC_ParentEdu_J, uccDC_ParentEdu_C, uccDC_ParentEdu_M, uccDC_ParentEdu_F, uccDC_ParentEdu_Child, PartDCBO_.Personal.Parent_EducationalCost)
            MapCommentsCurAndJointControls(txtDC_ChildrenLessons_Desc, uccDC_ChildrenLessons_J, uccDC_ChildrenLessons_C, uccDC_ChildrenLessons_M, uccDC_ChildrenLessons_F, uccDC_ChildrenLessons_Child, PartDCBO_.Personal.Children_Lessons)
            MapCommentsCurAndJointControls(txtDC_Babysitting_Desc, uccDC_Babysitting_J, uccDC_Babysitting_C, uccDC_Babysitting_M, uccDC_Babysitting_F, uccDC_Babysitting_Child, PartDCBO_.Personal.Babysitting)
            MapCommentsCurAndJointControls(txtDC_DayCare_Desc, uccDC_DayCare_J, uccDC_DayCare_C, uccDC_DayCare_M, uccDC_DayCare_F, uccDC_DayCare_Child, PartDCBO_.Personal.Daycare_Expenses)
            MapCommentsCurAndJointControls(txtDC_Entertainment_Desc, uccDC_Entertainment_J, uccDC_Entertainment_C, uccDC_Entertainment_M, uccDC_Entertainment_F, uccDC_Entertainment_Child, PartDCBO_.Personal.Entertainment)
            MapCommentsCurAndJointControls(txtDC_Alcohol_Desc, uccDC_Alcohol_J, uccDC_Alcohol_C, uccDC_Alcohol_M, uccDC_Alcohol_F, uccDC_Alcohol_Child, PartDCBO_.Personal.Alcohol_Tobacco)
            MapCommentsCurAndJointControls(txtDC_NewsPapers_Desc, uccDC_NewsPapers_J, uccDC_NewsPapers_C, uccDC_NewsPapers_M, uccDC_NewsPapers_F, uccDC_NewsPapers_Child, PartDCBO_.Personal.NewsPapers)
            MapCommentsCurAndJointControls(txtDC_Gifts_Desc, uccDC_Gifts_J, uccDC_Gifts_C, uccDC_Gifts_M, uccDC_Gifts_F, uccDC_Gifts_Child, PartDCBO_.Personal.Gifts)
            MapCommentsCurAndJointControls(txtDC_Contributions_Desc, uccDC_Contributions_J, uccDC_Contributions_C, uccDC_Contributions_M, uccDC_Contributions_F, uccDC_Contributions_Child, PartDCBO_.Personal.Contributions)
            MapCommentsCurAndJointControls(txtDC_NonChildDepPayments_Desc, uccDC_NonChildDepPayments_J, uccDC_NonChildDepPayments_C, uccDC_NonChildDepPayments_M, uccDC_NonChildDepPayments_F, uccDC_NonChildDepPayments_Child, PartDCBO_.Personal.NonChild_Dependants)
            MapCommentsCurAndJointControls(txtDC_ThisFlyObligation_Desc, uccDC_ThisFlyObligation_J, uccDC_ThisFlyObligation_C, uccDC_ThisFlyObligation_M, uccDC_ThisFlyObligation_F, uccDC_ThisFlyObligation_Child, PartDCBO_.Personal.ThisFamilyPriorObligations)
            MapCommentsCurAndJointControls(txtDC_OtherFlyObligation_Desc, uccDC_OtherFlyObligation_J, uccDC_OtherFlyObligation_C, uccDC_OtherFlyObligation_M, uccDC_OtherFlyObligation_F, uccDC_OtherFlyObligation_Child, PartDCBO_.Personal.OtherFamilyPriorObligations)
            MapCommentsCurAndJointControls(txtDC_TaxReserve_Desc, uccDC_TaxReserve_J, uccDC_TaxReserve_C, uccDC_TaxReserve_M, uccDC_TaxReserve_F, uccDC_TaxReserve_Child, PartDCBO_.Personal.TaxReserve)
            MapCommentsCurAndJointControls(txtDC_LifeIns_Desc, uccDC_LifeIns_J, uccDC_LifeIns_C, uccDC_LifeIns_M, uccDC_LifeIns_F, uccDC_LifeIns_Child, PartDCBO_.Personal.LifeInsurance)
            MapCommentsCurAndJointControls(txtDC_Savings_Desc, uccDC_Savings_J, uccDC_Savings_C, uccDC_Savings_M, uccDC_Savings_F, uccDC_Savings_Child, PartDCBO_.Personal.SavingsInvestment)
            MapCommentsCurAndJointControls(txtDC_ParentingTime_Desc, uccDC_ParentingTime_J, uccDC_ParentingTime_C, uccDC_ParentingTime_M, uccDC_ParentingTime_F, uccDC_ParentingTime_Child, PartDCBO_.Personal.ParentingTimeExp)
            MapCommentsCurAndJointControls(txtDC_ProfessionalExp1_Desc, uccDC_ProfessionalExp1_J, uccDC_ProfessionalExp1_C, uccDC_ProfessionalExp1_M, uccDC_ProfessionalExp1_F, uccDC_ProfessionalExp1_Child, PartDCBO_.Personal.ProfessionalExp1)
            MapCommentsCurAndJointControls(txtDC_ProfessionalExp2_Desc, uccDC_ProfessionalExp2_J, uccDC_ProfessionalExp2_C, uccDC_ProfessionalExp2_M, uccDC_ProfessionalExp2_F, uccDC_ProfessionalExp2_Child, PartDCBO_.Personal.ProfessionalExp2)
            MapCommentsCurAndJointControls(txtDC_Other_Desc, uccDC_Other_J, uccDC_Other_C, uccDC_Other_M, uccDC_Other_F, uccDC_Other_Child, PartDCBO_.Personal.Other)
            MapCommentsCurAndJointControls(txtDC_Other1_Desc, uccDC_Other1_J, uccDC_Other1_C, uccDC_Other1_M, uccDC_Other1_F, uccDC_Other1_Child, PartDCBO_.Personal.Other1)
            MapCommentsCurAndJointControls(txtDC_Other2_Desc, uccDC_Other2_J, uccDC_Other2_C, uccDC_Other2_M, uccDC_Other2_F, uccDC_Other2_Child, PartDCBO_.Personal.Other2)
            MapCommentsCurAndJointControls(txtDC_Other3_Desc, uccDC_Other3_J, uccDC_Other3_C, uccDC_Other3_M, uccDC_Other3_F, uccDC_Other3_Child, PartDCBO_.Personal.Other3)
            MapCommentsCurAndJointControls(txtDC_Other4_Desc, uccDC_Other4_J, uccDC_Other4_C, uccDC_Other4_M, uccDC_Other4_F, uccDC_Other4_Child, PartDCBO_.Personal.Other4)

        End Sub
        ''' <summary>
        ''' Wires one expense row: the comment text box is bound directly to BO.Comments, and each
        ''' of the five ucCalcAmount controls is handed its own amount sub-object of BO through
        ''' MapScreenControls.
        ''' </summary>
        Private Sub MapCommentsCurAndJointControls(ByVal txtComments As System.Windows.Forms.TextBox, ByVal ucaJointCtrl As ucCalcAmount, ByVal ucaCurCtrl As ucCalcAmount, ByVal ucaMotherCtrl As ucCalcAmount, ByVal ucaFatCtrl As ucCalcAmount, ByVal ucaChildCtrl As ucCalcAmount, ByVal BO As CommentsCurAndJointLifeStyle)

            ' The comment box is optional, and passing Nothing skips only its binding. The five
            ' amount controls are not checked, so each must be non-null or the calls below raise a
            ' NullReferenceException.
            If txtComments IsNot Nothing Then
                With txtComments
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", BO, "Comments")
                End With
            End If
            ' Each control is mapped to a distinct property of BO: Joint, Current, MotherAmt,
            ' FatherAmt, ChildAmt. This keeps the columns separate for each row.
            ucaJointCtrl.MapScreenControls(BO.Joint)
            ucaCurCtrl.MapScreenControls(BO.Current)
            ucaMotherCtrl.MapScreenControls(BO.MotherAmt)
            ucaFatCtrl.MapScreenControls(BO.FatherAmt)
            ucaChildCtrl.MapScreenControls(BO.ChildAmt)


        End Sub
        ''' <summary>
        ''' Binds the children-count editors to PartDBO_. Two controls are bound to each of
        ''' NumChildren_J and NumChildren_C, one on the main area and one on the summary, so both
        ''' read and write the same source value. This routine is run again when the preparer status
        ''' changes.
        ''' </summary>
        Private Sub MapNumChildrenControls()

            With uneNumChildren_J
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBO_, "NumChildren_J")
            End With


            With uneNumChildren_C
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBO_, "NumChildren_C")
            End With

            ' The summary copies are bound to the same properties as the editors above, not to
            ' separate fields, so they cannot hold different counts.
            With uneSummaryNumChildren_C
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBO_, "NumChildren_C")
            End With

            With uneSummaryNumChildren_J
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBO_, "NumChildren_J")
            End With

            

        End Sub
        ''' <summary>
        ''' Binds the five summary total controls for part DA to PartDABO_. On this object the
        ''' parent columns are named MotherAmtTotal and FatherAmtTotal. Binding names are plain
        ''' strings, so a misspelt or renamed property fails only at run time.
        ''' </summary>
        Private Sub MapPartDA_SummaryControls()
            With uneSummary_DA_J
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDABO_, "JointTotal")
            End With

            With uneSummary_DA_C
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDABO_, "CurrentTotal")
            End With

            With uneSummary_DA_M
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDABO_, "MotherAmtTotal")
            End With

            With uneSummary_DA_F
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDABO_, "FatherAmtTotal")
            End With

            With uneSummary_DA_Child
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDABO_, "ChildAmtTotal")
            End With
        End Sub

        ''' <summary>
        ''' Binds the grand-total row to PartDBO_. Unlike the DA, DB and DC objects, which use
        ''' MotherAmtTotal, FatherAmtTotal and ChildAmtTotal, PartDBO_ exposes MotherTotal,
        ''' FatherTotal and ChildTotal. Copying bindings between these routines therefore needs the
        ''' names adjusted.
        ''' </summary>
        Private Sub MapePartD_SummaryControls()

            With uneGrandTotal_J
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBO_, "JointTotal")
            End With

            With uneGrandTotal_C
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBO_, "CurrentTotal")
            End With

            With uneGrandTotal_M
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBO_, "MotherTotal")
            End With

            With uneGrandTotal_F
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBO_, "FatherTotal")
            End With

            With uneGrandTotal_Child
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBO_, "ChildTotal")
            End With
        End Sub
        'Summary tab shows debts and expenses in all columns
        Private Sub MapSummaryControls()
            'debts summary tab controls
            With uneSummary_DB_J
                ' Debt totals for the summary tab come from PartDBBO_, using the same five total
                ' property names as PartDABO_ and PartDCBO_.
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBBO_, "JointTotal")
            End With

            With uneSummary_DB_C
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBBO_, "CurrentTotal")
            End With

            With uneSummary_DB_M
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBBO_, "MotherAmtTotal")
            End With

            With uneSummary_DB_F
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBBO_, "FatherAmtTotal")
            End With

            With uneSummary_DB_Child
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDBBO_, "ChildAmtTotal")
            End With
            'expenses summary tab controls
            With uneSummary_DC_J
                ' Expense totals come from PartDCBO_. MapPartDCControls binds uneDC_Total_* to the
                ' same five properties, so each expense total appears in two controls.
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDCBO_, "JointTotal")
            End With

            With uneSummary_DC_C
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDCBO_, "CurrentTotal")
            End With

            With uneSummary_DC_M
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDCBO_, "MotherAmtTotal")
            End With

            With uneSummary_DC_F
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDCBO_, "FatherAmtTotal")
            End With

            With uneSummary_DC_Child
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDCBO_, "ChildAmtTotal")
            End With

        End Sub

        ''' <summary>
        ''' Runs when PartDBO_ raises IsHEControlVisChanged, and shows grpHE3 only while
        ''' IsHEControlVis is True. Because the handler uses a Handles clause, assigning a new
        ''' object to the WithEvents field moves the handler to that object. The old object's events
        ''' then stop reaching this control.
        ''' </summary>
        Private Sub UpdateHEControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartDBO_.IsHEControlVisChanged
            If PartDBO_.IsHEControlVis Then
                Me.grpHE3.Visible = True
            Else
                Me.grpHE3.Visible = False
            End If
        End Sub

        ''' <summary>
        ''' Binds the total row at the foot of the expense section to PartDCBO_'s five column
        ''' totals, using the same property names as the summary tab's expense row.
        ''' </summary>
        Private Sub MapPartDCControls()
            With uneDC_Total_J
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDCBO_, "JointTotal")
            End With

            With uneDC_Total_C
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDCBO_, "CurrentTotal")
            End With

            With uneDC_Total_M
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDCBO_, "MotherAmtTotal")
            End With

            With uneDC_Total_F
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDCBO_, "FatherAmtTotal")
            End With

            With uneDC_Total_Child
                .DataBindings.Clear()
                .DataBindings.Add("Value", PartDCBO_, "ChildAmtTotal")
            End With
        End Sub

        ''' <summary>
        ''' Handles two different events: a totals change on LiabilitiesBO_ and a refresh request
        ''' from PersonalBO_. Both lead to the same refresh. The totals are recomputed before the
        ''' controls are mapped, so the mapping step reads updated values. Reversing the two calls
        ''' would show the previous totals until the next event.
        ''' </summary>
        Private Sub LiabilitiesBO__OnTotalsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LiabilitiesBO_.OnTotalsChanged, PersonalBO_.UserNeedRefresh
            CaseManager_.PartD.PartDC.Personal.UpdateDebtServiceTotals()
            MapDebtServiceControls()
        End Sub
        ''' <summary>
        ''' A preparer status change first rebinds the children counts. It then runs the same
        ''' recompute-then-map sequence as the liabilities handler, so the debt-service figures
        ''' reflect the new status.
        ''' </summary>
        Private Sub AttorneyInfoBO__PreparerStatusChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttorneyInfoBO_.PreparerStatusChanged
            MapNumChildrenControls()
            CaseManager_.PartD.PartDC.Personal.UpdateDebtServiceTotals()
            MapDebtServiceControls()
        End Sub
        ''' <summary>
        ''' Selects all text in a focused amount control. It has no Handles clause, so it runs only
        ''' for controls attached to it with AddHandler.
        ''' </summary>
        Private Sub AmtCtrl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
            Try
                ' With Option Strict Off this call is resolved at run time. If a sender has no
                ' SelectAll member, the call raises an exception that the empty Catch swallows, so
                ' focusing such a control simply leaves its text unselected.
                sender.SelectAll()
            Catch ex As Exception
            End Try
        End Sub
        ''' <summary>
        ''' Applies the background colouring through SetBackColor once, when the control is loaded.
        ''' </summary>
        Private Sub PartDC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            SetBackColor()
        End Sub
    End Class
End Namespace
