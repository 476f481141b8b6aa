' Binds the Part D expense screen to the case's business objects so that edits in its controls
' flow straight into the case data. RefreshControl is the entry point: it fetches the current case
' manager's objects, loads the lookup combos, and binds every line item and total, then sets
' images and the visibility of the HE groups. Each expense line is one comments object with joint,
' current, mother, father and child amounts, and MapCommentsCurAndJointControls wires one row of
' screen controls to it. Part DA's tenant, home owner and tenant-or-owner rows and Part DB's
' transportation rows all go through that helper. The total boxes are bound to totals on the Part
' DA and Part DB objects. A preparer status change on the attorney object rebinds only the Part DA
' rows.
Imports ElbeZa.CIS.BO

Namespace Controls
Partial Public Class PartDAToDB
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl

#Region "Attributes"

    ' Delegate Attorney related fields, and properties
    Private WithEvents AttorneyInfoBO_ As ElbeZa.CIS.BO.grpAttorney
    ''' <summary>
    ''' The Part D object is the binding source for the combos, notes, HE check box and child
    ''' counts, and its PartDA and PartDB children fill the next two fields. All four fields are
    ''' WithEvents, so each assignment in MapScreenControls unhooks handlers from the old object and
    ''' hooks them to the new one.
    ''' </summary>
    Private WithEvents PartDBO_ As ElbeZa.CIS.BO.PartD
    Private WithEvents PartDABO_ As ElbeZa.CIS.BO.PartDA
    Private WithEvents PartDBBO_ As ElbeZa.CIS.BO.PartDB

#End Region

#Region "Constructor and init"

    ''' <summary>
    ''' Binding is not done here. It waits for RefreshControl, because the case manager's objects
    ''' can change after the control is built.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If moDataProvider_ Is Nothing Then
            ' The provider is fetched from the registrar only when the field is still Nothing, so
            ' a provider that is already set is kept. Every later mapping step reads CaseManager
            ' and the lookup lists through this provider.
            moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.CIS.Data.DataProvider")
        End If

    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Order matters here. MapScreenControls assigns PartDBO_, so reading IsHEControlVis before it
    ''' would use the previous case's object, or Nothing on the first call.
    ''' </summary>
    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        MapScreenControls()
        SetImages()
        ' The HE groups are shown or hidden only when the control is refreshed. The chkHE binding
        ' updates IsHEControlVis on the object but does not itself change the groups' visibility.
        SetIndHistExpControls(PartDBO_.IsHEControlVis)

    End Sub

    ''' <summary>
    ''' Both HE group boxes always get the same value, so they are shown or hidden together.
    ''' </summary>
    Private Sub SetIndHistExpControls(ByVal ShowHEControl As Boolean)

        grpHE1.Visible = ShowHEControl
        grpHE2.Visible = ShowHEControl


    End Sub

