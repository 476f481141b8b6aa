' Binds the grouped expense screens (education, recreation, income tax, miscellaneous and other)
' to the expense business object held in ExpenseBO_, and manages the end-note and vehicle-detail
' buttons. Each expense line is a notes text box paired with an amount calculator control, bound
' to one ExpenseLine of its group, and each group's total control is bound to a total property on
' the same group object. End-note buttons use their own Name, with underscores turned into dots,
' as the key into CaseManager_.EndNotes. That key drives both the button image and the note
' dialog. The Map routines need ExpenseBO_ set first, and SetImages needs CaseManager_ set first.
Namespace Controls
Partial Class Expense2
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Wires the eleven education lines and the education total. Calling it again re-points every
    ''' control at the current EduExp, so it can follow a reload of ExpenseBO_.
    ''' </summary>
    Private Sub MapEduCtrls()
        With ExpenseBO_.EduExp
            ' Control names and business-object property names do not always match (txtRec_CDs
            ' goes to TapesAndCDs, txtMisc_Contrib to Charity), so renaming either side means
            ' finding the pair here.
            MapLineCtrls(txtEdu_PreSchool_Notes, uccEdu_PreSchool_Amt, .PreSchool)
            MapLineCtrls(txtEdu_PrimaryAndSec_Notes, uccEdu_PrimaryAndSec_Amt, .PrimaryAndSecSchool)
            MapLineCtrls(txtEdu_College_Notes, uccEdu_College_Amt, .College)
            MapLineCtrls(txtEdu_PostGraduate_Notes, uccEdu_PostGraduate_Amt, .PostGraduate)
            MapLineCtrls(txtEdu_Religious_Notes, uccEdu_Religious_Amt, .ReligiousInstructions)
            MapLineCtrls(txtEdu_Supplies_Notes, uccEdu_Supplies_Amt, .Supplies)
            MapLineCtrls(txtEdu_Transportation_Notes, uccEdu_Transportation_Amt, .Transportation)
            MapLineCtrls(txtEdu_Tutoring_Notes, uccEdu_Tutoring_Amt, .Tutoring)
            MapLineCtrls(txtEdu_Events_Notes, uccEdu_Events_Amt, .Events)
            MapLineCtrls(txtEdu_Other1_Notes, uccEdu_Other1_Amt, .Other1)
            MapLineCtrls(txtEdu_Other2_Notes, uccEdu_Other2_Amt, .Other2)

            With uneEdu_Total
                ' Adding a second binding for the same control property throws an
                ' ArgumentException in Windows Forms. Clearing first is what lets this method run
                ' more than once.
                .DataBindings.Clear()
                ' Formatting is off, so Text gets the raw string form of TotalAmt.
                ' OnPropertyChanged pushes control edits back as soon as Text changes, not only on
                ' validation. The total refreshes only when the group object signals that TotalAmt
                ' changed.
                .DataBindings.Add("Text", ExpenseBO_.EduExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as MapEduCtrls for the nineteen recreation lines, with the total bound to
    ''' RecExp.TotalAmt.
    ''' </summary>
    Private Sub MapRecCtrls()
        With ExpenseBO_.RecExp
            MapLineCtrls(txtRec_SummerCamp_Notes, uccRec_SummerCamp_Amt, .SummerCamp)
            MapLineCtrls(txtRec_Vacations_Notes, uccRec_Vacations_Amt, .Vacations)
            MapLineCtrls(txtRec_Movies_Notes, uccRec_Movies_Amt, .Movies)
            MapLineCtrls(txtRec_Theatre_Notes, uccRec_Theatre_Amt, .Theatre)
            MapLineCtrls(txtRec_VideoRentals_Notes, uccRec_VideoRentals_Amt, .VideoRentals)
            MapLineCtrls(txtRec_CDs_Notes, uccRec_CDs_Amt, .TapesAndCDs)
            MapLineCtrls(txtRec_CableTV_Notes, uccRec_CableTV_Amt, .CableTV)
            MapLineCtrls(txtRec_TeamSports_Notes, uccRec_TeamSports_Amt, .TeamSports)
            MapLineCtrls(txtRec_DiningOut_Notes, uccRec_DiningOut_Amt, .DiningOut)
            MapLineCtrls(txtRec_PoolClub_Notes, uccRec_PoolClub_Amt, .PoolClub)
            MapLineCtrls(txtRec_HealthClub_Notes, uccRec_HealthClub_Amt, .HealthClub)
            MapLineCtrls(txtRec_SportingGoods_Notes, uccRec_SportingGoods_Amt, .SportingGoods)
            MapLineCtrls(txtRec_Hobbies_Notes, uccRec_Hobbies_Amt, .Hobbies)
            MapLineCtrls(txtRec_MusicDanceLessons_Notes, uccRec_MusicDanceLessons_Amt, .MusicDanceLessons)
            MapLineCtrls(txtRec_SportsLessons_Notes, uccRec_SportsLessons_Amt, .SportsLessons)
            MapLineCtrls(txtRec_BDayParties_Notes, uccRec_BDayParties_Amt, .BirthdayParties)
            MapLineCtrls(txtRec_Other1_Notes, uccRec_Other1_Amt, .Other1)
            MapLineCtrls(txtRec_Other2_Notes, uccRec_Other2_Amt, .Other2)
            MapLineCtrls(txtRec_Other3_Notes, uccRec_Other3_Amt, .Other3)

            With uneRec_Total
                .DataBindings.Clear()
                .DataBindings.Add("Text", ExpenseBO_.RecExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Same pattern for the six income-tax lines, with the total bound to IncomeTaxesExp.TotalAmt.
    ''' </summary>
    Private Sub MapIncomeTaxCtrls()
        With ExpenseBO_.IncomeTaxesExp
            MapLineCtrls(txtIncomeTax_Fed_Notes, uccIncomeTax_Fed_Amt, .Federal)
            MapLineCtrls(txtIncomeTax_State_Notes, uccIncomeTax_State_Amt, .State)
            MapLineCtrls(txtIncomeTax_City_Notes, uccIncomeTax_City_Amt, .City)
            MapLineCtrls(txtIncomeTax_SSMedicare_Notes, uccIncomeTax_SSMedicare_Amt, .SocialSecAndMedicare)
            MapLineCtrls(txtIncomeTax_Other1_Notes, uccIncomeTax_Other1_Amt, .Other1)
            MapLineCtrls(txtIncomeTax_Other2_Notes, uccIncomeTax_Other2_Amt, .Other2)

            With uneIncomeTax_Total
                .DataBindings.Clear()
                .DataBindings.Add("Text", ExpenseBO_.IncomeTaxesExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Same pattern for the twenty-one miscellaneous lines, with the total bound to
    ''' MiscExp.TotalAmt.
    ''' </summary>
    Private Sub MapMiscExpCtrls()
        With ExpenseBO_.MiscExp
            MapLineCtrls(txtMisc_Parlour_Notes, uccMisc_Parlour_Amt, .BeautyParlour)
            MapLineCtrls(txtMisc_Cosmetics_Notes, uccMisc_Cosmetics_Amt, .BeautyAids)
            MapLineCtrls(txtMisc_Cigarettes_Notes, uccMisc_Cigarettes_Amt, .Cigarettes)
            MapLineCtrls(txtMisc_Magazines_Notes, uccMisc_Magazines_Amt, .Magazines)
            MapLineCtrls(txtMisc_Allowances_Notes, uccMisc_Allowances_Amt, .ChildrenAllowances)
            MapLineCtrls(txtMisc_Gifts_Notes, uccMisc_Gifts_Amt, .Gifts)
            MapLineCtrls(txtMisc_Contrib_Notes, uccMisc_Contrib_Amt, .Charity)
            MapLineCtrls(txtMisc_ReligiousDues_Notes, uccMisc_ReligiousDues_Amt, .ReligiousDues)
            MapLineCtrls(txtMisc_SundaySchool_Notes, uccMisc_SundaySchool_Amt, .SundaySchool)
            MapLineCtrls(txtMisc_DiaperSvc_Notes, uccMisc_DiaperSvc_Amt, .DiaperSvc)
            MapLineCtrls(txtMisc_UnionDues_Notes, uccMisc_UnionDues_Amt, .UnionDues)
            MapLineCtrls(txtMisc_Transport_Notes, uccMisc_Transport_Amt, .Transportation)
            MapLineCtrls(txtMisc_PetExp_Notes, uccMisc_PetExp_Amt, .PetExpenses)
            MapLineCtrls(txtMisc_ChildSup_Notes, uccMisc_ChildSup_Amt, .ChildSupPayments)
            MapLineCtrls(txtMisc_Alimony_Notes, uccMisc_Alimony_Amt, .Alimony)
            MapLineCtrls(txtMisc_LoanPmts_Notes, uccMisc_LoanPmts_Amt, .LoanPayments)
            MapLineCtrls(txtMisc_BusExp_Notes, uccMisc_BusExp_Amt, .BusExpenses)
            MapLineCtrls(txtMisc_Other1_Notes, uccMisc_Other1_Amt, .Other1)
            MapLineCtrls(txtMisc_Other2_Notes, uccMisc_Other2_Amt, .Other2)
            MapLineCtrls(txtMisc_Other3_Notes, uccMisc_Other3_Amt, .Other3)
            MapLineCtrls(txtMisc_Other4_Notes, uccMisc_Other4_Amt, .Other4)

            With uneMisc_Total
                .DataBindings.Clear()
                .DataBindings.Add("Text", ExpenseBO_.MiscExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End With
    End Sub

    ''' <summary>
    ''' The other-expenses group binds only its total and has no line controls. It binds to
    ''' TotalOtherExp rather than TotalAmt, unlike the other groups.
    ''' </summary>
    Private Sub MapOtherExpCtrls()
        With ExpenseBO_.OtherExp
            With uneOther_Total
                .DataBindings.Clear()
                .DataBindings.Add("Text", ExpenseBO_.OtherExp, "TotalOtherExp", False, DataSourceUpdateMode.OnPropertyChanged)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Binds one expense line. The amount side is handed to the calculator control's own
    ''' MapScreenControls, which receives the line's Amount object. The notes side is a plain
    ''' Text-to-Notes binding.
    ''' </summary>
    Private Sub MapLineCtrls(ByVal txtCtrl As TextBox, ByVal uccCtrl As ElbeZa.SupportNY.CalcAmountCtl.ucCalcAmount, ByVal BO As ElbeZa.SupportNY.BO.ExpenseLine)
        uccCtrl.MapScreenControls(BO.Amount)

        With txtCtrl
            .DataBindings.Clear()
            ' This overload uses the default update mode, OnValidation, so typed notes reach the
            ' business object when the text box validates, usually on leaving it. Totals instead
            ' update on every change.
            .DataBindings.Add("Text", BO, "Notes")
        End With
    End Sub

#Region "Open End Notes"

    ''' <summary>
    ''' Sets the new-or-edit image on every end-note button, including vehicle lines and totals that
    ''' this file does not bind. Each call makes one end-note lookup. A button added to the Handles
    ''' list of OnButtonClick must also be added here, or it shows no image until first clicked and
    ''' confirmed.
    ''' </summary>
    Private Sub SetImages()
        RefreshButtonImage(Fin_VehExp1_Payments_EN)
        RefreshButtonImage(Fin_VehExp1_Gas_EN)
        RefreshButtonImage(Fin_VehExp1_Repairs_EN)
        RefreshButtonImage(Fin_VehExp1_CarWash_EN)
        RefreshButtonImage(Fin_VehExp1_Registration_EN)
        RefreshButtonImage(Fin_VehExp1_Parking_EN)
        RefreshButtonImage(Fin_VehExp1_Insurance_EN)
        RefreshButtonImage(Fin_VehExp1_Other1_EN)
        RefreshButtonImage(Fin_VehExp1_Other2_EN)
        RefreshButtonImage(Fin_VehExp2_Payments_EN)
        RefreshButtonImage(Fin_VehExp2_Gas_EN)
        RefreshButtonImage(Fin_VehExp2_Repairs_EN)
        RefreshButtonImage(Fin_VehExp2_CarWash_EN)
        RefreshButtonImage(Fin_VehExp2_Registration_EN)
        RefreshButtonImage(Fin_VehExp2_Parking_EN)
        RefreshButtonImage(Fin_VehExp2_Insurance_EN)
        RefreshButtonImage(Fin_VehExp2_Other1_EN)
        RefreshButtonImage(Fin_VehExp2_Other2_EN)
        RefreshButtonImage(Fin_Auto_Total_EN)

        RefreshButtonImage(Fin_Edu_PreSchool_EN)
        RefreshButtonImage(Fin_Edu_PrimaryAndSec_EN)
        RefreshButtonImage(Fin_Edu_College_EN)
        RefreshButtonImage(Fin_Edu_PostGraduate_EN)
        RefreshButtonImage(Fin_Edu_Religious_EN)
        RefreshButtonImage(Fin_Edu_Transportation_EN)
        RefreshButtonImage(Fin_Edu_Supplies_EN)
        RefreshButtonImage(Fin_Edu_Tutoring_EN)
        RefreshButtonImage(Fin_Edu_Events_EN)
        RefreshButtonImage(Fin_Edu_Other1_EN)
        RefreshButtonImage(Fin_Edu_Other2_EN)
        RefreshButtonImage(Fin_Edu_Total_EN)

        RefreshButtonImage(Fin_Rec_SummerCamp_EN)
        RefreshButtonImage(Fin_Rec_Vacations_EN)
        RefreshButtonImage(Fin_Rec_Movies_EN)
        RefreshButtonImage(Fin_Rec_Theatre_EN)
        RefreshButtonImage(Fin_Rec_VideoRentals_EN)
        RefreshButtonImage(Fin_Rec_CDs_EN)
        RefreshButtonImage(Fin_Rec_CableTV_EN)
        RefreshButtonImage(Fin_Rec_TeamSports_EN)
        RefreshButtonImage(Fin_Rec_DiningOut_EN)
        RefreshButtonImage(Fin_Rec_PoolClub_EN)
        RefreshButtonImage(Fin_Rec_HealthClub_EN)
        RefreshButtonImage(Fin_Rec_SportingGoods_EN)
        RefreshButtonImage(Fin_Rec_Hobbies_EN)
        RefreshButtonImage(Fin_Rec_MusicDanceLessons_EN)
        RefreshButtonImage(Fin_Rec_SportsLessons_EN)
        RefreshButtonImage(Fin_Rec_BDayParties_EN)
        RefreshButtonImage(Fin_Rec_Other1_EN)
        RefreshButtonImage(Fin_Rec_Other2_EN)
        RefreshButtonImage(Fin_Rec_Other3_EN)
        RefreshButtonImage(Fin_Rec_Total_EN)

        RefreshButtonImage(Fin_IncomeTax_Fed_EN)
        RefreshButtonImage(Fin_IncomeTax_St_EN)
        RefreshButtonImage(Fin_IncomeTax_City_EN)
        RefreshButtonImage(Fin_IncomeTax_SSMedicare_EN)
        RefreshButtonImage(Fin_IncomeTax_Other1_EN)
        RefreshButtonImage(Fin_IncomeTax_Other2_EN)
        RefreshButtonImage(Fin_IncomeTax_Total_EN)

        RefreshButtonImage(Fin_Misc_Parlour_EN)
        RefreshButtonImage(Fin_Misc_Cosmetics_EN)
        RefreshButtonImage(Fin_Misc_Cigarettes_EN)
        RefreshButtonImage(Fin_Misc_Magazines_EN)
        RefreshButtonImage(Fin_Misc_Allowances_EN)
        RefreshButtonImage(Fin_Misc_Gifts_EN)
        RefreshButtonImage(Fin_Misc_Contrib_EN)
        RefreshButtonImage(Fin_Misc_ReligiousDues_EN)
        RefreshButtonImage(Fin_Misc_SundaySchool_EN)
        RefreshButtonImage(Fin_Misc_DiaperSvc_EN)
        RefreshButtonImage(Fin_Misc_UnionDues_EN)
        RefreshButtonImage(Fin_Misc_Transport_EN)
        RefreshButtonImage(Fin_Misc_PetExp_EN)
        RefreshButtonImage(Fin_Misc_Alimony_EN)
        RefreshButtonImage(Fin_Misc_LoanPmts_EN)
        RefreshButtonImage(Fin_Misc_ChildSup_EN)
        RefreshButtonImage(Fin_Misc_BusExp_EN)
        RefreshButtonImage(Fin_Misc_Other1_EN)
        RefreshButtonImage(Fin_Misc_Other2_EN)
        RefreshButtonImage(Fin_Misc_Other3_EN)
        RefreshButtonImage(Fin_Misc_Other4_EN)
        RefreshButtonImage(Fin_Misc_Total_EN)

        RefreshButtonImage(Fin_Other_Total_EN)
        RefreshButtonImage(Fin_Exp_TotalExpenses_EN)
    End Sub

    ''' <summary>
    ''' One handler serves every end-note button, and the clicked button's Name identifies the note.
    ''' For example, Fin_Edu_College_EN becomes the key Fin.Edu.College.EN. Renaming a button in the
    ''' designer therefore changes which note it opens.
    ''' </summary>
    Private Sub OnButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                Fin_Misc_Total_EN.Click, Fin_Rec_Total_EN.Click, Fin_Misc_Other2_EN.Click, Fin_Misc_SundaySchool_EN.Click, _
                Fin_Misc_Other1_EN.Click, Fin_Misc_Contrib_EN.Click, Fin_Misc_ReligiousDues_EN.Click, Fin_Misc_Gifts_EN.Click, _
                Fin_Misc_Allowances_EN.Click, Fin_Misc_Magazines_EN.Click, Fin_Misc_Cigarettes_EN.Click, Fin_Misc_Cosmetics_EN.Click, _
                Fin_Misc_Parlour_EN.Click, Fin_Rec_SportingGoods_EN.Click, Fin_Rec_DiningOut_EN.Click, Fin_Rec_HealthClub_EN.Click, _
                Fin_Rec_TeamSports_EN.Click, Fin_Rec_CableTV_EN.Click, Fin_Rec_PoolClub_EN.Click, Fin_Rec_CDs_EN.Click, _
                Fin_Rec_VideoRentals_EN.Click, Fin_Rec_Theatre_EN.Click, Fin_Rec_Movies_EN.Click, Fin_Rec_Vacations_EN.Click, _
                Fin_Rec_SummerCamp_EN.Click, Fin_VehExp1_Other1_EN.Click, Fin_VehExp1_Registration_EN.Click, Fin_VehExp1_CarWash_EN.Click, _
                Fin_VehExp1_Repairs_EN.Click, Fin_VehExp1_Gas_EN.Click, Fin_VehExp1_Payments_EN.Click, Fin_Edu_Total_EN.Click, _
                Fin_Auto_Total_EN.Click, Fin_VehExp2_Other2_EN.Click, Fin_VehExp2_Other1_EN.Click, Fin_VehExp2_Insurance_EN.Click, _
                Fin_VehExp2_Parking_EN.Click, Fin_VehExp2_Registration_EN.Click, Fin_VehExp2_CarWash_EN.Click, Fin_VehExp2_Repairs_EN.Click, _
                Fin_VehExp2_Gas_EN.Click, Fin_VehExp2_Payments_EN.Click, Fin_VehExp1_Other2_EN.Click, Fin_VehExp1_Insurance_EN.Click, _
                Fin_VehExp1_Parking_EN.Click, Fin_Edu_Other2_EN.Click, Fin_Edu_Other1_EN.Click, Fin_Edu_Supplies_EN.Click, _
                Fin_Edu_Transportation_EN.Click, Fin_Edu_Religious_EN.Click, Fin_Edu_PostGraduate_EN.Click, Fin_Edu_College_EN.Click, _
                Fin_Edu_PrimaryAndSec_EN.Click, Fin_Edu_PreSchool_EN.Click, Fin_Edu_Events_EN.Click, Fin_Edu_Tutoring_EN.Click, _
                Fin_Rec_Other3_EN.Click, Fin_Rec_Other2_EN.Click, Fin_Rec_Other1_EN.Click, Fin_Rec_BDayParties_EN.Click, _
                Fin_Rec_SportsLessons_EN.Click, Fin_Rec_MusicDanceLessons_EN.Click, Fin_Rec_Hobbies_EN.Click, Fin_IncomeTax_Other2_EN.Click, _
                Fin_IncomeTax_Other1_EN.Click, Fin_IncomeTax_SSMedicare_EN.Click, Fin_IncomeTax_City_EN.Click, Fin_IncomeTax_St_EN.Click, _
                Fin_IncomeTax_Fed_EN.Click, Fin_IncomeTax_Total_EN.Click, Fin_Misc_Other4_EN.Click, Fin_Misc_BusExp_EN.Click, _
                Fin_Misc_PetExp_EN.Click, Fin_Misc_Alimony_EN.Click, Fin_Misc_UnionDues_EN.Click, Fin_Misc_Other3_EN.Click, _
                Fin_Misc_LoanPmts_EN.Click, Fin_Misc_Transport_EN.Click, Fin_Misc_ChildSup_EN.Click, Fin_Misc_DiaperSvc_EN.Click, _
                Fin_Other_Total_EN.Click, Fin_Exp_TotalExpenses_EN.Click
        ' The cast assumes only Button controls are wired here; any other sender raises
        ' InvalidCastException.
        Dim objButton As Button = CType(sender, Button)
        Dim objName As String = objButton.Name.ToString
        AddEditEndNote(objName, objButton)
    End Sub

    ''' <summary>
    ''' Opens the note dialog for one key and updates the button image if the user confirms. Any
    ''' exception from the dialog is shown in a message box titled Invalid instead of propagating
    ''' out of the click event.
    ''' </summary>
    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)
        Try
            ' The key must use the same conversion as RefreshButtonImage, or the image check and
            ' the dialog would look at different notes.
            Dim objName As String = Name.Replace("_", ".")

            '' add/edit endnote
            Using objEndNotes As New frmEndNote
            With objEndNotes
                ' init must run before ShowDialog so the dialog loads and saves the note for this
                ' key.
                .init(objName)
                ' Only an OK result refreshes the image; cancelling leaves the button showing its
                ' previous state.
                If .ShowDialog() = DialogResult.OK Then
                    RefreshButtonImage(btn)
                End If
            End With
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Chooses the button image from the note text. Any non-whitespace text gives the edit image.
    ''' Empty or all-whitespace text gives the new image, for example "   " trims to length 0 and
    ''' shows imgEndNoteNew. This relies on GetNote returning a string for every key, since Nothing
    ''' would throw at Trim.
    ''' </summary>
    Private Sub RefreshButtonImage(ByVal btn As Button)
        Dim objName As String = btn.Name.Replace("_", ".")

        If CaseManager_.EndNotes.GetNote(objName).Trim.Length > 0 Then
            ' Images are fetched by key from the shared Registrar instance, so every button shares
            ' the same two image resources.
            btn.Image = ElbeZa.Registrar.Instance().GetImage("imgEndNoteEdit")
        Else
            btn.Image = ElbeZa.Registrar.Instance().GetImage("imgEndNoteNew")
        End If
    End Sub

#End Region

#Region "Vehicle Details"
    ''' <summary>
    ''' Vehicle details come straight from CaseManager_.FinancesExpense.AutoExp, not from
    ''' ExpenseBO_. They follow whichever case object CaseManager_ holds when the button is clicked.
    ''' </summary>
    Private Sub OnVehicle1DetailsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVeh1_Details.Click
        Dim objButton As Button = CType(sender, Button)
        AddEditDetails(CaseManager_.FinancesExpense.AutoExp.Vehicle1Expense)
    End Sub

    ''' <summary>
    ''' Same as the Vehicle 1 handler, but for the second vehicle's expense object.
    ''' </summary>
    Private Sub OnVehicle2DetailsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVeh2_Details.Click
        Dim objButton As Button = CType(sender, Button)
        AddEditDetails(CaseManager_.FinancesExpense.AutoExp.Vehicle2Expense)
    End Sub

    ''' <summary>
    ''' Shows the vehicle detail form modally for the given expense object and disposes it
    ''' afterwards. The dialog result is not inspected, and nothing on this control is refreshed
    ''' here after the form closes. Errors are reported in an Invalid message box, as in
    ''' AddEditEndNote.
    ''' </summary>
    Private Sub AddEditDetails(ByVal BO As SupportNY.BO.VehicleExpense)
        Try
            Using objfrmVehicleDetails As New frmVehicleDetails(BO)

            With objfrmVehicleDetails
                .ShowDialog()
            End With
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally

        End Try
    End Sub
#End Region

End Class
End Namespace
