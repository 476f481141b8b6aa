' Binds the income control's other-income and business-information fields to their business
' objects, and keeps the end-note buttons beside those fields in step with the case's notes. Each
' mapping method clears a control's bindings before adding new ones, so it can be run again after
' the business objects are reloaded. An end-note button's own name, with underscores turned into
' dots, is the key of its note in the case manager's end notes. The button image shows whether
' that note has text, and clicking the button opens a dialog to edit the note. The incorporation
' date picker binds only its check box, and the binding's Format and Parse handlers move the date
' itself.
Imports ElbeZa.Registrar
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.GUI.Controls.frmEndNote

Partial Public Class ucFinancesIncome
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Amount rows go through each composite control's MapScreenControls with the matching property
    ''' object of OtherIncomeBO_, while the free-text descriptions of the four other rows and the
    ''' employer-paid other line bind straight to string properties.
    ''' </summary>
    Private Sub MapOtherIncomeCtrls()
        With OtherIncomeBO_

            uccAutoMob_Allowance.MapScreenControls(.Emp_AutoAllowance)
            uccAutoMobile_Misc.MapScreenControls(.Emp_AutoOther)
            uccLodging.MapScreenControls(.Emp_Lodging)
            uccOtherEmployerExpPaid.MapScreenControls(.Emp_Other)

            uccCommissions.MapScreenControls(.CommissionsAndBonuses)
            uccTips.MapScreenControls(.Tips)
            uccSelfEmpIncome.MapScreenControls(.Self_Employment)
            uccSSB.MapScreenControls(.SocialSecurity)
            uccWorkComp.MapScreenControls(.WorkersComp)
            uccUnemploymentComp.MapScreenControls(.UnEmpComp)
            uccGiftsPrizes.MapScreenControls(.GiftsAndPrizes)
            uccSpousalPayment.MapScreenControls(.PaymentFromSpouse)
            uccRentalIncome.MapScreenControls(.Rents)

            HouseholdContribuFromOther.MapScreenControls(.HouseHoldContriPaymentFromOth)

            uccOI_Other1.MapScreenControls(.Other1_Amt)
            uccOI_Other2.MapScreenControls(.Other2_Amt)
            uccOI_Other3.MapScreenControls(.Other3_Amt)
            uccOI_Other4.MapScreenControls(.Other4_Amt)

        End With

        With txtOI_Other1
            ' Clearing first matters because WinForms refuses a second binding on the same Text
            ' property, so a remap without it would throw instead of rebinding.
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherIncomeBO_, "Other1_Desc")
        End With

        With txtOI_Other2
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherIncomeBO_, "Other2_Desc")
        End With

        With txtOI_Other3
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherIncomeBO_, "Other3_Desc")
        End With

        With txtOI_Other4
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherIncomeBO_, "Other4_Desc")
        End With

        With txtEPBE_Other
            .DataBindings.Clear()
            .DataBindings.Add("Text", OtherIncomeBO_, "EPBE_Other_Desc")
        End With


    End Sub

    ''' <summary>
    ''' Name, phone, entity type and similar fields bind to BusinessInfoBO_ itself, but the address,
    ''' share and revenue fields bind to nested objects, so those bindings follow the instances held
    ''' when this runs and need a remap if they are replaced.
    ''' </summary>
    Private Sub MapBusinessInfoCtrls()
        With txtBusName
            .DataBindings.Clear()
            .DataBindings.Add("Text", BusinessInfoBO_, "BusinessName")
        End With

        With txtBusAdd1
            .DataBindings.Clear()
            ' Bound to the Address object rather than a path on BusinessInfoBO_, so the five
            ' address controls share that one source instance.
            .DataBindings.Add("Text", BusinessInfoBO_.Address, "Address1")
        End With

        With txtBusAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", BusinessInfoBO_.Address, "Address2")
        End With

        With txtBusCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", BusinessInfoBO_.Address, "City")
        End With

        With txtBusState
            .DataBindings.Clear()
            .DataBindings.Add("Text", BusinessInfoBO_.Address, "State")
        End With

        With mskBusZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", BusinessInfoBO_.Address, "Zip")
        End With

        With txtBusPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", BusinessInfoBO_, "Phone")
        End With

        With txtBusinessEntity
            .DataBindings.Clear()
            .DataBindings.Add("Text", BusinessInfoBO_, "TypeOfBusinessEntity")
        End With

        With cboState
            .DataBindings.Clear()
            ' SelectedValue is bound instead of Text, so StateOfIncorporation holds the combo's
            ' value member, not the text shown in the list.
            .DataBindings.Add("SelectedValue", BusinessInfoBO_, "StateOfIncorporation")
        End With

        With dtBusinIncorporation
            .DataBindings.Clear()


            ' Only Checked is bound here; the field keeps this Binding so its Format and Parse
            ' events, handled below, can copy the date between picker and object.
            dtDateOfIncorporation_CurCheckBinder = New System.Windows.Forms.Binding("Checked", BusinessInfoBO_, "DateOfIncorporation_Exists")

            .DataBindings.Add(dtDateOfIncorporation_CurCheckBinder)

        End With

        With txtNatureOfInte
            .DataBindings.Clear()
            .DataBindings.Add("Text", BusinessInfoBO_, "NatureOfInterest")
        End With

        With txtNatureOfBusiness
            .DataBindings.Clear()
            .DataBindings.Add("Text", BusinessInfoBO_, "NatureOfBusiness")
        End With

        With unePercentOwn
            .DataBindings.Clear()
            .DataBindings.Add("Text", BusinessInfoBO_, "PercentOwnership")
        End With

        With uneNuberOfShares
            .DataBindings.Clear()
            ' Both share counts bind to the Amount property of their own nested objects, unlike
            ' PercentOwnership, which is a direct property.
            .DataBindings.Add("Text", BusinessInfoBO_.NumberOfStock, "Amount")
        End With

        With uneOutStandingShares
            .DataBindings.Clear()
            .DataBindings.Add("Text", BusinessInfoBO_.NumberOfOutStandingStock, "Amount")
        End With

        ' Gross revenue uses the same composite mapping as the other-income amounts.
        uneGrossBussRevenue.MapScreenControls(BusinessInfoBO_.GrossSalesInThisYear)

    End Sub

    ''' <summary>
    ''' Brings every end-note button's image in line with the stored notes, one RefreshButtonImage
    ''' call each.
    ''' </summary>
    Private Sub SetImages()
        RefreshButtonImage(GrossPay_EN)
        RefreshButtonImage(PayRate_EN)
        RefreshButtonImage(EN_PI_FedWH)
        RefreshButtonImage(EN_PI_FICA)
        RefreshButtonImage(EN_PI_StIncTax)
        RefreshButtonImage(EN_PI_MandRet)
        RefreshButtonImage(EN_PI_UnionDues)
        RefreshButtonImage(EN_PI_HealthIns)
        RefreshButtonImage(EN_PI_Other1)
        RefreshButtonImage(EN_PI_Other2)
        RefreshButtonImage(EN_PI_Other3)
        RefreshButtonImage(EN_PI_Other4)
        RefreshButtonImage(Fin_PI_TotalDed_EN)
        RefreshButtonImage(Fin_PI_NetPayPerPeriod_EN)
        RefreshButtonImage(Fin_PI_NetMthlyPay_EN)

        RefreshButtonImage(ExpenssPaidByEmployer_EN)

        RefreshButtonImage(AutoMobAllowance_EN)
        RefreshButtonImage(AutoMobileMisc_EN)
        RefreshButtonImage(Lodging_EN)
        RefreshButtonImage(OtherEmployerExpPaid_EN)

        RefreshButtonImage(Commissions_EN)
        RefreshButtonImage(Tips_EN)
        RefreshButtonImage(SelfEmpIncome_EN)
        RefreshButtonImage(SSB_EN)
        RefreshButtonImage(WorkComp_EN)
        RefreshButtonImage(UnemploymentComp_EN)
        RefreshButtonImage(GiftsPrizes_EN)
        RefreshButtonImage(SpousalPayment_EN)
        RefreshButtonImage(EN_PI_LocalWageTax)
        RefreshButtonImage(RentalIncome_EN)
        RefreshButtonImage(HouseholdContribuFromOther_EN)

        RefreshButtonImage(Other1_EN)
        RefreshButtonImage(Other2_EN)
        RefreshButtonImage(Other3_EN)
        RefreshButtonImage(Other4_EN)

        RefreshButtonImage(BusinessName_EN)
        RefreshButtonImage(BusNature_EN)
        RefreshButtonImage(State_EN)
        RefreshButtonImage(IncorpDt_EN)
        RefreshButtonImage(NatureOfInte_EN)
        RefreshButtonImage(NatureOfBusiness_EN)

        RefreshButtonImage(PercentOwn_EN)
        RefreshButtonImage(NuberOfShares_EN)
        RefreshButtonImage(OutStandingShares_EN)

        RefreshButtonImage(GrossBussRevenue_EN)
        RefreshButtonImage(TotalGrossMoIncome_EN)

    End Sub

    ''' <summary>
    ''' One handler serves every end-note button, so a button's Name must equal its note key with
    ''' dots written as underscores.
    ''' </summary>
    Private Sub OnButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrossPay_EN.Click, _
    EN_PI_Other4.Click, EN_PI_Other3.Click, EN_PI_Other2.Click, EN_PI_Other1.Click, EN_PI_FICA.Click, EN_PI_HealthIns.Click, EN_PI_UnionDues.Click, EN_PI_MandRet.Click, EN_PI_StIncTax.Click, _
    EN_PI_LocalWageTax.Click, EN_PI_FedWH.Click, SelfEmpIncome_EN.Click, Tips_EN.Click, Commissions_EN.Click, WorkComp_EN.Click, SSB_EN.Click, Other1_EN.Click, Other4_EN.Click, Other3_EN.Click, Other2_EN.Click, _
    BusinessName_EN.Click, BusNature_EN.Click, PayRate_EN.Click, Fin_PI_NetMthlyPay_EN.Click, Fin_PI_NetPayPerPeriod_EN.Click, Fin_PI_TotalDed_EN.Click, HouseholdContribuFromOther_EN.Click, RentalIncome_EN.Click, _
    SpousalPayment_EN.Click, GiftsPrizes_EN.Click, UnemploymentComp_EN.Click, State_EN.Click, IncorpDt_EN.Click, NatureOfInte_EN.Click, NatureOfBusiness_EN.Click, PercentOwn_EN.Click, GrossBussRevenue_EN.Click, _
    OutStandingShares_EN.Click, NuberOfShares_EN.Click, TotalGrossMoIncome_EN.Click, OtherEmployerExpPaid_EN.Click, Lodging_EN.Click, AutoMobileMisc_EN.Click, AutoMobAllowance_EN.Click, ExpenssPaidByEmployer_EN.Click

        Dim btn As Button
        ' The implicit cast from Object works only because every handled sender is a Button.
        btn = sender

        AddEditEndNote(btn.Name.ToString, btn)
    End Sub

    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)
        Dim strName As String
        Try

            ' For example, EN_PI_FedWH becomes EN.PI.FedWH, the key handed to the dialog.
            strName = Name.Replace("_", ".")
            ' Using disposes the dialog whether it closes by OK, by cancel or by an exception.
            Using FEN As New frmEndNote
                With FEN
                    .init(strName)
                    If (.ShowDialog = Windows.Forms.DialogResult.OK) Then
                        ' Only an OK result refreshes the image, so a cancelled edit leaves the
                        ' button as it was.
                        RefreshButtonImage(btn)
                    End If
                End With
            End Using
        Catch ex As Exception
            ' Errors from the dialog are shown to the user and do not escape the click handler.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)

        Finally
        End Try
    End Sub

    Private Sub RefreshButtonImage(ByVal btn As Button)
        Dim strName As String
        strName = btn.Name.Replace("_", ".")
        ' A note of only spaces trims to length zero and so gets the new-note image, not the edit
        ' image.
        If (CaseManager_.EndNotes.GetNote(strName).Trim.Length > 0) Then
            ' Images come by name from the Registrar singleton.
            btn.Image = Registrar.Instance().GetImage("imgEndNoteEdit")
        Else
            btn.Image = Registrar.Instance().GetImage("imgEndNoteNew")
        End If

    End Sub


    ''' <summary>Date of Incorporation formatting logic</summary>
    Private Sub dtDateOfIncorporation_CurCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtDateOfIncorporation_CurCheckBinder.Format
        ' Format runs when the object's values are pushed into the picker: a stored date is shown
        ' when one exists, otherwise today's date, so the unchecked picker still holds a valid
        ' value.
        If (BusinessInfoBO_.DateOfIncorporation_Exists = True) Then
            dtBusinIncorporation.Value = BusinessInfoBO_.DateOfIncorporation
        Else
            ' A date string is assigned to Value here, which compiles only through implicit
            ' conversion back to a date.
            dtBusinIncorporation.Value = System.DateTime.Today.ToShortDateString
        End If
    End Sub

    ''' <summary>Date of Incorporation parsing logic</summary>
    Private Sub dtDateOfIncorporation_CurCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtDateOfIncorporation_CurCheckBinder.Parse
        ' Parse runs when the check box writes back: a checked picker saves its date, and an
        ' unchecked one saves DateTime.MinValue as a short date string, while the binding itself
        ' stores Checked in DateOfIncorporation_Exists.
        If (dtBusinIncorporation.Checked = True) Then
            BusinessInfoBO_.DateOfIncorporation = dtBusinIncorporation.Value.ToShortDateString
        Else
            BusinessInfoBO_.DateOfIncorporation = DateTime.MinValue.ToShortDateString
        End If
    End Sub
End Class
