' Holds one case's children-expense figures: amount objects, each paired with an integer cost-type
' code, plus yes/no answers and free-text fields. Every editable setter marks the shared
' CaseManager dirty, but only when the value actually changes. Each amount's AmountChanged event
' runs a recalculation of the unreimbursed subtotal and the overall total, except while the
' manager reports it is loading data. SaveData writes the section as nested XML through the
' manager's writer. The default indexer turns field tags into printable strings and throws for
' unknown tags.
Imports System.Xml
Imports System.ComponentModel
Imports ElbeZa.SupportAZ.Common


Public Class FinanceChildrenExpenses
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Heading placed above the trimmed notes when the "Notes_Label" tag is requested; it is never
    ''' saved.
    ''' </summary>
    Private Const ChildrenExpensNotesLblValue As String = "Financials Children Expenses"

    ''' <summary>
    ''' Shared case state that supplies the dirty flag, the loading flag, the XML writer and the
    ''' member lists that are saved inside several sections.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Starts as an empty string so that the Notes_Label check and the Notes attribute in SaveData
    ''' have a value before anything is assigned.
    ''' </summary>
    Private Notes_ As String = ""

    ''' <summary>
    ''' Derived sum of every amount in this class; it is recomputed rather than stored and is not
    ''' written by SaveData.
    ''' </summary>
    Private TotalChildExpenses_ As Integer = 0

#Region " Health Insurance "

    ''' <summary>
    ''' Answers that print as "Yes"/"No" through the indexer and save themselves under their own
    ''' element names.
    ''' </summary>
    Private HI_Available_ As YesNo
    Private HI_Enrolled_ As YesNo

    ''' <summary>
    ''' Declared WithEvents so that its AmountChanged event reaches OnMonthlyChanged through the
    ''' Handles clause; each amount field below follows the same pattern.
    ''' </summary>
    Private WithEvents HI_TotalMonthlyCost_ As SupportAZCalcAmount
    ''' <summary>
    ''' Integer cost-type code kept next to the amount. It is saved as an attribute and printed by
    ''' casting it to Common.CostTypeList; changing it never triggers a recalculation.
    ''' </summary>
    Private HI_TotalMonthlyCost_CT_ As Integer = 0

    Private WithEvents HI_PrimCost_For_Alone_ As SupportAZCalcAmount
    Private HI_PrimCost_For_Alone_CT_ As Integer = 0
    Private WithEvents HI_PrimCost_For_Children_ As SupportAZCalcAmount
    Private HI_PrimCost_For_Children_CT_ As Integer = 0

    ''' <summary>
    ''' Plain text saved as attributes and printed unchanged; no recalculation depends on these
    ''' values.
    ''' </summary>
    Private HI_CompanyName_ As String = ""
    Private HI_PoliceNumber_ As String = ""


#End Region

#Region " Dental Insurance "

    ''' <summary>
    ''' Mirrors the health insurance amounts but has no yes/no answers of its own.
    ''' </summary>
    Private WithEvents DI_TotalMonthlyCost_ As SupportAZCalcAmount
    Private DI_TotalMonthlyCost_CT_ As Integer = 0

    Private WithEvents DI_PrimCost_For_Alone_ As SupportAZCalcAmount
    Private DI_PrimCost_For_Alone_CT_ As Integer = 0
    Private WithEvents DI_PrimCost_For_Children_ As SupportAZCalcAmount
    Private DI_PrimCost_For_Children_CT_ As Integer = 0

    Private DI_CompanyName_ As String = ""
    Private DI_PoliceNumber_ As String = ""


#End Region

#Region " Unreimbursed Expenses "
    ''' <summary>
    ''' These two amounts are counted twice: once in UE_Total and again directly in
    ''' TotalChildExpenses.
    ''' </summary>
    Private WithEvents UE_DrugAndMedicalSup_ As SupportAZCalcAmount
    Private UE_DrugAndMedicalSup_CT_ As Integer = 0

    ''' <summary>
    ''' Free-text label for the second unreimbursed amount; it is saved and printed, but nothing is
    ''' calculated from it.
    ''' </summary>
    Private UE_OtherName_ As String = ""
    Private WithEvents UE_OtherSup_ As SupportAZCalcAmount
    Private UE_OtherSup_CT_ As Integer = 0

    ''' <summary>
    ''' Subtotal of the two unreimbursed amounts, derived in CalculateUEExpTotal and, like the
    ''' overall total, not saved.
    ''' </summary>
    Private UE_Total_ As Integer = 0

    ''' <summary>
    ''' Raised after every UE_Total assignment with Nothing for both sender and arguments, so
    ''' handlers must not read either one.
    ''' </summary>
    Public Event UE_TotalChanged As EventHandler
#End Region

#Region " ChildCareCost "
    ''' <summary>
    ''' The single child care amount, saved next to the provider lines and the child care member
    ''' list.
    ''' </summary>
    Private WithEvents CCC_Cost_ As SupportAZCalcAmount
    Private CCC_Cost_CT_ As Integer = 0

    ''' <summary>
    ''' Two free-text provider lines, kept apart so that each one can be saved and printed
    ''' separately.
    ''' </summary>
    Private CCC_Provider_NameAndAdd1_ As String = ""
    Private CCC_Provider_NameAndAdd2_ As String = ""
#End Region

