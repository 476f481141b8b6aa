Imports System.ComponentModel
Imports System.Xml

''' <summary>
''' One expense line of the Finances expense pages: notes and an amount built with the calculator.
''' </summary>
Public Class ExpenseLine
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' PropertyChanged is raised here only for Notes; amount changes travel through the separate
    ''' AmountChanged event instead.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Friend event raised for both kinds of amount change; the owning ExpenseGroup subscribes to
    ''' it in AddLine so its total is recomputed.
    ''' </summary>
    Friend Event AmountChanged As EventHandler

#Region " Fields "
    ''' <summary>
    ''' The case owner: the line uses it to mark the case dirty and to reach the shared TextWriter
    ''' during Save.
    ''' </summary>
    Private Manager_ As CaseManager
    Private Notes_ As String = ""
    ''' <summary>
    ''' Declared WithEvents so Amount__Changed can handle its events; it is assigned once in the
    ''' constructor and never replaced, so the handler stays attached for the line's lifetime.
    ''' </summary>
    Private WithEvents Amount_ As SupportNYCalcAmount
#End Region

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        ' Every expense line's amount is built with the Monthly conversion type, and the manager
        ' is passed on to the amount object.
        Amount_ = New SupportNYCalcAmount(Manager, CalcAmtConvertTypes.Monthly)
    End Sub

    ''' <summary>
    ''' Read-only: callers change the amount through the returned object, whose events reach the
    ''' group through this line.
    ''' </summary>
    Public ReadOnly Property Amount() As SupportNYCalcAmount
        Get
            Return Amount_
        End Get
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            ' Comparing first means that assigning the same text again neither marks the case
            ' dirty nor notifies bindings.
            If Notes_ <> value Then
                Notes_ = value
                Manager_.MarkDirty = True
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Notes"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Both AmountChanged and TBDChanged collapse into one argument-less event, so listeners only
    ''' learn that something changed and must read the value back from Amount.
    ''' </summary>
    Private Sub Amount__Changed(ByVal sender As Object, ByVal e As EventArgs) Handles Amount_.AmountChanged, Amount_.TBDChanged
        RaiseEvent AmountChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' ElementName is the key the group stored in AddLine, so the same class is written as rent,
    ''' fuel, other1 and so on.
    ''' </summary>
    Friend Sub Save(ByVal ElementName As String)
        Manager_.TextWriter.WriteStartElement(ElementName)
        ' The Notes attribute must be written before SaveCompElement opens a child element,
        ' because an XmlTextWriter accepts attributes only while the start tag is still open.
        Manager_.TextWriter.WriteAttributeString("Notes", Notes_)
        Amount_.SaveCompElement("amount")
        Manager_.TextWriter.WriteEndElement()
    End Sub
End Class

''' <summary>
''' A group of expense lines (one box of the expense pages) with its total, saved as one element.
''' </summary>
Public MustInherit Class ExpenseGroup
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raised only after a line change has recomputed TotalAmt; FinancesExpense and AutoExpense
    ''' subscribe to it.
    ''' </summary>
    Friend Event TotalChanged As EventHandler

#Region " Fields "
    ''' <summary>
    ''' Protected so subclasses such as VehicleExpense can mark the case dirty and write their own
    ''' attributes through the TextWriter.
    ''' </summary>
    Protected Manager_ As CaseManager
    ''' <summary>
    ''' A list of name and line pairs keeps lines in the order they were added, which is the order
    ''' Save writes them and UpdateCalculations sums them.
    ''' </summary>
    Private Lines_ As New List(Of KeyValuePair(Of String, ExpenseLine))
    ''' <summary>
    ''' A cached sum of the lines; it changes only through TotalAmt, which UpdateCalculations sets.
    ''' </summary>
    Private TotalAmt_ As Long = 0
