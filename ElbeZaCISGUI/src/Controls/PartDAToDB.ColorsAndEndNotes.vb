' Colors a fixed set of amount cells, reacts to a few control events, and keeps each end-note
' button's icon in step with whether a note is stored for it. A button's Name, with every
' underscore turned into a dot, is the key that ties it to its note. AddEditEndNote hands that key
' to the frmEndNote dialog, and RefreshButtonImage looks up the same key in CaseManager_.EndNotes
' to pick the "edit" or "new" image. SetImages refreshes every button this way, while
' OnButtonClick sends a click through the dialog and then refreshes only that button.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Namespace Controls
    Partial Public Class PartDAToDB
        Inherits System.Windows.Forms.UserControl


#Region " BackColor Controls "

        ''' <summary>
        ''' Applies the same color pair, LightBlue then Black, to each listed cell through that
        ''' cell's own SetControlColor. Rows come in groups of five that share a stem, one control
        ''' for each suffix J, C, M, F and Child. Any cell not named here is left as it was by this
        ''' method, so adding a row to the colored set means adding all five of its calls.
        ''' </summary>
        Private Sub SetBackColor()
            ' part A 
            uccDA_T_Heat_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Heat_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Heat_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Heat_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Heat_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_T_Ins_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Ins_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Ins_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Ins_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Ins_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_T_Other_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Other_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Other_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Other_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Other_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_T_Other2_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Other2_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Other2_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Other2_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Other2_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_T_Other4_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Other4_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Other4_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Other4_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_T_Other4_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_H_RealEstateTax_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_RealEstateTax_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_RealEstateTax_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_RealEstateTax_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_RealEstateTax_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_H_OtherMortLoan1_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_OtherMortLoan1_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_OtherMortLoan1_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_OtherMortLoan1_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_OtherMortLoan1_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_H_OtherMortLoan3_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_OtherMortLoan3_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_OtherMortLoan3_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_OtherMortLoan3_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_OtherMortLoan3_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_H_Gas_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Gas_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Gas_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Gas_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Gas_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_H_GarbageRemoval_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_GarbageRemoval_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_GarbageRemoval_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_GarbageRemoval_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_GarbageRemoval_Child.SetControlColor(Color.LightBlue, Color.Black)


            uccDA_H_LawnCare_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_LawnCare_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_LawnCare_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_LawnCare_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_LawnCare_Child.SetControlColor(Color.LightBlue, Color.Black)

            ' Here C comes before J, unlike the other groups; nothing in this method depends on
            ' the order of the five calls.
            uccDA_H_Repairs_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Repairs_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Repairs_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Repairs_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Repairs_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_H_Other1_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Other1_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Other1_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Other1_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Other1_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_H_Other3_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Other3_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Other3_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Other3_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_H_Other3_Child.SetControlColor(Color.LightBlue, Color.Black)

            ' The TOrH cells get the same pair, but their end-note buttons use the prefix DA_TH,
            ' so a cell's name and its row's end-note key do not share a stem.
            uccDA_TOrH_Tel_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Tel_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Tel_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Tel_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Tel_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_TOrH_SvcContracts_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_SvcContracts_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_SvcContracts_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_SvcContracts_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_SvcContracts_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_TOrH_Plumber_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Plumber_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Plumber_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Plumber_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Plumber_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_TOrH_IntenetChg_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_IntenetChg_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_IntenetChg_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_IntenetChg_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_IntenetChg_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_TOrH_Other1_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Other1_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Other1_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Other1_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Other1_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDA_TOrH_Other3_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Other3_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Other3_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Other3_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDA_TOrH_Other3_Child.SetControlColor(Color.LightBlue, Color.Black)

            ' part B 
            uccDB_AutoPayment_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_AutoPayment_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_AutoPayment_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_AutoPayment_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_AutoPayment_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDB_Registration_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Registration_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Registration_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Registration_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Registration_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDB_Fuel_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Fuel_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Fuel_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Fuel_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Fuel_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDB_Other_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Other_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Other_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Other_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Other_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDB_Other2_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Other2_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Other2_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Other2_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Other2_Child.SetControlColor(Color.LightBlue, Color.Black)

            uccDB_Other4_J.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Other4_C.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Other4_M.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Other4_F.SetControlColor(Color.LightBlue, Color.Black)
            uccDB_Other4_Child.SetControlColor(Color.LightBlue, Color.Black)

        End Sub
#End Region


