' Binds an expense-entry screen to the expense business object of the current case and keeps each
' end-note button's image in step with the stored notes. Each expense line is shown as a
' calculator amount control plus a notes text box, and each category total is shown in a numeric
' editor. Activating the control runs a refresh: it reads the case manager from the data provider,
' rebinds every category, and then sets every end-note button image. All end-note buttons share
' one click handler. It turns the button name into a note key, opens a dialog for that key, and
' redraws the button image when the dialog returns OK. Mapping must run before the images are set,
' because image lookup reads the case manager field that mapping assigns.
#Region "Imports"

Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.BO
Imports System.Data.SqlClient

Imports ElbeZa.SupportNY.CalcAmountCtl
Imports ElbeZa.SupportNY.Common


#End Region

Namespace Controls

Partial Public Class Expense1
    Inherits System.Windows.Forms.UserControl

#Region " Controls "
    ''' <summary>
    ''' Numeric editor for the household-help total; MapHouseholdHelpCtrls binds its Text to that
    ''' category's TotalAmt like the other category total editors.
    ''' </summary>
    Private WithEvents uneHelp_Total As Infragistics.Win.UltraWinEditors.UltraNumericEditor
#End Region

#Region " Member Objects "
    '*******Data Provider Objects*****
    '*******GUI Variables*************
    Private IsControlActive_ As Boolean = False

#End Region

