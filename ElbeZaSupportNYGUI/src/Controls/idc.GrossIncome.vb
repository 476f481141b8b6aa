' This is a gross-income editing control that binds its amount editors, combo boxes, text boxes
' and total fields to the income business object IncomeBO_ and its GrossIncome and SalaryOrWage
' parts. It also runs a set of end-note buttons whose images show whether a note already exists.
' MapIncomeCtrls attaches every binding and can be called again, because it clears each control's
' bindings before adding new ones. The combo lookup lists come from moDataProvider_ through the
' Load*List methods, and they should be filled before binding so that SelectedValue can match
' ValueMember entries. Each note button's name, with underscores turned into dots, is the key
' under which its note is stored in CaseManager_.EndNotes.
Imports System.Data.SqlTypes
Imports Microsoft.Win32
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Common

Namespace Controls

    Partial Public Class GrossIncome
        Inherits System.Windows.Forms.UserControl

#Region "Private Variables"

#Region "DataTables"

#End Region

#End Region

#Region "Controls"

        ''' <summary>
        ''' Editors for three of the computed totals; MapIncomeCtrls binds their Text to GrossIncome
        ''' properties so they show values the business object produces.
        ''' </summary>
        Private WithEvents uneTotalDisabilityBenefits As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneTotalLessTaxPref As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Private WithEvents uneTotalAnnualIncome As Infragistics.Win.UltraWinEditors.UltraNumericEditor

#End Region

