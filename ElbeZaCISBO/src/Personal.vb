' Holds a case's personal and household expense schedule as a set of expense items, each with
' current, joint, mother, father and child amounts, plus one debt service figure for each of those
' five columns. Every item's per-column change event is routed to a handler that re-sums that
' column across all items plus the matching debt service value. The result is stored in a total
' property, which marks the case manager dirty and raises a Refresh event for that column. The
' joint and current debt service figures can be refilled from the liabilities held by the manager
' through UpdateDebtServiceTotals, gated by the CalcJoint, CalcCurrent and auto-update flags. Save
' writes the whole schedule as one XML element through the manager's shared writer, and
' GetFieldData turns a string key and a field tag into formatted text.
Imports System.Xml
''' <summary>
''' Built around the CaseManager passed to its constructor; nothing in the class replaces Manager_
''' afterwards, so every item, the dirty flag, the XML writer and the liabilities lookup all go
''' through that one instance.
''' </summary>
Public Class Personal
    Implements System.ComponentModel.INotifyPropertyChanged


    ''' <summary>
    ''' Shared case manager. It receives the dirty flag, supplies the XmlTextWriter used by Save,
    ''' and provides the liabilities and preparer role read by UpdateDebtServiceTotals. Every
    ''' expense item is built with this same instance.
    ''' </summary>
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Each expense item is declared WithEvents so the Handles clauses on the five column handlers
    ''' below attach to it as soon as the constructor assigns it. Assigning a different instance to
    ''' one of these fields later moves those subscriptions to the new object and drops them from
    ''' the old one.
    ''' </summary>
    Dim WithEvents FoodSupplies_ As CommentsCurAndJointLifeStyle
    Dim WithEvents PrescriptionDrugs_ As CommentsCurAndJointLifeStyle
    Dim WithEvents NonPrescriptionDrugs_ As CommentsCurAndJointLifeStyle
    Dim WithEvents SchoolLunch_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Restaurants_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Clothing_ As CommentsCurAndJointLifeStyle
    Dim WithEvents DryCleaning_ As CommentsCurAndJointLifeStyle
    Dim WithEvents HairCare_ As CommentsCurAndJointLifeStyle
    Dim WithEvents DomesticHelp_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Medical_ As CommentsCurAndJointLifeStyle
    Dim WithEvents EyeCare_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Psychiatric_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Dental_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Orthodontic_ As CommentsCurAndJointLifeStyle
    Dim WithEvents MedicalIns_ As CommentsCurAndJointLifeStyle
    Dim WithEvents ClubMembership_ As CommentsCurAndJointLifeStyle
    Dim WithEvents SportsHobbies_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Camps_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Vacation_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Children_PrivateSchoolCost_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Parent_EducationalCost_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Children_Lessons_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Babysitting_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Daycare_Expenses_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Entertainment_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Alcohol_Tobacco_ As CommentsCurAndJointLifeStyle
    Dim WithEvents NewsPapers_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Gifts_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Contributions_ As CommentsCurAndJointLifeStyle
    Dim WithEvents NonChild_Dependants_ As CommentsCurAndJointLifeStyle
    Dim WithEvents ThisFamilyPriorObligations_ As CommentsCurAndJointLifeStyle
    Dim WithEvents OtherFamilyPriorObligations_ As CommentsCurAndJointLifeStyle
    Dim WithEvents TaxReserve_ As CommentsCurAndJointLifeStyle
    Dim WithEvents LifeInsurance_ As CommentsCurAndJointLifeStyle
    Dim WithEvents SavingsInvestment_ As CommentsCurAndJointLifeStyle
    Dim WithEvents ParentingTimeExp_ As CommentsCurAndJointLifeStyle
    Dim WithEvents ProfessionalExp1_ As CommentsCurAndJointLifeStyle
    Dim WithEvents ProfessionalExp2_ As CommentsCurAndJointLifeStyle
    ''' <summary>
    ''' The generic Other through Other4 items take part in every column sum, in Save and in
    ''' GetFieldData exactly like the named categories.
    ''' </summary>
    Dim WithEvents Other_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Other1_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Other2_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Other3_ As CommentsCurAndJointLifeStyle
    Dim WithEvents Other4_ As CommentsCurAndJointLifeStyle

    ''' <summary>
    ''' Gates the joint debt service auto-fill in UpdateDebtServiceTotals. It is off by default, so
    ''' the joint debt service stays at zero until this flag is switched on or a value is set
    ''' directly.
    ''' </summary>
    Dim CalcJoint_ As Boolean = False
    ''' <summary>
    ''' Gates the current-column debt service auto-fill. Unlike CalcJoint_, it is on by default.
    ''' </summary>
    Dim CalcCurrent_ As Boolean = True

    ''' <summary>
    ''' Cached column sums, recomputed in full by the Cal...Total methods rather than adjusted by
    ''' differences. They stay at zero after construction until an item change event, a debt service
    ''' change or UpdateAllTotal recomputes them.
    ''' </summary>
    Dim CurrentTotal_ As Long = 0
    Dim JointTotal_ As Long = 0
    Dim MotherAmtTotal_ As Long = 0
    Dim FatherAmtTotal_ As Long = 0
    Dim ChildAmtTotal_ As Long = 0

    ''' <summary>
    ''' When either auto-update flag is False, UpdateDebtServiceTotals leaves the matching debt
    ''' service value alone, so a value entered by hand survives later runs of that method.
    ''' </summary>
    Dim DebtServiceAutoUpdate_J_ As Boolean = True
    Dim DebtServiceAutoUpdate_C_ As Boolean = True
    ''' <summary>
    ''' Debt service per column, stored as Integer but exposed through Object-typed properties so
    ''' that blank strings and DBNull can be accepted. The mother, father and child values are set
    ''' only through their properties; no method here computes them.
    ''' </summary>
    Dim DebtService_J_ As Integer
    Dim DebtService_C_ As Integer
    Dim DebtService_M_ As Integer
    Dim DebtService_F_ As Integer
    Dim DebtService_Child_ As Integer

    ''' <summary>
    ''' Raised by the matching total setter after it stores a value, in every case with Nothing for
    ''' sender and arguments. Handlers must therefore read the total from this object rather than
    ''' from the event data.
    ''' </summary>
    Friend Event RefreshCurrentTotal As System.EventHandler
    Friend Event RefreshJointTotal As System.EventHandler
    Friend Event RefreshMotherAmtTotal As System.EventHandler
    Friend Event RefreshFatherAmtTotal As System.EventHandler
    Friend Event RefreshChildAmtTotal As System.EventHandler
    ''' <summary>
    ''' Raised when CalcJoint or CalcCurrent changes, after the debt service values have been
    ''' refreshed, again with Nothing for sender and arguments.
    ''' </summary>
    Public Event UserNeedRefresh As System.EventHandler

    ''' <summary>
    ''' Every expense item gets the same manager instance. The totals are not computed here and
    ''' start at zero; UpdateAllTotal recomputes all five at once when a caller needs them brought
    ''' up to date.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        FoodSupplies_ = New CommentsCurAndJointLifeStyle(Manager_)
        PrescriptionDrugs_ = New CommentsCurAndJointLifeStyle(Manager_)
        NonPrescriptionDrugs_ = New CommentsCurAndJointLifeStyle(Manager_)
        SchoolLunch_ = New CommentsCurAndJointLifeStyle(Manager_)
        Restaurants_ = New CommentsCurAndJointLifeStyle(Manager_)
        Clothing_ = New CommentsCurAndJointLifeStyle(Manager_)
        DryCleaning_ = New CommentsCurAndJointLifeStyle(Manager_)
        HairCare_ = New CommentsCurAndJointLifeStyle(Manager_)
        DomesticHelp_ = New CommentsCurAndJointLifeStyle(Manager_)
        Medical_ = New CommentsCurAndJointLifeStyle(Manager_)
        EyeCare_ = New CommentsCurAndJointLifeStyle(Manager_)
        Psychiatric_ = New CommentsCurAndJointLifeStyle(Manager_)
        Dental_ = New CommentsCurAndJointLifeStyle(Manager_)
        Orthodontic_ = New CommentsCurAndJointLifeStyle(Manager_)
        MedicalIns_ = New CommentsCurAndJointLifeStyle(Manager_)
        ClubMembership_ = New CommentsCurAndJointLifeStyle(Manager_)
        SportsHobbies_ = New CommentsCurAndJointLifeStyle(Manager_)
        Camps_ = New CommentsCurAndJointLifeStyle(Manager_)
        Vacation_ = New CommentsCurAndJointLifeStyle(Manager_)
        Children_PrivateSchoolCost_ = New CommentsCurAndJointLifeStyle(Manager_)
        Parent_EducationalCost_ = New CommentsCurAndJointLifeStyle(Manager_)
        Children_Lessons_ = New CommentsCurAndJointLifeStyle(Manager_)
        Babysitting_ = New CommentsCurAndJointLifeStyle(Manager_)
        Daycare_Expenses_ = New CommentsCurAndJointLifeStyle(Manager_)
        Entertainment_ = New CommentsCurAndJointLifeStyle(Manager_)
        Alcohol_Tobacco_ = New CommentsCurAndJointLifeStyle(Manager_)
        NewsPapers_ = New CommentsCurAndJointLifeStyle(Manager_)
        Gifts_ = New CommentsCurAndJointLifeStyle(Manager_)
        Contributions_ = New CommentsCurAndJointLifeStyle(Manager_)
        NonChild_Dependants_ = New CommentsCurAndJointLifeStyle(Manager_)
        ThisFamilyPriorObligations_ = New CommentsCurAndJointLifeStyle(Manager_)
        OtherFamilyPriorObligations_ = New CommentsCurAndJointLifeStyle(Manager_)
        TaxReserve_ = New CommentsCurAndJointLifeStyle(Manager_)
        LifeInsurance_ = New CommentsCurAndJointLifeStyle(Manager_)
        SavingsInvestment_ = New CommentsCurAndJointLifeStyle(Manager_)
        ParentingTimeExp_ = New CommentsCurAndJointLifeStyle(Manager_)
        ProfessionalExp1_ = New CommentsCurAndJointLifeStyle(Manager_)
        ProfessionalExp2_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other1_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other2_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other3_ = New CommentsCurAndJointLifeStyle(Manager_)
        Other4_ = New CommentsCurAndJointLifeStyle(Manager_)
    End Sub

    ''' <summary>
    ''' Write-only forwarder so setters can flag unsaved changes with MarkDirty = True. The state
    ''' lives in the manager, not in this class, so there is nothing to read back here.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            Manager_.MarkDirty = value
        End Set
    End Property

    ''' <summary>
    ''' Interface event. The totals and flags in this class report their changes through the Friend
    ''' Refresh events and UserNeedRefresh instead, and this event is raised only through
    ''' NotifyPropertyChanged.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises PropertyChanged with this object as sender and the given property name.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

    ''' <summary>
    ''' Returns the live item object held in the field. Callers edit its columns directly, and the
    ''' item's change events carry each edit back into the totals here.
    ''' </summary>
    Public ReadOnly Property FoodSupplies() As CommentsCurAndJointLifeStyle
        Get
            Return FoodSupplies_
        End Get
    End Property

    Public ReadOnly Property PrescriptionDrugs() As CommentsCurAndJointLifeStyle
        Get
            Return PrescriptionDrugs_
        End Get
    End Property

    Public ReadOnly Property NonPrescriptionDrugs() As CommentsCurAndJointLifeStyle
        Get
            Return NonPrescriptionDrugs_
        End Get
    End Property

    Public ReadOnly Property SchoolLunch() As CommentsCurAndJointLifeStyle
        Get
            Return SchoolLunch_
        End Get
    End Property

    Public ReadOnly Property Restaurants() As CommentsCurAndJointLifeStyle
        Get
            Return Restaurants_
        End Get
    End Property

    Public ReadOnly Property Clothing() As CommentsCurAndJointLifeStyle
        Get
            Return Clothing_
        End Get
    End Property


    Public ReadOnly Property DryCleaning() As CommentsCurAndJointLifeStyle
        Get
            Return DryCleaning_
        End Get
    End Property

    Public ReadOnly Property HairCare() As CommentsCurAndJointLifeStyle
        Get
            Return HairCare_
        End Get
    End Property

    Public ReadOnly Property DomesticHelp() As CommentsCurAndJointLifeStyle
        Get
            Return DomesticHelp_
        End Get
    End Property

    Public ReadOnly Property Medical() As CommentsCurAndJointLifeStyle
        Get
            Return Medical_
        End Get
    End Property

    Public ReadOnly Property EyeCare() As CommentsCurAndJointLifeStyle
        Get
            Return EyeCare_
        End Get
    End Property

    Public ReadOnly Property Psychiatric() As CommentsCurAndJointLifeStyle
        Get
            Return Psychiatric_
        End Get
    End Property

    Public ReadOnly Property Dental() As CommentsCurAndJointLifeStyle
        Get
            Return Dental_
        End Get
    End Property

    Public ReadOnly Property Orthodontic() As CommentsCurAndJointLifeStyle
        Get
            Return Orthodontic_
        End Get
    End Property

    Public ReadOnly Property MedicalIns() As CommentsCurAndJointLifeStyle
        Get
            Return MedicalIns_
        End Get
    End Property

    Public ReadOnly Property ClubMembership() As CommentsCurAndJointLifeStyle
        Get
            Return ClubMembership_
        End Get
    End Property

    Public ReadOnly Property SportsHobbies() As CommentsCurAndJointLifeStyle
        Get
            Return SportsHobbies_
        End Get
    End Property

    Public ReadOnly Property Camps() As CommentsCurAndJointLifeStyle
        Get
            Return Camps_
        End Get
    End Property

    Public ReadOnly Property Vacation() As CommentsCurAndJointLifeStyle
        Get
            Return Vacation_
        End Get
    End Property

    Public ReadOnly Property Children_PrivateSchoolCost() As CommentsCurAndJointLifeStyle
        Get
            Return Children_PrivateSchoolCost_
        End Get
    End Property

    Public ReadOnly Property Parent_EducationalCost() As CommentsCurAndJointLifeStyle
        Get
            Return Parent_EducationalCost_
        End Get
    End Property

    Public ReadOnly Property Children_Lessons() As CommentsCurAndJointLifeStyle
        Get
            Return Children_Lessons_
        End Get
    End Property

    Public ReadOnly Property Babysitting() As CommentsCurAndJointLifeStyle
        Get
            Return Babysitting_
        End Get
    End Property

    Public ReadOnly Property Daycare_Expenses() As CommentsCurAndJointLifeStyle
        Get
            Return Daycare_Expenses_
        End Get
    End Property

    Public ReadOnly Property Entertainment() As CommentsCurAndJointLifeStyle
        Get
            Return Entertainment_
        End Get
    End Property

    Public ReadOnly Property Alcohol_Tobacco() As CommentsCurAndJointLifeStyle
        Get
            Return Alcohol_Tobacco_
        End Get
    End Property

    Public ReadOnly Property NewsPapers() As CommentsCurAndJointLifeStyle
        Get
            Return NewsPapers_
        End Get
    End Property

    Public ReadOnly Property Gifts() As CommentsCurAndJointLifeStyle
        Get
            Return Gifts_
        End Get
    End Property

    Public ReadOnly Property Contributions() As CommentsCurAndJointLifeStyle
        Get
            Return Contributions_
        End Get
    End Property

    Public ReadOnly Property NonChild_Dependants() As CommentsCurAndJointLifeStyle
        Get
            Return NonChild_Dependants_
        End Get
    End Property

    Public ReadOnly Property ThisFamilyPriorObligations() As CommentsCurAndJointLifeStyle
        Get
            Return ThisFamilyPriorObligations_
        End Get
    End Property

    Public ReadOnly Property OtherFamilyPriorObligations() As CommentsCurAndJointLifeStyle
        Get
            Return OtherFamilyPriorObligations_
        End Get
    End Property

    Public ReadOnly Property TaxReserve() As CommentsCurAndJointLifeStyle
        Get
            Return TaxReserve_
        End Get
    End Property

    Public ReadOnly Property LifeInsurance() As CommentsCurAndJointLifeStyle
        Get
            Return LifeInsurance_
        End Get
    End Property

    Public ReadOnly Property SavingsInvestment() As CommentsCurAndJointLifeStyle
        Get
            Return SavingsInvestment_
        End Get
    End Property

    Public ReadOnly Property ParentingTimeExp() As CommentsCurAndJointLifeStyle
        Get
            Return ParentingTimeExp_
        End Get
    End Property

    Public ReadOnly Property ProfessionalExp1() As CommentsCurAndJointLifeStyle
        Get
            Return ProfessionalExp1_
        End Get
    End Property

    Public ReadOnly Property ProfessionalExp2() As CommentsCurAndJointLifeStyle
        Get
            Return ProfessionalExp2_
        End Get
    End Property

    Public ReadOnly Property Other() As CommentsCurAndJointLifeStyle
        Get
            Return Other_
        End Get
    End Property

    Public ReadOnly Property Other1() As CommentsCurAndJointLifeStyle
        Get
            Return Other1_
        End Get
    End Property

    Public ReadOnly Property Other2() As CommentsCurAndJointLifeStyle
        Get
            Return Other2_
        End Get
    End Property

    Public ReadOnly Property Other3() As CommentsCurAndJointLifeStyle
        Get
            Return Other3_
        End Get
    End Property

    Public ReadOnly Property Other4() As CommentsCurAndJointLifeStyle
        Get
            Return Other4_
        End Get
    End Property

    ''' <summary>
    ''' Turning CalcJoint on while the joint auto-update flag is set immediately overwrites
    ''' DebtService_J with the liabilities sum, which in turn recomputes JointTotal. Turning it off
    ''' leaves the last joint debt service in place.
    ''' </summary>
    Public Property CalcJoint() As Boolean
        Get
            Return CalcJoint_
        End Get
        Set(ByVal value As Boolean)
            ' Equal values are ignored, so re-assigning the same flag neither marks the case dirty
            ' nor raises UserNeedRefresh.
            If CalcJoint_ <> value Then
                MarkDirty = True
                CalcJoint_ = value
                ' Runs before UserNeedRefresh so that listeners already see the refreshed debt
                ' service and totals when they react.
                UpdateDebtServiceTotals()
                RaiseEvent UserNeedRefresh(Nothing, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as CalcJoint, applied to the current column. Switching it on while
    ''' DebtServiceAutoUpdate_C is set refills DebtService_C from the liabilities and the preparer
    ''' role.
    ''' </summary>
    Public Property CalcCurrent() As Boolean
        Get
            Return CalcCurrent_
        End Get
        Set(ByVal value As Boolean)
            If CalcCurrent_ <> value Then
                MarkDirty = True
                CalcCurrent_ = value
                UpdateDebtServiceTotals()
                RaiseEvent UserNeedRefresh(Nothing, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Per-column opt-out from the liabilities auto-fill for the joint debt service.
    ''' </summary>
    Public Property DebtServiceAutoUpdate_J() As Boolean
        Get
            Return DebtServiceAutoUpdate_J_
        End Get
        Set(ByVal value As Boolean)
            ' Changing this flag reruns UpdateDebtServiceTotals, which overwrites the joint
            ' debt service only while this flag and CalcJoint are on.
            If DebtServiceAutoUpdate_J_ <> value Then
                MarkDirty = True
                DebtServiceAutoUpdate_J_ = value
                UpdateDebtServiceTotals()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Current-column counterpart of DebtServiceAutoUpdate_J. Switching it back on reruns
    ''' UpdateDebtServiceTotals and, if CalcCurrent is on, replaces any typed current debt service
    ''' with the computed one.
    ''' </summary>
    Public Property DebtServiceAutoUpdate_C() As Boolean
        Get
            Return DebtServiceAutoUpdate_C_
        End Get
        Set(ByVal value As Boolean)
            If DebtServiceAutoUpdate_C_ <> value Then
                MarkDirty = True
                DebtServiceAutoUpdate_C_ = value
                UpdateDebtServiceTotals()
            End If
        End Set
    End Property

    'Property Get and Set for DebtService_J
    Public Property DebtService_J() As Object
        Get
            Return DebtService_J_
        End Get
        Set(ByVal value As Object)
            ' DBNull and strings that are empty or only whitespace become 0. Anything else must
            ' pass IsNumeric, so a numeric string such as "250" is accepted and "abc" throws.
            If (value Is System.DBNull.Value) Or (TypeOf (value) Is String And String.IsNullOrEmpty(value.ToString().Trim())) Then
                value = 0
            ElseIf Not IsNumeric(value) Then
                Throw New Exception("Value must be numeric.")
            End If
            ' The comparison and the store convert value through late binding. A fractional value
            ' is rounded to Integer when stored, for example 500.5 becomes 500 and 501.5 becomes
            ' 502 under banker's rounding.
            If DebtService_J_ <> value Then
                MarkDirty = True
                DebtService_J_ = value
                ' Only the joint column is re-summed, because DebtService_J feeds JointTotal and
                ' no other total.
                CalJointTotal()
            End If
        End Set
    End Property

    'Property Get and Set for DebtService_C
    Public Property DebtService_C() As Object
        Get
            Return DebtService_C_
        End Get
        Set(ByVal value As Object)
            ' Same blank-to-zero and numeric check as DebtService_J; an exception here leaves the
            ' stored value and CurrentTotal unchanged.
            If (value Is System.DBNull.Value) Or (TypeOf (value) Is String And String.IsNullOrEmpty(value.ToString().Trim())) Then
                value = 0
            ElseIf Not IsNumeric(value) Then
                Throw New Exception("Value must be numeric.")
            End If
            If DebtService_C_ <> value Then
                MarkDirty = True
                DebtService_C_ = value
                ' Re-sums CurrentTotal, the only total that includes DebtService_C.
                CalCurrentTotal()
            End If
        End Set
    End Property

    'Property Get and Set for DebtService_M
    Public Property DebtService_M() As Object
        Get
            Return DebtService_M_
        End Get
        Set(ByVal value As Object)
            If (value Is System.DBNull.Value) Or (TypeOf (value) Is String And String.IsNullOrEmpty(value.ToString().Trim())) Then
                value = 0
            ElseIf Not IsNumeric(value) Then
                Throw New Exception("Value must be numeric.")
            End If
            If DebtService_M_ <> value Then
                MarkDirty = True
                DebtService_M_ = value
                ' Feeds MotherAmtTotal, whose setter raises its refresh event even when the new
                ' sum equals the old one.
                CalMotherAmtTotal()
            End If
        End Set
    End Property

    'Property Get and Set for DebtService_F
    Public Property DebtService_F() As Object
        Get
            Return DebtService_F_
        End Get
        Set(ByVal value As Object)
            If (value Is System.DBNull.Value) Or (TypeOf (value) Is String And String.IsNullOrEmpty(value.ToString().Trim())) Then
                value = 0
            ElseIf Not IsNumeric(value) Then
                Throw New Exception("Value must be numeric.")
            End If
            If DebtService_F_ <> value Then
                MarkDirty = True
                DebtService_F_ = value
                ' Recomputes only the father column; the other four totals are unaffected by this
                ' value.
                CalFatherAmtTotal()
            End If
        End Set
    End Property

    'Property Get and Set for DebtService_Child
    Public Property DebtService_Child() As Object
        Get
            Return DebtService_Child_
        End Get
        Set(ByVal value As Object)
            If (value Is System.DBNull.Value) Or (TypeOf (value) Is String And String.IsNullOrEmpty(value.ToString().Trim())) Then
                value = 0
            ElseIf Not IsNumeric(value) Then
                Throw New Exception("Value must be numeric.")
            End If
            If DebtService_Child_ <> value Then
                MarkDirty = True
                DebtService_Child_ = value
                ' Recomputes only the child column.
                CalChildAmtTotal()
            End If
        End Set
    End Property

    'for current total
    Public Property CurrentTotal() As Long
        Get
            Return CurrentTotal_
        End Get
        Set(ByVal value As Long)
            ' Only an actual change marks the case dirty and raises RefreshCurrentTotal, so
            ' recomputing an unchanged sum is silent.
            If CurrentTotal_ <> value Then
                MarkDirty = True
                CurrentTotal_ = value
                RaiseEvent RefreshCurrentTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Cached joint-column sum, written by CalJointTotal; a real change marks the case dirty and
    ''' raises RefreshJointTotal.
    ''' </summary>
    Public Property JointTotal() As Long
        Get
            Return JointTotal_
        End Get
        Set(ByVal value As Long)
            If JointTotal_ <> value Then
                MarkDirty = True
                JointTotal_ = value
                RaiseEvent RefreshJointTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    'for mother amt total
    Public Property MotherAmtTotal() As Long
        Get
            Return MotherAmtTotal_
        End Get
        Set(ByVal value As Long)
            If MotherAmtTotal_ <> value Then
                MarkDirty = True
                MotherAmtTotal_ = value
            End If
            ' This line sits outside the If, so RefreshMotherAmtTotal fires on every assignment,
            ' including when the sum is unchanged. The dirty flag is still set only on a real
            ' change.
            RaiseEvent RefreshMotherAmtTotal(Nothing, Nothing)
        End Set
    End Property

    'for father amt total
    Public Property FatherAmtTotal() As Long
        Get
            Return FatherAmtTotal_
        End Get
        Set(ByVal value As Long)
            If FatherAmtTotal_ <> value Then
                MarkDirty = True
                FatherAmtTotal_ = value
                RaiseEvent RefreshFatherAmtTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    'for child total
    Public Property ChildAmtTotal() As Long
        Get
            Return ChildAmtTotal_
        End Get
        Set(ByVal value As Long)
            If ChildAmtTotal_ <> value Then
                MarkDirty = True
                ChildAmtTotal_ = value
                RaiseEvent RefreshChildAmtTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Recomputes the whole current column from scratch: each item's Current amount plus
    ''' DebtService_C, which sits between SavingsInvestment and ParentingTimeExp in the sum.
    ''' DebtService_C is Object, so the addition is late-bound. The result goes through the
    ''' CurrentTotal setter. Example: Food 400, Medical 150, DebtService_C 1200 and every other item
    ''' 0 give 1750.
    ''' </summary>
    Private Sub CalCurrentTotal()
        CurrentTotal = FoodSupplies_.Current.GetAmount + PrescriptionDrugs_.Current.GetAmount + NonPrescriptionDrugs_.Current.GetAmount + SchoolLunch_.Current.GetAmount + Restaurants_.Current.GetAmount + Clothing_.Current.GetAmount + DryCleaning_.Current.GetAmount + HairCare_.Current.GetAmount + DomesticHelp_.Current.GetAmount + Medical_.Current.GetAmount + EyeCare_.Current.GetAmount + Psychiatric_.Current.GetAmount + Dental_.Current.GetAmount + Orthodontic_.Current.GetAmount + MedicalIns_.Current.GetAmount + ClubMembership_.Current.GetAmount + SportsHobbies_.Current.GetAmount + Camps_.Current.GetAmount + Vacation_.Current.GetAmount + Children_PrivateSchoolCost_.Current.GetAmount + Parent_EducationalCost_.Current.GetAmount + Children_Lessons_.Current.GetAmount + Babysitting_.Current.GetAmount + Daycare_Expenses_.Current.GetAmount + Entertainment_.Current.GetAmount + Alcohol_Tobacco_.Current.GetAmount + NewsPapers_.Current.GetAmount + Gifts_.Current.GetAmount + Contributions_.Current.GetAmount + NonChild_Dependants_.Current.GetAmount + ThisFamilyPriorObligations_.Current.GetAmount + OtherFamilyPriorObligations_.Current.GetAmount + TaxReserve_.Current.GetAmount + LifeInsurance_.Current.GetAmount + SavingsInvestment_.Current.GetAmount + DebtService_C + ParentingTimeExp_.Current.GetAmount + ProfessionalExp1_.Current.GetAmount + ProfessionalExp2_.Current.GetAmount + Other_.Current.GetAmount + Other1_.Current.GetAmount + Other2_.Current.GetAmount + Other3_.Current.GetAmount + Other4_.Current.GetAmount
    End Sub

    ''' <summary>
    ''' Same structure over each item's Joint amount, with DebtService_J added. A new expense field
    ''' has to be added to all five sums, the five Handles lists, the constructor, Save and
    ''' GetFieldData; otherwise it is left out of whichever of these was skipped.
    ''' </summary>
    Private Sub CalJointTotal()
        JointTotal = FoodSupplies_.Joint.GetAmount + PrescriptionDrugs_.Joint.GetAmount + NonPrescriptionDrugs_.Joint.GetAmount + SchoolLunch_.Joint.GetAmount + Restaurants_.Joint.GetAmount + Clothing_.Joint.GetAmount + DryCleaning_.Joint.GetAmount + HairCare_.Joint.GetAmount + DomesticHelp_.Joint.GetAmount + Medical_.Joint.GetAmount + EyeCare_.Joint.GetAmount + Psychiatric_.Joint.GetAmount + Dental_.Joint.GetAmount + Orthodontic_.Joint.GetAmount + MedicalIns_.Joint.GetAmount + ClubMembership_.Joint.GetAmount + SportsHobbies_.Joint.GetAmount + Camps_.Joint.GetAmount + Vacation_.Joint.GetAmount + Children_PrivateSchoolCost_.Joint.GetAmount + Parent_EducationalCost_.Joint.GetAmount + Children_Lessons_.Joint.GetAmount + Babysitting_.Joint.GetAmount + Daycare_Expenses_.Joint.GetAmount + Entertainment_.Joint.GetAmount + Alcohol_Tobacco_.Joint.GetAmount + NewsPapers_.Joint.GetAmount + Gifts_.Joint.GetAmount + Contributions_.Joint.GetAmount + NonChild_Dependants_.Joint.GetAmount + ThisFamilyPriorObligations_.Joint.GetAmount + OtherFamilyPriorObligations_.Joint.GetAmount + TaxReserve_.Joint.GetAmount + LifeInsurance_.Joint.GetAmount + SavingsInvestment_.Joint.GetAmount + DebtService_J + ParentingTimeExp_.Joint.GetAmount + ProfessionalExp1_.Joint.GetAmount + ProfessionalExp2_.Joint.GetAmount + Other_.Joint.GetAmount + Other1_.Joint.GetAmount + Other2_.Joint.GetAmount + Other3_.Joint.GetAmount + Other4_.Joint.GetAmount
    End Sub

    ''' <summary>
    ''' Mother column sum including DebtService_M. Assigning through MotherAmtTotal raises
    ''' RefreshMotherAmtTotal on every call.
    ''' </summary>
    Private Sub CalMotherAmtTotal()
        MotherAmtTotal = FoodSupplies_.MotherAmt.GetAmount + PrescriptionDrugs_.MotherAmt.GetAmount + NonPrescriptionDrugs_.MotherAmt.GetAmount + SchoolLunch_.MotherAmt.GetAmount + Restaurants_.MotherAmt.GetAmount + Clothing_.MotherAmt.GetAmount + DryCleaning_.MotherAmt.GetAmount + HairCare_.MotherAmt.GetAmount + DomesticHelp_.MotherAmt.GetAmount + Medical_.MotherAmt.GetAmount + EyeCare_.MotherAmt.GetAmount + Psychiatric_.MotherAmt.GetAmount + Dental_.MotherAmt.GetAmount + Orthodontic_.MotherAmt.GetAmount + MedicalIns_.MotherAmt.GetAmount + ClubMembership_.MotherAmt.GetAmount + SportsHobbies_.MotherAmt.GetAmount + Camps_.MotherAmt.GetAmount + Vacation_.MotherAmt.GetAmount + Children_PrivateSchoolCost_.MotherAmt.GetAmount + Parent_EducationalCost_.MotherAmt.GetAmount + Children_Lessons_.MotherAmt.GetAmount + Babysitting_.MotherAmt.GetAmount + Daycare_Expenses_.MotherAmt.GetAmount + Entertainment_.MotherAmt.GetAmount + Alcohol_Tobacco_.MotherAmt.GetAmount + NewsPapers_.MotherAmt.GetAmount + Gifts_.MotherAmt.GetAmount + Contributions_.MotherAmt.GetAmount + NonChild_Dependants_.MotherAmt.GetAmount + ThisFamilyPriorObligations_.MotherAmt.GetAmount + OtherFamilyPriorObligations_.MotherAmt.GetAmount + TaxReserve_.MotherAmt.GetAmount + LifeInsurance_.MotherAmt.GetAmount + SavingsInvestment_.MotherAmt.GetAmount + DebtService_M + ParentingTimeExp_.MotherAmt.GetAmount + ProfessionalExp1_.MotherAmt.GetAmount + ProfessionalExp2_.MotherAmt.GetAmount + Other_.MotherAmt.GetAmount + Other1_.MotherAmt.GetAmount + Other2_.MotherAmt.GetAmount + Other3_.MotherAmt.GetAmount + Other4_.MotherAmt.GetAmount
    End Sub

    ''' <summary>
    ''' Father column sum including DebtService_F, built from each item's FatherAmt amount.
    ''' </summary>
    Private Sub CalFatherAmtTotal()
        FatherAmtTotal = FoodSupplies_.FatherAmt.GetAmount + PrescriptionDrugs_.FatherAmt.GetAmount + NonPrescriptionDrugs_.FatherAmt.GetAmount + SchoolLunch_.FatherAmt.GetAmount + Restaurants_.FatherAmt.GetAmount + Clothing_.FatherAmt.GetAmount + DryCleaning_.FatherAmt.GetAmount + HairCare_.FatherAmt.GetAmount + DomesticHelp_.FatherAmt.GetAmount + Medical_.FatherAmt.GetAmount + EyeCare_.FatherAmt.GetAmount + Psychiatric_.FatherAmt.GetAmount + Dental_.FatherAmt.GetAmount + Orthodontic_.FatherAmt.GetAmount + MedicalIns_.FatherAmt.GetAmount + ClubMembership_.FatherAmt.GetAmount + SportsHobbies_.FatherAmt.GetAmount + Camps_.FatherAmt.GetAmount + Vacation_.FatherAmt.GetAmount + Children_PrivateSchoolCost_.FatherAmt.GetAmount + Parent_EducationalCost_.FatherAmt.GetAmount + Children_Lessons_.FatherAmt.GetAmount + Babysitting_.FatherAmt.GetAmount + Daycare_Expenses_.FatherAmt.GetAmount + Entertainment_.FatherAmt.GetAmount + Alcohol_Tobacco_.FatherAmt.GetAmount + NewsPapers_.FatherAmt.GetAmount + Gifts_.FatherAmt.GetAmount + Contributions_.FatherAmt.GetAmount + NonChild_Dependants_.FatherAmt.GetAmount + ThisFamilyPriorObligations_.FatherAmt.GetAmount + OtherFamilyPriorObligations_.FatherAmt.GetAmount + TaxReserve_.FatherAmt.GetAmount + LifeInsurance_.FatherAmt.GetAmount + SavingsInvestment_.FatherAmt.GetAmount + DebtService_F + ParentingTimeExp_.FatherAmt.GetAmount + ProfessionalExp1_.FatherAmt.GetAmount + ProfessionalExp2_.FatherAmt.GetAmount + Other_.FatherAmt.GetAmount + Other1_.FatherAmt.GetAmount + Other2_.FatherAmt.GetAmount + Other3_.FatherAmt.GetAmount + Other4_.FatherAmt.GetAmount
    End Sub

    ''' <summary>
    ''' Child column sum including DebtService_Child, built from each item's ChildAmt amount.
    ''' </summary>
    Private Sub CalChildAmtTotal()
        ChildAmtTotal = FoodSupplies_.ChildAmt.GetAmount + PrescriptionDrugs_.ChildAmt.GetAmount + NonPrescriptionDrugs_.ChildAmt.GetAmount + SchoolLunch_.ChildAmt.GetAmount + Restaurants_.ChildAmt.GetAmount + Clothing_.ChildAmt.GetAmount + DryCleaning_.ChildAmt.GetAmount + HairCare_.ChildAmt.GetAmount + DomesticHelp_.ChildAmt.GetAmount + Medical_.ChildAmt.GetAmount + EyeCare_.ChildAmt.GetAmount + Psychiatric_.ChildAmt.GetAmount + Dental_.ChildAmt.GetAmount + Orthodontic_.ChildAmt.GetAmount + MedicalIns_.ChildAmt.GetAmount + ClubMembership_.ChildAmt.GetAmount + SportsHobbies_.ChildAmt.GetAmount + Camps_.ChildAmt.GetAmount + Vacation_.ChildAmt.GetAmount + Children_PrivateSchoolCost_.ChildAmt.GetAmount + Parent_EducationalCost_.ChildAmt.GetAmount + Children_Lessons_.ChildAmt.GetAmount + Babysitting_.ChildAmt.GetAmount + Daycare_Expenses_.ChildAmt.GetAmount + Entertainment_.ChildAmt.GetAmount + Alcohol_Tobacco_.ChildAmt.GetAmount + NewsPapers_.ChildAmt.GetAmount + Gifts_.ChildAmt.GetAmount + Contributions_.ChildAmt.GetAmount + NonChild_Dependants_.ChildAmt.GetAmount + ThisFamilyPriorObligations_.ChildAmt.GetAmount + OtherFamilyPriorObligations_.ChildAmt.GetAmount + TaxReserve_.ChildAmt.GetAmount + LifeInsurance_.ChildAmt.GetAmount + SavingsInvestment_.ChildAmt.GetAmount + DebtService_Child + ParentingTimeExp_.ChildAmt.GetAmount + ProfessionalExp1_.ChildAmt.GetAmount + ProfessionalExp2_.ChildAmt.GetAmount + Other_.ChildAmt.GetAmount + Other1_.ChildAmt.GetAmount + Other2_.ChildAmt.GetAmount + Other3_.ChildAmt.GetAmount + Other4_.ChildAmt.GetAmount
    End Sub

    ''' <summary>
    ''' Recomputes all five columns in a fixed order, current, joint, mother, father, child. Each
    ''' assignment may mark the case dirty and raise its own Refresh event, so listeners can receive
    ''' up to five notifications from one call.
    ''' </summary>
    Friend Sub UpdateAllTotal()
        CalCurrentTotal()
        CalJointTotal()
        CalMotherAmtTotal()
        CalFatherAmtTotal()
        CalChildAmtTotal()
    End Sub

    ''' <summary>
    ''' Writes one personal element through the manager's shared XmlTextWriter. The writer must be
    ''' in a state where a new element may start, and this method neither opens nor closes the
    ''' writer itself.
    ''' </summary>
    Public Sub Save()
        Dim WriterLocal As XmlTextWriter = Manager_.TextWriter
        With WriterLocal

            .WriteStartElement("personal")

            ' Attributes have to come before the child elements, because XmlTextWriter accepts
            ' attributes only while the start tag is still open. Booleans are written as "True" or
            ' "False", and the debt service values as plain integers such as "1200" with no
            ' currency formatting.
            .WriteAttributeString("calc_joint_flag", CalcJoint)
            .WriteAttributeString("calc_current_flag", CalcCurrent)
            .WriteAttributeString("debt_service_j", DebtService_J)
            .WriteAttributeString("debt_service_c", DebtService_C)
            .WriteAttributeString("debt_service_m", DebtService_M)
            .WriteAttributeString("debt_service_f", DebtService_F)
            .WriteAttributeString("debt_service_child", DebtService_Child)

            ' Each item writes its own child element under the tag given here. These tag strings
            ' are the stored element names, so they must stay in step with whatever reads the file
            ' back.
            FoodSupplies.SaveCompElement("food_household_supplies")
            PrescriptionDrugs.SaveCompElement("prescription_drugs")
            NonPrescriptionDrugs.SaveCompElement("non_prescription_drugs")
            SchoolLunch.SaveCompElement("school_lunch")
            Restaurants.SaveCompElement("restaurants")
            Clothing.SaveCompElement("clothing")
            DryCleaning.SaveCompElement("dry_cleaning")
            HairCare.SaveCompElement("hair_care")
            DomesticHelp.SaveCompElement("domestic_help")
            Medical.SaveCompElement("medical")
            EyeCare.SaveCompElement("eyecare")
            Psychiatric.SaveCompElement("psychiatric")
            Dental.SaveCompElement("dental")
            Orthodontic.SaveCompElement("orthodontic")
            MedicalIns.SaveCompElement("medical_ins")
            ClubMembership.SaveCompElement("club_membership")
            SportsHobbies.SaveCompElement("sports_hobbies")
            Camps.SaveCompElement("camps")
            Vacation.SaveCompElement("vacation")
            Children_PrivateSchoolCost.SaveCompElement("childrens_privateschool_cost")
            Parent_EducationalCost.SaveCompElement("parents_educational_cost")
            Children_Lessons.SaveCompElement("childrens_lessons")
            Babysitting.SaveCompElement("babysitting")
            Daycare_Expenses.SaveCompElement("daycare_expenses")
            Entertainment.SaveCompElement("entertainment")
            Alcohol_Tobacco.SaveCompElement("alcohol_tobacco")
            NewsPapers.SaveCompElement("newspapers_periodicals")
            Gifts.SaveCompElement("gifts")
            Contributions.SaveCompElement("contributions")
            NonChild_Dependants.SaveCompElement("payments_to_nonchild_dependants")
            ThisFamilyPriorObligations.SaveCompElement("this_family_prior_obligations")
            OtherFamilyPriorObligations.SaveCompElement("other_families_prior_obligations")
            TaxReserve.SaveCompElement("tax_reserve")
            LifeInsurance.SaveCompElement("lifeInsurance")
            SavingsInvestment.SaveCompElement("savings_investment")
            ParentingTimeExp.SaveCompElement("parenting_time_expenses")
            ProfessionalExp1.SaveCompElement("professional_expenses1")
            ProfessionalExp2.SaveCompElement("professional_expenses2")
            Other.SaveCompElement("other")
            Other1.SaveCompElement("other1")
            Other2.SaveCompElement("other2")
            Other3.SaveCompElement("other3")
            Other4.SaveCompElement("other4")

            ' Closes the innermost open element, so each item must have closed its own element for
            ' this to close personal.
            .WriteEndElement()


        End With
    End Sub

    'total in current column change
    Private Sub OnCurrentTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FoodSupplies_.CurrentChanged, PrescriptionDrugs_.CurrentChanged, NonPrescriptionDrugs_.CurrentChanged, SchoolLunch_.CurrentChanged, Restaurants_.CurrentChanged, Clothing_.CurrentChanged, DryCleaning_.CurrentChanged, HairCare_.CurrentChanged, DomesticHelp_.CurrentChanged, Medical_.CurrentChanged, EyeCare_.CurrentChanged, Psychiatric_.CurrentChanged, Dental_.CurrentChanged, Orthodontic_.CurrentChanged, MedicalIns_.CurrentChanged, ClubMembership_.CurrentChanged, SportsHobbies_.CurrentChanged, Camps_.CurrentChanged, Vacation_.CurrentChanged, Children_PrivateSchoolCost_.CurrentChanged, Parent_EducationalCost_.CurrentChanged, Children_Lessons_.CurrentChanged, Babysitting_.CurrentChanged, Daycare_Expenses_.CurrentChanged, Entertainment_.CurrentChanged, Alcohol_Tobacco_.CurrentChanged, NewsPapers_.CurrentChanged, Gifts_.CurrentChanged, Contributions_.CurrentChanged, NonChild_Dependants_.CurrentChanged, ThisFamilyPriorObligations_.CurrentChanged, OtherFamilyPriorObligations_.CurrentChanged, TaxReserve_.CurrentChanged, LifeInsurance_.CurrentChanged, SavingsInvestment_.CurrentChanged, ParentingTimeExp_.CurrentChanged, ProfessionalExp1_.CurrentChanged, ProfessionalExp2_.CurrentChanged, Other_.CurrentChanged, Other1_.CurrentChanged, Other2_.CurrentChanged, Other3_.CurrentChanged, Other4_.CurrentChanged
        ' Any item's current-column change re-sums the whole column instead of adjusting by the
        ' difference, so the event needs no payload and errors do not accumulate across edits.
        CalCurrentTotal()
    End Sub

    'total in joint column change
    Private Sub OnJointTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FoodSupplies_.JointChanged, PrescriptionDrugs_.JointChanged, NonPrescriptionDrugs_.JointChanged, SchoolLunch_.JointChanged, Restaurants_.JointChanged, Clothing_.JointChanged, DryCleaning_.JointChanged, HairCare_.JointChanged, DomesticHelp_.JointChanged, Medical_.JointChanged, EyeCare_.JointChanged, Psychiatric_.JointChanged, Dental_.JointChanged, Orthodontic_.JointChanged, MedicalIns_.JointChanged, ClubMembership_.JointChanged, SportsHobbies_.JointChanged, Camps_.JointChanged, Vacation_.JointChanged, Children_PrivateSchoolCost_.JointChanged, Parent_EducationalCost_.JointChanged, Children_Lessons_.JointChanged, Babysitting_.JointChanged, Daycare_Expenses_.JointChanged, Entertainment_.JointChanged, Alcohol_Tobacco_.JointChanged, NewsPapers_.JointChanged, Gifts_.JointChanged, Contributions_.JointChanged, NonChild_Dependants_.JointChanged, ThisFamilyPriorObligations_.JointChanged, OtherFamilyPriorObligations_.JointChanged, TaxReserve_.JointChanged, LifeInsurance_.JointChanged, SavingsInvestment_.JointChanged, ParentingTimeExp_.JointChanged, ProfessionalExp1_.JointChanged, ProfessionalExp2_.JointChanged, Other_.JointChanged, Other1_.JointChanged, Other2_.JointChanged, Other3_.JointChanged, Other4_.JointChanged
        ' Triggered by any item's JointChanged; the full joint sum is rebuilt, including
        ' DebtService_J.
        CalJointTotal()
    End Sub

    'total in mother's column change
    Private Sub OnMotherTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FoodSupplies_.MotherAmtChanged, PrescriptionDrugs_.MotherAmtChanged, NonPrescriptionDrugs_.MotherAmtChanged, SchoolLunch_.MotherAmtChanged, Restaurants_.MotherAmtChanged, Clothing_.MotherAmtChanged, DryCleaning_.MotherAmtChanged, HairCare_.MotherAmtChanged, DomesticHelp_.MotherAmtChanged, Medical_.MotherAmtChanged, EyeCare_.MotherAmtChanged, Psychiatric_.MotherAmtChanged, Dental_.MotherAmtChanged, Orthodontic_.MotherAmtChanged, MedicalIns_.MotherAmtChanged, ClubMembership_.MotherAmtChanged, SportsHobbies_.MotherAmtChanged, Camps_.MotherAmtChanged, Vacation_.MotherAmtChanged, Children_PrivateSchoolCost_.MotherAmtChanged, Parent_EducationalCost_.MotherAmtChanged, Children_Lessons_.MotherAmtChanged, Babysitting_.MotherAmtChanged, Daycare_Expenses_.MotherAmtChanged, Entertainment_.MotherAmtChanged, Alcohol_Tobacco_.MotherAmtChanged, NewsPapers_.MotherAmtChanged, Gifts_.MotherAmtChanged, Contributions_.MotherAmtChanged, NonChild_Dependants_.MotherAmtChanged, ThisFamilyPriorObligations_.MotherAmtChanged, OtherFamilyPriorObligations_.MotherAmtChanged, TaxReserve_.MotherAmtChanged, LifeInsurance_.MotherAmtChanged, SavingsInvestment_.MotherAmtChanged, ParentingTimeExp_.MotherAmtChanged, ProfessionalExp1_.MotherAmtChanged, ProfessionalExp2_.MotherAmtChanged, Other_.MotherAmtChanged, Other1_.MotherAmtChanged, Other2_.MotherAmtChanged, Other3_.MotherAmtChanged, Other4_.MotherAmtChanged
        ' Triggered by any item's MotherAmtChanged; the full mother sum is rebuilt, including
        ' DebtService_M.
        CalMotherAmtTotal()
    End Sub

    'total in father's column change
    Private Sub OnFatherAmtTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FoodSupplies_.FatherAmtChanged, PrescriptionDrugs_.FatherAmtChanged, NonPrescriptionDrugs_.FatherAmtChanged, SchoolLunch_.FatherAmtChanged, Restaurants_.FatherAmtChanged, Clothing_.FatherAmtChanged, DryCleaning_.FatherAmtChanged, HairCare_.FatherAmtChanged, DomesticHelp_.FatherAmtChanged, Medical_.FatherAmtChanged, EyeCare_.FatherAmtChanged, Psychiatric_.FatherAmtChanged, Dental_.FatherAmtChanged, Orthodontic_.FatherAmtChanged, MedicalIns_.FatherAmtChanged, ClubMembership_.FatherAmtChanged, SportsHobbies_.FatherAmtChanged, Camps_.FatherAmtChanged, Vacation_.FatherAmtChanged, Children_PrivateSchoolCost_.FatherAmtChanged, Parent_EducationalCost_.FatherAmtChanged, Children_Lessons_.FatherAmtChanged, Babysitting_.FatherAmtChanged, Daycare_Expenses_.FatherAmtChanged, Entertainment_.FatherAmtChanged, Alcohol_Tobacco_.FatherAmtChanged, NewsPapers_.FatherAmtChanged, Gifts_.FatherAmtChanged, Contributions_.FatherAmtChanged, NonChild_Dependants_.FatherAmtChanged, ThisFamilyPriorObligations_.FatherAmtChanged, OtherFamilyPriorObligations_.FatherAmtChanged, TaxReserve_.FatherAmtChanged, LifeInsurance_.FatherAmtChanged, SavingsInvestment_.FatherAmtChanged, ParentingTimeExp_.FatherAmtChanged, ProfessionalExp1_.FatherAmtChanged, ProfessionalExp2_.FatherAmtChanged, Other_.FatherAmtChanged, Other1_.FatherAmtChanged, Other2_.FatherAmtChanged, Other3_.FatherAmtChanged, Other4_.FatherAmtChanged
        ' Triggered by any item's FatherAmtChanged; the full father sum is rebuilt, including
        ' DebtService_F.
        CalFatherAmtTotal()
    End Sub

    'total in child's column change
    Private Sub OnChildAmtTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FoodSupplies_.ChildAmtChanged, PrescriptionDrugs_.ChildAmtChanged, NonPrescriptionDrugs_.ChildAmtChanged, SchoolLunch_.ChildAmtChanged, Restaurants_.ChildAmtChanged, Clothing_.ChildAmtChanged, DryCleaning_.ChildAmtChanged, HairCare_.ChildAmtChanged, DomesticHelp_.ChildAmtChanged, Medical_.ChildAmtChanged, EyeCare_.ChildAmtChanged, Psychiatric_.ChildAmtChanged, Dental_.ChildAmtChanged, Orthodontic_.ChildAmtChanged, MedicalIns_.ChildAmtChanged, ClubMembership_.ChildAmtChanged, SportsHobbies_.ChildAmtChanged, Camps_.ChildAmtChanged, Vacation_.ChildAmtChanged, Children_PrivateSchoolCost_.ChildAmtChanged, Parent_EducationalCost_.ChildAmtChanged, Children_Lessons_.ChildAmtChanged, Babysitting_.ChildAmtChanged, Daycare_Expenses_.ChildAmtChanged, Entertainment_.ChildAmtChanged, Alcohol_Tobacco_.ChildAmtChanged, NewsPapers_.ChildAmtChanged, Gifts_.ChildAmtChanged, Contributions_.ChildAmtChanged, NonChild_Dependants_.ChildAmtChanged, ThisFamilyPriorObligations_.ChildAmtChanged, OtherFamilyPriorObligations_.ChildAmtChanged, TaxReserve_.ChildAmtChanged, LifeInsurance_.ChildAmtChanged, SavingsInvestment_.ChildAmtChanged, ParentingTimeExp_.ChildAmtChanged, ProfessionalExp1_.ChildAmtChanged, ProfessionalExp2_.ChildAmtChanged, Other_.ChildAmtChanged, Other1_.ChildAmtChanged, Other2_.ChildAmtChanged, Other3_.ChildAmtChanged, Other4_.ChildAmtChanged
        ' Triggered by any item's ChildAmtChanged; the full child sum is rebuilt, including
        ' DebtService_Child.
        CalChildAmtTotal()
    End Sub

    ''' <summary>
    ''' Refills the joint and current debt service from the case liabilities. The joint value gets
    ''' the sum of defendant, plaintiff and joint liabilities. The current value starts at half that
    ''' sum and is replaced by half the joint liabilities plus the preparer's own liabilities when
    ''' the preparer is Defendant or Plaintiff. Example: defendant 1000, plaintiff 600 and joint 400
    ''' give a joint debt service of 2000, and a current one of 1000, or 1200 for a Defendant
    ''' preparer, or 800 for a Plaintiff preparer.
    ''' </summary>
    Public Sub UpdateDebtServiceTotals()
        With Manager_.PartE.Liabilities
            Dim liabilities As Integer = 0
            ' Integer sum of the three liability totals. This one figure drives the joint value
            ' and the fallback half-share for the current value.
            liabilities = .TotalDefendantLiabilities + .TotalPlaintiffLiabilities + .TotalJointLiabilities 'total of all liabilities
            ' With CalcJoint and its auto-update flag on, any joint value already stored is
            ' overwritten by the full liabilities sum. Otherwise the stored value is left as it is.
            If CalcJoint AndAlso DebtServiceAutoUpdate_J Then
                ' Goes through the DebtService_J setter, so JointTotal is recomputed here only if
                ' the value actually changes.
                DebtService_J = liabilities
            End If
            If CalcCurrent AndAlso DebtServiceAutoUpdate_C Then
                With Manager_.PartE.Liabilities
                    ' Default when the preparer is neither Defendant nor Plaintiff. The / operator
                    ' yields a Double, so an odd total such as 2001 gives 1000.5, which is stored
                    ' as 1000 after rounding.
                    DebtService_C = liabilities / 2
                    ' Each assignment goes through the DebtService_C setter. For a Defendant or
                    ' Plaintiff preparer the half-share is stored first and then replaced, so
                    ' CurrentTotal is recomputed and RefreshCurrentTotal may fire twice.
                    If Manager_.GroupAttorney.Preparer_A_Is = Common.Preparer_A_Type.Defendant Then
                        DebtService_C = .TotalJointLiabilities / 2 + .TotalDefendantLiabilities
                    End If
                    ' Checked separately rather than with Else; both tests compare the same role
                    ' against different values, so for a single role value at most one branch
                    ' matches.
                    If Manager_.GroupAttorney.Preparer_A_Is = Common.Preparer_A_Type.Plaintiff Then
                        DebtService_C = .TotalJointLiabilities / 2 + .TotalPlaintiffLiabilities
                    End If
                End With
            End If
        End With
    End Sub

    ''' <summary>Returns the formatted value of FieldName for the expense item SubObjName2</summary>
    ''' <param name="FieldName">specific type of data we want to get</param>
    Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            ' SubObjName1 is not used in the lookup. Only SubObjName2 selects the item, and it is
            ' passed on unchanged to the item's own GetFieldData together with FieldName.
            Dim Data As System.String = Nothing

            ' Keys are exact strings, and several differ from the property names, for example
            ' "Help" for DomesticHelp, "Contrib" for Contributions and "ThisFlyObligations" for
            ' ThisFamilyPriorObligations.
            Select Case SubObjName2
                Case "Food"  'food
                    Data = FoodSupplies.GetFieldData(SubObjName2, FieldName)

                Case "PresDrugs"  'prescription drugs
                    Data = PrescriptionDrugs.GetFieldData(SubObjName2, FieldName)

                Case "NonPresDrugs"  'non prescription drugs
                    Data = NonPrescriptionDrugs.GetFieldData(SubObjName2, FieldName)

                Case "SchoolLunch"  'school lunch
                    Data = SchoolLunch.GetFieldData(SubObjName2, FieldName)

                Case "Restaurants" 'Restaurant Meals
                    Data = Restaurants.GetFieldData(SubObjName2, FieldName)

                Case "Clothing"
                    Data = Clothing.GetFieldData(SubObjName2, FieldName)

                Case "DryCleaning" 'Dry CLeaning/Laundry
                    Data = DryCleaning.GetFieldData(SubObjName2, FieldName)

                Case "HairCare" 'Hair Care/ Cosmetics
                    Data = HairCare.GetFieldData(SubObjName2, FieldName)

                Case "Help" 'Domestic Help
                    Data = DomesticHelp.GetFieldData(SubObjName2, FieldName)

                Case "Medical" 'Medical
                    Data = Medical.GetFieldData(SubObjName2, FieldName)

                Case "EyeCare" 'Optical/EyeCare
                    Data = EyeCare.GetFieldData(SubObjName2, FieldName)

                Case "Psychiatric"
                    Data = Psychiatric.GetFieldData(SubObjName2, FieldName)

                Case "Dental"
                    Data = Dental.GetFieldData(SubObjName2, FieldName)

                Case "Orthodontic"
                    Data = Orthodontic.GetFieldData(SubObjName2, FieldName)

                Case "MedIns" 'Medical Insurance
                    Data = MedicalIns.GetFieldData(SubObjName2, FieldName)

                Case "ClubDues" 'Club Dues
                    Data = ClubMembership.GetFieldData(SubObjName2, FieldName)

                Case "Sports" 'Sports Hobbies
                    Data = SportsHobbies.GetFieldData(SubObjName2, FieldName)

                Case "Camps" 'Camps
                    Data = Camps.GetFieldData(SubObjName2, FieldName)

                Case "Vacations"
                    Data = Vacation.GetFieldData(SubObjName2, FieldName)

                Case "PrivateSchool" 'Childrens private school cost
                    Data = Children_PrivateSchoolCost.GetFieldData(SubObjName2, FieldName)

                Case "ParentEdu" 'parents educational cost
                    Data = Parent_EducationalCost.GetFieldData(SubObjName2, FieldName)

                Case "ChildrenLessons" 'childrens lessons coaching
                    Data = Children_Lessons.GetFieldData(SubObjName2, FieldName)

                Case "BabySitting"
                    Data = Babysitting.GetFieldData(SubObjName2, FieldName)

                Case "DayCare"
                    Data = Daycare_Expenses.GetFieldData(SubObjName2, FieldName)

                Case "Entertainment"
                    Data = Entertainment.GetFieldData(SubObjName2, FieldName)

                Case "Alcohol" 'alcohol tobacco
                    Data = Alcohol_Tobacco.GetFieldData(SubObjName2, FieldName)

                Case "NewsPaper" 'newspaper/periodicals
                    Data = NewsPapers.GetFieldData(SubObjName2, FieldName)

                Case "Gifts"
                    Data = Gifts.GetFieldData(SubObjName2, FieldName)

                Case "Contrib"
                    Data = Contributions.GetFieldData(SubObjName2, FieldName)

                Case "NonChildDep" 'Payments to Nonchild Dependents
                    Data = NonChild_Dependants.GetFieldData(SubObjName2, FieldName)

                Case "ThisFlyObligations" 'This FamilyPrior obligations
                    Data = ThisFamilyPriorObligations.GetFieldData(SubObjName2, FieldName)

                Case "OtherFlyObligations" 'other families prior obligations
                    Data = OtherFamilyPriorObligations.GetFieldData(SubObjName2, FieldName)

                Case "TaxReserve" 'tax reserve
                    Data = TaxReserve.GetFieldData(SubObjName2, FieldName)

                Case "LifeIns"
                    Data = LifeInsurance.GetFieldData(SubObjName2, FieldName)

                Case "Savings"
                    Data = SavingsInvestment.GetFieldData(SubObjName2, FieldName)

                ' DebtService has no item object, so the five debt values are formatted here. The
                ' field tags are "Jt", "Cur", "Mot", "Fat" and "Child"; any other tag leaves Data
                ' as Nothing.
                Case "DebtService"
                    Select Case FieldName
                        Case "Jt"
                            ' Two-section format: positive values and zero print like "$1,200" or
                            ' "$0", and negatives use the second section, so -1200 prints as
                            ' "($-1,200)".
                            Data = Format(DebtService_J, "$#,##0;($-#,##0)")
                        Case "Cur"
                            Data = Format(DebtService_C, "$#,##0;($-#,##0)")
                        Case "Mot"
                            Data = Format(DebtService_M, "$#,##0;($-#,##0)")
                        Case "Fat"
                            Data = Format(DebtService_F, "$#,##0;($-#,##0)")
                        Case "Child"
                            Data = Format(DebtService_Child, "$#,##0;($-#,##0)")
                    End Select

                ' ParentingTimeExp and the keys after it come after DebtService here, matching
                ' their position in the column sums and in Save.
                Case "ParentingTimeExp"
                    Data = ParentingTimeExp.GetFieldData(SubObjName2, FieldName)

                Case "ProfExp1"
                    Data = ProfessionalExp1.GetFieldData(SubObjName2, FieldName)

                Case "ProfExp2"
                    Data = ProfessionalExp2.GetFieldData(SubObjName2, FieldName)

                Case "Other"
                    Data = Other.GetFieldData(SubObjName2, FieldName)

                Case "Other1"
                    Data = Other1.GetFieldData(SubObjName2, FieldName)

                Case "Other2"
                    Data = Other2.GetFieldData(SubObjName2, FieldName)

                Case "Other3"
                    Data = Other3.GetFieldData(SubObjName2, FieldName)

                Case "Other4"
                    Data = Other4.GetFieldData(SubObjName2, FieldName)
            End Select
            ' Nothing here means either that the key matched no Case or that the item returned
            ' Nothing for FieldName. Both cases surface as the same exception, which names only
            ' FieldName.
            If Data Is Nothing Then
                Throw New System.Exception(FieldName & " Not a valid field tag.")
            Else
                Return Data
            End If

        End Get
    End Property

End Class
