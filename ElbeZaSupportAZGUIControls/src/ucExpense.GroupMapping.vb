' Connects the expense screen to the case's expense data, fills its cost-type drop-downs, and
' manages the end-note buttons beside each expense line. Each Mape…Control method and
' MiscExpControl re-reads FinancesExpenses_ from CaseManager_. It then passes each line-item
' object of one section to the matching child control's MapScreenControls, and rebinds that
' section's cost-type combos, description text boxes and total to properties of the same section
' object. LoadCostTypeCombos gives every combo the cost-type list, so their bound SelectedValue
' can resolve to a CostID. End-note buttons derive a note key from their own control name, and
' SetImages and the click handler use that key to pick and refresh each button's image.
#Region " Imports "

Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.GUI.Interface
Imports ElbeZa.SupportAZ.GUI.Controls.Classes
Imports ElbeZa.SupportAZ.Common.AttributeDictionary

#End Region

Partial Public Class ucExpense
    Inherits UserControl


#Region " House Expenses "

    ''' <summary>
    ''' Binds the eight house-expense rows and the section total. FinancesExpenses_ is reassigned
    ''' first, so the bindings always follow whatever expense object CaseManager_ holds at call time
    ''' rather than one captured earlier.
    ''' </summary>
    Private Sub MapeHouseExpensesControl()
        FinancesExpenses_ = CaseManager_.FinancesExpense

        ' The local only shortens the MapScreenControls calls. The bindings below read
        ' FinancesExpenses_.HouseExpenses again, which is the same property read just after the
        ' assignment above.
        Dim houseExpenses As HouseExpenses = FinancesExpenses_.HouseExpenses

        ' This block is the only place a screen row is paired with its line-item object. A swapped
        ' pair would show and edit another item's values without any error.
        Me.uccHE_FirstMortgage.MapScreenControls(houseExpenses.Mortgage1)
        Me.uccHE_SecondMortgage.MapScreenControls(houseExpenses.Mortgage2)
        Me.uccHE_HomeAssocFee.MapScreenControls(houseExpenses.HomeOwner_AssosFee)
        Me.uccHE_Rent.MapScreenControls(houseExpenses.Rent)
        Me.uccHE_Repair.MapScreenControls(houseExpenses.Repair)
        Me.uccHE_YardWorketc.MapScreenControls(houseExpenses.YardWorkPoolPestControl)
        Me.uccHE_InsTaxes.MapScreenControls(houseExpenses.InsuranceAndTaxes)
        Me.uccHE_Other.MapScreenControls(houseExpenses.Other)


        ' bind the cost type combo boxes
        With Me.cboHE_FirstMortgage
            ' WinForms rejects a second binding on the same control property, so Clear comes
            ' before every Add. This lets the method run again for a new case without throwing.
            ' The same pattern repeats for every bound control in this file.
            .DataBindings.Clear()
            ' SelectedValue is read through the combo's ValueMember, which LoadCostTypeCombo sets
            ' to "CostID". So Mortgage1_CT stores the CostID of the chosen row, not its
            ' description. Passing False turns off format and parse conversion for the binding.
            .DataBindings.Add("SelectedValue", FinancesExpenses_.HouseExpenses, "Mortgage1_CT", False)
        End With

        With Me.cboHE_SecondMortgage
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.HouseExpenses, "Mortgage2_CT", False)
        End With

        With Me.cboHE_HomeAssocFee
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.HouseExpenses, "HomeOwner_AssosFee_CT", False)
        End With

        With Me.cboHE_Rent
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.HouseExpenses, "Rent_CT", False)
        End With

        With Me.cboHE_Repair
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.HouseExpenses, "Repair_CT", False)
        End With

        With Me.cboHE_YardWorketc
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.HouseExpenses, "YardWorkPoolPestControl_CT", False)
        End With

        With Me.cboHE_InsTaxes
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.HouseExpenses, "InsuranceAndTaxes_CT", False)
        End With

        With Me.cboHE_Other
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.HouseExpenses, "Other_CT", False)
        End With

        With Me.txtHE_Other
            .DataBindings.Clear()
            ' The free-text description for the Other row is bound separately from its amount
            ' control and its cost type. All three must change together if the Other item is moved
            ' or renamed.
            .DataBindings.Add("Text", FinancesExpenses_.HouseExpenses, "OtherDesc", False)
        End With


        ' bind to HE TOTAL
        With Me.uneHE_Total
            .DataBindings.Clear()
            ' The section total is displayed from the business object's HE_Total property and is
            ' not summed here. A property name given as a string that the object lacks makes the
            ' Add call fail.
            .DataBindings.Add("Text", FinancesExpenses_.HouseExpenses, "HE_Total", False)
        End With
    End Sub

#End Region

#Region " Utilities Expenses "

    ''' <summary>
    ''' Same pattern as the house section, for eight utility rows: re-read the expense object, map
    ''' line items, rebind cost types, the Other description and the total.
    ''' </summary>
    Private Sub MapeUtilitiesExpensesControl()
        FinancesExpenses_ = CaseManager_.FinancesExpense

        Dim UtilitiesExpenses As UtilitiesExpenses = FinancesExpenses_.UtilitiesExpenses
        ' The water row is paired with the combined Water_Sewer_Garbage item. No separate sewer or
        ' garbage row exists on this screen.
        Me.uccUE_Water.MapScreenControls(UtilitiesExpenses.Water_Sewer_Garbage)
        Me.uccUE_Electricity.MapScreenControls(UtilitiesExpenses.Electricity)
        Me.uccUE_Gas.MapScreenControls(UtilitiesExpenses.Gas)
        Me.uccUE_Telephone.MapScreenControls(UtilitiesExpenses.Telephone)
        Me.uccUE_MobliePhone.MapScreenControls(UtilitiesExpenses.MobilePhone)
        Me.uccUE_InternetService.MapScreenControls(UtilitiesExpenses.InternetProvider)
        Me.uccUE_CableTV.MapScreenControls(UtilitiesExpenses.Cable_SatelliteTvProvider)
        Me.uccUE_Other.MapScreenControls(UtilitiesExpenses.Other)


        ' bind the cost type combo boxes
        With Me.cboUE_Water
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.UtilitiesExpenses, "Water_Sewer_Garbage_CT", False)
        End With

        With Me.cboUE_Electricity
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.UtilitiesExpenses, "Electricity_CT", False)
        End With

        With Me.cboUE_Gas
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.UtilitiesExpenses, "Gas_CT", False)
        End With

        With Me.cboUE_Telephone
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.UtilitiesExpenses, "Telephone_CT", False)
        End With

        With Me.cboUE_MobliePhone
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.UtilitiesExpenses, "MobilePhone_CT", False)
        End With

        With Me.cboUE_InternetService
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.UtilitiesExpenses, "InternetProvider_CT", False)
        End With

        With Me.cboUE_CableTV
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.UtilitiesExpenses, "Cable_SatelliteTvProvider_CT", False)
        End With

        With Me.cboUE_Other
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.UtilitiesExpenses, "Other_CT", False)
        End With


        'bind to Other desc
        With Me.txtUE_Other
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_.UtilitiesExpenses, "OtherDesc", False)
        End With


        ' bind to UtilitiesExpenses TOTAL
        With Me.uncUE_Total
            .DataBindings.Clear()
            ' The utilities total goes through uncUE_Total. Any change made to the other sections'
            ' total controls has to include this one by its own name.
            .DataBindings.Add("Text", FinancesExpenses_.UtilitiesExpenses, "UE_Total", False)
        End With
    End Sub

#End Region

#Region " FoodExpenses "

    ''' <summary>
    ''' Binds the three food rows and the food total. This section has no Other row and no
    ''' description text box.
    ''' </summary>
    Private Sub MapeFoodExpensesControl()
        FinancesExpenses_ = CaseManager_.FinancesExpense

        Dim FoodExpenses As FoodExpenses = FinancesExpenses_.FoodExpenses
        ' Control names and item names differ here. The uccFE_FoodMile row edits HouseSupplies and
        ' the meal-outside row edits DinningOut, so search by property, not by control name, when
        ' tracing a value.
        Me.uccFE_FoodMile.MapScreenControls(FoodExpenses.HouseSupplies)
        Me.uccFE_SchoolLunches.MapScreenControls(FoodExpenses.SchoolLunch)
        Me.uccFE_MealOutSide.MapScreenControls(FoodExpenses.DinningOut)

        With Me.cboFE_FoodMilk
            .DataBindings.Clear()
            ' The combo for the HouseSupplies row is cboFE_FoodMilk, spelled differently from its
            ' amount control uccFE_FoodMile. Both names must be kept in step if either is renamed.
            .DataBindings.Add("SelectedValue", FinancesExpenses_.FoodExpenses, "HouseSupplies_CT", False)
        End With

        With Me.cboFE_SchoolLunches
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.FoodExpenses, "SchoolLunch_CT", False)
        End With

        With Me.cboFE_MealOutSide
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.FoodExpenses, "DinningOut_CT", False)
        End With


        ' bind to FoodExpenses TOTAL
        With Me.uneFE_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_.FoodExpenses, "FE_Total", False)
        End With
    End Sub

#End Region

#Region "ClothingExpenses"
    ''' <summary>
    ''' Binds the four clothing rows and the clothing total. Cost types follow the same
    ''' SelectedValue-to-CostID rule as the house section.
    ''' </summary>
    Private Sub MapeClothingExpensesControl()
        FinancesExpenses_ = CaseManager_.FinancesExpense

        Dim clothingExpenses As ClothingExpenses = FinancesExpenses_.ClothingExpenses
        Me.uccExp_ClothingForYou.MapScreenControls(clothingExpenses.Clothing_For_You)
        Me.uccExp_WorkClothis.MapScreenControls(clothingExpenses.Clothing_For_Work)
        Me.uccExp_ChothingForKids.MapScreenControls(clothingExpenses.Clothing_For_Children)
        ' The laundry and dry-cleaning row maps to the single Laundry item. Its cost type binds to
        ' Laundry_CT below.
        Me.uccExp_LaundAndDryClen.MapScreenControls(clothingExpenses.Laundry)

        With Me.cboExp_ClothingForYou
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.ClothingExpenses, "Clothing_For_You_CT", False)
        End With

        With Me.cboExp_WorkClothis
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.ClothingExpenses, "Clothing_For_Work_CT", False)
        End With

        With Me.cboExp_ChothingForKids
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.ClothingExpenses, "Clothing_For_Children_CT", False)
        End With

        With Me.cboExp_LaundAndDryClen
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.ClothingExpenses, "Laundry_CT", False)
        End With

        ' bind to ClothingExpenses TOTAL
        With Me.uneCE_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_.ClothingExpenses, "CE_Total", False)
        End With
    End Sub

#End Region

#Region " AutoMobile Expenses "

    ''' <summary>
    ''' Binds the six automobile rows, three per-car insurance text fields, the Other description
    ''' and the automobile total. It is the only section with more than one free-text field besides
    ''' descriptions.
    ''' </summary>
    Private Sub MapeAutoMobileExpensesControl()
        FinancesExpenses_ = CaseManager_.FinancesExpense

        Dim Automobileexpenses As AutomobileExpenses = FinancesExpenses_.AutoMobileExpenses
        Me.uccAE_Ins.MapScreenControls(Automobileexpenses.Insurance)
        Me.uccAE_CarPayment.MapScreenControls(Automobileexpenses.Payment)
        ' Control names differ from item names here: the Repair row edits Maintenance and the Gas
        ' row edits Fuel. The matching combos bind to Maintenance_CT and Fuel_CT.
        Me.uccAE_Repair.MapScreenControls(Automobileexpenses.Maintenance)
        Me.uccAE_Gas.MapScreenControls(Automobileexpenses.Fuel)
        Me.uccAE_FareParking.MapScreenControls(Automobileexpenses.FareAndParkingFee)
        Me.uccAE_Other.MapScreenControls(Automobileexpenses.Other)

        With Me.cboAE_Ins
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.AutoMobileExpenses, "Insurance_CT", False)
        End With

        With Me.cboAE_CarPayment
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.AutoMobileExpenses, "Payment_CT", False)
        End With

        With Me.cboAE_Repair
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.AutoMobileExpenses, "Maintenance_CT", False)
        End With

        With Me.cboAE_Gas
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.AutoMobileExpenses, "Fuel_CT", False)
        End With

        With Me.cboAE_FareParking
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.AutoMobileExpenses, "FareAndParkingFee_CT", False)
        End With

        With Me.cboAE_Other
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.AutoMobileExpenses, "Other_CT", False)
        End With

        With Me.txtAE_Car1
            .DataBindings.Clear()
            ' txtAE_Car1 to txtAE_Car3 bind to InsCovered1 to InsCovered3 in that order.
            ' Reordering the text boxes on screen does not change which property each one writes.
            .DataBindings.Add("Text", FinancesExpenses_.AutoMobileExpenses, "InsCovered1", False)
        End With

        With Me.txtAE_Car2
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_.AutoMobileExpenses, "InsCovered2", False)
        End With

        With Me.txtAE_Car3
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_.AutoMobileExpenses, "InsCovered3", False)
        End With

        With Me.txtAE_Other
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_.AutoMobileExpenses, "OtherDesc", False)
        End With

        With Me.uneAE_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_.AutoMobileExpenses, "AE_Total", False)
        End With

    End Sub