#Region " Constructor "
    ''' <summary>
    ''' The provider is only resolved here; nothing is bound until RefreshControl runs, usually when
    ''' IsControlActive is set to True.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        If moDataProvider_ Is Nothing Then
            ' The provider is looked up by plugin name only while the field is still Nothing, so a
            ' provider that is already set is kept and the registry is not asked again.
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider")
        End If

    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' This is the main refresh control, it map screen controls and sets images (showing if end notes populated or not)
    ''' </summary>
    Public Sub RefreshControl()
        
        ' Must come first: MapScreenControls assigns CaseManager_, and SetImages reads end notes
        ' through it.
        MapScreenControls()
        ' Every end-note button image is recomputed from the current case's notes, so images left
        ' over from a case shown earlier are replaced.
        SetImages()

    End Sub

    ''' <summary>
    ''' Setting this to True triggers a full rebind and image refresh every time, even if it was
    ''' already True; setting it to False only records the flag and leaves the existing bindings in
    ''' place.
    ''' </summary>
    Public Property IsControlActive() As Boolean
        Get
            Return IsControlActive_
        End Get
        Set(ByVal Value As Boolean)
            IsControlActive_ = Value
            If IsControlActive_ Then
                RefreshControl()
            End If

        End Set
    End Property

#End Region

#Region "Private Methods - Map Screen Controls"

    Private Sub MapScreenControls()

        ' The case manager and expense object are read again on each refresh, so switching the
        ' provider's current case shows the new case's data after the next activation.
        CaseManager_ = moDataProvider_.CaseManager
        ExpenseBO_ = CaseManager_.FinancesExpense

        MapExpenseCtrls()

        With txtNotes
            ' WinForms throws if two bindings target the same control property, so each rebind
            ' clears the old binding before adding the new one; the same pattern recurs for every
            ' bound control here.
            .DataBindings.Clear()
            ' Formatting is disabled, and the default update mode pushes the notes text into
            ' Exp1Notes when the text box validates, not on each keystroke.
            .DataBindings.Add("Text", ExpenseBO_, "Exp1Notes", False)
        End With


    End Sub

    ''' <summary>
    ''' Each category method binds its own line controls first and then its total editor, so all
    ''' nine categories are rebound from the same ExpenseBO_ captured by MapScreenControls.
    ''' </summary>
    Private Sub MapExpenseCtrls()

        MapHousingCtrls()
        MapUtilCtrls()
        MapFoodCtrls()
        MapClothingCtrls()
        MapLaundryCtrls()
        MapInsuranceCtrls()
        MapUnReimbursedCtrls()
        MapHHMaintCtrls()
        MapHouseholdHelpCtrls()

    End Sub

    Private Sub MapHousingCtrls()

        ' Inside the With block, each member such as .Rent is the ExpenseLine handed to
        ' MapLineCtrls, which binds that line's amount and notes.
        With ExpenseBO_.HousingExp

            MapLineCtrls(txtHome_Rent_Notes, uccHome_Rent_Amt, .Rent)
            MapLineCtrls(txtHome_Mort_Notes, uccHome_Mort_Amt, .Mort)
            MapLineCtrls(txtHome_RETax_Notes, uccHome_RETax_Amt, .RETaxes)
            MapLineCtrls(txtHome_Condo_Notes, uccHome_Condo_Amt, .CondoCharges)
            MapLineCtrls(txtHome_Maint_Notes, uccHome_Maint_Amt, .ApartmentMaint)
            MapLineCtrls(txtHome_Other_Notes, uccHome_Other_Amt, .Other1)

        End With


        With uneHome_Total
            .DataBindings.Clear()
            ' OnPropertyChanged writes the editor's Text back to TotalAmt as soon as it changes,
            ' rather than waiting for validation as the notes bindings do.
            .DataBindings.Add("Text", ExpenseBO_.HousingExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapUtilCtrls()

        With ExpenseBO_.UtilExp

            MapLineCtrls(txtUtil_Fuel_Notes, uccUtil_Fuel_Amt, .Fuel)
            MapLineCtrls(txtUtil_Gas_Notes, uccUtil_Gas_Amt, .Gas)
            MapLineCtrls(txtUtil_Tel_Notes, uccUtil_Tel_Amt, .Telephone)
            MapLineCtrls(txtUtil_Water_Notes, uccUtil_Water_Amt, .Water)
            MapLineCtrls(txtUtil_Elec_Notes, uccUtil_Elec_Amt, .Electricity)
            MapLineCtrls(txtUtil_Other1_Notes, uccUtil_Other1_Amt, .Other1)
            MapLineCtrls(txtUtil_Other2_Notes, uccUtil_Other2_Amt, .Other2)

        End With

        With uneUtil_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", ExpenseBO_.UtilExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapFoodCtrls()

        With ExpenseBO_.FoodExp

            MapLineCtrls(txtFood_Grocery_Notes, uccFood_Grocery_Amt, .Groceries)
            MapLineCtrls(txtFood_SchoolLunch_Notes, uccFood_SchoolLunch_Amt, .SchoolLunch)
            MapLineCtrls(txtFood_WorkLunch_Notes, uccFood_WorkLunch_Amt, .WorkLunch)
            MapLineCtrls(txtFood_HomeEnt_Notes, uccFood_HomeEnt_Amt, .HomeEntertainment)
            MapLineCtrls(txtFood_Liquor_Notes, uccFood_Liquor_Amt, .Liquor)
            MapLineCtrls(txtFood_Other1_Notes, uccFood_Other1_Amt, .Other1)
            MapLineCtrls(txtFood_Other2_Notes, uccFood_Other2_Amt, .Other2)

        End With

        With uneFood_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", ExpenseBO_.FoodExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapClothingCtrls()

        With ExpenseBO_.ClothingExp

            MapLineCtrls(txtClothing_Husband_Notes, uccClothing_Husband_Amt, .Husband)
            MapLineCtrls(txtClothing_Wife_Notes, uccClothing_Wife_Amt, .Wife)
            MapLineCtrls(txtClothing_Children_Notes, uccClothing_Children_Amt, .Children)
            MapLineCtrls(txtClothing_Other1_Notes, uccClothing_Other1_Amt, .Other1)
            MapLineCtrls(txtClothing_Other2_Notes, uccClothing_Other2_Amt, .Other2)

        End With


        With uneClothing_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", ExpenseBO_.ClothingExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapLaundryCtrls()

        With ExpenseBO_.LaundryExp

            MapLineCtrls(txtLaundry_Home_Notes, uccLaundry_Home_Amt, .AtHome)
            MapLineCtrls(txtLaundry_DryCleaning_Notes, uccLaundry_DryCleaning_Amt, .DryCleaning)
            MapLineCtrls(txtLaundry_Other1_Notes, uccLaundry_Other1_Amt, .Other1)
            MapLineCtrls(txtLaundry_Other2_Notes, uccLaundry_Other2_Amt, .Other2)

        End With

        With uneLaundry_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", ExpenseBO_.LaundryExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapInsuranceCtrls()

        With ExpenseBO_.InsuranceExp

            MapLineCtrls(txtIns_Life_Notes, uccIns_Life_Amt, .Life)
            MapLineCtrls(txtIns_Home_Notes, uccIns_Home_Amt, .HomeOwnerOrRent)
            MapLineCtrls(txtIns_Fire_Notes, uccIns_Fire_Amt, .Fire)
            MapLineCtrls(txtIns_Umbrella_Notes, uccIns_Umbrella_Amt, .UmbrellaPolicy)
            MapLineCtrls(txtIns_Med_Notes, uccIns_Med_Amt, .Medical)
            MapLineCtrls(txtIns_Dental_Notes, uccIns_Dental_Amt, .Dental)
            MapLineCtrls(txtIns_Optical_Notes, uccIns_Optical_Amt, .Optical)
            MapLineCtrls(txtIns_Disability_Notes, uccIns_Disability_Amt, .Disability)
            MapLineCtrls(txtIns_WorkComp_Notes, uccIns_WorkComp_Amt, .WorkersComp)
            MapLineCtrls(txtIns_Other1_Notes, uccIns_Other1_Amt, .Other1)
            MapLineCtrls(txtIns_Other2_Notes, uccIns_Other2_Amt, .Other2)
            MapLineCtrls(txtIns_Other3_Notes, uccIns_Other3_Amt, .Other3)

        End With

        With uneIns_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", ExpenseBO_.InsuranceExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapUnReimbursedCtrls()

        With ExpenseBO_.UnReimbursedExp
            MapLineCtrls(txtUnReimb_Med_Notes, uccUnReimb_Med_Amt, .Medical)
            MapLineCtrls(txtUnReimb_Dental_Notes, uccUnReimb_Dental_Amt, .Dental)
            MapLineCtrls(txtUnReimb_Optical_Notes, uccUnReimb_Optical_Amt, .Optical)
            MapLineCtrls(txtUnReimb_Pharma_Notes, uccUnReimb_Pharma_Amt, .Pharmaceutical)
            ' The hospital-named notes and amount controls are bound to the Surgical line of the
            ' unreimbursed group.
            MapLineCtrls(txtUnReimb_Hosp_Notes, uccUnReimb_Hosp_Amt, .Surgical)
            MapLineCtrls(txtUnReimb_Other1_Notes, uccUnReimb_Other1_Amt, .Other1)
            MapLineCtrls(txtUnReimb_Other2_Notes, uccUnReimb_Other2_Amt, .Other2)

        End With

        With uneUnReimb_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", ExpenseBO_.UnReimbursedExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapHHMaintCtrls()

        With ExpenseBO_.HouseholdMaintExp
            MapLineCtrls(txtMaint_Repairs_Notes, uccMaint_Repairs_Amt, .Repairs)
            MapLineCtrls(txtMaint_Furniture_Notes, uccMaint_Furniture_Amt, .Furniture)
            MapLineCtrls(txtMaint_Supplies_Notes, uccMaint_Supplies_Amt, .CleaningSupplies)
            MapLineCtrls(txtMaint_Appl_Notes, uccMaint_Appl_Amt, .Appliance)
            ' The calculator control bound to Painting is named uccMaint_Plainting_Amt; the name
            ' must match the declared control exactly.
            MapLineCtrls(txtMaint_Painting_Notes, uccMaint_Plainting_Amt, .Painting)
            MapLineCtrls(txtMaint_Sanitation_Notes, uccMaint_Sanitation_Amt, .Sanitation)
            MapLineCtrls(txtMaint_Gardening_Notes, uccMaint_Gardening_Amt, .Gardening)
            MapLineCtrls(txtMaint_SnowRemoval_Notes, uccMaint_SnowRemoval_Amt, .SnowRemoval)
            MapLineCtrls(txtMaint_Extermination_Notes, uccMaint_Extermination_Amt, .Extermination)
            MapLineCtrls(txtMaint_Other1_Notes, uccMaint_Other1_Amt, .Other1)
            MapLineCtrls(txtMaint_Other2_Notes, uccMaint_Other2_Amt, .Other2)

        End With

        With uneMaint_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", ExpenseBO_.HouseholdMaintExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    Private Sub MapHouseholdHelpCtrls()

        With ExpenseBO_.HouseholdHelpExp
            MapLineCtrls(txtHelp_Babysitter_Notes, uccHelp_Babysitter_Amt, .Babysitter)
            MapLineCtrls(txtHelp_Domestic_Notes, uccHelp_Domestic_Amt, .Domestic)
            MapLineCtrls(txtHelp_Nurse_Notes, uccHelp_Nurse_Amt, .Nurse)
            MapLineCtrls(txtHelp_Other1_Notes, uccHelp_Other1_Amt, .Other1)
            MapLineCtrls(txtHelp_Other2_Notes, uccHelp_Other2_Amt, .Other2)

        End With

        With uneHelp_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", ExpenseBO_.HouseholdHelpExp, "TotalAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

    End Sub

    ''' <summary>
    ''' Binds one expense line: the amount is handed to the calculator control's own
    ''' MapScreenControls, and only the notes binding is created here.
    ''' </summary>
    Private Sub MapLineCtrls(ByVal txtCtrl As System.Windows.Forms.TextBox, _
                             ByVal uccCtrl As ucCalcAmount, _
                             ByVal BO As ExpenseLine)

        ' The calculator control receives BO.Amount directly, so how the amount is bound or
        ' recalculated is up to ucCalcAmount and not to this method.
        uccCtrl.MapScreenControls(BO.Amount)

        With txtCtrl
            .DataBindings.Clear()
            ' This uses the three-argument overload, so formatting is off and the update mode is
            ' OnValidation: typed notes reach the line's Notes property when the text box loses
            ' focus and validates.
            .DataBindings.Add("Text", BO, "Notes")
        End With

    End Sub

#End Region

#Region "Private Methods - End Notes - Set Images"

    ''' <summary>
    ''' Sets Images of all End Note buttons based on if end note has been populated or not
    ''' Calls Refresh button for each end note button
    ''' </summary>
    Private Sub SetImages()

        ' Total buttons are refreshed along with line buttons, because each has its own note key
        ' derived from its name.
        RefreshButtonImage(Fin_HomeExp_Rent_EN)
        RefreshButtonImage(Fin_HomeExp_Mort_EN)
        RefreshButtonImage(Fin_HomeExp_RETax_EN)
        RefreshButtonImage(Fin_HomeExp_Condo_EN)
        RefreshButtonImage(Fin_HomeExp_Maint_EN)
        RefreshButtonImage(Fin_HomeExp_Other1_EN)
        RefreshButtonImage(Fin_HomeExp_Total_EN)
        RefreshButtonImage(Fin_UtilExp_Fuel_EN)
        RefreshButtonImage(Fin_UtilExp_Gas_EN)
        RefreshButtonImage(Fin_UtilExp_Elec_EN)
        RefreshButtonImage(Fin_UtilExp_Tel_EN)
        RefreshButtonImage(Fin_UtilExp_Water_EN)
        RefreshButtonImage(Fin_UtilExp_Other1_EN)
        RefreshButtonImage(Fin_UtilExp_Other2_EN)
        RefreshButtonImage(Fin_UtilExp_Total_EN)
        RefreshButtonImage(Fin_FoodExp_Grocery_EN)
        RefreshButtonImage(Fin_FoodExp_SchoolLunch_EN)
        RefreshButtonImage(Fin_FoodExp_WorkLunch_EN)
        RefreshButtonImage(Fin_FoodExp_Liquor_EN)
        RefreshButtonImage(Fin_FoodExp_HomeEnt_EN)
        RefreshButtonImage(Fin_FoodExp_Other1_EN)
        RefreshButtonImage(Fin_FoodExp_Other2_EN)
        RefreshButtonImage(Fin_FoodExp_Total_EN)
        RefreshButtonImage(Fin_ClothingExp_Husband_EN)
        RefreshButtonImage(Fin_ClothingExp_Wife_EN)
        RefreshButtonImage(Fin_ClothingExp_Children_EN)
        RefreshButtonImage(Fin_ClothingExp_Other1_EN)
        RefreshButtonImage(Fin_ClothingExp_Other2_EN)
        RefreshButtonImage(Fin_ClothingExp_Total_EN)
        RefreshButtonImage(Fin_LaundryExp_Home_EN)
        RefreshButtonImage(Fin_LaundryExp_DryCleaning_EN)
        RefreshButtonImage(Fin_LaundryExp_Other1_EN)
        RefreshButtonImage(Fin_LaundryExp_Other2_EN)
        RefreshButtonImage(Fin_LaundryExp_Total_EN)
        RefreshButtonImage(Fin_InsExp_Life_EN)
        RefreshButtonImage(Fin_InsExp_Home_EN)
        RefreshButtonImage(Fin_InsExp_Fire_EN)
        RefreshButtonImage(Fin_InsExp_Umbrella_EN)
        RefreshButtonImage(Fin_InsExp_Med_EN)
        RefreshButtonImage(Fin_InsExp_Dental_EN)
        RefreshButtonImage(Fin_InsExp_Optical_EN)
        RefreshButtonImage(Fin_InsExp_Disability_EN)
        RefreshButtonImage(Fin_InsExp_WorkComp_EN)
        RefreshButtonImage(Fin_InsExp_Other1_EN)
        RefreshButtonImage(Fin_InsExp_Other2_EN)
        RefreshButtonImage(Fin_InsExp_Other3_EN)
        RefreshButtonImage(Fin_InsExp_Total_EN)
        RefreshButtonImage(Fin_UnReimbExp_Med_EN)
        RefreshButtonImage(Fin_UnReimbExp_Dental_EN)
        RefreshButtonImage(Fin_UnReimbExp_Optical_EN)
        RefreshButtonImage(Fin_UnReimbExp_Pharma_EN)
        RefreshButtonImage(Fin_UnReimbExp_Hosp_EN)
        RefreshButtonImage(Fin_UnReimbExp_Other1_EN)
        RefreshButtonImage(Fin_UnReimbExp_Other2_EN)
        RefreshButtonImage(Fin_UnReimbExp_Total_EN)
        RefreshButtonImage(Fin_MaintExp_Repairs_EN)
        RefreshButtonImage(Fin_MaintExp_Furniture_EN)
        RefreshButtonImage(Fin_MaintExp_Supplies_EN)
        RefreshButtonImage(Fin_MaintExp_Appl_EN)
        RefreshButtonImage(Fin_MaintExp_Painting_EN)
        RefreshButtonImage(Fin_MaintExp_Sanitation_EN)
        RefreshButtonImage(Fin_MaintExp_Gardening_EN)
        RefreshButtonImage(Fin_MaintExp_SnowRemoval_EN)
        RefreshButtonImage(Fin_MaintExp_Extermination_EN)
        RefreshButtonImage(Fin_MaintExp_Other1_EN)
        RefreshButtonImage(Fin_MaintExp_Other2_EN)
        RefreshButtonImage(Fin_MaintExp_Total_EN)
        RefreshButtonImage(Fin_HHelpExp_Babysitter_EN)
        RefreshButtonImage(Fin_HHelpExp_Domestic_EN)
        RefreshButtonImage(Fin_HHelpExp_Nurse_EN)
        RefreshButtonImage(Fin_HHelpExp_Other1_EN)
        RefreshButtonImage(Fin_HHelpExp_Other2_EN)
        RefreshButtonImage(Fin_HHelpExp_Total_EN)

    End Sub

#End Region

#Region "End Notes"

    ''' <summary>
    ''' One handler serves every end-note button; the button's Name, not its text or Tag, decides
    ''' which note is opened, so renaming a button changes the note key it edits.
    ''' </summary>
    Private Sub OnButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     Fin_HomeExp_Rent_EN.Click, Fin_HomeExp_Mort_EN.Click, _
     Fin_HomeExp_RETax_EN.Click, Fin_HomeExp_Condo_EN.Click, Fin_HomeExp_Maint_EN.Click, _
     Fin_HomeExp_Other1_EN.Click, Fin_HomeExp_Total_EN.Click, _
     Fin_UtilExp_Fuel_EN.Click, Fin_UtilExp_Gas_EN.Click, Fin_UtilExp_Elec_EN.Click, _
     Fin_UtilExp_Tel_EN.Click, Fin_UtilExp_Water_EN.Click, Fin_UtilExp_Other1_EN.Click, _
     Fin_UtilExp_Other2_EN.Click, Fin_UtilExp_Total_EN.Click, _
     Fin_FoodExp_Grocery_EN.Click, Fin_FoodExp_SchoolLunch_EN.Click, _
     Fin_FoodExp_WorkLunch_EN.Click, Fin_FoodExp_Liquor_EN.Click, Fin_FoodExp_HomeEnt_EN.Click, _
     Fin_FoodExp_Other1_EN.Click, Fin_FoodExp_Other2_EN.Click, Fin_FoodExp_Total_EN.Click, _
     Fin_ClothingExp_Husband_EN.Click, Fin_ClothingExp_Wife_EN.Click, Fin_ClothingExp_Children_EN.Click, _
     Fin_ClothingExp_Other1_EN.Click, Fin_ClothingExp_Other2_EN.Click, Fin_ClothingExp_Total_EN.Click, _
     Fin_LaundryExp_Home_EN.Click, Fin_LaundryExp_DryCleaning_EN.Click, Fin_LaundryExp_Other1_EN.Click, _
     Fin_LaundryExp_Other2_EN.Click, Fin_LaundryExp_Total_EN.Click, Fin_InsExp_Life_EN.Click, _
     Fin_InsExp_Home_EN.Click, Fin_InsExp_Fire_EN.Click, Fin_InsExp_Umbrella_EN.Click, _
     Fin_InsExp_Med_EN.Click, Fin_InsExp_Dental_EN.Click, Fin_InsExp_Optical_EN.Click, _
     Fin_InsExp_Disability_EN.Click, Fin_InsExp_WorkComp_EN.Click, Fin_InsExp_Other1_EN.Click, _
     Fin_InsExp_Other2_EN.Click, Fin_InsExp_Other3_EN.Click, Fin_InsExp_Total_EN.Click, _
     Fin_UnReimbExp_Med_EN.Click, Fin_UnReimbExp_Dental_EN.Click, Fin_UnReimbExp_Optical_EN.Click, _
     Fin_UnReimbExp_Pharma_EN.Click, Fin_UnReimbExp_Hosp_EN.Click, Fin_UnReimbExp_Other1_EN.Click, _
     Fin_UnReimbExp_Other2_EN.Click, Fin_UnReimbExp_Total_EN.Click, Fin_MaintExp_Repairs_EN.Click, _
     Fin_MaintExp_Furniture_EN.Click, Fin_MaintExp_Supplies_EN.Click, _
     Fin_MaintExp_Appl_EN.Click, Fin_MaintExp_Painting_EN.Click, Fin_MaintExp_Sanitation_EN.Click, _
     Fin_MaintExp_Gardening_EN.Click, Fin_MaintExp_SnowRemoval_EN.Click, Fin_MaintExp_Extermination_EN.Click, _
     Fin_MaintExp_Other1_EN.Click, Fin_MaintExp_Other2_EN.Click, Fin_MaintExp_Total_EN.Click, _
     Fin_HHelpExp_Babysitter_EN.Click, Fin_HHelpExp_Domestic_EN.Click, Fin_HHelpExp_Nurse_EN.Click, _
     Fin_HHelpExp_Other1_EN.Click, Fin_HHelpExp_Other2_EN.Click, Fin_HHelpExp_Total_EN.Click
        Dim o As System.Windows.Forms.Button

        ' The cast assumes every wired sender is a Button; a control of another type attached to
        ' this handler would raise InvalidCastException here.
        o = CType(sender, System.Windows.Forms.Button)

        AddEditEndNote(o.Name.ToString, o)

    End Sub

    Private Sub AddEditEndNote(ByVal Name As String, ByVal btn As System.Windows.Forms.Button)
        Dim sTmp As String
        Dim frmEN As frmEndNote = Nothing
        Try
            ' Underscores become dots to form the note key. For example, "Fin_HomeExp_Rent_EN"
            ' becomes "Fin.HomeExp.Rent.EN". RefreshButtonImage uses the same conversion, so the
            ' key the dialog edits matches the key the image lookup reads.
            sTmp = Name.Replace("_", ".")
            frmEN = New frmEndNote
            With frmEN
                .init(sTmp)
                ' The image is redrawn only when the dialog returns OK; cancelling leaves the
                ' button as it was, even if the dialog changed anything before closing.
                If .ShowDialog = DialogResult.OK Then
                    RefreshButtonImage(btn)
                End If
            End With
        Catch Ex As Exception
            ' Any exception from creating, initialising or showing the dialog is reported in a
            ' message box titled "Invalid" and not rethrown, so the click handler returns
            ' normally.
            MessageBox.Show(Ex.Message, "Invalid", MessageBoxButtons.OK)
        Finally
            ' frmEN starts as Nothing, so if the constructor itself throws there is nothing to
            ' dispose; otherwise the dialog is disposed on every path, including after an
            ' exception.
            If frmEN IsNot Nothing Then
                frmEN.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Precondition: CaseManager_ must already be assigned by MapScreenControls, since the note
    ''' lookup goes through it.
    ''' </summary>
    Private Sub RefreshButtonImage(ByVal btn As System.Windows.Forms.Button)
        Dim sTmp As String
        sTmp = btn.Name.Replace("_", ".")

        ' The note is trimmed before its length is checked, so a note of only spaces counts as
        ' empty. For example, "  " trims to length 0 and shows imgEndNoteNew, while "x" shows
        ' imgEndNoteEdit.
        If CaseManager_.EndNotes.GetNote(sTmp).Trim.Length > 0 Then
            ' Both images are fetched by name from the registrar on each call, not cached on the
            ' control.
            btn.Image = Registrar.Instance.GetImage("imgEndNoteEdit")
        Else
            btn.Image = Registrar.Instance.GetImage("imgEndNoteNew")
        End If

    End Sub
#End Region

End Class
End Namespace