#End Region

    Protected Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    ''' <summary>
    ''' Called from each subclass's property initializers. In VB those run after MyBase.New returns,
    ''' so Manager_ is already set when the line is created, and they run in declaration order,
    ''' which fixes the element order in the saved file.
    ''' </summary>
    Protected Function AddLine(ByVal ElementName As String) As ExpenseLine
        Dim Line As New ExpenseLine(Manager_)
        ' Wiring the handler here means every line made through AddLine feeds the group total; no
        ' code removes a line or its handler.
        AddHandler Line.AmountChanged, AddressOf LineChanged
        Lines_.Add(New KeyValuePair(Of String, ExpenseLine)(ElementName, Line))
        Return Line
    End Function

    Protected Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    ''' <summary>
    ''' The setter raises PropertyChanged on every assignment, even an unchanged value, and does not
    ''' mark the case dirty, since the total is derived and not saved.
    ''' </summary>
    Public Property TotalAmt() As Long
        Get
            Return TotalAmt_
        End Get
        Set(ByVal value As Long)
            TotalAmt_ = value
            NotifyPropertyChanged("TotalAmt")
        End Set
    End Property

    ''' <summary>
    ''' Overridable so AutoExpense can replace the sum of its own lines, which it has none of, with
    ''' the sum of its two vehicles.
    ''' </summary>
    Friend Overridable Sub UpdateCalculations()
        Dim Total As Long = 0
        For Each Line As KeyValuePair(Of String, ExpenseLine) In Lines_
            Total += Line.Value.Amount.GetAmount
        Next
        TotalAmt = Total
    End Sub

    ''' <summary>
    ''' Protected so AutoExpense can hook it to its vehicles' TotalChanged. The UpdateCalculations
    ''' call is virtual, so for AutoExpense it runs the override.
    ''' </summary>
    Protected Sub LineChanged(ByVal sender As Object, ByVal e As EventArgs)
        UpdateCalculations()
        ' Raised after the new total is stored, so a handler such as FinancesExpense.ComputeTotal
        ' reads the updated TotalAmt.
        RaiseEvent TotalChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Writes what a group holds besides its lines (attributes first).</summary>
    Protected Overridable Sub SaveContent()
    End Sub

    ''' <summary>
    ''' Writes the group element, then whatever SaveContent adds, then one child element per line
    ''' named by its key. SaveContent comes first so a subclass can still write attributes while the
    ''' start tag is open.
    ''' </summary>
    Friend Sub Save(ByVal ElementName As String)
        Manager_.TextWriter.WriteStartElement(ElementName)
        SaveContent()
        For Each Line As KeyValuePair(Of String, ExpenseLine) In Lines_
            Line.Value.Save(Line.Key)
        Next
        Manager_.TextWriter.WriteEndElement()
    End Sub
End Class