#End Region

#Region " Misc Exp Control "

    ''' <summary>
    ''' Binds the 21 miscellaneous rows, their cost types, the beneficiary text, four Other
    ''' descriptions and the total. Unlike the other sections, the name lacks the Mape prefix, but
    ''' the re-read-then-bind order is the same.
    ''' </summary>
    Private Sub MiscExpControl()
        FinancesExpenses_ = CaseManager_.FinancesExpense

        Dim Miscexpenses As MiscExpenses = FinancesExpenses_.MiscExpenses
        Me.uccME_SchoolTution.MapScreenControls(Miscexpenses.SchoolTution)
        Me.uccME_SchoolSup.MapScreenControls(Miscexpenses.SchoolSupplies)
        Me.uccME_SchoolActivitiesFee.MapScreenControls(Miscexpenses.SchoolActivetiesFee)
        Me.uccME_ExtraCurActivities.MapScreenControls(Miscexpenses.ExtraCurrActivitiesOfChildFee)
        Me.uccME_ChrchContribution.MapScreenControls(Miscexpenses.ChurchContritution)
        Me.uccME_NewsPaper.MapScreenControls(Miscexpenses.NewspapersOrMagzinesOrBooks)
        ' The BarberShop row edits BeautyShop and the LifeInsBenficiary row edits LifeIns. The
        ' matching combos bind to BeautyShop_CT and LifeIns_CT.
        Me.uccME_BarberShop.MapScreenControls(Miscexpenses.BeautyShop)
        Me.uccME_LifeInsBenficiary.MapScreenControls(Miscexpenses.LifeIns)
        Me.uccME_DisabilityIns.MapScreenControls(Miscexpenses.DisabilityIns)
        Me.uccME_Entertment.MapScreenControls(Miscexpenses.Entertment)
        Me.uccME_ChildrenAllowance.MapScreenControls(Miscexpenses.ChildrenAllowance)
        Me.uccME_UnionDues.MapScreenControls(Miscexpenses.UnionDues)
        Me.uccME_RetireContribution.MapScreenControls(Miscexpenses.RetireContribution)
        Me.uccME_FamilyGifes.MapScreenControls(Miscexpenses.FamilyGifes)
        Me.uccME_PetExpenses.MapScreenControls(Miscexpenses.PetExpenses)
        Me.uccME_Cigrate.MapScreenControls(Miscexpenses.Cigrate)
        Me.uccME_Alochol.MapScreenControls(Miscexpenses.Alochol)
        ' The four Other rows each have their own amount, cost type and description. OtherN,
        ' OtherN_CT and OtherNDesc must stay aligned by the same number N.
        Me.uccME_Other1.MapScreenControls(Miscexpenses.Other1)
        Me.uccME_Other2.MapScreenControls(Miscexpenses.Other2)
        Me.uccME_Other3.MapScreenControls(Miscexpenses.Other3)
        Me.uccME_Other4.MapScreenControls(Miscexpenses.Other4)


        With Me.cboME_SchoolTution
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "SchoolTution_CT", False)
        End With

        With Me.cboME_SchoolSup
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "SchoolSupplies_CT", False)
        End With


        With Me.cboME_SchoolActivitiesFee
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "SchoolActivetiesFee_CT", False)
        End With


        With Me.cboME_ExtraCurActivities
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "ExtraCurrActivitiesOfChildFee_CT", False)
        End With


        With Me.cboME_ChrchContribution
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "ChurchContritution_CT", False)
        End With


        With Me.cboME_NewsPaper
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "NewspapersOrMagzinesOrBooks_CT", False)
        End With


        With Me.cboME_BarberShop
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "BeautyShop_CT", False)
        End With


        With Me.cboME_LifeInsBenficiary
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "LifeIns_CT", False)
        End With


        With Me.cboME_DisabilityIns
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "DisabilityIns_CT", False)
        End With


        With Me.cboME_Entertment
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "Entertment_CT", False)
        End With


        With Me.cboME_ChildrenAllowance
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "ChildrenAllowance_CT", False)
        End With


        With Me.cboME_UnionDues
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "UnionDues_CT", False)
        End With


        With Me.cboME_RetireContribution
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "RetireContribution_CT", False)
        End With


        With Me.cboME_FamilyGifes
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "FamilyGifes_CT", False)
        End With


        With Me.cboME_PetExpenses
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "PetExpenses_CT", False)
        End With


        With Me.cboME_Cigrate
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "Cigrate_CT", False)
        End With


        With Me.cboME_Alochol
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "Alochol_CT", False)
        End With


        With Me.cboME_Other1
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "Other1_CT", False)
        End With


        With Me.cboME_Other2
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "Other2_CT", False)
        End With


        With Me.cboME_Other3
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "Other3_CT", False)
        End With


        With Me.cboME_Other4
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", FinancesExpenses_.MiscExpenses, "Other4_CT", False)
        End With

        ' bind to life insurance beneficiary
        With Me.txtME_LifeInsBenficiary
            .DataBindings.Clear()
            ' The beneficiary name is text stored on MiscExpenses, not on the LifeIns line-item
            ' object passed to uccME_LifeInsBenficiary.
            .DataBindings.Add("Text", FinancesExpenses_.MiscExpenses, "lifeinsbenficiary", False)
        End With


        ' bind to Other desc
        With Me.txtME_Other1
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_.MiscExpenses, "Other1Desc", False)
        End With


        ' bind to Other desc
        With Me.txtME_Other2
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_.MiscExpenses, "Other2Desc", False)
        End With

        ' bind to Other desc
        With Me.txtME_Other3
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_.MiscExpenses, "Other3Desc", False)
        End With

        ' bind to Other desc
        With Me.txtME_Other4
            .DataBindings.Clear()
            .DataBindings.Add("Text", FinancesExpenses_.MiscExpenses, "Other4Desc", False)
        End With

        ' bind to MiscExp TOTAL
        With Me.uneME_Total
            .DataBindings.Clear()
            ' The miscellaneous total binds to MiscE_Total. Other sections use a two-letter prefix
            ' for their totals, so search for this name separately.
            .DataBindings.Add("Text", FinancesExpenses_.MiscExpenses, "MiscE_Total", False)
        End With


    End Sub

#End Region

#Region " Other procedures "

    ''' <summary>
    ''' Fills one combo with the cost-type table. DisplayMember shows Description, while ValueMember
    ''' makes SelectedValue return the row's CostID, the value every *_CT binding reads and writes.
    ''' </summary>
    Private Sub LoadCostTypeCombo(ByVal cbo As ComboBox)
        ' GetCostType is called once per combo, so LoadCostTypeCombos makes as many provider calls
        ' as there are combos.
        Dim dt As DataTable = moDataProvider_.GetCostType()

        With cbo
            ' DataSource is assigned before ValueMember and DisplayMember. The member names are
            ' therefore looked up against the columns of the table just assigned.
            .DataSource = dt
            .ValueMember = "CostID"
            .DisplayMember = "Description"
        End With
    End Sub

    ''' <summary>
    ''' Loads all 50 cost-type combos: 8 house, 8 utilities, 3 food, 4 clothing, 6 automobile and 21
    ''' miscellaneous. A combo added to any section must be added here too, or its bound
    ''' SelectedValue has no list to select from.
    ''' </summary>
    Private Sub LoadCostTypeCombos()
        Me.LoadCostTypeCombo(Me.cboHE_FirstMortgage)
        Me.LoadCostTypeCombo(Me.cboHE_SecondMortgage)
        Me.LoadCostTypeCombo(Me.cboHE_HomeAssocFee)
        Me.LoadCostTypeCombo(Me.cboHE_Rent)
        Me.LoadCostTypeCombo(Me.cboHE_Repair)
        Me.LoadCostTypeCombo(Me.cboHE_YardWorketc)
        Me.LoadCostTypeCombo(Me.cboHE_InsTaxes)
        Me.LoadCostTypeCombo(Me.cboHE_Other)

        Me.LoadCostTypeCombo(Me.cboUE_Water)
        Me.LoadCostTypeCombo(Me.cboUE_Electricity)
        Me.LoadCostTypeCombo(Me.cboUE_Gas)
        Me.LoadCostTypeCombo(Me.cboUE_Telephone)
        Me.LoadCostTypeCombo(Me.cboUE_MobliePhone)
        Me.LoadCostTypeCombo(Me.cboUE_InternetService)
        Me.LoadCostTypeCombo(Me.cboUE_CableTV)
        Me.LoadCostTypeCombo(Me.cboUE_Other)

        Me.LoadCostTypeCombo(Me.cboFE_FoodMilk)
        Me.LoadCostTypeCombo(Me.cboFE_MealOutSide)
        Me.LoadCostTypeCombo(Me.cboFE_SchoolLunches)

        Me.LoadCostTypeCombo(Me.cboExp_ClothingForYou)
        Me.LoadCostTypeCombo(Me.cboExp_WorkClothis)
        Me.LoadCostTypeCombo(Me.cboExp_ChothingForKids)
        Me.LoadCostTypeCombo(Me.cboExp_LaundAndDryClen)

        Me.LoadCostTypeCombo(Me.cboAE_Ins)
        Me.LoadCostTypeCombo(Me.cboAE_CarPayment)
        Me.LoadCostTypeCombo(Me.cboAE_Repair)
        Me.LoadCostTypeCombo(Me.cboAE_Gas)
        Me.LoadCostTypeCombo(Me.cboAE_FareParking)
        Me.LoadCostTypeCombo(Me.cboAE_Other)

        Me.LoadCostTypeCombo(Me.cboME_SchoolSup)
        Me.LoadCostTypeCombo(Me.cboME_SchoolTution)
        Me.LoadCostTypeCombo(Me.cboME_SchoolActivitiesFee)
        Me.LoadCostTypeCombo(Me.cboME_ExtraCurActivities)
        Me.LoadCostTypeCombo(Me.cboME_ChrchContribution)
        Me.LoadCostTypeCombo(Me.cboME_NewsPaper)
        Me.LoadCostTypeCombo(Me.cboME_BarberShop)
        Me.LoadCostTypeCombo(Me.cboME_LifeInsBenficiary)
        Me.LoadCostTypeCombo(Me.cboME_DisabilityIns)
        Me.LoadCostTypeCombo(Me.cboME_Entertment)
        Me.LoadCostTypeCombo(Me.cboME_ChildrenAllowance)
        Me.LoadCostTypeCombo(Me.cboME_UnionDues)
        Me.LoadCostTypeCombo(Me.cboME_RetireContribution)
        Me.LoadCostTypeCombo(Me.cboME_FamilyGifes)
        Me.LoadCostTypeCombo(Me.cboME_PetExpenses)
        Me.LoadCostTypeCombo(Me.cboME_Cigrate)
        Me.LoadCostTypeCombo(Me.cboME_Alochol)
        Me.LoadCostTypeCombo(Me.cboME_Other1)
        Me.LoadCostTypeCombo(Me.cboME_Other2)
        Me.LoadCostTypeCombo(Me.cboME_Other3)
        Me.LoadCostTypeCombo(Me.cboME_Other4)
    End Sub