#End Region

    Private Sub MapScreenControls()

        ' The case manager is read again on every refresh, so the screen follows whichever case
        ' the provider currently holds instead of a reference cached from an earlier call.
        CaseManager_ = moDataProvider_.CaseManager

        ' Get the BO that the screen will be mapped to.
        AttorneyInfoBO_ = CaseManager_.GroupAttorney
        PartDBO_ = CaseManager_.PartD
        ' PartDA and PartDB are read through CaseManager_.PartD again rather than through
        ' PartDBO_. If PartD is Nothing, this throws before any control is bound.
        PartDABO_ = CaseManager_.PartD.PartDA
        PartDBBO_ = CaseManager_.PartD.PartDB

        ' The combos must get their DataSource, DisplayMember and ValueMember before SelectedValue
        ' is bound below. Otherwise the bound value has no list item to match against.
        LoadNumChildrenWithMother()

        LoadNumChildrenWithFather()

        ' Each binding is cleared before it is added because this runs on every refresh. WinForms
        ' throws if a second binding is added to the same control property.
        With cboD_NumChildrenWithPlaintiff
            .DataBindings.Clear()
            ' OnPropertyChanged writes the chosen ChildID into the object as soon as the selection
            ' changes, instead of waiting for the combo to lose focus and validate.
            .DataBindings.Add("SelectedValue", PartDBO_, "ChildrenWithPlaintiff", False,
                    DataSourceUpdateMode.OnPropertyChanged)
        End With
        With cboD_NumChildrenWithDefendant
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", PartDBO_, "ChildrenWithDefendant", False,
                    DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtNotes
            .DataBindings.Clear()
            ' This binding uses the default update mode, so Notes is written only when the text
            ' box validates, typically on leaving it.
            .DataBindings.Add("Text", Me.PartDBO_, "Notes")
        End With
        With chkHE
            .DataBindings.Clear()
            ' Ticking the box updates IsHEControlVis at once. The HE groups follow that value only
            ' on the next RefreshControl.
            .DataBindings.Add("Checked", Me.PartDBO_, "IsHEControlVis", False,
                    DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The totals are bound after all line items, so both parts' row objects are already wired
        ' when the total boxes read their values.
        MapPartDAControls()

        MapPartDBControls()

        MapPartDATotalControl()

        MapPartDBTotalControl()

    End Sub

    Private Sub LoadNumChildrenWithMother()
        ' The lookup table is loaded once and reused by later refreshes. If the provider returns
        ' Nothing, the field stays Nothing, the combo keeps no list, and the next refresh tries
        ' again.
        If (NumChildrenWithMotherDT_ Is Nothing) Then
            NumChildrenWithMotherDT_ = moDataProvider_.GetNumOfChildrenList
            If (NumChildrenWithMotherDT_ IsNot Nothing) Then
                ' The plaintiff combo is filled from the field named for the mother's list, and
                ' the defendant combo below from the father's list.
                cboD_NumChildrenWithPlaintiff.DataSource = NumChildrenWithMotherDT_
                ' DisplayMember and ValueMember are set after DataSource and name columns of the
                ' returned table. If a column is missing, SelectedValue cannot resolve to a
                ' ChildID.
                With cboD_NumChildrenWithPlaintiff
                    .DisplayMember = "Description"
                    .ValueMember = "ChildID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadNumChildrenWithFather()
        If (NumChildrenWithFatherDT_ Is Nothing) Then
            ' This list is fetched separately and kept in its own field instead of reusing the
            ' plaintiff combo's source. That lets the two combos hold different selections.
            NumChildrenWithFatherDT_ = moDataProvider_.GetNumOfChildrenList
            If (NumChildrenWithFatherDT_ IsNot Nothing) Then
                cboD_NumChildrenWithDefendant.DataSource = NumChildrenWithFatherDT_
                With cboD_NumChildrenWithDefendant
                    .DisplayMember = "Description"
                    .ValueMember = "ChildID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadNumOfVehiclesCombo()
        If (NumVehiclesDT_ Is Nothing) Then
            'the children list is used for vehicles
            NumVehiclesDT_ = moDataProvider_.GetNumOfChildrenList
            If (NumVehiclesDT_ IsNot Nothing) Then
                ' The vehicles combo uses the same children list and its own field, but
                ' MapPartDBControls binds its Text rather than SelectedValue. NumVehicles
                ' therefore receives the displayed Description, not the ChildID.
                cboDB_NumOfVehicles.DataSource = NumVehiclesDT_
                With cboDB_NumOfVehicles
                    .DisplayMember = "Description"
                    .ValueMember = "ChildID"
                End With
            End If
        End If
    End Sub

#Region "Part DA Tenant Pan"

    Private Sub MapPartDATenantControls()
        ' Num Children
        With uneDA_NumChildren_C
            .DataBindings.Clear()
            ' The child-count editors on the tenant panel bind to the Part D object, not to Part
            ' DA. They use the default update mode, so values are written on validation.
            .DataBindings.Add("Value", PartDBO_, "NumChildren_C")
        End With
        With uneDA_NumChildren_J
            .DataBindings.Clear()
            .DataBindings.Add("Value", PartDBO_, "NumChildren_J")
        End With

        ' Rent
        MapCommentsCurAndJointControls(txtDA_T_Rent_Desc, uccDA_T_Rent_J, uccDA_T_Rent_C, _
                uccDA_T_Rent_M, uccDA_T_Rent_F, uccDA_T_Rent_Child, PartDABO_.Tenant.Rent)

        ' Heat
        MapCommentsCurAndJointControls(txtDA_T_Heat_Desc, uccDA_T_Heat_J, uccDA_T_Heat_C, _
                uccDA_T_Heat_M, uccDA_T_Heat_F, uccDA_T_Heat_Child, PartDABO_.Tenant.Heat)

        ' Gas
        MapCommentsCurAndJointControls(txtDA_T_Gas_Desc, uccDA_T_Gas_J, uccDA_T_Gas_C, _
            uccDA_T_Gas_M, uccDA_T_Gas_F, uccDA_T_Gas_Child, PartDABO_.Tenant.Gas)

        ' Insurance
        MapCommentsCurAndJointControls(txtDA_T_Ins_Desc, uccDA_T_Ins_J, uccDA_T_Ins_C, _
            uccDA_T_Ins_M, uccDA_T_Ins_F, uccDA_T_Ins_Child, PartDABO_.Tenant.Insurance)

        ' Parking
        MapCommentsCurAndJointControls(txtDA_T_Parking_Desc, uccDA_T_Parking_J, uccDA_T_Parking_C, _
            uccDA_T_Parking_M, uccDA_T_Parking_F, uccDA_T_Parking_Child, PartDABO_.Tenant.Parking)

        ' Other
        MapCommentsCurAndJointControls(txtDA_T_Other_Desc, uccDA_T_Other_J, uccDA_T_Other_C, _
            uccDA_T_Other_M, uccDA_T_Other_F, uccDA_T_Other_Child, PartDABO_.Tenant.Other)

        ' Other (1)
        MapCommentsCurAndJointControls(txtDA_T_Other1_Desc, uccDA_T_Other1_J, uccDA_T_Other1_C, _
            uccDA_T_Other1_M, uccDA_T_Other1_F, uccDA_T_Other1_Child, PartDABO_.Tenant.Other1)

        ' Other (2)
        MapCommentsCurAndJointControls(txtDA_T_Other2_Desc, uccDA_T_Other2_J, uccDA_T_Other2_C, _
            uccDA_T_Other2_M, uccDA_T_Other2_F, uccDA_T_Other2_Child, PartDABO_.Tenant.Other2)

        ' Other (3)
        MapCommentsCurAndJointControls(txtDA_T_Other3_Desc, uccDA_T_Other3_J, uccDA_T_Other3_C, _
            uccDA_T_Other3_M, uccDA_T_Other3_F, uccDA_T_Other3_Child, PartDABO_.Tenant.Other3)

        ' Other (4)
        MapCommentsCurAndJointControls(txtDA_T_Other4_Desc, uccDA_T_Other4_J, uccDA_T_Other4_C, _
            uccDA_T_Other4_M, uccDA_T_Other4_F, uccDA_T_Other4_Child, PartDABO_.Tenant.Other4)

    End Sub

#End Region

#Region "Part DA Home Owner panel"

    ''' <summary>
    ''' Real estate taxes and home owners insurance pass Nothing for the comments box. Those two
    ''' rows bind amounts only, and their Comments property is left unbound.
    ''' </summary>
    Private Sub MapPartDAOwnerControls()
        ' Mortgage
        MapCommentsCurAndJointControls(txtDA_H_Mortgage_Desc, uccDA_H_Mortgage_J, uccDA_H_Mortgage_C, _
                uccDA_H_Mortgage_M, uccDA_H_Mortgage_F, uccDA_H_Mortgage_Child, PartDABO_.HomeOwner.Mortgage)

        ' Real Estate Taxes
        MapCommentsCurAndJointControls(Nothing, uccDA_H_RealEstateTax_J, uccDA_H_RealEstateTax_C, _
                uccDA_H_RealEstateTax_M, uccDA_H_RealEstateTax_F, uccDA_H_RealEstateTax_Child, PartDABO_.HomeOwner.RealEstateTaxes)

        ' Home Owners Insurance
        MapCommentsCurAndJointControls(Nothing, uccDA_H_HomeIns_J, uccDA_H_HomeIns_C, _
                uccDA_H_HomeIns_M, uccDA_H_HomeIns_F, uccDA_H_HomeIns_Child, PartDABO_.HomeOwner.HomeOwnerIns)

        'Other Mortgage Loan (1)
        MapCommentsCurAndJointControls(txtDA_H_OtherMortLoan1_Desc, uccDA_H_OtherMortLoan1_J, uccDA_H_OtherMortLoan1_C, _
                uccDA_H_OtherMortLoan1_M, uccDA_H_OtherMortLoan1_F, uccDA_H_OtherMortLoan1_Child, PartDABO_.HomeOwner.OtherMortLoan1)

        'Other Mortgage Loan (2)
        MapCommentsCurAndJointControls(txtDA_H_OtherMortLoan2_Desc, uccDA_H_OtherMortLoan2_J, uccDA_H_OtherMortLoan2_C, _
                uccDA_H_OtherMortLoan2_M, uccDA_H_OtherMortLoan2_F, uccDA_H_OtherMortLoan2_Child, PartDABO_.HomeOwner.OtherMortLoan2)

        'Other Mortgage Loan (3)
        MapCommentsCurAndJointControls(txtDA_H_OtherMortLoan3_Desc, uccDA_H_OtherMortLoan3_J, uccDA_H_OtherMortLoan3_C, _
                uccDA_H_OtherMortLoan3_M, uccDA_H_OtherMortLoan3_F, uccDA_H_OtherMortLoan3_Child, PartDABO_.HomeOwner.OtherMortLoan3)

        ' Heat
        MapCommentsCurAndJointControls(txtDA_H_Heat_Desc, uccDA_H_Heat_J, uccDA_H_Heat_C, _
                uccDA_H_Heat_M, uccDA_H_Heat_F, uccDA_H_Heat_Child, PartDABO_.HomeOwner.Heat)

        ' Gas
        MapCommentsCurAndJointControls(txtDA_H_Gas_Desc, uccDA_H_Gas_J, uccDA_H_Gas_C, _
            uccDA_H_Gas_M, uccDA_H_Gas_F, uccDA_H_Gas_Child, PartDABO_.HomeOwner.Gas)

        ' Water/Sewer
        MapCommentsCurAndJointControls(txtDA_H_Water_Desc, uccDA_H_Water_J, uccDA_H_Water_C, _
            uccDA_H_Water_M, uccDA_H_Water_F, uccDA_H_Water_Child, PartDABO_.HomeOwner.Water)

        ' Garbage Removal
        MapCommentsCurAndJointControls(txtDA_H_GarbageRemoval_Desc, uccDA_H_GarbageRemoval_J, _
                uccDA_H_GarbageRemoval_C, uccDA_H_GarbageRemoval_M, uccDA_H_GarbageRemoval_F, _
                uccDA_H_GarbageRemoval_Child, PartDABO_.HomeOwner.GarbageRemoval)

        ' Snow Removal
        MapCommentsCurAndJointControls(txtDA_H_SnowRemoval_Desc, uccDA_H_SnowRemoval_J, _
                uccDA_H_SnowRemoval_C, uccDA_H_SnowRemoval_M, uccDA_H_SnowRemoval_F, _
                uccDA_H_SnowRemoval_Child, PartDABO_.HomeOwner.SnowRemoval)

        ' LawnCare
        MapCommentsCurAndJointControls(txtDA_H_LawnCare_Desc, uccDA_H_LawnCare_J, _
                uccDA_H_LawnCare_C, uccDA_H_LawnCare_M, uccDA_H_LawnCare_F, uccDA_H_LawnCare_Child, _
                PartDABO_.HomeOwner.LawnCare)

        ' Maintenance
        MapCommentsCurAndJointControls(txtDA_H_Maint_Desc, uccDA_H_Maint_J, uccDA_H_Maint_C, _
                uccDA_H_Maint_M, uccDA_H_Maint_F, uccDA_H_Maint_Child, PartDABO_.HomeOwner.Maintenance)

        ' Repairs
        MapCommentsCurAndJointControls(txtDA_H_Repairs_Desc, uccDA_H_Repairs_J, uccDA_H_Repairs_C, _
                uccDA_H_Repairs_M, uccDA_H_Repairs_F, uccDA_H_Repairs_Child, PartDABO_.HomeOwner.Repairs)

        ' Other
        MapCommentsCurAndJointControls(txtDA_H_Other_Desc, uccDA_H_Other_J, uccDA_H_Other_C, _
            uccDA_H_Other_M, uccDA_H_Other_F, uccDA_H_Other_Child, PartDABO_.HomeOwner.Other)

        ' Other (1)
        MapCommentsCurAndJointControls(txtDA_H_Other1_Desc, uccDA_H_Other1_J, uccDA_H_Other1_C, _
            uccDA_H_Other1_M, uccDA_H_Other1_F, uccDA_H_Other1_Child, PartDABO_.HomeOwner.Other1)

        ' Other (2)
        MapCommentsCurAndJointControls(txtDA_H_Other2_Desc, uccDA_H_Other2_J, uccDA_H_Other2_C, _
            uccDA_H_Other2_M, uccDA_H_Other2_F, uccDA_H_Other2_Child, PartDABO_.HomeOwner.Other2)

        ' Other (3)
        MapCommentsCurAndJointControls(txtDA_H_Other3_Desc, uccDA_H_Other3_J, uccDA_H_Other3_C, _
            uccDA_H_Other3_M, uccDA_H_Other3_F, uccDA_H_Other3_Child, PartDABO_.HomeOwner.Other3)

        ' Other (4)
        MapCommentsCurAndJointControls(txtDA_H_Other4_Desc, uccDA_H_Other4_J, uccDA_H_Other4_C, _
            uccDA_H_Other4_M, uccDA_H_Other4_F, uccDA_H_Other4_Child, PartDABO_.HomeOwner.Other4)

    End Sub

#End Region

#Region "Part DA Tenant or HomeOwnerPan"

    ''' <summary>
    ''' These rows apply to either housing situation and use the same five-amount helper as the
    ''' tenant and owner panels. The internet row's amount controls are spelled IntenetChg while its
    ''' text box is InternetChgs.
    ''' </summary>
    Private Sub MapPartDATenOrOwnerControls()
        ' Telephone
        MapCommentsCurAndJointControls(txtDA_TOrH_Tel_Desc, uccDA_TOrH_Tel_J, uccDA_TOrH_Tel_C, _
            uccDA_TOrH_Tel_M, uccDA_TOrH_Tel_F, uccDA_TOrH_Tel_Child, PartDABO_.TenantOrHomeOwner.Telephone)

        ' Mobile Phone
        MapCommentsCurAndJointControls(txtDA_TOrH_Mobile_Desc, uccDA_TOrH_Mobile_J, uccDA_TOrH_Mobile_C, _
            uccDA_TOrH_Mobile_M, uccDA_TOrH_Mobile_F, uccDA_TOrH_Mobile_Child, PartDABO_.TenantOrHomeOwner.Mobile)

        ' Service Contracts
        MapCommentsCurAndJointControls(txtDA_TOrH_SvcContracts_Desc, uccDA_TOrH_SvcContracts_J, uccDA_TOrH_SvcContracts_C, _
            uccDA_TOrH_SvcContracts_M, uccDA_TOrH_SvcContracts_F, uccDA_TOrH_SvcContracts_Child, PartDABO_.TenantOrHomeOwner.ServiceContracts)

        ' Plumber
        MapCommentsCurAndJointControls(txtDA_TOrH_Plumber_Desc, uccDA_TOrH_Plumber_J, uccDA_TOrH_Plumber_C, _
            uccDA_TOrH_Plumber_M, uccDA_TOrH_Plumber_F, uccDA_TOrH_Plumber_Child, PartDABO_.TenantOrHomeOwner.Plumber)

        ' Cable TV/ Dish
        MapCommentsCurAndJointControls(txtDA_TOrH_CableTV_Desc, uccDA_TOrH_CableTV_J, uccDA_TOrH_CableTV_C, _
            uccDA_TOrH_CableTV_M, uccDA_TOrH_CableTV_F, uccDA_TOrH_CableTV_Child, PartDABO_.TenantOrHomeOwner.CableTV)

        ' Computer/Equipment
        MapCommentsCurAndJointControls(txtDA_TOrH_Equipment_Desc, uccDA_TOrH_Equipment_J, uccDA_TOrH_Equipment_C, _
            uccDA_TOrH_Equipment_M, uccDA_TOrH_Equipment_F, uccDA_TOrH_Equipment_Child, PartDABO_.TenantOrHomeOwner.Equipment)

        ' Internet Charges
        MapCommentsCurAndJointControls(txtDA_TOrH_InternetChgs_Desc, uccDA_TOrH_IntenetChg_J, uccDA_TOrH_IntenetChg_C, _
            uccDA_TOrH_IntenetChg_M, uccDA_TOrH_IntenetChg_F, uccDA_TOrH_IntenetChg_Child, PartDABO_.TenantOrHomeOwner.InternetCharges)

        ' Other
        MapCommentsCurAndJointControls(txtDA_TOrH_Other_Desc, uccDA_TOrH_Other_J, uccDA_TOrH_Other_C, _
            uccDA_TOrH_Other_M, uccDA_TOrH_Other_F, uccDA_TOrH_Other_Child, PartDABO_.TenantOrHomeOwner.Other)

        ' Other (1)
        MapCommentsCurAndJointControls(txtDA_TOrH_Other1_Desc, uccDA_TOrH_Other1_J, uccDA_TOrH_Other1_C, _
            uccDA_TOrH_Other1_M, uccDA_TOrH_Other1_F, uccDA_TOrH_Other1_Child, PartDABO_.TenantOrHomeOwner.Other1)

        ' Other (2)
        MapCommentsCurAndJointControls(txtDA_TOrH_Other2_Desc, uccDA_TOrH_Other2_J, uccDA_TOrH_Other2_C, _
            uccDA_TOrH_Other2_M, uccDA_TOrH_Other2_F, uccDA_TOrH_Other2_Child, PartDABO_.TenantOrHomeOwner.Other2)

        ' Other (3)
        MapCommentsCurAndJointControls(txtDA_TOrH_Other3_Desc, uccDA_TOrH_Other3_J, uccDA_TOrH_Other3_C, _
            uccDA_TOrH_Other3_M, uccDA_TOrH_Other3_F, uccDA_TOrH_Other3_Child, PartDABO_.TenantOrHomeOwner.Other3)

        ' Other (4)
        MapCommentsCurAndJointControls(txtDA_TOrH_Other4_Desc, uccDA_TOrH_Other4_J, uccDA_TOrH_Other4_C, _
            uccDA_TOrH_Other4_M, uccDA_TOrH_Other4_F, uccDA_TOrH_Other4_Child, PartDABO_.TenantOrHomeOwner.Other4)

    End Sub

#End Region

#Region "Part DA"

    ''' <summary>
    ''' Tenant, home owner and tenant-or-owner rows are all bound on every call, whichever housing
    ''' case applies. Which panel is shown is not decided here.
    ''' </summary>
    Private Sub MapPartDAControls()
        MapPartDATenantControls()

        MapPartDAOwnerControls()

        MapPartDATenOrOwnerControls()

    End Sub

#End Region

#Region "Part DB"

    ''' <summary>
    ''' The vehicle list is loaded before its Text binding is added, so the combo already has items
    ''' when NumVehicles is pushed into it.
    ''' </summary>
    Private Sub MapPartDBControls()
        LoadNumOfVehiclesCombo()
        With cboDB_NumOfVehicles
            .DataBindings.Clear()
            ' NumVehicles is bound on the Transportation child, not on PartDBBO_ itself, with the
            ' default update mode.
            .DataBindings.Add("Text", PartDBBO_.Transportation, "NumVehicles")
        End With

        MapCommentsCurAndJointControls(txtDB_AutoPayment_Desc, uccDB_AutoPayment_J, uccDB_AutoPayment_C, _
            uccDB_AutoPayment_M, uccDB_AutoPayment_F, uccDB_AutoPayment_Child, PartDBBO_.Transportation.AutoPayment)

        ' Auto insurance and registration, like the owner's taxes and insurance, pass Nothing and
        ' get no comments binding.
        MapCommentsCurAndJointControls(Nothing, uccDB_AutoIns_J, uccDB_AutoIns_C, _
            uccDB_AutoIns_M, uccDB_AutoIns_F, uccDB_AutoIns_Child, PartDBBO_.Transportation.AutoIns)

        MapCommentsCurAndJointControls(Nothing, uccDB_Registration_J, uccDB_Registration_C, _
            uccDB_Registration_M, uccDB_Registration_F, uccDB_Registration_Child, PartDBBO_.Transportation.Registration)

        MapCommentsCurAndJointControls(txtDB_Maint_Desc, uccDB_Maint_J, uccDB_Maint_C, _
            uccDB_Maint_M, uccDB_Maint_F, uccDB_Maint_Child, PartDBBO_.Transportation.Maintenance)

        ' Tolls, Gas, Oil...
        MapCommentsCurAndJointControls(txtDB_Fuel_Desc, uccDB_Fuel_J, uccDB_Fuel_C, _
            uccDB_Fuel_M, uccDB_Fuel_F, uccDB_Fuel_Child, PartDBBO_.Transportation.Fuel)

        MapCommentsCurAndJointControls(txtDB_CommExp_Desc, uccDB_CommExp_J, uccDB_CommExp_C, _
            uccDB_CommExp_M, uccDB_CommExp_F, uccDB_CommExp_Child, PartDBBO_.Transportation.CommutingExpenses)

        ' Other
        MapCommentsCurAndJointControls(txtDB_Other_Desc, uccDB_Other_J, uccDB_Other_C, _
            uccDB_Other_M, uccDB_Other_F, uccDB_Other_Child, PartDBBO_.Transportation.Other)

        ' Other (1)
        MapCommentsCurAndJointControls(txtDB_Other1_Desc, uccDB_Other1_J, uccDB_Other1_C, _
            uccDB_Other1_M, uccDB_Other1_F, uccDB_Other1_Child, PartDBBO_.Transportation.Other1)

        ' Other (2)
        MapCommentsCurAndJointControls(txtDB_Other2_Desc, uccDB_Other2_J, uccDB_Other2_C, _
            uccDB_Other2_M, uccDB_Other2_F, uccDB_Other2_Child, PartDBBO_.Transportation.Other2)

        ' Other (3)
        MapCommentsCurAndJointControls(txtDB_Other3_Desc, uccDB_Other3_J, uccDB_Other3_C, _
            uccDB_Other3_M, uccDB_Other3_F, uccDB_Other3_Child, PartDBBO_.Transportation.Other3)

        ' Other (4)
        MapCommentsCurAndJointControls(txtDB_Other4_Desc, uccDB_Other4_J, uccDB_Other4_C, _
            uccDB_Other4_M, uccDB_Other4_F, uccDB_Other4_Child, PartDBBO_.Transportation.Other4)

    End Sub

#End Region

#Region "Common"
    ''' <summary>
    ''' Callers must pass the amount controls in the order joint, current, mother, father, child.
    ''' All five have the same type, so a swapped argument still compiles but binds a column to the
    ''' wrong amount.
    ''' </summary>
    Private Sub MapCommentsCurAndJointControls(ByVal txtComments As TextBox, _
                ByVal ucaJointCtrl As CISCalcAmountCtl.ucCalcAmount, _
                ByVal ucaCurCtrl As CISCalcAmountCtl.ucCalcAmount, _
                ByVal ucaMotherCtrl As CISCalcAmountCtl.ucCalcAmount, _
                ByVal ucaFatCtrl As CISCalcAmountCtl.ucCalcAmount, _
                ByVal ucaChildCtrl As CISCalcAmountCtl.ucCalcAmount, _
                ByVal BO As ElbeZa.CIS.BO.CommentsCurAndJointLifeStyle)

        ' Only the comments box may be Nothing. A Nothing amount control or BO throws
        ' NullReferenceException below.
        If Not (txtComments Is Nothing) Then
            With txtComments
                .DataBindings.Clear()
                .DataBindings.Add("Text", BO, "Comments")
            End With
        End If

        ' Each amount control receives one sub-object of the same row and does its own binding in
        ' its MapScreenControls. For example, the rent row's _M control gets
        ' Tenant.Rent.MotherAmt.
        ucaJointCtrl.MapScreenControls(BO.Joint)
        ucaCurCtrl.MapScreenControls(BO.Current)
        ucaMotherCtrl.MapScreenControls(BO.MotherAmt)
        ucaFatCtrl.MapScreenControls(BO.FatherAmt)
        ucaChildCtrl.MapScreenControls(BO.ChildAmt)

    End Sub

    ''' <summary>
    ''' The five Part DA total boxes bind read side to the totals on the Part DA object. Whether
    ''' they recompute as rows change depends on that object raising property change notifications.
    ''' </summary>
    Private Sub MapPartDATotalControl()
        With uneDA_Total_J
            .DataBindings.Clear()
            ' Me.PartDABO_ and PartDABO_ are the same field. The Me qualifier changes nothing.
            .DataBindings.Add("Value", Me.PartDABO_, "JointTotal")
        End With
        With uneDA_Total_C
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.PartDABO_, "CurrentTotal")
        End With
        'binding for the new totals
        With uneDA_Total_M
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.PartDABO_, "MotherAmtTotal")
        End With
        With uneDA_Total_F
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.PartDABO_, "FatherAmtTotal")
        End With
        With uneDA_Total_Child
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.PartDABO_, "ChildAmtTotal")
        End With
    End Sub

    ''' <summary>
    ''' This mirrors the Part DA totals, one box per amount column, with the same property names
    ''' read from the Part DB object.
    ''' </summary>
    Private Sub MapPartDBTotalControl()
        With uneDB_Total_J
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.PartDBBO_, "JointTotal")
        End With
        With uneDB_Total_C
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.PartDBBO_, "CurrentTotal")
        End With
        'bindings for the new total columns
        With uneDB_Total_M
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.PartDBBO_, "MotherAmtTotal")
        End With
        With uneDB_Total_F
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.PartDBBO_, "FatherAmtTotal")
        End With
        With uneDB_Total_Child
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.PartDBBO_, "ChildAmtTotal")
        End With
    End Sub


#End Region

#Region "Attorney Information Eventhandlers"
    ''' <summary>
    ''' This handler only fires after MapScreenControls has assigned AttorneyInfoBO_. Before the
    ''' first refresh the field is Nothing and no event is hooked.
    ''' </summary>
    Private Sub AttorneyInfoBO__PreparerStatusChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttorneyInfoBO_.PreparerStatusChanged
        ' Only the Part DA rows are rebound. Part DB, the combos and both total rows keep their
        ' existing bindings.
        MapPartDAControls()
    End Sub

#End Region

#Region "Events Handlers"

    ''' <summary>
    ''' Only the background colour is set when the control loads. Binding waits for RefreshControl.
    ''' </summary>
    Private Sub PartDAToDB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetBackColor()
    End Sub

#End Region

End Class
End Namespace