''' <summary>
''' Each property initializer below registers one line. Its string is the XML element name used by
''' Save, while print tags in GetFieldData use the property name, so renaming either side affects a
''' different path.
''' </summary>
Public Class HousingExpense
    Inherits ExpenseGroup

    Public ReadOnly Property Rent As ExpenseLine = AddLine("rent")
    Public ReadOnly Property Mort As ExpenseLine = AddLine("mortgage")
    Public ReadOnly Property RETaxes As ExpenseLine = AddLine("retaxes")
    Public ReadOnly Property CondoCharges As ExpenseLine = AddLine("condo_charges")
    Public ReadOnly Property ApartmentMaint As ExpenseLine = AddLine("apartment_maint")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

Public Class UtilExpense
    Inherits ExpenseGroup

    Public ReadOnly Property Fuel As ExpenseLine = AddLine("fuel")
    Public ReadOnly Property Gas As ExpenseLine = AddLine("gas")
    Public ReadOnly Property Electricity As ExpenseLine = AddLine("electricity")
    Public ReadOnly Property Telephone As ExpenseLine = AddLine("telephone")
    Public ReadOnly Property Water As ExpenseLine = AddLine("water")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    ''' <summary>
    ''' Names such as other1 and other2 repeat across groups; in the saved file they are told apart
    ''' only by the enclosing group element.
    ''' </summary>
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

Public Class FoodExpense
    Inherits ExpenseGroup

    Public ReadOnly Property Groceries As ExpenseLine = AddLine("groceries")
    Public ReadOnly Property SchoolLunch As ExpenseLine = AddLine("school_lunch")
    Public ReadOnly Property WorkLunch As ExpenseLine = AddLine("work_lunch")
    Public ReadOnly Property Liquor As ExpenseLine = AddLine("liquor")
    Public ReadOnly Property HomeEntertainment As ExpenseLine = AddLine("home_entertainment")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

Public Class ClothingExpense
    Inherits ExpenseGroup

    Public ReadOnly Property Husband As ExpenseLine = AddLine("husband")
    Public ReadOnly Property Wife As ExpenseLine = AddLine("wife")
    Public ReadOnly Property Children As ExpenseLine = AddLine("children")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

Public Class LaundryExpense
    Inherits ExpenseGroup

    Public ReadOnly Property AtHome As ExpenseLine = AddLine("at_home")
    Public ReadOnly Property DryCleaning As ExpenseLine = AddLine("dry_cleaning")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

Public Class InsuranceExpense
    Inherits ExpenseGroup

    Public ReadOnly Property Life As ExpenseLine = AddLine("life")
    ''' <summary>
    ''' The saved name homeowner_rent differs from the property name HomeOwnerOrRent, which print
    ''' tags use.
    ''' </summary>
    Public ReadOnly Property HomeOwnerOrRent As ExpenseLine = AddLine("homeowner_rent")
    Public ReadOnly Property Fire As ExpenseLine = AddLine("fire")
    Public ReadOnly Property UmbrellaPolicy As ExpenseLine = AddLine("umbrella_policy")
    Public ReadOnly Property Medical As ExpenseLine = AddLine("medical")
    Public ReadOnly Property Dental As ExpenseLine = AddLine("dental")
    Public ReadOnly Property Optical As ExpenseLine = AddLine("optical")
    Public ReadOnly Property Disability As ExpenseLine = AddLine("disability")
    Public ReadOnly Property WorkersComp As ExpenseLine = AddLine("workers_comp")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")
    Public ReadOnly Property Other3 As ExpenseLine = AddLine("other3")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

Public Class UnReimbursedExpense
    Inherits ExpenseGroup

    Public ReadOnly Property Medical As ExpenseLine = AddLine("medical")
    Public ReadOnly Property Dental As ExpenseLine = AddLine("dental")
    Public ReadOnly Property Optical As ExpenseLine = AddLine("optical")
    Public ReadOnly Property Pharmaceutical As ExpenseLine = AddLine("pharmaceutical")
    Public ReadOnly Property Surgical As ExpenseLine = AddLine("surgical")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

Public Class HouseholdMaintExpense
    Inherits ExpenseGroup

    Public ReadOnly Property Repairs As ExpenseLine = AddLine("repairs")
    Public ReadOnly Property Furniture As ExpenseLine = AddLine("furniture")
    Public ReadOnly Property CleaningSupplies As ExpenseLine = AddLine("cleaning_supplies")
    Public ReadOnly Property Appliance As ExpenseLine = AddLine("appliance")
    Public ReadOnly Property Painting As ExpenseLine = AddLine("painting")
    Public ReadOnly Property Sanitation As ExpenseLine = AddLine("sanitation")
    Public ReadOnly Property Gardening As ExpenseLine = AddLine("gardening")
    Public ReadOnly Property SnowRemoval As ExpenseLine = AddLine("snow_removal")
    Public ReadOnly Property Extermination As ExpenseLine = AddLine("extermination")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

Public Class HouseholdHelpExpense
    Inherits ExpenseGroup

    Public ReadOnly Property Babysitter As ExpenseLine = AddLine("babysitter")
    Public ReadOnly Property Domestic As ExpenseLine = AddLine("domestic")
    Public ReadOnly Property Nurse As ExpenseLine = AddLine("nurse")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

''' <summary>
''' Besides its lines, this group carries descriptive values that are written as attributes of its
''' own element; AutoExpense holds two of these.
''' </summary>
Public Class VehicleExpense
    Inherits ExpenseGroup

    Public ReadOnly Property Payments As ExpenseLine = AddLine("payments")
    Public ReadOnly Property GasAndOil As ExpenseLine = AddLine("gasandoil")
    Public ReadOnly Property Repairs As ExpenseLine = AddLine("repairs")
    Public ReadOnly Property CarWash As ExpenseLine = AddLine("carwash")
    Public ReadOnly Property Registration As ExpenseLine = AddLine("registration")
    Public ReadOnly Property Parking As ExpenseLine = AddLine("parking")
    Public ReadOnly Property Insurance As ExpenseLine = AddLine("insurance")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")

#Region " Fields "
    Private Make_ As String = ""
    Private Year_ As String = ""
    Private Number_ As String = ""
    Private Notes_ As String = ""
    Private BusinessUsePer_ As Integer = 0
    Private PersonalUsePer_ As Integer = 0
#End Region

    Public Property Make() As String
        Get
            Return Make_
        End Get
        Set(ByVal value As String)
            ' Unlike ExpenseLine.Notes, each of these setters marks the case dirty and notifies on
            ' every assignment, including one that keeps the same value.
            Make_ = value : Manager_.MarkDirty = True : NotifyPropertyChanged("Make")
        End Set
    End Property

    Public Property Year() As String
        Get
            Return Year_
        End Get
        Set(ByVal value As String)
            Year_ = value : Manager_.MarkDirty = True : NotifyPropertyChanged("Year")
        End Set
    End Property

    Public Property Number() As String
        Get
            Return Number_
        End Get
        Set(ByVal value As String)
            Number_ = value : Manager_.MarkDirty = True : NotifyPropertyChanged("Number")
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            Notes_ = value : Manager_.MarkDirty = True : NotifyPropertyChanged("Notes")
        End Set
    End Property

    Public Property BusinessUsePer() As Integer
        Get
            Return BusinessUsePer_
        End Get
        Set(ByVal value As Integer)
            ' These percentages are stored as given and are not part of TotalAmt; only the lines
            ' are summed.
            BusinessUsePer_ = value : Manager_.MarkDirty = True : NotifyPropertyChanged("BusinessUsePer")
        End Set
    End Property

    Public Property PersonalUsePer() As Integer
        Get
            Return PersonalUsePer_
        End Get
        Set(ByVal value As Integer)
            PersonalUsePer_ = value : Manager_.MarkDirty = True : NotifyPropertyChanged("PersonalUsePer")
        End Set
    End Property

    ''' <summary>
    ''' Runs inside the open vehicle element before any line is written, so these six values become
    ''' attributes of vehicle1_expense or vehicle2_expense.
    ''' </summary>
    Protected Overrides Sub SaveContent()
        With Manager_.TextWriter
            .WriteAttributeString("businessuse_per", CStr(BusinessUsePer_))
            .WriteAttributeString("personaluse_per", CStr(PersonalUsePer_))
            .WriteAttributeString("vehicle_number", Number_)
            .WriteAttributeString("vehicle_year", Year_)
            .WriteAttributeString("vehicle_make", Make_)
            .WriteAttributeString("Notes", Notes_)
        End With
    End Sub

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

Public Class EduExpense
    Inherits ExpenseGroup

    Public ReadOnly Property PreSchool As ExpenseLine = AddLine("preschool")
    Public ReadOnly Property PrimaryAndSecSchool As ExpenseLine = AddLine("primary_sec_school")
    Public ReadOnly Property College As ExpenseLine = AddLine("college")
    Public ReadOnly Property PostGraduate As ExpenseLine = AddLine("post_graduate")
    Public ReadOnly Property ReligiousInstructions As ExpenseLine = AddLine("religious_inst")
    Public ReadOnly Property Transportation As ExpenseLine = AddLine("transportation")
    Public ReadOnly Property Supplies As ExpenseLine = AddLine("supplies")
    Public ReadOnly Property Tutoring As ExpenseLine = AddLine("tutoring")
    Public ReadOnly Property Events As ExpenseLine = AddLine("events")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

Public Class RecExpense
    Inherits ExpenseGroup

    Public ReadOnly Property SummerCamp As ExpenseLine = AddLine("summercamp")
    Public ReadOnly Property Vacations As ExpenseLine = AddLine("vacations")
    Public ReadOnly Property Movies As ExpenseLine = AddLine("movies")
    Public ReadOnly Property Theatre As ExpenseLine = AddLine("theatre")
    Public ReadOnly Property VideoRentals As ExpenseLine = AddLine("videorentals")
    Public ReadOnly Property TapesAndCDs As ExpenseLine = AddLine("tapesandcds")
    Public ReadOnly Property CableTV As ExpenseLine = AddLine("cabletv")
    Public ReadOnly Property TeamSports As ExpenseLine = AddLine("teamsports")
    Public ReadOnly Property DiningOut As ExpenseLine = AddLine("diningout")
    Public ReadOnly Property PoolClub As ExpenseLine = AddLine("poolclub")
    Public ReadOnly Property HealthClub As ExpenseLine = AddLine("healthclub")
    Public ReadOnly Property SportingGoods As ExpenseLine = AddLine("sporting_goods")
    Public ReadOnly Property Hobbies As ExpenseLine = AddLine("hobbies")
    Public ReadOnly Property MusicDanceLessons As ExpenseLine = AddLine("musicdancelessons")
    Public ReadOnly Property SportsLessons As ExpenseLine = AddLine("sportslessons")
    Public ReadOnly Property BirthdayParties As ExpenseLine = AddLine("birthdayparties")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")
    Public ReadOnly Property Other3 As ExpenseLine = AddLine("other3")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

Public Class IncomeTaxesExpense
    Inherits ExpenseGroup

    Public ReadOnly Property Federal As ExpenseLine = AddLine("federal")
    Public ReadOnly Property State As ExpenseLine = AddLine("state")
    Public ReadOnly Property City As ExpenseLine = AddLine("city")
    Public ReadOnly Property SocialSecAndMedicare As ExpenseLine = AddLine("socialsec_medicare")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

Public Class MiscExpense
    Inherits ExpenseGroup

    Public ReadOnly Property BeautyParlour As ExpenseLine = AddLine("beauty_parlour")
    Public ReadOnly Property BeautyAids As ExpenseLine = AddLine("beauty_aids")
    Public ReadOnly Property Cigarettes As ExpenseLine = AddLine("cigarettes")
    Public ReadOnly Property Magazines As ExpenseLine = AddLine("magazines")
    Public ReadOnly Property ChildrenAllowances As ExpenseLine = AddLine("children_allowances")
    Public ReadOnly Property Gifts As ExpenseLine = AddLine("gifts")
    Public ReadOnly Property Charity As ExpenseLine = AddLine("charity")
    Public ReadOnly Property ReligiousDues As ExpenseLine = AddLine("religious_dues")
    Public ReadOnly Property SundaySchool As ExpenseLine = AddLine("sunday_school")
    Public ReadOnly Property DiaperSvc As ExpenseLine = AddLine("diaper_svc")
    Public ReadOnly Property UnionDues As ExpenseLine = AddLine("union_dues")
    Public ReadOnly Property Transportation As ExpenseLine = AddLine("transportation")
    Public ReadOnly Property PetExpenses As ExpenseLine = AddLine("pet_expenses")
    Public ReadOnly Property ChildSupPayments As ExpenseLine = AddLine("child_support_payments")
    Public ReadOnly Property Alimony As ExpenseLine = AddLine("alimony")
    Public ReadOnly Property LoanPayments As ExpenseLine = AddLine("loan_payments")
    Public ReadOnly Property BusExpenses As ExpenseLine = AddLine("business_expenses")
    Public ReadOnly Property Other1 As ExpenseLine = AddLine("other1")
    Public ReadOnly Property Other2 As ExpenseLine = AddLine("other2")
    Public ReadOnly Property Other3 As ExpenseLine = AddLine("other3")
    Public ReadOnly Property Other4 As ExpenseLine = AddLine("other4")

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub
End Class

''' <summary>Auto expenses: the two vehicles; its total is theirs together.</summary>
Public Class AutoExpense
    Inherits ExpenseGroup

    ''' <summary>
    ''' Set only in the constructor. The vehicles' lines are not added through this group's AddLine,
    ''' so the inherited sum would always be 0 here.
    ''' </summary>
    Public ReadOnly Property Vehicle1Expense As VehicleExpense
    Public ReadOnly Property Vehicle2Expense As VehicleExpense

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
        ' Each vehicle gets its own lines and total, and SaveContent saves them under distinct
        ' element names.
        Vehicle1Expense = New VehicleExpense(Manager)
        Vehicle2Expense = New VehicleExpense(Manager)
        ' A change in either vehicle runs LineChanged here, which recomputes this group and raises
        ' its own TotalChanged for FinancesExpense, so a vehicle edit reaches the grand total
        ' through two events.
        AddHandler Vehicle1Expense.TotalChanged, AddressOf LineChanged
        AddHandler Vehicle2Expense.TotalChanged, AddressOf LineChanged
    End Sub

    ''' <summary>
    ''' Recomputes both vehicles before adding them; for example, 400 and 250 give 650. Those inner
    ''' calls raise no TotalChanged, so the event chain cannot loop back here.
    ''' </summary>
    Friend Overrides Sub UpdateCalculations()
        Vehicle1Expense.UpdateCalculations()
        Vehicle2Expense.UpdateCalculations()
        TotalAmt = Vehicle1Expense.TotalAmt + Vehicle2Expense.TotalAmt
    End Sub

    ''' <summary>
    ''' The vehicles are written as child elements; because this group's own line list is empty,
    ''' Save writes nothing after them.
    ''' </summary>
    Protected Overrides Sub SaveContent()
        Vehicle1Expense.Save("vehicle1_expense")
        Vehicle2Expense.Save("vehicle2_expense")
    End Sub