#Region " Employer Pre-tax Program "

    ''' <summary>
    ''' The only field in this section without an amount; it is printed as a pair of checkbox tags.
    ''' </summary>
    Private EPP_Participate_ As YesNo

#End Region

#Region " Court Odered Child Support "
    ''' <summary>
    ''' Four court-ordered support amounts. All of them feed the overall total and are saved in the
    ''' same element as the support member list.
    ''' </summary>
    Private WithEvents COCS_Cur_Amt_ As SupportAZCalcAmount
    Private COCS_Cur_Amt_CT_ As Integer = 0

    Private WithEvents COCS_Arrears_Payment_Amt_ As SupportAZCalcAmount
    Private COCS_Arrears_Payment_Amt_CT_ As Integer = 0

    Private WithEvents COCS_PaidLast12Month_PerMon_Amt_ As SupportAZCalcAmount
    Private COCS_PaidLast12Month_PerMon_Amt_CT_ As Integer = 0

    Private WithEvents COCS_CashMedicalSupForChild_Amt_ As SupportAZCalcAmount
    Private COCS_CashMedicalSupForChild_Amt_CT_ As Integer = 0

#End Region

#Region " Alimony "
    ''' <summary>
    ''' A single amount, saved in its own element, that also feeds the overall total.
    ''' </summary>
    Private WithEvents Alimony_PaymentToPrevSpouse_ As SupportAZCalcAmount
    Private Alimony_PaymentToPrevSpouse_CT_ As Integer = 0
#End Region

#Region " Extraordinary Expenses "
    ''' <summary>
    ''' Each extraordinary amount carries an explanation string that is saved as an attribute next
    ''' to its cost-type code.
    ''' </summary>
    Private WithEvents EE_ForChild_ As SupportAZCalcAmount
    Private EE_ForChild_CT_ As Integer = 0
    Private EE_ForChild_Explain_ As String = ""

    Private WithEvents EE_ForSelf_ As SupportAZCalcAmount
    Private EE_ForSelf_CT_ As Integer = 0
    Private EE_ForSelf_Explain_ As String = ""
#End Region

    ''' <summary>
    ''' Creates every amount and yes/no object once, all bound to the same manager. The fields are
    ''' never reassigned anywhere else, and the read-only properties only hand out these instances,
    ''' so callers edit them in place.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)

        Manager_ = Manager

        ' YesNo objects receive the manager, presumably to report their own edits; this class only
        ' reads their Yes and No values.
        HI_Available_ = New YesNo(Manager_)
        HI_Enrolled_ = New YesNo(Manager_)
        ' Assigning a WithEvents field is what attaches OnMonthlyChanged. Replacing one of these
        ' objects later would move the handler to the new instance and detach it from the old one.
        HI_TotalMonthlyCost_ = New SupportAZCalcAmount(Manager_)
        HI_PrimCost_For_Alone_ = New SupportAZCalcAmount(Manager_)
        HI_PrimCost_For_Children_ = New SupportAZCalcAmount(Manager_)

        DI_TotalMonthlyCost_ = New SupportAZCalcAmount(Manager_)
        DI_PrimCost_For_Alone_ = New SupportAZCalcAmount(Manager_)
        DI_PrimCost_For_Children_ = New SupportAZCalcAmount(Manager_)

        UE_DrugAndMedicalSup_ = New SupportAZCalcAmount(Manager_)
        UE_OtherSup_ = New SupportAZCalcAmount(Manager_)

        CCC_Cost_ = New SupportAZCalcAmount(Manager_)

        EPP_Participate_ = New YesNo(Manager_)

        COCS_Cur_Amt_ = New SupportAZCalcAmount(Manager_)
        COCS_Arrears_Payment_Amt_ = New SupportAZCalcAmount(Manager_)
        COCS_PaidLast12Month_PerMon_Amt_ = New SupportAZCalcAmount(Manager_)
        COCS_CashMedicalSupForChild_Amt_ = New SupportAZCalcAmount(Manager_)

        Alimony_PaymentToPrevSpouse_ = New SupportAZCalcAmount(Manager_)

        EE_ForChild_ = New SupportAZCalcAmount(Manager_)
        EE_ForSelf_ = New SupportAZCalcAmount(Manager_)

    End Sub

    ''' <summary>
    ''' Write-only bridge to the manager's dirty flag, so an edit in this section marks the whole
    ''' case as changed.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    '-----------------------------------------------------------------------------------------------------
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises PropertyChanged with this object as the sender. Only the two derived totals use it;
    ''' the plain setters mark the case dirty without notifying.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

