' Sets colors on a grid of amount controls and keeps a set of end-note buttons in step with stored
' notes. SetBackColor gives each listed category's five controls, with the suffixes J, C, M, F and
' Child, the same pair of colors. SetImages and the shared click handler cover the same end-note
' buttons: a click opens an end-note dialog, and closing it with OK refreshes that button's image.
' RefreshButtonImage checks CaseManager_.EndNotes to choose between the "edit" and "new" images.
' The note key is built from the button's name, so renaming a button points it at a different
' note.
Imports ElbeZa.CIS.GUI.Controls
Imports ElbeZa.Registrar

Namespace Controls
Partial Public Class PartDC
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl


    ''' <summary>
    ''' Passes LightBlue and Black to SetControlColor on the five controls of each listed category,
    ''' one block per category. A category whose controls are not listed here gets no call, so a new
    ''' row of controls must be added as a new five-line block to be colored the same way.
    ''' </summary>
    Private Sub SetBackColor()
        Me.uccDC_PresDrugs_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_PresDrugs_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_PresDrugs_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_PresDrugs_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_PresDrugs_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_SchoolLunch_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_SchoolLunch_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_SchoolLunch_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_SchoolLunch_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_SchoolLunch_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_Clothing_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Clothing_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Clothing_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Clothing_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Clothing_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_HairCare_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_HairCare_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_HairCare_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_HairCare_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_HairCare_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_Medical_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Medical_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Medical_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Medical_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Medical_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_Psychiatric_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Psychiatric_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Psychiatric_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Psychiatric_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Psychiatric_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_Orthodontic_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Orthodontic_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Orthodontic_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Orthodontic_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Orthodontic_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_Club_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Club_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Club_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Club_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Club_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_Camps_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Camps_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Camps_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Camps_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Camps_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_PrivateSchool_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_PrivateSchool_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_PrivateSchool_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_PrivateSchool_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_PrivateSchool_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_ChildrenLessons_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_ChildrenLessons_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_ChildrenLessons_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_ChildrenLessons_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_ChildrenLessons_Child.SetControlColor(Color.LightBlue, Color.Black)


        Me.uccDC_DayCare_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_DayCare_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_DayCare_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_DayCare_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_DayCare_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_Alcohol_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Alcohol_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Alcohol_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Alcohol_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Alcohol_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_Gifts_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Gifts_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Gifts_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Gifts_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Gifts_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_NonChildDepPayments_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_NonChildDepPayments_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_NonChildDepPayments_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_NonChildDepPayments_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_NonChildDepPayments_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_OtherFlyObligation_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_OtherFlyObligation_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_OtherFlyObligation_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_OtherFlyObligation_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_OtherFlyObligation_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_LifeIns_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_LifeIns_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_LifeIns_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_LifeIns_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_LifeIns_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_ParentingTime_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_ParentingTime_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_ParentingTime_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_ParentingTime_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_ParentingTime_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_ProfessionalExp2_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_ProfessionalExp2_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_ProfessionalExp2_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_ProfessionalExp2_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_ProfessionalExp2_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_Other1_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Other1_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Other1_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Other1_F.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Other1_Child.SetControlColor(Color.LightBlue, Color.Black)

        Me.uccDC_Other3_J.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Other3_C.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Other3_M.SetControlColor(Color.LightBlue, Color.Black)
        Me.uccDC_Other3_F.SetControlColor(Color.LightBlue, Color.Black)
        ' Last block in the list; each block needs all five suffixes so that every column in a row
        ' looks the same.
        Me.uccDC_Other3_Child.SetControlColor(Color.LightBlue, Color.Black)
    End Sub


    Private Sub chkCalcJoint_CheckedChanged(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles chkCalcJoint.CheckedChanged
    End Sub


    Private Sub chkCalcCurrent_CheckedChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles chkCalcCurrent.CheckedChanged
    End Sub


    ''' <summary>
    ''' Sets each end-note button's image from the note store, so it must run only after
    ''' CaseManager_ and its EndNotes are available. It covers the per-category buttons and the
    ''' total buttons (DC_Total, DA/DB/DC/D FinalTotal). This list has to match the Handles list of
    ''' OnButtonClick: a button in only one of the two either shows a stale image or does nothing
    ''' when clicked.
    ''' </summary>
    Private Sub SetImages()
        RefreshButtonImage(Me.DC_P_Food_EN)
        RefreshButtonImage(Me.DC_P_PresDrugs_EN)
        RefreshButtonImage(Me.DC_P_NonPresDrugs_EN)
        RefreshButtonImage(Me.DC_P_SchoolLunch_EN)
        RefreshButtonImage(Me.DC_P_Restaurants_EN)
        RefreshButtonImage(Me.DC_P_Clothing_EN)
        RefreshButtonImage(Me.DC_P_DryCleaning_EN)
        RefreshButtonImage(Me.DC_P_HairCare_EN)
        RefreshButtonImage(Me.DC_P_Help_EN)
        RefreshButtonImage(Me.DC_P_Medical_EN)
        RefreshButtonImage(Me.DC_P_EyeCare_EN)
        RefreshButtonImage(Me.DC_P_Psychiatric_EN)
        RefreshButtonImage(Me.DC_P_Dental_EN)
        RefreshButtonImage(Me.DC_P_Orthodontic_EN)
        RefreshButtonImage(Me.DC_P_MedIns_EN)
        RefreshButtonImage(Me.DC_P_ClubDues_EN)
        RefreshButtonImage(Me.DC_P_Sports_EN)
        RefreshButtonImage(Me.DC_P_Camps_EN)
        RefreshButtonImage(Me.DC_P_Vacations_EN)
        RefreshButtonImage(Me.DC_P_PrivateSchool_EN)
        RefreshButtonImage(Me.DC_P_ParentEdu_EN)
        RefreshButtonImage(Me.DC_P_ChildrenLessons_EN)
        RefreshButtonImage(Me.DC_P_BabySitting_EN)
        RefreshButtonImage(Me.DC_P_DayCare_EN)
        RefreshButtonImage(Me.DC_P_Entertaintment_EN)
        RefreshButtonImage(Me.DC_P_Alcohol_EN)
        RefreshButtonImage(Me.DC_P_NewsPaper_EN)
        RefreshButtonImage(Me.DC_P_Gifts_EN)
        RefreshButtonImage(Me.DC_P_NonChildDep_EN)
        RefreshButtonImage(Me.DC_P_Contrib_EN)
        RefreshButtonImage(Me.DC_P_ThisFlyObligations_EN)
        RefreshButtonImage(Me.DC_P_OtherFlyObligations_EN)
        RefreshButtonImage(Me.DC_P_TaxReserve_EN)
        RefreshButtonImage(Me.DC_P_LifeIns_EN)
        RefreshButtonImage(Me.DC_P_Savings_EN)
        RefreshButtonImage(Me.DC_P_DebtService_EN)
        RefreshButtonImage(Me.DC_P_ParentingTimeExp_EN)
        RefreshButtonImage(Me.DC_P_ProfExp1_EN)
        RefreshButtonImage(Me.DC_P_ProfExp2_EN)
        RefreshButtonImage(Me.DC_P_Other_EN)
        RefreshButtonImage(Me.DC_P_Other1_EN)
        RefreshButtonImage(Me.DC_P_Other2_EN)
        RefreshButtonImage(Me.DC_P_Other3_EN)
        RefreshButtonImage(Me.DC_P_Other4_EN)
        RefreshButtonImage(Me.DC_Total_EN)
        RefreshButtonImage(Me.DA_FinalTotal_EN)
        RefreshButtonImage(Me.DB_FinalTotal_EN)
        RefreshButtonImage(Me.DC_FinalTotal_EN)
        RefreshButtonImage(Me.D_FinalTotal_EN)
    End Sub


    ''' <summary>
    ''' One handler serves every end-note button, so a new button only needs to be added to this
    ''' Handles list and to SetImages. The button's own name, not its caption, decides which note is
    ''' opened.
    ''' </summary>
    Private Sub OnButtonClick(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles _
                DC_P_Food_EN.Click, _
                DC_P_DryCleaning_EN.Click, _
                DC_P_Clothing_EN.Click, _
                DC_P_Restaurants_EN.Click, _
                DC_P_SchoolLunch_EN.Click, _
                DC_P_NonPresDrugs_EN.Click, _
                DC_P_PresDrugs_EN.Click, _
                DC_P_Other4_EN.Click, _
                DC_P_Other3_EN.Click, _
                DC_P_Other2_EN.Click, _
                DC_P_Other1_EN.Click, _
                DC_P_Other_EN.Click, _
                DC_P_ProfExp2_EN.Click, _
                DC_P_ProfExp1_EN.Click, _
                DC_P_ParentingTimeExp_EN.Click, _
                DC_P_Savings_EN.Click, _
                DC_P_LifeIns_EN.Click, _
                DC_P_TaxReserve_EN.Click, _
                DC_P_NonChildDep_EN.Click, _
                DC_P_Contrib_EN.Click, _
                DC_P_Gifts_EN.Click, _
                DC_P_NewsPaper_EN.Click, _
                DC_P_Alcohol_EN.Click, _
                DC_P_Entertaintment_EN.Click, _
                DC_P_DayCare_EN.Click, _
                DC_P_BabySitting_EN.Click, _
                DC_P_ChildrenLessons_EN.Click, _
                DC_P_ParentEdu_EN.Click, _
                DC_P_PrivateSchool_EN.Click, _
                DC_P_Vacations_EN.Click, _
                DC_P_Camps_EN.Click, _
                DC_P_Sports_EN.Click, _
                DC_P_ClubDues_EN.Click, _
                DC_P_Help_EN.Click, _
                DC_P_HairCare_EN.Click, _
                DC_P_OtherFlyObligations_EN.Click, _
                DC_P_ThisFlyObligations_EN.Click, _
                DC_P_MedIns_EN.Click, _
                DC_P_Orthodontic_EN.Click, _
                DC_P_Dental_EN.Click, _
                DC_P_Psychiatric_EN.Click, _
                DC_P_EyeCare_EN.Click, _
                DC_P_Medical_EN.Click, _
                DC_P_DebtService_EN.Click, _
                DC_Total_EN.Click, _
                D_FinalTotal_EN.Click, _
                DC_FinalTotal_EN.Click, _
                DB_FinalTotal_EN.Click, _
                DA_FinalTotal_EN.Click

        ' DirectCast assumes every listed sender is a Button. A sender of another type would throw
        ' here, before the Try in AddEditEndNote, so nothing would catch that exception.
        Dim oButton As Button = DirectCast(sender, Button)
        ' Passes the name as the note key and the button itself, so that only this button's image
        ' is refreshed afterwards.
        AddEditEndNote(oButton.Name, oButton)
    End Sub


    ''' <summary>
    ''' Opens the modal end-note editor for one field key and then updates the image of the button
    ''' that was clicked. Errors are shown to the user in a message box and are not passed to the
    ''' caller.
    ''' </summary>
    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)
        Try
            ' Replaces every underscore with a dot, so "DC_P_Food_EN" becomes "DC.P.Food.EN".
            ' RefreshButtonImage builds its key the same way, and the two must stay the same or
            ' the image would reflect a different note than the one edited.
            Dim Field As String = Name.Replace("_", ".")
            ' A form shown with ShowDialog is not disposed when it closes, so the Using block is
            ' what releases the dialog.
            Using f As New frmEndNote
            With f
                ' init has to run before ShowDialog so that the dialog knows which field's note it
                ' is working on.
                .init(Field)
                ' The image is read again only when the dialog returns OK. Any other result leaves
                ' the button as it was.
                If .ShowDialog = DialogResult.OK Then
                    RefreshButtonImage(btn)
                End If
            End With
            End Using
        Catch ex As Exception
            ' Catches exceptions from init, the dialog or the image refresh and shows them in a
            ' message box titled "Invalid". Because nothing is rethrown, the click handler
            ' finishes normally.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
        End Try
    End Sub


    ''' <summary>
    ''' Picks between two images from the registrar, depending on whether the stored note for this
    ''' button's key has any text. Trim makes a note of only spaces count as empty, so such a note
    ''' shows the "new" image. For example, the key "DC.P.Food.EN" with the note "  " gets
    ''' imgEndNoteNew.
    ''' </summary>
    Private Sub RefreshButtonImage(ByVal btn As Button)
        Dim Field As String = btn.Name.Replace("_", ".")
        If CaseManager_.EndNotes.GetNote(Field).Trim.Length > 0 Then
            ' A non-empty note shows the "edit" image. The image keys are strings looked up in
            ' Registrar.Instance and must exist there.
            btn.Image = Registrar.Instance().GetImage("imgEndNoteEdit")
        Else
            btn.Image = Registrar.Instance().GetImage("imgEndNoteNew")
        End If
    End Sub


    ''' <summary>
    ''' Only the three DebtService amount fields (Child, F, M) are wired to this handler. Other
    ''' amount controls do not select their text on focus unless they are added to the Handles list.
    ''' </summary>
    Private Sub Amt_OnFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles uneDC_DebtService_Child.GotFocus, uneDC_DebtService_F.GotFocus, uneDC_DebtService_M.GotFocus
        ' sender is typed as Object, so SelectAll is a late-bound call resolved at run time on the
        ' control's actual type. It selects the existing value so that typing replaces it instead
        ' of adding to it.
        sender.SelectAll()
    End Sub

End Class 'PartDC  

End Namespace