#Region " Control events "

        ''' <summary>
        ''' This handler only informs the user and changes no values, so correcting the counts is
        ''' left to the user. The box is modal, so the handler returns only after OK is pressed.
        ''' </summary>
        Private Sub PartDBO__InvalidNumOfChildrenWarning(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartDBO_.InvalidNumOfChildrenWarning
            MessageBox.Show("Total of child(ren) with mother and father can not exceed # of children listed in Part A (2a).", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>
        ''' Wired to GotFocus of the two number-of-children editors, not to Enter despite the
        ''' method's name. sender is typed Object, so SelectAll is bound late, at run time, on the
        ''' actual control. That needs Option Strict Off and raises MissingMemberException if a
        ''' control without SelectAll is added to the Handles list. Selecting everything lets a
        ''' typed digit replace the whole value instead of being inserted into it.
        ''' </summary>
        Private Sub Control_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uneDA_NumChildren_C.GotFocus, uneDA_NumChildren_J.GotFocus
            sender.SelectAll()
        End Sub

#End Region

#Region " Update images for end notes and exiting of part A"

        ''' <summary>
        ''' Brings every end-note button's icon up to date in one pass through RefreshButtonImage.
        ''' It reads CaseManager_.EndNotes, so it has to run after the case's notes are available. A
        ''' button left out of this list keeps whatever image it had until it is clicked and its
        ''' dialog closes with OK.
        ''' </summary>
        Private Sub SetImages()
            ' The two number-of-children buttons are keyed "D.NumChildren.Jt.EN" and
            ' "D.NumChildren.Cur.EN".
            RefreshButtonImage(D_NumChildren_Jt_EN)
            RefreshButtonImage(D_NumChildren_Cur_EN)

            'part A tenant 
            RefreshButtonImage(DA_T_Rent_EN)
            RefreshButtonImage(DA_T_Gas_EN)
            RefreshButtonImage(DA_T_Heat_EN)
            RefreshButtonImage(DA_T_Ins_EN)
            RefreshButtonImage(DA_T_Parking_EN)
            RefreshButtonImage(DA_T_Rent_EN)
            RefreshButtonImage(DA_T_Other_EN)
            RefreshButtonImage(DA_T_Other1_EN)
            RefreshButtonImage(DA_T_Other2_EN)
            RefreshButtonImage(DA_T_Other3_EN)
            RefreshButtonImage(DA_T_Other4_EN)

            'part A Homeowner
            RefreshButtonImage(DA_H_Mort_EN)
            RefreshButtonImage(DA_H_RealEstateTax_EN)
            RefreshButtonImage(DA_H_HomeIns_EN)
            RefreshButtonImage(DA_H_Mort1_EN)
            RefreshButtonImage(DA_H_Mort2_EN)
            RefreshButtonImage(DA_H_Mort3_EN)
            RefreshButtonImage(DA_H_Heat_EN)
            RefreshButtonImage(DA_H_Gas_EN)
            RefreshButtonImage(DA_H_Water_EN)
            RefreshButtonImage(DA_H_Garbage_EN)
            RefreshButtonImage(DA_H_SnowRemoval_EN)
            RefreshButtonImage(DA_H_LawnCare_EN)
            RefreshButtonImage(DA_H_Maint_EN)
            RefreshButtonImage(DA_H_Repairs_EN)
            RefreshButtonImage(DA_H_Other_EN)
            RefreshButtonImage(DA_H_Other1_EN)
            RefreshButtonImage(DA_H_Other2_EN)
            RefreshButtonImage(DA_H_Other3_EN)
            RefreshButtonImage(DA_H_Other4_EN)

            'part A Ten. and Homeowner
            RefreshButtonImage(DA_TH_Tel_EN)
            RefreshButtonImage(DA_TH_Mobile_EN)
            RefreshButtonImage(DA_TH_Svc_EN)
            RefreshButtonImage(DA_TH_Plumber_EN)
            RefreshButtonImage(DA_TH_Cable_EN)
            RefreshButtonImage(DA_TH_Equipment_EN)
            RefreshButtonImage(DA_TH_InternetChgs_EN)
            RefreshButtonImage(DA_TH_Other_EN)
            RefreshButtonImage(DA_TH_Other1_EN)
            RefreshButtonImage(DA_TH_Other2_EN)
            RefreshButtonImage(DA_TH_Other3_EN)
            RefreshButtonImage(DA_TH_Other4_EN)
            ' The Part A total has its own end-note button, keyed "DA.Total.EN" like any other.
            RefreshButtonImage(DA_Total_EN)

            'Part B
            RefreshButtonImage(DB_T_AutoPayment_EN)
            RefreshButtonImage(DB_T_AutoIns_EN)
            RefreshButtonImage(DB_T_Reg_EN)
            RefreshButtonImage(DB_T_Maint_EN)
            RefreshButtonImage(DB_T_Fuel_EN)
            RefreshButtonImage(DB_T_CommutingExp_EN)
            RefreshButtonImage(DB_T_Other_EN)
            RefreshButtonImage(DB_T_Other1_EN)
            RefreshButtonImage(DB_T_Other2_EN)
            RefreshButtonImage(DB_T_Other3_EN)
            RefreshButtonImage(DB_T_Other4_EN)
            RefreshButtonImage(DB_Total_EN)
        End Sub


        ''' <summary>
        ''' One handler serves every end-note button in the Handles list. A new end-note button must
        ''' be added both here, so it opens its dialog, and to SetImages, so its icon is set in the
        ''' full refresh. CType throws InvalidCastException if a sender that is not a Button is ever
        ''' wired in.
        ''' </summary>
        Private Sub OnButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DA_H_RealEstateTax_EN.Click, _
        DA_H_LawnCare_EN.Click, DA_H_SnowRemoval_EN.Click, DA_H_Maint_EN.Click, DA_H_Repairs_EN.Click, DA_H_Mort_EN.Click, DA_H_Mort1_EN.Click, DA_H_Mort2_EN.Click, _
        DA_H_Mort3_EN.Click, DA_H_Heat_EN.Click, DA_H_Gas_EN.Click, DA_H_Water_EN.Click, DA_H_Garbage_EN.Click, DA_H_Other_EN.Click, DA_H_Other1_EN.Click, DA_H_HomeIns_EN.Click, _
        DA_H_Other2_EN.Click, DA_H_Other3_EN.Click, DA_H_Other4_EN.Click, DA_TH_Plumber_EN.Click, DA_TH_Other3_EN.Click, DA_TH_Other2_EN.Click, _
        DA_TH_Other_EN.Click, DA_TH_Other1_EN.Click, DA_TH_Tel_EN.Click, DA_TH_Mobile_EN.Click, DA_TH_Cable_EN.Click, DA_TH_Equipment_EN.Click, DA_TH_Svc_EN.Click, _
        DA_TH_Other4_EN.Click, DA_TH_InternetChgs_EN.Click, DA_T_Rent_EN.Click, DA_T_Other_EN.Click, DA_T_Other1_EN.Click, DA_T_Ins_EN.Click, DA_T_Other2_EN.Click, _
        DA_T_Other3_EN.Click, DA_T_Other4_EN.Click, DA_T_Parking_EN.Click, DA_T_Gas_EN.Click, DA_T_Heat_EN.Click, _
        DB_T_Other_EN.Click, DB_T_Other1_EN.Click, DB_T_Other2_EN.Click, DB_T_AutoIns_EN.Click, DB_T_AutoPayment_EN.Click, DB_T_CommutingExp_EN.Click, _
        DB_T_Other3_EN.Click, DB_T_Other4_EN.Click, DB_T_Maint_EN.Click, DB_T_Fuel_EN.Click, DB_T_Reg_EN.Click, _
        DA_Total_EN.Click, DB_Total_EN.Click, _
        D_NumChildren_Jt_EN.Click, D_NumChildren_Cur_EN.Click

            ' The sender is the clicked button itself, so its Name supplies the note key and the
            ' same instance receives the new icon.
            Dim btn As Button = CType(sender, Button)

            AddEditEndNote(btn.Name, btn)

        End Sub

        ''' <summary>
        ''' Opens frmEndNote for one question key and refreshes the button's icon only when the
        ''' dialog closes with OK, since only then may the note have been added, changed or cleared.
        ''' Using disposes the form on every path, including exceptions. Any exception from the key,
        ''' init, ShowDialog or the refresh is caught and shown in a box titled "Invalid", so it
        ''' never reaches the click handler.
        ''' </summary>
        Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)
            Try
                ' Every underscore becomes a dot, so "DB_T_Fuel_EN" gives "DB.T.Fuel.EN".
                ' RefreshButtonImage derives its key the same way, and the two must stay identical
                ' or the icon would reflect a different note than the one edited.
                Dim Qnum As String = Name.Replace("_", ".")
                Using endNote As New frmEndNote


                With endNote
                    ' init is called before ShowDialog so the form is set up for this key when it
                    ' appears.
                    .init(Qnum)
                    ' Cancel or any other result leaves the icon unchanged.
                    If .ShowDialog() = DialogResult.OK Then
                        Me.RefreshButtonImage(btn)
                    End If
                End With
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
            Finally

            End Try

        End Sub

        ''' <summary>
        ''' Chooses the icon from the stored note text. Any non-whitespace character means a note
        ''' exists and gives "imgEndNoteEdit"; otherwise the button gets "imgEndNoteNew". For
        ''' example, a note of "   " trims to length 0 and shows the new-note image. GetNote's
        ''' result is trimmed directly, so a string is expected back, empty when no note is stored.
        ''' This method catches nothing, so a failure in the lookup or in GetImage passes to its
        ''' caller.
        ''' </summary>
        Private Sub RefreshButtonImage(ByVal btn As Button)
            ' Same key rule as AddEditEndNote: "DA_H_Gas_EN" is looked up as "DA.H.Gas.EN".
            Dim Qnum As String = btn.Name.Replace("_", ".")
            If CaseManager_.EndNotes.GetNote(Qnum).Trim.Length > 0 Then
                btn.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
            Else
                btn.Image = Registrar.Instance.GetImage("imgEndNoteNew")
            End If
        End Sub

#End Region

#Region "Checks button"

        ''' <summary>
        ''' Passes the new Checked state to SetIndHistExpControls on every change, both when
        ''' checking and unchecking. An exception from that call is shown in an error box, and the
        ''' checkbox keeps its new state.
        ''' </summary>
        Private Sub chkHE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHE.CheckedChanged
            Try
                SetIndHistExpControls(chkHE.Checked)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Sub

#End Region

    End Class
End Namespace