#Region " Main Children Expenses properties"

    ''' <summary>
    ''' Saved as the Notes attribute of the section's root element and shown through the Notes_Label
    ''' tag.
    ''' </summary>
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            ' VB string equality treats Nothing and "" as equal, so assigning Nothing over an
            ' empty value neither stores it nor marks the case dirty.
            If Not Notes_ = value Then
                MarkDirty = True
                Notes_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter is private, so only CalculateTotalChildExp changes this value. The setter
    ''' notifies listeners but does not mark the case dirty.
    ''' </summary>
    Public Property TotalChildExpenses() As Integer
        Get
            Return TotalChildExpenses_
        End Get
        Private Set(ByVal Value As Integer)
            TotalChildExpenses_ = Value
            NotifyPropertyChanged("TotalChildExpenses")
        End Set
    End Property

    'Health Ins
    Public ReadOnly Property HI_Available() As YesNo
        Get
            Return HI_Available_
        End Get
    End Property

    Public ReadOnly Property HI_Enrolled() As YesNo
        Get
            Return HI_Enrolled_
        End Get
    End Property

    ''' <summary>
    ''' The object is exposed read-only, so callers set the answer on it rather than replacing it.
    ''' </summary>
    Public ReadOnly Property EPP_Participate() As YesNo
        Get
            Return EPP_Participate_
        End Get
    End Property
#End Region

#Region " Health Insurance "
    ''' <summary>
    ''' Returns the shared amount instance. Edits made through it raise AmountChanged, which updates
    ''' the totals unless data is loading.
    ''' </summary>
    Public ReadOnly Property HI_TotalMonthlyCost() As SupportAZCalcAmount
        Get
            Return HI_TotalMonthlyCost_
        End Get
    End Property
    ''' <summary>
    ''' Cost-type code for the amount above. Every *_CT property below follows the same compare,
    ''' mark dirty, then store pattern.
    ''' </summary>
    Public Property HI_TotalMonthlyCost_CT() As Integer
        Get
            Return HI_TotalMonthlyCost_CT_
        End Get
        Set(ByVal value As Integer)
            ' Comparing first keeps a repeated assignment of the same code from marking the case
            ' dirty.
            If Not HI_TotalMonthlyCost_CT_ = value Then
                MarkDirty = True
                HI_TotalMonthlyCost_CT_ = value
            End If

        End Set
    End Property

    Public ReadOnly Property HI_PrimCost_For_Alone() As SupportAZCalcAmount
        Get
            Return HI_PrimCost_For_Alone_
        End Get
    End Property
    Public Property HI_PrimCost_For_Alone_CT() As Integer
        Get
            Return HI_PrimCost_For_Alone_CT_
        End Get
        Set(ByVal value As Integer)
            If Not HI_PrimCost_For_Alone_CT_ = value Then
                MarkDirty = True
                HI_PrimCost_For_Alone_CT_ = value
            End If

        End Set
    End Property

    Public ReadOnly Property HI_PrimCost_For_Children() As SupportAZCalcAmount
        Get
            Return HI_PrimCost_For_Children_
        End Get
    End Property
    Public Property HI_PrimCost_For_Children_CT() As Integer
        Get
            Return HI_PrimCost_For_Children_CT_
        End Get
        Set(ByVal value As Integer)
            If Not HI_PrimCost_For_Children_CT_ = value Then
                MarkDirty = True
                HI_PrimCost_For_Children_CT_ = value
            End If

        End Set
    End Property

    ''' <summary>
    ''' Text setters share the change check, so re-entering identical text does not mark the case
    ''' dirty.
    ''' </summary>
    Public Property HI_CompanyName() As String
        Get
            Return HI_CompanyName_
        End Get
        Set(ByVal value As String)
            If Not HI_CompanyName_ = value Then
                MarkDirty = True
                HI_CompanyName_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Saved as the "hi_police_number" attribute and printed unchanged through the "HIPoliceNumber"
    ''' tag.
    ''' </summary>
    Public Property HI_PoliceNumber() As String
        Get
            Return HI_PoliceNumber_
        End Get
        Set(ByVal value As String)
            If Not HI_PoliceNumber_ = value Then
                MarkDirty = True
                HI_PoliceNumber_ = value
            End If
        End Set
    End Property

#End Region

#Region " Dental Insurance "

    ''' <summary>
    ''' Dental insurance repeats the health insurance members without the yes/no answers; its member
    ''' list is saved by the manager inside the dental element.
    ''' </summary>
    Public ReadOnly Property DI_TotalMonthlyCost() As SupportAZCalcAmount
        Get
            Return DI_TotalMonthlyCost_
        End Get
    End Property
    Public Property DI_TotalMonthlyCost_CT() As Integer
        Get
            Return DI_TotalMonthlyCost_CT_
        End Get
        Set(ByVal value As Integer)
            If Not DI_TotalMonthlyCost_CT_ = value Then
                MarkDirty = True
                DI_TotalMonthlyCost_CT_ = value
            End If

        End Set
    End Property

    Public ReadOnly Property DI_PrimCost_For_Alone() As SupportAZCalcAmount
        Get
            Return DI_PrimCost_For_Alone_
        End Get
    End Property
    Public Property DI_PrimCost_For_Alone_CT() As Integer
        Get
            Return DI_PrimCost_For_Alone_CT_
        End Get
        Set(ByVal value As Integer)
            If Not DI_PrimCost_For_Alone_CT_ = value Then
                MarkDirty = True
                DI_PrimCost_For_Alone_CT_ = value
            End If

        End Set
    End Property

    Public ReadOnly Property DI_PrimCost_For_Children() As SupportAZCalcAmount
        Get
            Return DI_PrimCost_For_Children_
        End Get
    End Property
    Public Property DI_PrimCost_For_Children_CT() As Integer
        Get
            Return DI_PrimCost_For_Children_CT_
        End Get
        Set(ByVal value As Integer)
            If Not DI_PrimCost_For_Children_CT_ = value Then
                MarkDirty = True
                DI_PrimCost_For_Children_CT_ = value
            End If

        End Set
    End Property

    Public Property DI_CompanyName() As String
        Get
            Return DI_CompanyName_
        End Get
        Set(ByVal value As String)
            If Not DI_CompanyName_ = value Then
                MarkDirty = True
                DI_CompanyName_ = value
            End If
        End Set
    End Property

    Public Property DI_PoliceNumber() As String
        Get
            Return DI_PoliceNumber_
        End Get
        Set(ByVal value As String)
            If Not DI_PoliceNumber_ = value Then
                MarkDirty = True
                DI_PoliceNumber_ = value
            End If
        End Set
    End Property

#End Region

#Region " Unreimbursed Expenses "
    ''' <summary>
    ''' One of the two inputs to UE_Total. A change to it updates both UE_Total and
    ''' TotalChildExpenses.
    ''' </summary>
    Public ReadOnly Property UE_DrugAndMedicalSup() As SupportAZCalcAmount
        Get
            Return UE_DrugAndMedicalSup_
        End Get
    End Property
    ''' <summary>
    ''' As with every cost-type code, setting it marks the case dirty but leaves both totals
    ''' unchanged.
    ''' </summary>
    Public Property UE_DrugAndMedicalSup_CT() As Integer
        Get
            Return UE_DrugAndMedicalSup_CT_
        End Get
        Set(ByVal Value As Integer)
            If Not UE_DrugAndMedicalSup_CT_ = Value Then
                MarkDirty = True
                UE_DrugAndMedicalSup_CT_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Caption for the other unreimbursed amount; it prints through the "UEOtherName" tag.
    ''' </summary>
    Public Property UE_OtherName() As String
        Get
            Return UE_OtherName_
        End Get
        Set(ByVal value As String)
            If Not UE_OtherName_ = value Then
                MarkDirty = True
                UE_OtherName_ = value
            End If
        End Set
    End Property

    Public ReadOnly Property UE_OtherSup() As SupportAZCalcAmount
        Get
            Return UE_OtherSup_
        End Get
    End Property
    ''' <summary>
    ''' Saved as "ue_other_sup_ct"; the indexer has no tag that prints this code.
    ''' </summary>
    Public Property UE_OtherSup_CT() As Integer
        Get
            Return UE_OtherSup_CT_
        End Get
        Set(ByVal value As Integer)
            If Not UE_OtherSup_CT_ = value Then
                MarkDirty = True
                UE_OtherSup_CT_ = value
            End If

        End Set
    End Property

    ''' <summary>
    ''' Derived subtotal with a private setter that is called only from CalculateUEExpTotal; it
    ''' prints as plain digits through "UETOTAL".
    ''' </summary>
    Public Property UE_Total() As Integer
        Get
            Return UE_Total_
        End Get
        Private Set(ByVal value As Integer)
            ' Stores first, then notifies data-binding listeners, then raises UE_TotalChanged.
            ' Both notifications fire on every assignment, even when the value is unchanged.
            UE_Total_ = value
            NotifyPropertyChanged("UE_Total")
            RaiseEvent UE_TotalChanged(Nothing, Nothing)
        End Set
    End Property

#End Region

#Region " ChildCareCost "
    ''' <summary>
    ''' The child care amount; together with the provider lines it is printed through the CCC tags.
    ''' </summary>
    Public ReadOnly Property CCC_Cost() As SupportAZCalcAmount
        Get
            Return CCC_Cost_
        End Get
    End Property
    Public Property CCC_Cost_CT() As Integer
        Get
            Return CCC_Cost_CT_
        End Get
        Set(ByVal value As Integer)
            If Not CCC_Cost_CT_ = value Then
                MarkDirty = True
                CCC_Cost_CT_ = value
            End If

        End Set
    End Property

    ''' <summary>
    ''' The first of two independent provider lines, saved as "ccc_provider_name_add1".
    ''' </summary>
    Public Property CCC_Provider_NameAndAdd1() As String
        Get
            Return CCC_Provider_NameAndAdd1_
        End Get
        Set(ByVal value As String)
            If Not CCC_Provider_NameAndAdd1_ = value Then
                MarkDirty = True
                CCC_Provider_NameAndAdd1_ = value
            End If

        End Set
    End Property

    Public Property CCC_Provider_NameAndAdd2() As String
        Get
            Return CCC_Provider_NameAndAdd2_
        End Get
        Set(ByVal value As String)
            If Not CCC_Provider_NameAndAdd2_ = value Then
                MarkDirty = True
                CCC_Provider_NameAndAdd2_ = value
            End If

        End Set
    End Property

#End Region

#Region " Court Odered Child Support "
    ''' <summary>
    ''' The current court-ordered amount; the other three support amounts below use the same
    ''' pattern.
    ''' </summary>
    Public ReadOnly Property COCS_Cur_Amt() As SupportAZCalcAmount
        Get
            Return COCS_Cur_Amt_

        End Get
    End Property
    Public Property COCS_Cur_Amt_CT() As Integer
        Get
            Return COCS_Cur_Amt_CT_
        End Get
        Set(ByVal value As Integer)
            If Not COCS_Cur_Amt_CT_ = value Then
                MarkDirty = True
                COCS_Cur_Amt_CT_ = value
            End If

        End Set
    End Property

    Public ReadOnly Property COCS_Arrears_Payment_Amt() As SupportAZCalcAmount
        Get
            Return COCS_Arrears_Payment_Amt_
        End Get
    End Property
    Public Property COCS_Arrears_Payment_Amt_CT() As Integer
        Get
            Return COCS_Arrears_Payment_Amt_CT_
        End Get
        Set(ByVal value As Integer)
            If Not COCS_Arrears_Payment_Amt_CT_ = value Then
                MarkDirty = True
                COCS_Arrears_Payment_Amt_CT_ = value
            End If

        End Set
    End Property

    Public ReadOnly Property COCS_PaidLast12Month_PerMon_Amt() As SupportAZCalcAmount
        Get
            Return COCS_PaidLast12Month_PerMon_Amt_
        End Get
    End Property
    Public Property COCS_PaidLast12Month_PerMon_Amt_CT() As Integer
        Get
            Return COCS_PaidLast12Month_PerMon_Amt_CT_
        End Get
        Set(ByVal value As Integer)
            If Not COCS_PaidLast12Month_PerMon_Amt_CT_ = value Then
                MarkDirty = True
                COCS_PaidLast12Month_PerMon_Amt_CT_ = value
            End If

        End Set
    End Property

    Public ReadOnly Property COCS_CashMedicalSupForChild_Amt() As SupportAZCalcAmount
        Get
            Return COCS_CashMedicalSupForChild_Amt_
        End Get
    End Property
    Public Property COCS_CashMedicalSupForChild_Amt_CT() As Integer
        Get
            Return COCS_CashMedicalSupForChild_Amt_CT_
        End Get
        Set(ByVal value As Integer)
            If Not COCS_CashMedicalSupForChild_Amt_CT_ = value Then
                MarkDirty = True
                COCS_CashMedicalSupForChild_Amt_CT_ = value
            End If

        End Set
    End Property
#End Region

#Region " Alimony "
    ''' <summary>
    ''' The alimony amount is added into TotalChildExpenses just like the child-related amounts.
    ''' </summary>
    Public ReadOnly Property Alimony_PaymentToPrevSpouse() As SupportAZCalcAmount
        Get
            Return Alimony_PaymentToPrevSpouse_
        End Get
    End Property
    Public Property Alimony_PaymentToPrevSpouse_CT() As Integer
        Get
            Return Alimony_PaymentToPrevSpouse_CT_
        End Get
        Set(ByVal value As Integer)
            If Not Alimony_PaymentToPrevSpouse_CT_ = value Then
                MarkDirty = True
                Alimony_PaymentToPrevSpouse_CT_ = value
            End If
        End Set
    End Property