End Class

''' <summary>
''' The case's expenses (Finances, Expense1 and Expense2 pages): the expense groups, the other
''' expenses, their notes and the total of all of them.
''' </summary>
Public Class FinancesExpense
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

#Region " Fields "
    Private Manager_ As CaseManager
    Private Exp1Notes_ As String = ""
    Private Exp2Notes_ As String = ""
    Private TotalExpensesAmt_ As Long = 0
    ''' <summary>
    ''' Keyed by XML element name; the list order is both the save order and the summing order for
    ''' the grand total.
    ''' </summary>
    Private Groups_ As New List(Of KeyValuePair(Of String, ExpenseGroup))
    ''' <summary>
    ''' WithEvents lets ComputeTotal handle its TotalChanged through the Handles clause, while the
    ''' groups are hooked up with AddHandler in AddGroup.
    ''' </summary>
    Private WithEvents OtherExp_ As OtherExpense
#End Region

    Public ReadOnly Property HousingExp As HousingExpense
    Public ReadOnly Property UtilExp As UtilExpense
    Public ReadOnly Property FoodExp As FoodExpense
    Public ReadOnly Property ClothingExp As ClothingExpense
    Public ReadOnly Property LaundryExp As LaundryExpense
    Public ReadOnly Property InsuranceExp As InsuranceExpense
    Public ReadOnly Property UnReimbursedExp As UnReimbursedExpense
    Public ReadOnly Property HouseholdMaintExp As HouseholdMaintExpense
    Public ReadOnly Property HouseholdHelpExp As HouseholdHelpExpense
    Public ReadOnly Property AutoExp As AutoExpense
    Public ReadOnly Property EduExp As EduExpense
    Public ReadOnly Property RecExp As RecExpense
    Public ReadOnly Property IncomeTaxesExp As IncomeTaxesExpense
    Public ReadOnly Property MiscExp As MiscExpense

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        ' The order of these calls is the order the group elements appear inside finances_expense.
        HousingExp = AddGroup(New HousingExpense(Manager), "housing_expense")
        UtilExp = AddGroup(New UtilExpense(Manager), "utility_expense")
        FoodExp = AddGroup(New FoodExpense(Manager), "food_expense")
        ClothingExp = AddGroup(New ClothingExpense(Manager), "clothing_expense")
        LaundryExp = AddGroup(New LaundryExpense(Manager), "laundry_expense")
        InsuranceExp = AddGroup(New InsuranceExpense(Manager), "insurance_expense")
        UnReimbursedExp = AddGroup(New UnReimbursedExpense(Manager), "unreimbursed_expense")
        HouseholdMaintExp = AddGroup(New HouseholdMaintExpense(Manager), "householdmaint_expense")
        HouseholdHelpExp = AddGroup(New HouseholdHelpExpense(Manager), "householdhelp_expense")
        ' AutoExp is a single entry; its vehicles are reached only through it, so each vehicle is
        ' counted once in the grand total.
        AutoExp = AddGroup(New AutoExpense(Manager), "auto_expense")
        EduExp = AddGroup(New EduExpense(Manager), "edu_expense")
        RecExp = AddGroup(New RecExpense(Manager), "rec_expense")
        IncomeTaxesExp = AddGroup(New IncomeTaxesExpense(Manager), "incometaxes_expense")
        MiscExp = AddGroup(New MiscExpense(Manager), "misc_expense")
        ' Kept out of Groups_, so ComputeTotal and Save handle it separately.
        OtherExp_ = New OtherExpense(Manager)
    End Sub

    ''' <summary>
    ''' Generic so each call returns the concrete type for its typed property while storing the
    ''' group as ExpenseGroup for the loops.
    ''' </summary>
    Private Function AddGroup(Of T As ExpenseGroup)(ByVal Group As T, ByVal ElementName As String) As T
        Groups_.Add(New KeyValuePair(Of String, ExpenseGroup)(ElementName, Group))
        AddHandler Group.TotalChanged, AddressOf ComputeTotal
        Return Group
    End Function

    Public ReadOnly Property OtherExp() As OtherExpense
        Get
            Return OtherExp_
        End Get
    End Property

    Public Property Exp1Notes() As String
        Get
            Return Exp1Notes_
        End Get
        Set(ByVal value As String)
            ' In a single-line If, all statements joined by colons belong to the If, so MarkDirty
            ' runs only when the text changes. These notes raise no PropertyChanged.
            If Exp1Notes_ <> value Then Exp1Notes_ = value : Manager_.MarkDirty = True
        End Set
    End Property

    Public Property Exp2Notes() As String
        Get
            Return Exp2Notes_
        End Get
        Set(ByVal value As String)
            If Exp2Notes_ <> value Then Exp2Notes_ = value : Manager_.MarkDirty = True
        End Set
    End Property

    ''' <summary>
    ''' The setter notifies bindings but does not mark the case dirty; Save never writes this total.
    ''' </summary>
    Public Property TotalExpensesAmt() As Long
        Get
            Return TotalExpensesAmt_
        End Get
        Set(ByVal value As Long)
            TotalExpensesAmt_ = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("TotalExpensesAmt"))
        End Set
    End Property

    ''' <summary>
    ''' Sums from scratch, the other expenses' total plus every group's TotalAmt; for example,
    ''' groups 1500 and 650 with the other expenses at 100 give 2250. Sender and e are unused, so
    ''' UpdateCalculations can pass Nothing.
    ''' </summary>
    Private Sub ComputeTotal(ByVal sender As Object, ByVal e As EventArgs) Handles OtherExp_.TotalChanged
        Dim Total As Long = OtherExp_.TotalOtherExp
        For Each Group As KeyValuePair(Of String, ExpenseGroup) In Groups_
            Total += Group.Value.TotalAmt
        Next
        TotalExpensesAmt = Total
    End Sub

    ''' <summary>Recomputes every group total and the grand total (after loading).</summary>
    Public Sub UpdateCalculations()
        ' A group's UpdateCalculations raises no TotalChanged, so this loop alone leaves the grand
        ' total stale; the explicit ComputeTotal call at the end refreshes it.
        For Each Group As KeyValuePair(Of String, ExpenseGroup) In Groups_
            Group.Value.UpdateCalculations()
        Next
        ' Brought up to date before ComputeTotal reads TotalOtherExp.
        OtherExp_.ComputeTotal()
        ComputeTotal(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Writes the two notes as attributes first, then every group in list order, then the other
    ''' expenses, all inside one finances_expense element; no totals are written.
    ''' </summary>
    Friend Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("finances_expense")
            .WriteAttributeString("expense1notes", Exp1Notes_)
            .WriteAttributeString("expense2notes", Exp2Notes_)
            For Each Group As KeyValuePair(Of String, ExpenseGroup) In Groups_
                Group.Value.Save(Group.Key)
            Next
            OtherExp_.Save()
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' A print tag FinExp.Group.Line.Field: Group is a group's property name (HousingExp ...),
    ''' Line one of its lines (Rent ...) or "Total", Field "Amount" or "Notes".
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            ' An empty first part is treated like "Total", so a tag with no group prints the grand
            ' total through PrintBO's formatting.
            If SubObjName1 = "Total" OrElse SubObjName1 = "" Then Return Manager_.PrintBO.GetPrintAmount(TotalExpensesAmt_)
            ' For the other expenses, the remaining two parts are handed unchanged to OtherExp_'s
            ' default property.
            If SubObjName1 = "OtherExp" Then Return OtherExp_(SubObjName2, FieldName)
            ' A late-bound lookup by property name, so "HousingExp" returns the HousingExpense; a
            ' name with no matching property makes CallByName throw.
            Dim Group As Object = CallByName(Me, SubObjName1, CallType.Get)
            ' For vehicles the parts shift. In AutoExp.Vehicle1Expense.Parking, Group becomes the
            ' first vehicle, "Parking" moves into SubObjName2 and FieldName becomes "Amount", so
            ' vehicle lines print only amounts, and AutoExp.Vehicle2Expense.Total prints that
            ' vehicle's total. Contains is case-sensitive.
            If SubObjName2.Contains("Vehicle") Then Group = CallByName(Group, SubObjName2, CallType.Get) : SubObjName2 = FieldName : FieldName = "Amount"
            ' The total of whichever group was reached, including a vehicle after the shift above,
            ' or AutoExp itself for AutoExp.Total.
            If SubObjName2 = "Total" Then Return Manager_.PrintBO.GetPrintAmount(CType(Group, ExpenseGroup).TotalAmt)
            ' For example, HousingExp.Rent.Notes finds the Rent line here; the CType fails if the
            ' named property is not an ExpenseLine.
            Dim Line As ExpenseLine = CType(CallByName(Group, SubObjName2, CallType.Get), ExpenseLine)
            If FieldName = "Notes" Then Return Line.Notes
            ' Any field name other than "Notes" prints the amount, so "Amount" itself is never
            ' compared.
            Return Line.Amount.GetPrintAmount
        End Get
    End Property
End Class