#End Region

#Region " Images "

    ''' <summary>
    ''' Sets the initial image of every end-note button from the case's end notes. This covers each
    ''' line, each section total and the overall ExpensesTotal_EN button, with one GetNote lookup
    ''' per button.
    ''' </summary>
    Private Sub SetImages()
        Me.RefreshButtonImage(Me.HEFirstMortgage_EN)
        Me.RefreshButtonImage(Me.HESecondMortgage_EN)
        Me.RefreshButtonImage(Me.HEHomeAssocFee_EN)
        Me.RefreshButtonImage(Me.HERent_EN)
        Me.RefreshButtonImage(Me.HERepair_EN)
        Me.RefreshButtonImage(Me.HEYardWorketc_EN)
        Me.RefreshButtonImage(Me.HEInsTaxes_EN)
        Me.RefreshButtonImage(Me.HEOther_EN)
        Me.RefreshButtonImage(Me.HETotal_EN)

        Me.RefreshButtonImage(Me.UEWater_EN)
        Me.RefreshButtonImage(Me.UElectricity_EN)
        Me.RefreshButtonImage(Me.UEGas_EN)
        Me.RefreshButtonImage(Me.UETelephone_EN)
        Me.RefreshButtonImage(Me.UEMobliePhone_EN)
        Me.RefreshButtonImage(Me.UEInternetService_EN)
        Me.RefreshButtonImage(Me.UECableTV_EN)
        Me.RefreshButtonImage(Me.UEOther_EN)
        Me.RefreshButtonImage(Me.UETotal_EN)

        Me.RefreshButtonImage(Me.FEFoodMilK_EN)
        Me.RefreshButtonImage(Me.FEMealOutSide_EN)
        Me.RefreshButtonImage(Me.FESchoolLunches_EN)
        Me.RefreshButtonImage(Me.FETotal_EN)

        Me.RefreshButtonImage(Me.CEClothingForYou_EN)
        Me.RefreshButtonImage(Me.CEWorkClothis_EN)
        Me.RefreshButtonImage(Me.CEChothingForKids_EN)
        Me.RefreshButtonImage(Me.CELaundAndDryClen_EN)
        Me.RefreshButtonImage(Me.CETotal_EN)

        Me.RefreshButtonImage(Me.AEIns_EN)
        Me.RefreshButtonImage(Me.AECarPayment_EN)
        Me.RefreshButtonImage(Me.AERepair_EN)
        Me.RefreshButtonImage(Me.AEGas_EN)
        Me.RefreshButtonImage(Me.AEFareParking_EN)
        Me.RefreshButtonImage(Me.AEOther_EN)
        Me.RefreshButtonImage(Me.AETotal_EN)

        Me.RefreshButtonImage(Me.MESchoolTution_EN)
        Me.RefreshButtonImage(Me.MESchoolSup_EN)
        Me.RefreshButtonImage(Me.MESchoolActivitiesFee_EN)
        Me.RefreshButtonImage(Me.MEExtraCurActivities_EN)
        Me.RefreshButtonImage(Me.MEChrchContribution_EN)
        Me.RefreshButtonImage(Me.MEBarberShop_EN)
        Me.RefreshButtonImage(Me.MELifeInsBenficiary_EN)
        Me.RefreshButtonImage(Me.MEDisabilityIns_EN)
        Me.RefreshButtonImage(Me.MEEntertment_EN)
        Me.RefreshButtonImage(Me.MEChildrenAllowance_EN)
        Me.RefreshButtonImage(Me.MEUnionDues_EN)
        Me.RefreshButtonImage(Me.MERetireContribution_EN)
        Me.RefreshButtonImage(Me.MEFamilyGifes_EN)
        Me.RefreshButtonImage(Me.MEPetExpenses_EN)
        Me.RefreshButtonImage(Me.MECigrate_EN)
        Me.RefreshButtonImage(Me.MEAlochol_EN)
        Me.RefreshButtonImage(Me.MEOther1_EN)
        Me.RefreshButtonImage(Me.MEOther2_EN)
        Me.RefreshButtonImage(Me.MEOther3_EN)
        Me.RefreshButtonImage(Me.MEOther4_EN)
        Me.RefreshButtonImage(Me.METotal_EN)

        ' ExpensesTotal_EN has no data binding in this file. It appears only here and in the click
        ' handler, and carries a note for the whole expense screen.
        Me.RefreshButtonImage(Me.ExpensesTotal_EN)
        Me.RefreshButtonImage(Me.MENewsPaper_EN)

    End Sub

    ''' <summary>
    ''' A single handler serves every end-note button. Its Handles list and the SetImages list must
    ''' name the same buttons, or a button either opens no note or shows a stale image.
    ''' </summary>
    Private Sub OnButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) _
                        Handles FETotal_EN.Click, CETotal_EN.Click, UETotal_EN.Click, _
                                HERepair_EN.Click, AETotal_EN.Click, METotal_EN.Click, _
                                ExpensesTotal_EN.Click, AEGas_EN.Click, _
                                MEFamilyGifes_EN.Click, MEBarberShop_EN.Click, MEDisabilityIns_EN.Click, _
                                MEOther2_EN.Click, MERetireContribution_EN.Click, MEOther1_EN.Click, _
                                MEPetExpenses_EN.Click, MEEntertment_EN.Click, MEOther3_EN.Click, _
                                MECigrate_EN.Click, MEChildrenAllowance_EN.Click, MEOther4_EN.Click, _
                                MEAlochol_EN.Click, MEUnionDues_EN.Click, MESchoolTution_EN.Click, _
                                MESchoolActivitiesFee_EN.Click, MESchoolSup_EN.Click, MEExtraCurActivities_EN.Click, _
                                MEChrchContribution_EN.Click, MENewsPaper_EN.Click, MELifeInsBenficiary_EN.Click, _
                                AEIns_EN.Click, AERepair_EN.Click, AECarPayment_EN.Click, AEFareParking_EN.Click, _
                                AEOther_EN.Click, CEClothingForYou_EN.Click, CEChothingForKids_EN.Click, _
                                CEWorkClothis_EN.Click, CELaundAndDryClen_EN.Click, FEFoodMilK_EN.Click, _
                                FESchoolLunches_EN.Click, FEMealOutSide_EN.Click, UEWater_EN.Click, UEMobliePhone_EN.Click, _
                                UElectricity_EN.Click, UEGas_EN.Click, UETelephone_EN.Click, UEInternetService_EN.Click, _
                                UECableTV_EN.Click, UEOther_EN.Click, HEFirstMortgage_EN.Click, HESecondMortgage_EN.Click, _
                                HERent_EN.Click, HEHomeAssocFee_EN.Click, HEInsTaxes_EN.Click, HEYardWorketc_EN.Click, HEOther_EN.Click, HETotal_EN.Click

        ' The sender is cast to Button because AddEditEndNote needs both its Name for the note key
        ' and the button itself to update its image.
        Dim btn As Button = CType(sender, Button)
        Me.AddEditEndNote(btn.Name.ToString(), btn)
    End Sub

    ''' <summary>
    ''' Opens the end-note dialog for one button and refreshes that button's image if the note was
    ''' saved. Any exception is shown in a message box and does not propagate to the click event.
    ''' </summary>
    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As Button)
        Dim Field As String
        Dim frm As frmEndNote = Nothing

        Try
            ' The note key is the button name with every underscore turned into a period. For
            ' example, HERent_EN becomes HERent.EN and MEOther1_EN becomes MEOther1.EN.
            Field = Name.Replace("_", ".")

            frm = New frmEndNote()
            With frm
                ' The dialog receives the same key that RefreshButtonImage derives. If either
                ' conversion changes alone, the saved note and the button image stop referring to
                ' the same entry.
                .init(Field)

                ' Only an OK result refreshes the image. A cancelled dialog leaves the button
                ' showing whatever state it had before.
                If .ShowDialog() = DialogResult.OK Then
                    Me.RefreshButtonImage(btn)
                End If
            End With
        Catch ex As Exception
            ' The message box shows the exception text under the caption "Invalid". No rethrow
            ' follows, so the button image is left unchanged after a failure.
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            ' frm starts as Nothing so this check skips Dispose when construction itself failed. A
            ' form shown with ShowDialog is not disposed on close, so it is disposed here.
            If frm IsNot Nothing Then
                frm.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Chooses between two registered images based on whether the case already has a non-blank end
    ''' note under this button's key.
    ''' </summary>
    Private Sub RefreshButtonImage(ByVal btn As Button)
        Dim Name As String

        ' This must derive the key exactly as AddEditEndNote does. For example, UETotal_EN gives
        ' UETotal.EN in both places.
        Name = btn.Name.Replace("_", ".")

        ' Whitespace-only notes count as empty. A note of three spaces trims to length 0 and shows
        ' imgEndNoteNew, while any visible character shows imgEndNoteEdit.
        If CaseManager_.EndNotes.GetNote(Name).Trim.Length > 0 Then
            btn.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
        Else
            btn.Image = Registrar.Instance.GetImage("imgEndNoteNew")
        End If
    End Sub

#End Region

End Class