#End Region

#Region " Extraordinary Expenses "

    ''' <summary>
    ''' The amount for the child; its explanation text is kept separately in EE_ForChild_Explain.
    ''' </summary>
    Public ReadOnly Property EE_ForChild() As SupportAZCalcAmount
        Get
            Return EE_ForChild_
        End Get
    End Property
    Public Property EE_ForChild_CT() As Integer
        Get
            Return EE_ForChild_CT_
        End Get
        Set(ByVal value As Integer)
            If Not EE_ForChild_CT_ = value Then
                MarkDirty = True
                EE_ForChild_CT_ = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Free-text explanation saved as "ee_forchild_explain".
    ''' </summary>
    Public Property EE_ForChild_Explain() As String
        Get
            Return EE_ForChild_Explain_
        End Get
        Set(ByVal value As String)
            If Not EE_ForChild_Explain_ = value Then
                MarkDirty = True
                EE_ForChild_Explain_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The self-directed extraordinary amount, which is also included in TotalChildExpenses.
    ''' </summary>
    Public ReadOnly Property EE_ForSelf() As SupportAZCalcAmount
        Get
            Return EE_ForSelf_
        End Get
    End Property

    Public Property EE_ForSelf_CT() As Integer
        Get
            Return EE_ForSelf_CT_
        End Get
        Set(ByVal value As Integer)
            If Not EE_ForSelf_CT_ = value Then
                MarkDirty = True
                EE_ForSelf_CT_ = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Free-text explanation saved as "ee_forself_explain" and printed through "EEForSelfExplain".
    ''' </summary>
    Public Property EE_ForSelf_Explain() As String
        Get
            Return EE_ForSelf_Explain_
        End Get
        Set(ByVal value As String)
            If Not EE_ForSelf_Explain_ = value Then
                MarkDirty = True
                EE_ForSelf_Explain_ = value
            End If
        End Set
    End Property