#Region "Private Functions"

        ''' <summary>
        ''' Connects every screen control on this page to the current IncomeBO_. Amount controls are
        ''' handed their business property through MapScreenControls, and the rest use WinForms
        ''' DataBindings. Call it again whenever IncomeBO_ is replaced, so the controls follow the
        ''' new object.
        ''' </summary>
        Private Sub MapIncomeCtrls()

            ' Inside this block a leading dot means IncomeBO_.GrossIncome. The later
            ' DataBindings.Add calls name their source explicitly, since a few of them bind to
            ' IncomeBO_ or IncomeBO_.SalaryOrWage instead.
            With IncomeBO_.GrossIncome

                uccFedTax_Amt.MapScreenControls(.FederalTax)
                uccNYStateTax_Amt.MapScreenControls(.NYStateTax)
                uccLocalTax_Amt.MapScreenControls(.LocalTax)
                uccSSTax_Amt.MapScreenControls(.SocialSecurityTax)
                uccMedicare_Amt.MapScreenControls(.MedicareTax)
                uccOther1Tax_Amt.MapScreenControls(.OtherDed1)
                uccOther2Tax_Amt.MapScreenControls(.OtherDed2)
                uccOther3Tax_Amt.MapScreenControls(.OtherDed3)
                uccBonus_Amt.MapScreenControls(.Bonus)
                uccCommissions_Amt.MapScreenControls(.Commissions)
                uccFringeBenefits.MapScreenControls(.FringeBenefits)
                uccPartnershipIncome.MapScreenControls(.PartnershipIncome)
                uccRoyalties_Amt.MapScreenControls(.Royalties)
                uccSaleOIfAssets_Amt.MapScreenControls(.SaleOfAssets)
                uccDividendsIncome_Amt.MapScreenControls(.DividendsIncome)
                uccInterestIncome.MapScreenControls(.InterestIncome)
                uccRealEstateIncome.MapScreenControls(.RealEstateIncome)
                uccTrustIncome.MapScreenControls(.TrustIncome)
                uccPensionIncome.MapScreenControls(.PensionIncome)
                uccAwardsAndPrizes_Amt.MapScreenControls(.AwardsAndPrizes)
                uccLegaciesAndGifts_Amt.MapScreenControls(.LegaciesAndGifts)
                uccAlimonyFromPriorMarriage_Amt.MapScreenControls(.AlimonyFromPriorMarriage)
                uccChildSupFromPriorMarriage_Amt.MapScreenControls(.ChildSupFromPriorMarriage)
                uccDeferredComp_Amt.MapScreenControls(.DeferredComp)
                uccWageLikeIncome_Amt.MapScreenControls(.WageLikeIncome)
                uccCapitalGainDed_Amt.MapScreenControls(.CapitalGainDed)
                uccDepreciation_Amt.MapScreenControls(.Depreciation)
                uccStockOptions_Amt.MapScreenControls(.StockOptions)
                uccSocialSecurity_Amt.MapScreenControls(.SSIncome)
                uccUnEmpComp_Amt.MapScreenControls(.UnEmpComp)
                uccDisabilityIncome_Amt.MapScreenControls(.DisabilityComp)
                uccWorkersComp_Amt.MapScreenControls(.WorkersComp)
                uccDepreciation_Amt.MapScreenControls(.Depreciation)
                uccPublicAssistance_Amt.MapScreenControls(.PublicAssistance)
                uccOther_Amt.MapScreenControls(.Other)

                ' Each binding block below clears first because WinForms throws if the same
                ' control property is bound twice. Clearing lets MapIncomeCtrls run repeatedly
                ' without error.
                With cboYesNoNA
                    .DataBindings.Clear()
                    ' OnPropertyChanged writes the chosen value into the business object as soon
                    ' as the selection changes, not when the combo is validated. This works only
                    ' if cboYesNoNA already has its DataSource and ValueMember from
                    ' LoadYesNoNAList.
                    .DataBindings.Add("SelectedValue", IncomeBO_.GrossIncome, "IncomeChangedOption", False, DataSourceUpdateMode.OnPropertyChanged)
                End With

                With mskSSN
                    .DataBindings.Clear()
                    ' This uses the default update mode, so the typed text reaches the business
                    ' object when the masked box validates, usually as focus leaves it, not on
                    ' each keystroke.
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "yourSSN")
                End With

                With cboPayPeriod
                    .DataBindings.Clear()
                    .DataBindings.Add("SelectedValue", IncomeBO_.GrossIncome, "PayPeriod", False, DataSourceUpdateMode.OnPropertyChanged)
                End With

                With cboDivAndInterests
                    .DataBindings.Clear()
                    .DataBindings.Add("SelectedValue", IncomeBO_.GrossIncome, "InterestTaxApplnType", False, DataSourceUpdateMode.OnPropertyChanged)
                End With

                With cboAwardsAndGifts
                    .DataBindings.Clear()
                    .DataBindings.Add("SelectedValue", IncomeBO_.GrossIncome, "GiftsTaxApplnType", False, DataSourceUpdateMode.OnPropertyChanged)
                End With

                ' The three description boxes pair with the OtherDed1..3 amount controls mapped
                ' above, so each free-form deduction has a label and an amount.
                With txtOtherDed1_Desc
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "OtherDed1_Desc")
                End With

                With txtOtherDed2_Desc
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "OtherDed2_Desc")
                End With

                With txtOtherDed3_Desc
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "OtherDed3_Desc")
                End With

                ' The total editors are bound through Text, so the bound property's value passes
                ' through string formatting on its way to the control.
                With uneTotalDeductions
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "TotalDeductions")
                End With

                With uneTotalAnnualDeductions
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "TotalAnnualDeductions")
                End With

                ' The source here is SalaryOrWage, not GrossIncome, so this total follows the
                ' salary part of the income object.
                With uneTotalAnnual_Salary
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.SalaryOrWage, "TotalAnnualSalaryOrWages")
                End With

                ' Adjusted annual income and Notes are bound to IncomeBO_ itself, not to one of
                ' its parts.
                With uneAdjustedAnnualIncome
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_, "AdjustedAnnualIncome")
                End With

                With uneTotalAnnualBonus
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "TotalAnnualBonus")
                End With

                With unePartnershipIncTotal
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "TotalPartnershipIncome")
                End With

                With uneTotalDivAndInt
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "TotalAnnualDivAndInt")
                End With

                With uneTotalAlimony
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "TotalAnnualAlimony")
                End With

                With uneTotalLessTaxPref
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "TotalAnnualLessTaxPrefItems")
                End With

                With uneTotalDisabilityBenefits
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "TotalAnnualDisabilityBenefits")
                End With

                With uneTotalAnnualIncome
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_.GrossIncome, "TotalAnnualIncome")
                End With

                With txtNotes
                    .DataBindings.Clear()
                    .DataBindings.Add("Text", IncomeBO_, "Notes")
                End With

            End With

        End Sub

        Private Sub GrossIncome_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        End Sub

        ''' <summary>
        ''' Fills the pay period combo once and caches the table in PayPeriodDT_. If the provider
        ''' returns Nothing, the field stays Nothing and the next call tries the fetch again.
        ''' </summary>
        Private Sub LoadPayPeriodList()
            If PayPeriodDT_ Is Nothing Then
                PayPeriodDT_ = moDataProvider_.GetPayPeriodList()
                If PayPeriodDT_ IsNot Nothing Then
                    cboPayPeriod.DataSource = PayPeriodDT_

                    ' The Description column supplies what the user sees, and PayPeriodID is the
                    ' value MapIncomeCtrls binds to the business object's PayPeriod.
                    With cboPayPeriod
                        .DisplayMember = "Description"
                        .ValueMember = "PayPeriodID"
                    End With

                End If
            End If
        End Sub

        ''' <summary>
        ''' Fetches a fresh table on every call and does not cache it. Each combo passed in
        ''' therefore gets its own DataTable, whereas two combos sharing one table under the same
        ''' BindingContext would share a CurrencyManager and move their selections together.
        ''' </summary>
        Private Sub LoadTaxApplicationList(ByVal combo As ComboBox)
            Dim dt As DataTable = moDataProvider_.GetTaxApplicationTypeList()
            If dt IsNot Nothing Then
                combo.DataSource = dt
                ' TaxApplicationTypeID is the value stored into InterestTaxApplnType or
                ' GiftsTaxApplnType through the SelectedValue bindings.
                With combo
                    .DisplayMember = "Description"
                    .ValueMember = "TaxApplicationTypeID"
                End With
            End If
        End Sub

        ''' <summary>
        ''' Same caching pattern as LoadPayPeriodList: fetched once into YesNoNADT_, and fetched
        ''' again only while the provider keeps returning Nothing.
        ''' </summary>
        Private Sub LoadYesNoNAList()
            If YesNoNADT_ Is Nothing Then
                YesNoNADT_ = moDataProvider_.GetYesNoNAList()
                If YesNoNADT_ IsNot Nothing Then
                    cboYesNoNA.DataSource = YesNoNADT_

                    ' YesNoNAID is the value written to IncomeChangedOption through the
                    ' SelectedValue binding.
                    With cboYesNoNA
                        .DisplayMember = "Description"
                        .ValueMember = "YesNoNAID"
                    End With

                End If
            End If
        End Sub

#End Region

#Region "Note Image Functions"

        ''' <summary>
        ''' Sets each note button's image to match whether its note exists, calling
        ''' RefreshButtonImage once per button. A new note button has to be added both here and to
        ''' the OnButtonClick Handles list.
        ''' </summary>
        Private Sub SetImages()

            'Finance/Income
            RefreshButtonImage(Fin_Inc_TotalAnnualInc_EN)
            RefreshButtonImage(Fin_Inc_FedTax_EN)
            RefreshButtonImage(Fin_Inc_NYStateTax_EN)
            RefreshButtonImage(Fin_Inc_LocalTax_EN)
            RefreshButtonImage(Fin_Inc_SSTax_EN)
            RefreshButtonImage(Fin_Inc_Medicare_EN)
            RefreshButtonImage(Fin_Inc_Other1Tax_EN)
            RefreshButtonImage(Fin_Inc_Other2Tax_EN)
            RefreshButtonImage(Fin_Inc_Other3Tax_EN)
            RefreshButtonImage(Fin_Inc_TotalDed_EN)
            RefreshButtonImage(Fin_Inc_TotalAnnualDed_EN)
            RefreshButtonImage(Fin_Inc_AnnualAdjIncome_EN)
            RefreshButtonImage(Fin_Inc_Bonus_EN)
            RefreshButtonImage(Fin_Inc_Commissions_EN)
            RefreshButtonImage(Fin_Inc_FringeBenefits_EN)
            RefreshButtonImage(Fin_Inc_AnnualTotalBonus_EN)
            RefreshButtonImage(Fin_Inc_PartnershipIncome_EN)
            RefreshButtonImage(Fin_Inc_Royalties_EN)
            RefreshButtonImage(Fin_Inc_SaleOfAssets_EN)
            RefreshButtonImage(Fin_Inc_TotalPartnerships_EN)
            RefreshButtonImage(Fin_Inc_DividendsInc_EN)
            RefreshButtonImage(Fin_Inc_InterestInc_EN)
            RefreshButtonImage(Fin_Inc_TotalDivAndInt_EN)
            RefreshButtonImage(Fin_Inc_REIncome_EN)
            RefreshButtonImage(Fin_Inc_TrustIncome_EN)
            RefreshButtonImage(Fin_Inc_PensionIncome_EN)
            RefreshButtonImage(Fin_Inc_Awards_EN)
            RefreshButtonImage(Fin_Inc_Legacies_EN)
            RefreshButtonImage(Fin_Inc_Alimony_EN)
            RefreshButtonImage(Fin_Inc_ChildSupFromPriorMarriage_EN)
            RefreshButtonImage(Fin_Inc_DeferredComp_EN)
            RefreshButtonImage(Fin_Inc_WageLikeIncome_EN)
            RefreshButtonImage(Fin_Inc_TotalIncomeFromOtherSources_EN)
            RefreshButtonImage(Fin_Inc_CapGain_EN)
            RefreshButtonImage(Fin_Inc_Depreciation_EN)
            RefreshButtonImage(Fin_Inc_StockOptions_EN)
            RefreshButtonImage(Fin_Inc_LessAnnualTotal_EN)
            RefreshButtonImage(Fin_Inc_SocialSecIncome_EN)
            RefreshButtonImage(Fin_Inc_UnEmpComp_EN)
            RefreshButtonImage(Fin_Inc_DisabilityIncome_EN)
            RefreshButtonImage(Fin_Inc_WorkersComp_EN)
            RefreshButtonImage(Fin_Inc_DisabilityBenefits_EN)
            RefreshButtonImage(Fin_Inc_PublicAssistance_EN)
            RefreshButtonImage(Fin_Inc_Other_EN)
            RefreshButtonImage(Fin_Inc_TotalAnnualIncome_EN)
        End Sub

        ''' <summary>
        ''' One handler serves every end-note button. The clicked button is found from sender, and
        ''' its Name alone decides which note is edited, so each button's name must equal its note
        ''' key with dots written as underscores.
        ''' </summary>
        Private Sub OnButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles Fin_Inc_TotalAnnualInc_EN.Click, Fin_Inc_FedTax_EN.Click, Fin_Inc_NYStateTax_EN.Click, _
                    Fin_Inc_Other1Tax_EN.Click, Fin_Inc_SSTax_EN.Click, Fin_Inc_LocalTax_EN.Click, _
                    Fin_Inc_TotalAnnualDed_EN.Click, Fin_Inc_TotalDed_EN.Click, Fin_Inc_Other3Tax_EN.Click, _
                    Fin_Inc_Other2Tax_EN.Click, Fin_Inc_AnnualAdjIncome_EN.Click, Fin_Inc_Bonus_EN.Click, _
                    Fin_Inc_Commissions_EN.Click, Fin_Inc_FringeBenefits_EN.Click, Fin_Inc_AnnualTotalBonus_EN.Click, _
                    Fin_Inc_PartnershipIncome_EN.Click, Fin_Inc_Royalties_EN.Click, Fin_Inc_SaleOfAssets_EN.Click, _
                    Fin_Inc_TotalPartnerships_EN.Click, Fin_Inc_DividendsInc_EN.Click, Fin_Inc_InterestInc_EN.Click, _
                    Fin_Inc_TotalDivAndInt_EN.Click, Fin_Inc_REIncome_EN.Click, Fin_Inc_TrustIncome_EN.Click, _
                    Fin_Inc_PensionIncome_EN.Click, Fin_Inc_Awards_EN.Click, Fin_Inc_Legacies_EN.Click, _
                    Fin_Inc_Alimony_EN.Click, Fin_Inc_ChildSupFromPriorMarriage_EN.Click, Fin_Inc_DeferredComp_EN.Click, _
                    Fin_Inc_WageLikeIncome_EN.Click, Fin_Inc_TotalIncomeFromOtherSources_EN.Click, Fin_Inc_CapGain_EN.Click, _
                    Fin_Inc_Medicare_EN.Click, Fin_Inc_Depreciation_EN.Click, Fin_Inc_StockOptions_EN.Click, _
                    Fin_Inc_LessAnnualTotal_EN.Click, Fin_Inc_SocialSecIncome_EN.Click, Fin_Inc_UnEmpComp_EN.Click, _
                    Fin_Inc_DisabilityIncome_EN.Click, Fin_Inc_WorkersComp_EN.Click, Fin_Inc_DisabilityBenefits_EN.Click, _
                    Fin_Inc_PublicAssistance_EN.Click, Fin_Inc_Other_EN.Click, Fin_Inc_TotalAnnualIncome_EN.Click
            ' The cast assumes every handled sender is a Button, which holds for each control in
            ' the Handles list.
            Dim btn As Button = CType(sender, Button)
            AddEditEndNote(btn.Name.ToString, btn)
        End Sub

        ''' <summary>
        ''' Opens the note editor for one key and refreshes that button's image only when the dialog
        ''' returns OK. For example, Name "Fin_Inc_FedTax_EN" becomes the key "Fin.Inc.FedTax.EN". A
        ''' cancelled dialog leaves the image as it was. Any exception, including from init or the
        ''' dialog, is reported in a message box and does not propagate.
        ''' </summary>
        Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)
            Try
                Dim NoteName As String
                NoteName = Name.Replace("_", ".")
                ' Using disposes the modal form once it closes, since ShowDialog does not dispose
                ' a form when it is dismissed.
                Using f As New frmEndNote

                With f
                    .init(NoteName)
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        RefreshButtonImage(btn)
                    End If
                End With
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
            End Try
        End Sub

        ''' <summary>
        ''' Picks the edit image when the note under this button's key has non-blank text, and the
        ''' new image otherwise. The key is built the same way as in AddEditEndNote, underscores to
        ''' dots, so both methods address the same note.
        ''' </summary>
        Private Sub RefreshButtonImage(ByVal btn As Button)
            Dim NoteName As String
            NoteName = btn.Name.Replace("_", ".")

            ' Trim makes a note made only of spaces count as empty. For example, a stored note of
            ' "  " has trimmed length 0 and shows imgEndNoteNew.
            If CaseManager_.EndNotes.GetNote(NoteName).Trim.Length > 0 Then
                btn.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
            Else
                btn.Image = Registrar.Instance.GetImage("imgEndNoteNew")
            End If
        End Sub

#End Region

    End Class

End Namespace