#End Region

#Region " Calculating fuctions "

    ''' <summary>
    ''' Public so that callers can refresh the subtotal after loading, when OnMonthlyChanged has
    ''' skipped recalculation.
    ''' </summary>
    Public Sub CalculateUEExpTotal()

        ' Example: a drug and medical amount of 50 and another amount of 25 set UE_Total to 75,
        ' which raises both notifications.
        UE_Total = UE_DrugAndMedicalSup.GetAmount + UE_OtherSup.GetAmount

    End Sub

    ''' <summary>
    ''' A single handler for every amount's AmountChanged. It ignores which amount changed and
    ''' recomputes both totals from scratch.
    ''' </summary>
    Private Sub OnMonthlyChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles HI_TotalMonthlyCost_.AmountChanged, HI_PrimCost_For_Alone_.AmountChanged, HI_PrimCost_For_Children_.AmountChanged, DI_TotalMonthlyCost_.AmountChanged, DI_PrimCost_For_Alone_.AmountChanged, DI_PrimCost_For_Children_.AmountChanged, UE_DrugAndMedicalSup_.AmountChanged, UE_OtherSup_.AmountChanged, UE_DrugAndMedicalSup_.AmountChanged, UE_OtherSup_.AmountChanged, CCC_Cost_.AmountChanged, COCS_Cur_Amt_.AmountChanged, COCS_Arrears_Payment_Amt_.AmountChanged, COCS_PaidLast12Month_PerMon_Amt_.AmountChanged, COCS_CashMedicalSupForChild_Amt_.AmountChanged, Alimony_PaymentToPrevSpouse_.AmountChanged, EE_ForChild_.AmountChanged, EE_ForSelf_.AmountChanged

        ' While the manager is loading, amounts change one at a time. Skipping the work here
        ' avoids repeated partial totals, but it leaves both totals stale until the calculate
        ' methods are called.
        If Not Manager_.LoadingData Then
            ' Runs before the overall total is refreshed, so UE_TotalChanged handlers still see
            ' the previous TotalChildExpenses.
            CalculateUEExpTotal()
            CalculateTotalChildExp()
        End If

    End Sub

    ''' <summary>
    ''' Adds every amount in this class directly and does not reuse UE_Total. The result is
    ''' therefore correct even when CalculateUEExpTotal has not run.
    ''' </summary>
    Friend Sub CalculateTotalChildExp()
        'Health Ins

        TotalChildExpenses = HI_TotalMonthlyCost.GetAmount + HI_PrimCost_For_Alone.GetAmount + HI_PrimCost_For_Children.GetAmount + _
        DI_TotalMonthlyCost.GetAmount + DI_PrimCost_For_Alone.GetAmount + DI_PrimCost_For_Children.GetAmount + _
        UE_DrugAndMedicalSup.GetAmount + UE_OtherSup.GetAmount + _
        CCC_Cost.GetAmount + _
        COCS_Cur_Amt.GetAmount + COCS_Arrears_Payment_Amt.GetAmount + COCS_PaidLast12Month_PerMon_Amt.GetAmount + COCS_CashMedicalSupForChild_Amt.GetAmount + _
        Alimony_PaymentToPrevSpouse.GetAmount + _
        EE_ForChild.GetAmount + EE_ForSelf.GetAmount


        ' The assignment above has already notified once through the setter, so this line raises
        ' PropertyChanged for TotalChildExpenses a second time.
        NotifyPropertyChanged("TotalChildExpenses")
    End Sub

#End Region

#Region " Save Functions"

    ''' <summary>
    ''' Writes the whole section as one element under whatever element the manager's writer
    ''' currently has open. The section calls run in a fixed order, and that order fixes the
    ''' child-element order in the output.
    ''' </summary>
    Public Sub SaveData()
        ' Every save method fetches the same writer from the manager, so the output interleaves
        ' correctly only because each method closes exactly the elements it opens.
        Dim xw As XmlTextWriter = Manager_.TextWriter


        xw.WriteStartElement("Finances_children_expenses")          'Main Element name

        ' Root attributes must be written before any child element. An XmlTextWriter accepts
        ' attributes only while the start tag is still open.
        xw.WriteAttributeString("Notes", Notes)

        SaveHealthIns()
        SaveDentalIns()

        SaveUnreimExp()
        SaveChildCareCost()
        SaveEmpPretaxProg()
        SaveCourtOrderdSupport()
        SaveAlimony()
        SaveExtraOrdExp()


        ' Closes the root element opened above. Each Save* helper has already closed its own
        ' element, so the nesting stays balanced.
        xw.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Writes the health insurance element: cost-type codes and text as attributes first, then the
    ''' amount and yes/no children, then the member list.
    ''' </summary>
    Private Sub SaveHealthIns()


        Dim xw As XmlTextWriter = Manager_.TextWriter
        xw.WriteStartElement("fin_ce_health_insurance")          'Main Element name

        ' The integer codes are passed where a string is expected, so they are written as their
        ' decimal text; for example, code 2 becomes "2".
        xw.WriteAttributeString("hi_totalmonthlycost_ct", HI_TotalMonthlyCost_CT)
        xw.WriteAttributeString("hi_primcost_for_alone_ct", HI_PrimCost_For_Alone_CT)
        xw.WriteAttributeString("hi_primcost_for_children_ct", HI_PrimCost_For_Children_CT)

        xw.WriteAttributeString("hi_company_name", HI_CompanyName)
        xw.WriteAttributeString("hi_police_number", HI_PoliceNumber)

        ' The nested writers come after all attribute calls. If they emit child content, any
        ' attribute written after them would be rejected by the writer.
        HI_TotalMonthlyCost.SaveCompElement("hi_totalmonthlycost")
        HI_PrimCost_For_Alone.SaveCompElement("hi_primcost_for_alone")
        HI_PrimCost_For_Children.SaveCompElement("hi_primcost_for_children")
        ' Yes/no answers are written by the objects themselves under the given element names,
        ' inside this section's element.
        HI_Available.Save("hi_available")
        HI_Enrolled.Save("hi_enrolled")

        'Save HeathInsMembers
        Manager_.HealthInsMembersBO.SaveData("healthinsmembers")

        ' Closes the health insurance element, so the member list saved just above stays nested
        ' inside it.
        xw.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Same layout as the health insurance section, but without yes/no children.
    ''' </summary>
    Private Sub SaveDentalIns()
        Dim xw As XmlTextWriter = Manager_.TextWriter
        xw.WriteStartElement("fin_ce_dental_insurance")          'Main Element name

        xw.WriteAttributeString("di_totalmonthlycost_ct", DI_TotalMonthlyCost_CT)
        xw.WriteAttributeString("di_primcost_for_alone_ct", DI_PrimCost_For_Alone_CT)
        xw.WriteAttributeString("di_primcost_for_children_ct", DI_PrimCost_For_Children_CT)

        xw.WriteAttributeString("di_company_name", DI_CompanyName)
        xw.WriteAttributeString("di_police_number", DI_PoliceNumber)

        DI_TotalMonthlyCost.SaveCompElement("di_totalmonthlycost")
        DI_PrimCost_For_Alone.SaveCompElement("di_primcost_for_alone")
        DI_PrimCost_For_Children.SaveCompElement("di_primcost_for_children")

        ' The dental member list is written inside the dental element; it is kept separate from
        ' the health member list.
        Manager_.DentalInsMembersBO.SaveData("dentalinsmembers")

        xw.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Writes two cost-type codes and the other-expense label as attributes, followed by both
    ''' amounts. UE_Total is not written.
    ''' </summary>
    Private Sub SaveUnreimExp()
        Dim xw As XmlTextWriter = Manager_.TextWriter
        xw.WriteStartElement("fin_ce_unreimbursed_expenses")          'Main Element name

        xw.WriteAttributeString("ue_drug_and_medical_sup_ct", UE_DrugAndMedicalSup_CT)
        xw.WriteAttributeString("ue_other_sup_ct", UE_OtherSup_CT)
        xw.WriteAttributeString("ue_other_name", UE_OtherName)

        UE_DrugAndMedicalSup.SaveCompElement("ue_drug_and_medical_sup_cost")
        UE_OtherSup.SaveCompElement("ue_other_sup_cost")

        xw.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Child care attributes come first, then the amount, then the child care member list, all
    ''' inside one element.
    ''' </summary>
    Private Sub SaveChildCareCost()
        Dim xw As XmlTextWriter = Manager_.TextWriter
        xw.WriteStartElement("fin_ce_child_care_cost")          'Main Element name

        xw.WriteAttributeString("ccc_cost_ct", CCC_Cost_CT)
        xw.WriteAttributeString("ccc_provider_name_add1", CCC_Provider_NameAndAdd1)
        xw.WriteAttributeString("ccc_provider_name_add2", CCC_Provider_NameAndAdd2)

        CCC_Cost.SaveCompElement("ccc_cost")

        Manager_.Child_Care_Cost_MembersBO.SaveData("ChildCareCostMembers")

        xw.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Contains no attributes, only the yes/no answer written by EPP_Participate itself.
    ''' </summary>
    Private Sub SaveEmpPretaxProg()
        Dim xw As XmlTextWriter = Manager_.TextWriter
        xw.WriteStartElement("fin_ce_employer_pretax_program")          'Main Element name

        EPP_Participate.Save("epp_participate")

        xw.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Writes four cost-type attributes, then four amounts, then the support member list, matching
    ''' the order of the field declarations.
    ''' </summary>
    Private Sub SaveCourtOrderdSupport()
        Dim xw As XmlTextWriter = Manager_.TextWriter
        xw.WriteStartElement("fin_ce_court_ordered_child_support")          'Main Element name

        xw.WriteAttributeString("cocs_current_amount_ct", COCS_Cur_Amt_CT)
        xw.WriteAttributeString("cocs_arrears_payment_ct", COCS_Arrears_Payment_Amt_CT)
        xw.WriteAttributeString("cocs_paidlast12month_ct", COCS_PaidLast12Month_PerMon_Amt_CT)
        xw.WriteAttributeString("cocs_cashmedicalsupportforchildren_ct", COCS_CashMedicalSupForChild_Amt_CT)

        COCS_Cur_Amt.SaveCompElement("cocs_current_amount")
        COCS_Arrears_Payment_Amt.SaveCompElement("cocs_arrears_payment")
        COCS_PaidLast12Month_PerMon_Amt.SaveCompElement("cocs_paidlast12month")
        COCS_CashMedicalSupForChild_Amt.SaveCompElement("cocs_cashmedicalsupportforchildren")

        Manager_.Court_Odered_Support_MemberBO.SaveData("cortorderdsupportMembers")

        xw.WriteEndElement()
    End Sub

    ''' <summary>
    ''' A single cost-type attribute followed by one amount element.
    ''' </summary>
    Private Sub SaveAlimony()
        Dim xw As XmlTextWriter = Manager_.TextWriter
        xw.WriteStartElement("fin_ce_alimony")          'Main Element name

        xw.WriteAttributeString("alimony_payment_to_prev_spouse_ct", Alimony_PaymentToPrevSpouse_CT)

        Alimony_PaymentToPrevSpouse.SaveCompElement("alimony_payment_to_prev_spouse")

        xw.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Both cost-type codes and both explanations are written as attributes before either amount
    ''' element is written.
    ''' </summary>
    Private Sub SaveExtraOrdExp()
        Dim xw As XmlTextWriter = Manager_.TextWriter
        xw.WriteStartElement("fin_ce_extraordinary_expenses")          'Main Element name

        xw.WriteAttributeString("ee_forchild_ct", EE_ForChild_CT)
        xw.WriteAttributeString("ee_forself_ct", EE_ForSelf_CT)

        xw.WriteAttributeString("ee_forchild_explain", EE_ForChild_Explain)
        xw.WriteAttributeString("ee_forself_explain", EE_ForSelf_Explain)

        EE_ForChild.SaveCompElement("ee_forchild")
        EE_ForSelf.SaveCompElement("ee_forself")

        xw.WriteEndElement()
    End Sub

#End Region
    '-----------------------------------------------------------------------------------------------------


    ''' <summary>
    ''' Return data as string.
    ''' If member doesn't exist then return Nothing
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            ' Serves as the default indexer: only FieldName selects the value. Starting from
            ' Nothing means any tag without a matching Case falls through to the exception below.
            Dim fieldValue As String = Nothing

            ' Tags are matched against the literal Case strings, so spelling and capitalization
            ' must match them exactly, for example "UETOTAL" and "CCCCOSTCT".
            Select Case FieldName

                'Health Ins
                Case "HIAvailable"
                    ' Prints "No" whenever Yes is false, so an unanswered question and an explicit
                    ' no print the same way.
                    If HI_Available_.Yes Then
                        fieldValue = "Yes"
                    Else
                        fieldValue = "No"
                    End If

                Case "HIEnrolled"
                    If HI_Enrolled.Yes Then
                        fieldValue = "Yes"
                    Else
                        fieldValue = "No"
                    End If

                Case "HITotalMonthlyCost"
                    fieldValue = HI_TotalMonthlyCost.GetPrintAmount

                Case "HITotalMonthlyCostCT"
                    ' The enum cast turns the code into its member name. A code that matches no
                    ' member prints as its digits.
                    fieldValue = CType(HI_TotalMonthlyCost_CT, Common.CostTypeList).ToString
                    ' The NotSet name is swapped for an empty string so that an unset cost type
                    ' prints as blank; every cost-type tag below does the same.
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "HIPrimCostForAlone"
                    fieldValue = HI_PrimCost_For_Alone.GetPrintAmount

                Case "HIPrimCostForAloneCT"
                    fieldValue = CType(HI_PrimCost_For_Alone_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If
                Case "HIPrimCostForChildren"
                    fieldValue = HI_PrimCost_For_Children.GetPrintAmount

                Case "HIPrimCostForChildrenCT"
                    fieldValue = CType(HI_PrimCost_For_Children_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "HICompanyName"
                    fieldValue = HI_CompanyName

                Case "HIPoliceNumber"
                    fieldValue = HI_PoliceNumber

                'Dental Ins
                Case "DITotalMonthlyCost"
                    fieldValue = DI_TotalMonthlyCost.GetPrintAmount

                Case "DITotalMonthlyCostCT"
                    fieldValue = CType(DI_TotalMonthlyCost_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "DIPrimCostForAlone"
                    fieldValue = DI_PrimCost_For_Alone.GetPrintAmount

                Case "DIPrimCostForAloneCT"
                    fieldValue = CType(DI_PrimCost_For_Alone_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If
                Case "DIPrimCostForChildren"
                    fieldValue = DI_PrimCost_For_Children.GetPrintAmount

                Case "DIPrimCostForChildrenCT"
                    fieldValue = CType(DI_PrimCost_For_Children_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "DICompanyName"
                    fieldValue = DI_CompanyName

                Case "DIPoliceNumber"
                    fieldValue = DI_PoliceNumber

                ' Amount tags use GetPrintAmount, the amount object's printable form, rather than
                ' a raw number.
                Case "UEDrugAndMedicalSup"
                    fieldValue = UE_DrugAndMedicalSup.GetPrintAmount

                Case "UEDrugAndMedicalSupCT"
                    fieldValue = CType(UE_DrugAndMedicalSup_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "UEOtherSup"
                    fieldValue = UE_OtherSup.GetPrintAmount

                Case "UEOtherName"
                    fieldValue = UE_OtherName

                ' Unlike the amount tags, the subtotal is printed with Integer.ToString, so 75
                ' prints as "75" with no formatting.
                Case "UETOTAL"
                    fieldValue = UE_Total.ToString

                Case "CCCCost"
                    fieldValue = CCC_Cost.GetPrintAmount

                Case "CCCCOSTCT"
                    fieldValue = CType(CCC_Cost_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "CCCProviderNameAndAdd1"
                    fieldValue = CCC_Provider_NameAndAdd1

                Case "CCCProviderNameAndAdd2"
                    fieldValue = CCC_Provider_NameAndAdd2

                ' Returns "True" or "False" so that the form can tick the matching checkbox. If
                ' neither Yes nor No is set, both checkbox tags report "False".
                Case "chkEPPParticipateYes"
                    fieldValue = CStr(False)
                    If EPP_Participate.Yes Then
                        fieldValue = CStr(True)
                    Else
                        fieldValue = CStr(False)
                    End If

                ' Mirrors the Yes tag using the No value, so the two checkboxes are never both
                ' "True" unless both flags are set.
                Case "chkEPPParticipateNo"
                    fieldValue = CStr(False)
                    If EPP_Participate.No Then
                        fieldValue = CStr(True)
                    Else
                        fieldValue = CStr(False)
                    End If

                Case "COCSCurAmt"
                    fieldValue = COCS_Cur_Amt.GetPrintAmount

                Case "COCSCurAmtCT"
                    fieldValue = CType(COCS_Cur_Amt_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "COCSCashMedicalSupForChildAmt"
                    fieldValue = COCS_CashMedicalSupForChild_Amt.GetPrintAmount

                Case "COCSCashMedicalSupForChildAmtCT"
                    fieldValue = CType(COCS_CashMedicalSupForChild_Amt_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "COCSArrearsPaymentAmt"
                    fieldValue = COCS_Arrears_Payment_Amt.GetPrintAmount

                Case "COCSArrearsPaymentAmtCT"
                    fieldValue = CType(COCS_Arrears_Payment_Amt_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "COCSPaidLast12MonthPerMonAmt"
                    fieldValue = COCS_PaidLast12Month_PerMon_Amt.GetPrintAmount

                Case "COCSPaidLast12MonthPerMonAmtCT"
                    fieldValue = CType(COCS_PaidLast12Month_PerMon_Amt_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "AlimonyPaymentToPrevSpouse"
                    fieldValue = Alimony_PaymentToPrevSpouse.GetPrintAmount

                Case "AlimonyPaymentToPrevSpouseCT"
                    fieldValue = CType(Alimony_PaymentToPrevSpouse_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "EEForChild"
                    fieldValue = EE_ForChild.GetPrintAmount

                Case "EEForChildCT"
                    fieldValue = CType(EE_ForChild_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "EEForChildExplain"
                    fieldValue = EE_ForChild_Explain

                Case "EEForSelf"
                    fieldValue = EE_ForSelf.GetPrintAmount

                Case "EEForSelfCT"
                    fieldValue = CType(EE_ForSelf_CT, Common.CostTypeList).ToString
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If

                Case "EEForSelfExplain"
                    If fieldValue = Common.CostTypeList.NotSet.ToString Then
                        fieldValue = ""
                    End If
                    ' The explanation text is returned as stored.
                    fieldValue = EE_ForSelf_Explain
                ' Whitespace-only notes produce an empty label. Otherwise, notes of "  weekly  "
                ' print as the heading, a line break, and then "weekly".
                Case "Notes_Label"
                    If Notes IsNot Nothing AndAlso Notes.Trim.Length > 0 Then
                        fieldValue = ChildrenExpensNotesLblValue + vbCrLf + Notes.Trim
                    Else
                        fieldValue = ""
                    End If

            End Select

            ' Reaching this point with Nothing means the tag matched no case, or the chosen
            ' property itself held Nothing.
            If fieldValue Is Nothing Then
                Throw New Exception(FieldName + " Not a valid field tag.")
            End If

            ' Every value that reaches this return is non-Nothing, but it may be an empty string.
            Return fieldValue

        End Get

    End Property


End Class
