' Holds the support-order section of a case: deviation flags, obligor choices, arrears and
' past-support details, insurance and cost-sharing settings, and thirteen amount objects. It
' exposes this data in three ways: as properties, as named text fields through GetFieldData, and
' as XML through Save. Every setter that sees a real change marks the owning CaseManager dirty,
' and a few raise PropertyChanged unless the manager is loading data. Each obligor selection (1, 2
' or 3) is turned into a party number (1 or 2) by comparing it with the petitioner setting, and
' GetFieldData reads those party numbers to produce labels, names and check marks. Changes to the
' four current-payment amounts flow through OnMonthlyChanged into CalTotalOrderAssignment, which
' refreshes TotalOrderAssignment and then CurrArresIntPayment.
Imports System.Xml
Imports ElbeZa.SupportAZ.Common

Public Class SupportOrder
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Owning case. It supplies the dirty flag, the LoadingData flag, the petitioner and worksheet
    ''' settings, the attorney and spouse objects, and the XML writer used by Save.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Captured once in the constructor, so the names printed by GetFieldData come from the spouse
    ''' objects the manager held at that moment.
    ''' </summary>
    Private HusbandBO_ As BO.HusbandInfo
    Private WifeBO_ As BO.WifeInfo

    ''' <summary>
    ''' Master deviation flag; turning it off also clears IsSeparateAgreement and
    ''' IsOtherReasonForDeviation through their setters.
    ''' </summary>
    Private ISGuidelineDeviation_ As Boolean = False
    Private IsSeparateAgreement_ As Boolean = False
    Private IsOtherReasonForDeviation_ As Boolean = False
    Private OtherReasonDeviationExplain_ As String = ""

    ''' <summary>
    ''' Before- and after-deviation amounts; they are printed and saved, but CalTotalOrderAssignment
    ''' does not add them into the order total.
    ''' </summary>
    Private WithEvents Before_Deviation_Amt_ As BO.SupportAZCalcAmount
    Private WithEvents After_Deviation_Amt_ As BO.SupportAZCalcAmount

    ''' <summary>
    ''' Selection code 1, 2 or 3 from which GetObligorParty derives ObligorIs_. It also picks the
    ''' attorneys in GetObligorAttorney and GetObligeAttorney, where selection 1 yields no attorney.
    ''' </summary>
    Private Obligor_ As Integer = 1
    Private IsChildSupportObligor_ As Boolean = False

    ''' <summary>
    ''' Monthly child support amount; GetFieldData prints it for both the CurrentSupport and
    ''' MonthlyCSAmt tags.
    ''' </summary>
    Private WithEvents Monthly_CS_Amt_ As BO.SupportAZCalcAmount
    Private FirstCSPmtDueNotes_ As String = ""
    Private PresumptiveTrminationDTNotes_ As String = ""

    Private IsCSArrears_ As Boolean = False
    ''' <summary>
    ''' Arrears obligor selection, mapped to CSAObligorIs_ by GetCSAObligorParty with the same rule
    ''' as Obligor_.
    ''' </summary>
    Private CSAObligor_ As Integer = 1
    ''' <summary>
    ''' Arrears amounts are not declared WithEvents, so their changes trigger no recalculation here;
    ''' ArrearsIntAmt reads Total and Principal on demand instead.
    ''' </summary>
    Private Principal_Arres_Amt_ As BO.SupportAZCalcAmount
    Private Total_Arres_Amt_ As BO.SupportAZCalcAmount
    Private Monthly_Arres_Amt_ As BO.SupportAZCalcAmount
    Private Arrears_Period_From_ As String = ""
    Private Arrears_Period_To_ As String = ""
    Private Arrears_Findings_ As String = ""


    Private IsPastCareAndSupObligor_ As Boolean = False
    ''' <summary>
    ''' Past care and support obligor selection, mapped to PastCareAndSupObligorIs_ by
    ''' GetPastSupportObligorParty.
    ''' </summary>
    Private PastCareAndSupObligor_ As Integer = 1
    ''' <summary>
    ''' Past-support amounts; like the arrears amounts they are only printed and saved, with no
    ''' handlers attached.
    ''' </summary>
    Private Principal_PastCareAndSup_Amt_ As BO.SupportAZCalcAmount
    Private Total_PastCareAndSup_Amt_ As BO.SupportAZCalcAmount
    Private Monthly_PastCareAndSup_Amt_ As BO.SupportAZCalcAmount
    Private PastCareAndSup_Period_To_ As String = ""
    Private PastCareAndSup_Period_From_ As String = ""
    Private PastCareAndSup_Findings_ As String = ""

    ''' <summary>
    ''' Selections for the two insurance obligors, each mapped to its own derived party by
    ''' GetIns1_ObligorParty and GetIns2_ObligorParty.
    ''' </summary>
    Private Ins1_Obligor_ As Integer = 1
    Private Ins2_Obligor_ As Integer = 1

    ''' <summary>
    ''' Kept equal to the sum of the two arrears-interest amounts by CalTotalCurrArresIntPayment. It
    ''' is an Integer, unlike the Double fee and total.
    ''' </summary>
    Private CurrArresIntPayment_ As Integer = 0

    Private IsIns1_ As Boolean = False
    Private IsIns2_ As Boolean = False
    Private IsMedical1_ As Boolean = False
    Private IsMedical2_ As Boolean = False
    Private IsDental1_ As Boolean = False
    Private IsDental2_ As Boolean = False
    Private IsVision1_ As Boolean = False
    Private IsVision2_ As Boolean = False
    ''' <summary>
    ''' Petitioner and respondent shares. GetFieldData maps them onto the _F and _M tags according
    ''' to PetitionerIs, so the stored fields never need to move when the petitioner changes.
    ''' </summary>
    Private UninsShared_Pet_ As Double = 0
    Private UninsShared_Res_ As Double = 0
    Private TravelCostShared_Pet_ As Double = 0
    Private TravelCostShared_Res_ As Double = 0

    Private CourtAllTaxExempt_Note_ As String = ""

    ''' <summary>
    ''' Current-payment amounts; together with the two interest amounts below they are the only
    ''' objects wired to OnMonthlyChanged.
    ''' </summary>
    Private WithEvents CurrChildSupport_ As BO.SupportAZCalcAmount
    Private WithEvents CurrSpousalMain_ As BO.SupportAZCalcAmount

    Private WithEvents ChildSupportArresInt_ As BO.SupportAZCalcAmount
    Private WithEvents SpousalMainInt_ As BO.SupportAZCalcAmount

    ''' <summary>
    ''' Fixed fee that is always added into TotalOrderAssignment. It starts at 5, so when all four
    ''' current amounts read 0 the recalculated total is 5.
    ''' </summary>
    Private ClearinghouseHandFee_ As Double = 5
    ''' <summary>
    ''' Derived total. CalTotalOrderAssignment recomputes it, and Save does not write it.
    ''' </summary>
    Private TotalOrderAssignment_ As Double = 0

    Private Notes_ As String = ""

    ''' <summary>
    ''' Derived party numbers (1 or 2) for each selection above, filled by the Get...Party methods.
    ''' GetFieldData reads 1 as husband or father and 2 as wife or mother.
    ''' </summary>
    Private ObligorIs_ As Integer = 1
    Private CSAObligorIs_ As Integer = 1
    Private PastCareAndSupObligorIs_ As Integer = 1
    Private Ins1_ObligorIs_ As Integer = 1
    Private Ins2_ObligorIs_ As Integer = 1

    ''' <summary>
    ''' Creates all thirteen amount objects against the same manager before calling
    ''' UpdateAllObligors, because that call reads Manager_.GeneralInfoBO. The derived-party setters
    ''' can mark the manager dirty during construction when a derived party differs from its default
    ''' of 1.
    ''' </summary>
    Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Before_Deviation_Amt_ = New BO.SupportAZCalcAmount(Manager_)
        After_Deviation_Amt_ = New BO.SupportAZCalcAmount(Manager_)
        Monthly_CS_Amt_ = New BO.SupportAZCalcAmount(Manager_)
        Principal_Arres_Amt_ = New BO.SupportAZCalcAmount(Manager_)
        Total_Arres_Amt_ = New BO.SupportAZCalcAmount(Manager_)
        Monthly_Arres_Amt_ = New BO.SupportAZCalcAmount(Manager_)
        Principal_PastCareAndSup_Amt_ = New BO.SupportAZCalcAmount(Manager_)
        Total_PastCareAndSup_Amt_ = New BO.SupportAZCalcAmount(Manager_)
        Monthly_PastCareAndSup_Amt_ = New BO.SupportAZCalcAmount(Manager_)

        ' Assigning these WithEvents fields attaches OnMonthlyChanged to the new objects;
        ' replacing one later moves its handler to the replacement.
        CurrChildSupport_ = New BO.SupportAZCalcAmount(Manager_)
        CurrSpousalMain_ = New BO.SupportAZCalcAmount(Manager_)
        ChildSupportArresInt_ = New BO.SupportAZCalcAmount(Manager_)
        SpousalMainInt_ = New BO.SupportAZCalcAmount(Manager_)

        HusbandBO_ = Manager_.HusbandInfoBO
        WifeBO_ = Manager_.WifeInfoBO

        UpdateAllObligors()
    End Sub

    ''' <summary>
    ''' Write-only pass-through, so each setter's change is recorded on the manager rather than in
    ''' this object.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Callers pass the property name as a literal string, so renaming a property needs the
    ''' matching string changed too.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

    Public Property ISGuidelineDeviation() As Boolean
        Get
            Return ISGuidelineDeviation_
        End Get
        Set(ByVal Value As Boolean)
            ' Only a real change marks dirty. When the flag goes false, the two dependent flags
            ' are cleared through their setters, which also mark dirty and may raise
            ' PropertyChanged for IsSeparateAgreement.
            If ISGuidelineDeviation_ <> Value Then
                MarkDirty = True
                ISGuidelineDeviation_ = Value

                If ISGuidelineDeviation_ = False Then
                    IsSeparateAgreement = False
                    IsOtherReasonForDeviation = False
                End If
            End If
        End Set
    End Property

    Public Property IsSeparateAgreement() As Boolean
        Get
            Return IsSeparateAgreement_
        End Get
        Set(ByVal Value As Boolean)
            If IsSeparateAgreement_ <> Value Then
                MarkDirty = True
                IsSeparateAgreement_ = Value

                ' Notification is suppressed while the manager loads data, so listeners are not
                ' triggered by values restored from file.
                If Manager_.LoadingData = False Then
                    NotifyPropertyChanged("IsSeparateAgreement")
                End If
            End If
        End Set
    End Property

    Public Property IsOtherReasonForDeviation() As Boolean
        Get
            Return IsOtherReasonForDeviation_
        End Get
        Set(ByVal Value As Boolean)
            If IsOtherReasonForDeviation_ <> Value Then
                MarkDirty = True
                IsOtherReasonForDeviation_ = Value
            End If
        End Set
    End Property

    Public Property OtherReasonDeviationExplain() As String
        Get
            Return OtherReasonDeviationExplain_
        End Get
        Set(ByVal Value As String)
            If OtherReasonDeviationExplain_ <> Value Then
                MarkDirty = True
                OtherReasonDeviationExplain_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Amount objects are exposed by reference with no setters, so callers change amounts through
    ''' the objects themselves and the handlers here stay attached.
    ''' </summary>
    Public ReadOnly Property Before_Deviation_Amt() As BO.SupportAZCalcAmount
        Get
            Return Before_Deviation_Amt_
        End Get
    End Property
    Public ReadOnly Property After_Deviation_Amt() As BO.SupportAZCalcAmount
        Get
            Return After_Deviation_Amt_
        End Get
    End Property

    Public ReadOnly Property Monthly_CS_Amt() As BO.SupportAZCalcAmount
        Get
            Return Monthly_CS_Amt_
        End Get
    End Property

    Public ReadOnly Property Principal_Arres_Amt() As BO.SupportAZCalcAmount
        Get
            Return Principal_Arres_Amt_
        End Get
    End Property
    Public ReadOnly Property Total_Arres_Amt() As BO.SupportAZCalcAmount
        Get
            Return Total_Arres_Amt_
        End Get
    End Property
    Public ReadOnly Property Monthly_Arres_Amt() As BO.SupportAZCalcAmount
        Get
            Return Monthly_Arres_Amt_
        End Get
    End Property
    Public ReadOnly Property Principal_PastCareAndSup_Amt() As BO.SupportAZCalcAmount
        Get
            Return Principal_PastCareAndSup_Amt_
        End Get
    End Property
    Public ReadOnly Property Total_PastCareAndSup_Amt() As BO.SupportAZCalcAmount
        Get
            Return Total_PastCareAndSup_Amt_
        End Get
    End Property
    Public ReadOnly Property Monthly_PastCareAndSup_Amt() As BO.SupportAZCalcAmount
        Get
            Return Monthly_PastCareAndSup_Amt_
        End Get
    End Property
    Public ReadOnly Property CurrChildSupport() As BO.SupportAZCalcAmount
        Get
            Return CurrChildSupport_
        End Get
    End Property
    Public ReadOnly Property CurrSpousalMain() As BO.SupportAZCalcAmount
        Get
            Return CurrSpousalMain_
        End Get
    End Property

    Public ReadOnly Property ChildSupportArresInt() As BO.SupportAZCalcAmount
        Get
            Return ChildSupportArresInt_
        End Get
    End Property
    Public ReadOnly Property SpousalMainInt() As BO.SupportAZCalcAmount
        Get
            Return SpousalMainInt_
        End Get
    End Property

    Public Property CurrArresIntPayment() As Integer
        Get
            Return CurrArresIntPayment_
        End Get
        Set(ByVal Value As Integer)
            ' Any value assigned here is replaced by the sum of the two interest amounts. The
            ' setter stores the value, CalTotalCurrArresIntPayment assigns the sum back, and that
            ' nested set stops because the second recalculation finds no change. Example:
            ' assigning 10 when the amounts are 40 and 25 ends at 65.
            If CurrArresIntPayment_ <> Value Then
                MarkDirty = True
                CurrArresIntPayment_ = Value
                CalTotalCurrArresIntPayment()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Interest part of the arrears, found as total minus principal. A total of 1200 with a
    ''' principal of 1000 returns 200; it is computed on each read and never stored.
    ''' </summary>
    Public ReadOnly Property ArrearsIntAmt() As Integer
        Get
            Return (Total_Arres_Amt.GetAmount - Principal_Arres_Amt.GetAmount)
        End Get
    End Property

    Public Property ClearinghouseHandFee() As Double
        Get
            Return ClearinghouseHandFee_
        End Get
        Set(ByVal Value As Double)
            ' A new fee feeds straight into the total through CalTotalOrderAssignment, even while
            ' loading, because this path checks no LoadingData flag.
            If ClearinghouseHandFee_ <> Value Then
                MarkDirty = True
                ClearinghouseHandFee_ = Value
                CalTotalOrderAssignment()
            End If
        End Set
    End Property

    Public Property Obligor() As Integer
        Get
            Return Obligor_
        End Get
        Set(ByVal Value As Integer)
            ' The field is stored before GetObligorParty runs, because that method reads the new
            ' selection through the Obligor getter.
            If Obligor_ <> Value Then
                MarkDirty = True
                Obligor_ = Value
                GetObligorParty()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter is public, but the Get...Party methods overwrite this value whenever the
    ''' selection changes or UpdateAllObligors runs.
    ''' </summary>
    Public Property ObligorIs() As Integer
        Get
            Return ObligorIs_
        End Get
        Set(ByVal Value As Integer)
            If ObligorIs_ <> Value Then
                MarkDirty = True
                ObligorIs_ = Value
            End If
        End Set
    End Property

    Public Property CSAObligorIs() As Integer
        Get
            Return CSAObligorIs_
        End Get
        Set(ByVal Value As Integer)
            If CSAObligorIs_ <> Value Then
                MarkDirty = True
                CSAObligorIs_ = Value
            End If
        End Set
    End Property

    Public Property PastCareAndSupObligorIs() As Integer
        Get
            Return PastCareAndSupObligorIs_
        End Get
        Set(ByVal Value As Integer)
            If PastCareAndSupObligorIs_ <> Value Then
                MarkDirty = True
                PastCareAndSupObligorIs_ = Value
            End If
        End Set
    End Property

    Public Property IsChildSupportObligor() As Boolean
        Get
            Return IsChildSupportObligor_
        End Get
        Set(ByVal Value As Boolean)
            If IsChildSupportObligor_ <> Value Then
                MarkDirty = True
                IsChildSupportObligor_ = Value
            End If
        End Set
    End Property

    Public Property Ins1_ObligorIs() As Integer
        Get
            Return Ins1_ObligorIs_
        End Get
        Set(ByVal Value As Integer)
            If Ins1_ObligorIs_ <> Value Then
                MarkDirty = True
                Ins1_ObligorIs_ = Value
            End If
        End Set
    End Property
    Public Property Ins2_ObligorIs() As Integer
        Get
            Return Ins2_ObligorIs_
        End Get
        Set(ByVal Value As Integer)
            If Ins2_ObligorIs_ <> Value Then
                MarkDirty = True
                Ins2_ObligorIs_ = Value
            End If
        End Set
    End Property

    Public Property FirstCSPmtDueNotes() As String
        Get
            Return FirstCSPmtDueNotes_
        End Get
        Set(ByVal Value As String)
            If FirstCSPmtDueNotes_ <> Value Then
                MarkDirty = True
                FirstCSPmtDueNotes_ = Value
            End If
        End Set
    End Property

    Public Property PresumptiveTrminationDTNotes() As String
        Get
            Return PresumptiveTrminationDTNotes_
        End Get
        Set(ByVal Value As String)
            If PresumptiveTrminationDTNotes_ <> Value Then
                MarkDirty = True
                PresumptiveTrminationDTNotes_ = Value
            End If
        End Set
    End Property

    Public Property IsCSArrears() As Boolean
        Get
            Return IsCSArrears_
        End Get
        Set(ByVal Value As Boolean)
            If IsCSArrears_ <> Value Then
                MarkDirty = True
                IsCSArrears_ = Value
            End If
        End Set
    End Property

    Public Property CSAObligor() As Integer
        Get
            Return CSAObligor_
        End Get
        Set(ByVal Value As Integer)
            ' Compares through the getter, which returns the same field, then re-derives
            ' CSAObligorIs from the new selection.
            If CSAObligor <> Value Then
                MarkDirty = True
                CSAObligor_ = Value
                GetCSAObligorParty()
            End If
        End Set
    End Property
    Public Property Arrears_Period_From() As String
        Get
            Return Arrears_Period_From_
        End Get
        Set(ByVal Value As String)
            If Arrears_Period_From_ <> Value Then
                MarkDirty = True
                Arrears_Period_From_ = Value
            End If
        End Set
    End Property
    Public Property Arrears_Period_To() As String
        Get
            Return Arrears_Period_To_
        End Get
        Set(ByVal Value As String)
            If Arrears_Period_To_ <> Value Then
                MarkDirty = True
                Arrears_Period_To_ = Value
            End If
        End Set
    End Property
    Public Property Arrears_Findings() As String
        Get
            Return Arrears_Findings_
        End Get
        Set(ByVal Value As String)
            If Arrears_Findings_ <> Value Then
                MarkDirty = True
                Arrears_Findings_ = Value
            End If
        End Set
    End Property

    Public Property IsPastCareAndSupObligor() As Boolean
        Get
            Return IsPastCareAndSupObligor_
        End Get
        Set(ByVal Value As Boolean)
            If IsPastCareAndSupObligor_ <> Value Then
                MarkDirty = True
                IsPastCareAndSupObligor_ = Value
            End If
        End Set
    End Property
    Public Property PastCareAndSupObligor() As Integer
        Get
            Return PastCareAndSupObligor_
        End Get
        Set(ByVal Value As Integer)
            If PastCareAndSupObligor_ <> Value Then
                MarkDirty = True
                PastCareAndSupObligor_ = Value
                ' Re-derives PastCareAndSupObligorIs immediately, so the printed names and labels
                ' follow the new selection.
                GetPastSupportObligorParty()
            End If
        End Set
    End Property
    Public Property PastCareAndSup_Period_From() As String
        Get
            Return PastCareAndSup_Period_From_
        End Get
        Set(ByVal Value As String)
            If PastCareAndSup_Period_From_ <> Value Then
                MarkDirty = True
                PastCareAndSup_Period_From_ = Value
            End If
        End Set
    End Property
    Public Property PastCareAndSup_Period_To() As String
        Get
            Return PastCareAndSup_Period_To_
        End Get
        Set(ByVal Value As String)
            If PastCareAndSup_Period_To_ <> Value Then
                MarkDirty = True
                PastCareAndSup_Period_To_ = Value
            End If
        End Set
    End Property
    Public Property PastCareAndSup_Findings() As String
        Get
            Return PastCareAndSup_Findings_
        End Get
        Set(ByVal Value As String)
            If PastCareAndSup_Findings_ <> Value Then
                MarkDirty = True
                PastCareAndSup_Findings_ = Value
            End If
        End Set
    End Property


    Public Property Ins1_Obligor() As Integer
        Get
            Return Ins1_Obligor_
        End Get
        Set(ByVal Value As Integer)
            If Ins1_Obligor_ <> Value Then
                MarkDirty = True
                Ins1_Obligor_ = Value
                ' Each insurance selection re-derives only its own party number.
                GetIns1_ObligorParty()
            End If
        End Set
    End Property
    Public Property Ins2_Obligor() As Integer
        Get
            Return Ins2_Obligor_
        End Get
        Set(ByVal Value As Integer)
            If Ins2_Obligor_ <> Value Then
                MarkDirty = True
                Ins2_Obligor_ = Value
                GetIns2_ObligorParty()
            End If
        End Set
    End Property
    Public Property IsIns1() As Boolean
        Get
            Return IsIns1_
        End Get
        Set(ByVal Value As Boolean)
            If IsIns1_ <> Value Then
                MarkDirty = True
                IsIns1_ = Value
            End If
        End Set
    End Property
    Public Property IsIns2() As Boolean
        Get
            Return IsIns2_
        End Get
        Set(ByVal Value As Boolean)
            If IsIns2_ <> Value Then
                MarkDirty = True
                IsIns2_ = Value
            End If
        End Set
    End Property
    Public Property IsMedical1() As Boolean
        Get
            Return IsMedical1_
        End Get
        Set(ByVal Value As Boolean)
            If IsMedical1_ <> Value Then
                MarkDirty = True
                IsMedical1_ = Value
            End If
        End Set
    End Property
    Public Property IsMedical2() As Boolean
        Get
            Return IsMedical2_
        End Get
        Set(ByVal Value As Boolean)
            If IsMedical2_ <> Value Then
                MarkDirty = True
                IsMedical2_ = Value
            End If
        End Set
    End Property
    Public Property IsDental1() As Boolean
        Get
            Return IsDental1_
        End Get
        Set(ByVal Value As Boolean)
            If IsDental1_ <> Value Then
                MarkDirty = True
                IsDental1_ = Value
            End If
        End Set
    End Property
    Public Property IsDental2() As Boolean
        Get
            Return IsDental2_
        End Get
        Set(ByVal Value As Boolean)
            If IsDental2_ <> Value Then
                MarkDirty = True
                IsDental2_ = Value
            End If
        End Set
    End Property
    Public Property IsVision1() As Boolean
        Get
            Return IsVision1_
        End Get
        Set(ByVal Value As Boolean)
            If IsVision1_ <> Value Then
                MarkDirty = True
                IsVision1_ = Value
            End If
        End Set
    End Property
    Public Property IsVision2() As Boolean
        Get
            Return IsVision2_
        End Get
        Set(ByVal Value As Boolean)
            If IsVision2_ <> Value Then
                MarkDirty = True
                IsVision2_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' The cost-share values are stored per side (petitioner and respondent); the father/mother
    ''' view is produced only at output time in GetFieldData.
    ''' </summary>
    Public Property UninsShared_Pet() As Double
        Get
            Return UninsShared_Pet_
        End Get
        Set(ByVal Value As Double)
            If UninsShared_Pet_ <> Value Then
                MarkDirty = True
                UninsShared_Pet_ = Value
            End If
        End Set
    End Property
    Public Property UninsShared_Res() As Double
        Get
            Return UninsShared_Res_
        End Get
        Set(ByVal Value As Double)
            If UninsShared_Res_ <> Value Then
                UninsShared_Res_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property TravelCostShared_Pet() As Double
        Get
            Return TravelCostShared_Pet_
        End Get
        Set(ByVal Value As Double)
            If TravelCostShared_Pet_ <> Value Then
                TravelCostShared_Pet_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property TravelCostShared_Res() As Double
        Get
            Return TravelCostShared_Res_
        End Get
        Set(ByVal Value As Double)
            If TravelCostShared_Res_ <> Value Then
                TravelCostShared_Res_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property CourtAllTaxExempt_Note() As String
        Get
            Return CourtAllTaxExempt_Note_
        End Get
        Set(ByVal Value As String)
            If CourtAllTaxExempt_Note_ <> Value Then
                MarkDirty = True
                CourtAllTaxExempt_Note_ = Value
            End If
        End Set
    End Property

    Public Property TotalOrderAssignment() As Double
        Get
            Return TotalOrderAssignment_
        End Get
        Set(ByVal Value As Double)
            ' Raised only outside loading. CalTotalOrderAssignment reaches this setter, so a
            ' changed total coming from the amount objects notifies listeners.
            If TotalOrderAssignment_ <> Value Then
                MarkDirty = True
                TotalOrderAssignment_ = Value
                If Manager_.LoadingData = False Then
                    NotifyPropertyChanged("TotalOrderAssignment")
                End If
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Runs for amount or TBD changes on the four current-payment objects. It is skipped while
    ''' loading, so restoring saved amounts does not rewrite the totals; they refresh on the next
    ''' change or an explicit CalTotalOrderAssignment call.
    ''' </summary>
    Private Sub OnMonthlyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CurrChildSupport_.AmountChanged, CurrSpousalMain_.AmountChanged, ChildSupportArresInt_.AmountChanged, SpousalMainInt_.AmountChanged, _
                                                                                              CurrChildSupport_.TBDChanged, CurrSpousalMain_.TBDChanged, ChildSupportArresInt_.TBDChanged, SpousalMainInt_.TBDChanged
        If Manager_.LoadingData = False Then
            CalTotalOrderAssignment()
        End If
    End Sub

    ''' <summary>
    ''' Sums the four amounts and the fee, for example 400 + 150 + 30 + 20 + 5 = 605. It assigns the
    ''' result through the property so that dirty marking and notification apply, then refreshes the
    ''' interest payment from the same two interest amounts.
    ''' </summary>
    Public Sub CalTotalOrderAssignment()
        TotalOrderAssignment = CurrChildSupport_.GetAmount + CurrSpousalMain_.GetAmount + _
                               ChildSupportArresInt_.GetAmount + SpousalMainInt_.GetAmount + _
                               ClearinghouseHandFee
        CalTotalCurrArresIntPayment()
    End Sub
    ''' <summary>
    ''' Adds the child-support and spousal-maintenance interest amounts and stores the sum through
    ''' the property. The result is an Integer, so Visual Basic converts the sum when assigning it.
    ''' </summary>
    Public Sub CalTotalCurrArresIntPayment()
        CurrArresIntPayment = ChildSupportArresInt_.GetAmount + SpousalMainInt_.GetAmount
    End Sub
    ''' <summary>
    ''' Re-derives all five party numbers from their selections and the current PetitionerIs. The
    ''' derived values do not watch PetitionerIs themselves, so they change only when this runs or
    ''' when a selection setter changes.
    ''' </summary>
    Public Sub UpdateAllObligors()
        GetObligorParty()
        GetCSAObligorParty()
        GetPastSupportObligorParty()
        GetIns1_ObligorParty()
        GetIns2_ObligorParty()
    End Sub
    ''' <summary>
    ''' Maps selection to party. Selection 1 or 3 gives 1 when PetitionerIs is 2 and 2 otherwise;
    ''' selection 2 gives 2 when PetitionerIs is 2 and 1 otherwise. Example: selection 2 with
    ''' PetitionerIs 1 gives ObligorIs 1. Any other selection leaves ObligorIs unchanged. The
    ''' assignment goes through the setter, so a change marks dirty.
    ''' </summary>
    Private Sub GetObligorParty()
        Select Case Obligor
            Case 1
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    ObligorIs = 1
                Else
                    ObligorIs = 2
                End If
            Case 2
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    ObligorIs = 2
                Else
                    ObligorIs = 1
                End If
            Case 3
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    ObligorIs = 1
                Else
                    ObligorIs = 2
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as GetObligorParty, applied to the arrears selection.
    ''' </summary>
    Private Sub GetCSAObligorParty()
        Select Case CSAObligor
            Case 1
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    CSAObligorIs = 1
                Else
                    CSAObligorIs = 2
                End If
            Case 2
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    CSAObligorIs = 2
                Else
                    CSAObligorIs = 1
                End If
            Case 3
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    CSAObligorIs = 1
                Else
                    CSAObligorIs = 2
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as GetObligorParty, applied to the past care and support selection.
    ''' </summary>
    Private Sub GetPastSupportObligorParty()
        Select Case PastCareAndSupObligor
            Case 1
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    PastCareAndSupObligorIs = 1
                Else
                    PastCareAndSupObligorIs = 2
                End If
            Case 2
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    PastCareAndSupObligorIs = 2
                Else
                    PastCareAndSupObligorIs = 1
                End If
            Case 3
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    PastCareAndSupObligorIs = 1
                Else
                    PastCareAndSupObligorIs = 2
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as GetObligorParty, applied to the first insurance selection.
    ''' </summary>
    Private Sub GetIns1_ObligorParty()
        Select Case Ins1_Obligor
            Case 1
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    Ins1_ObligorIs = 1
                Else
                    Ins1_ObligorIs = 2
                End If
            Case 2
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    Ins1_ObligorIs = 2
                Else
                    Ins1_ObligorIs = 1
                End If
            Case 3
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    Ins1_ObligorIs = 1
                Else
                    Ins1_ObligorIs = 2
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as GetObligorParty, applied to the second insurance selection.
    ''' </summary>
    Private Sub GetIns2_ObligorParty()
        Select Case Ins2_Obligor
            Case 1
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    Ins2_ObligorIs = 1
                Else
                    Ins2_ObligorIs = 2
                End If
            Case 2
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    Ins2_ObligorIs = 2
                Else
                    Ins2_ObligorIs = 1
                End If
            Case 3
                If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                    Ins2_ObligorIs = 1
                Else
                    Ins2_ObligorIs = 2
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Selection 2 returns the manager's AttorneyInfoBO and selection 3 its OtherAttorneyBO.
    ''' Selection 1 or any other value returns Nothing, which GetFieldData turns into an empty
    ''' string.
    ''' </summary>
    Private ReadOnly Property GetObligorAttorney() As BO.AttorneyInfo
        Get
            Dim ai As BO.AttorneyInfo = Nothing
            If Obligor = 2 Then
                ai = Manager_.AttorneyInfoBO
            ElseIf Obligor = 3 Then
                ai = Manager_.OtherAttorneyBO
            End If
            Return ai
        End Get
    End Property

    ''' <summary>
    ''' Mirror of GetObligorAttorney with the two attorney objects swapped, so obligor and obligee
    ''' never share an attorney object.
    ''' </summary>
    Private ReadOnly Property GetObligeAttorney() As BO.AttorneyInfo
        Get
            Dim ai As BO.AttorneyInfo = Nothing
            If Obligor = 2 Then
                ai = Manager_.OtherAttorneyBO
            ElseIf Obligor = 3 Then
                ai = Manager_.AttorneyInfoBO
            End If
            Return ai
        End Get
    End Property

    ''' <summary>
    ''' Default indexer that fills output tags by returning text for a tag name. Boolean results are
    ''' converted by Visual Basic to "True" or "False", and numbers to their string form. Attorney
    ''' tags delegate to the chosen attorney object; every other tag is matched on FieldName alone.
    ''' Any tag that leaves the result Nothing, including an unknown tag, raises an exception that
    ''' names it.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim ret_ As String = Nothing
            Dim ai As BO.AttorneyInfo
            Select Case SubObjName1
                Case "OBGRAtt"
                    ' Set to an empty string rather than Nothing, so a missing attorney yields
                    ' blank text instead of tripping the final check.
                    ret_ = ""
                    ai = GetObligorAttorney()
                    If ai IsNot Nothing Then
                        ret_ = ai.GetFieldData("", FieldName)
                    End If
                Case "OBGEAtt"
                    ret_ = ""
                    ai = GetObligeAttorney()
                    If ai IsNot Nothing Then
                        ret_ = ai.GetFieldData(SubObjName1, FieldName)
                    End If

                Case Else
                    Select Case FieldName
                        ' Party 1 prints as Husband and party 2 as Wife; any other value gives an
                        ' empty string. OBGE_HorW gives the opposite spouse.
                        Case "OBGR_HorW"
                            ret_ = ""
                            If ObligorIs = 2 Then
                                ret_ = "Wife"
                            ElseIf ObligorIs = 1 Then
                                ret_ = "Husband"
                            End If
                        Case "OBGE_HorW"
                            ret_ = ""
                            If ObligorIs = 2 Then
                                ret_ = "Husband"
                            ElseIf ObligorIs = 1 Then
                                ret_ = "Wife"
                            End If
                        ' Check-mark tags return a Boolean that Visual Basic stores as the text
                        ' "True" or "False".
                        Case "chkOBGR_H"
                            If ObligorIs = 1 Then
                                ret_ = True
                            Else
                                ret_ = False
                            End If
                        Case "chkOBGE_H"
                            If ObligorIs = 2 Then
                                ret_ = True
                            Else
                                ret_ = False
                            End If
                        ' Checked when the obligor's party equals PetitionerIs, for example
                        ' ObligorIs 2 with PetitionerIs 2.
                        Case "chkOBGR_P"
                            If ObligorIs = 1 And Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                ret_ = True
                            ElseIf ObligorIs = 2 And Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                ret_ = True
                            Else
                                ret_ = False
                            End If

                        Case "chkOBGE_P"
                            ' Checked when the two differ, the reverse of chkOBGR_P; for example
                            ' ObligorIs 1 with PetitionerIs 2.
                            If ObligorIs = 1 And Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                ret_ = True
                            ElseIf ObligorIs = 2 And Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                ret_ = True
                            Else
                                ret_ = False
                            End If

                        ' Gives Custodial when ObligorIs and CustodialParentIs differ (for example
                        ' ObligorIs 1 with CustodialParentIs 2) and Noncustodial when they match.
                        ' If ObligorIs is neither 1 nor 2, ret_ stays Nothing and the final check
                        ' throws.
                        Case "C_HorW"
                            If ObligorIs = 2 Then
                                If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = 1 Then
                                    ret_ = "Custodial"
                                Else
                                    ret_ = "Noncustodial"
                                End If
                            End If
                            If ObligorIs = 1 Then
                                If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = 2 Then
                                    ret_ = "Custodial"
                                Else
                                    ret_ = "Noncustodial"
                                End If
                            End If
                        ' Exact reverse of C_HorW for the same inputs.
                        Case "NC_HorW"
                            If ObligorIs = 2 Then
                                If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = 1 Then
                                    ret_ = "Noncustodial"
                                Else
                                    ret_ = "Custodial"
                                End If
                            End If
                            If ObligorIs = 1 Then
                                If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = 2 Then
                                    ret_ = "Noncustodial"
                                Else
                                    ret_ = "Custodial"
                                End If
                            End If

                        ' Always unchecked under equal parenting. Otherwise checked only when the
                        ' obligor's party differs from CustodialParentIs; a party outside 1 and 2
                        ' gives unchecked.
                        Case "chkOBGR_C"
                            If Manager_.DefaultWorkSheet.BasicInfo.ISEqualParenting = True Then
                                ret_ = False
                            Else
                                Select Case ObligorIs
                                    Case 1
                                        If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = 2 Then
                                            ret_ = True
                                        Else
                                            ret_ = False
                                        End If
                                    Case 2
                                        If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = 1 Then
                                            ret_ = True
                                        Else
                                            ret_ = False
                                        End If
                                    Case Else
                                        ret_ = False
                                End Select
                            End If
                        ' Always unchecked under equal parenting. Otherwise checked only when the
                        ' obligor's party equals CustodialParentIs.
                        Case "chkOBGE_C"
                            If Manager_.DefaultWorkSheet.BasicInfo.ISEqualParenting = True Then
                                ret_ = False
                            Else
                                Select Case ObligorIs
                                    Case 2
                                        If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = 2 Then
                                            ret_ = True
                                        Else
                                            ret_ = False
                                        End If
                                    Case 1
                                        If Manager_.DefaultWorkSheet.BasicInfo.CustodialParentIs = 1 Then
                                            ret_ = True
                                        Else
                                            ret_ = False
                                        End If
                                    Case Else
                                        ret_ = False
                                End Select

                            End If
                        ' Amount tags use GetPrintAmount, so formatting, including any TBD
                        ' display, comes from the amount object.
                        Case "CurrentSupport"
                            ret_ = Monthly_CS_Amt.GetPrintAmount
                        Case "BeforeDeviationAmt"
                            ret_ = Before_Deviation_Amt.GetPrintAmount
                        Case "AfterDeviationAmt"
                            ret_ = After_Deviation_Amt.GetPrintAmount
                        Case "IsSeparateAgreement"
                            If IsSeparateAgreement Then
                                ret_ = True
                            Else
                                ret_ = False
                            End If


                        Case "IsOtherReasonForDeviation"
                            If IsOtherReasonForDeviation Then
                                ret_ = True
                            Else
                                ret_ = False
                            End If


                        Case "OtherReasonDeviationExplain"
                            ret_ = OtherReasonDeviationExplain

                        Case "TotalArresAmt"
                            ret_ = Total_Arres_Amt.GetPrintAmount
                        Case "TotalPastCareAndSupAmt"
                            ret_ = Total_PastCareAndSup_Amt.GetPrintAmount
                        Case "ArrearsPeriodFrom"
                            ret_ = Arrears_Period_From
                        Case "ArrearsPeriodTo"
                            ret_ = Arrears_Period_To
                        Case "PastCareAndSupPeriodFrom"
                            ret_ = PastCareAndSup_Period_From
                        Case "PastCareAndSupPeriodTo"
                            ret_ = PastCareAndSup_Period_To


                        Case "MonthlyCSAmt"
                            ret_ = Monthly_CS_Amt.GetPrintAmount
                        Case "MonthlyPastCareAndSupAmt"
                            ret_ = Monthly_PastCareAndSup_Amt.GetPrintAmount
                        Case "FirstCSPmtDueNotes"
                            ret_ = FirstCSPmtDueNotes
                        Case "PresumptiveTrminationDTNotes"
                            ret_ = PresumptiveTrminationDTNotes

                        ' Arrears tags use the derived party: 1 is the husband, the father and the
                        ' _F check, while 2 is the wife, the mother and the _M check.
                        Case "IsCSAObligor_F"
                            If CSAObligorIs = 1 Then
                                ret_ = True
                            Else
                                ret_ = False
                            End If
                        Case "IsCSAObligor_M"
                            If CSAObligorIs = 2 Then
                                ret_ = True
                            Else
                                ret_ = False
                            End If
                        Case "PrincipalArresAmt"
                            ret_ = Principal_Arres_Amt.GetPrintAmount
                        ' Names come from the spouse objects captured at construction. The obligee
                        ' tag gives the other spouse's name, and a party other than 1 or 2 gives
                        ' an empty string.
                        Case "CSAObligorName"
                            If CSAObligorIs = 1 Then
                                ret_ = Common.GetFullName(HusbandBO_.Name1, HusbandBO_.MiddleInitial, HusbandBO_.Name2)
                            ElseIf CSAObligorIs = 2 Then
                                ret_ = Common.GetFullName(WifeBO_.Name1, WifeBO_.MiddleInitial, WifeBO_.Name2)
                            Else
                                ret_ = ""
                            End If
                        Case "CSAObligeeName"
                            If CSAObligorIs = 2 Then
                                ret_ = Common.GetFullName(HusbandBO_.Name1, HusbandBO_.MiddleInitial, HusbandBO_.Name2)
                            ElseIf CSAObligorIs = 1 Then
                                ret_ = Common.GetFullName(WifeBO_.Name1, WifeBO_.MiddleInitial, WifeBO_.Name2)
                            Else
                                ret_ = ""
                            End If
                        Case "CSAObligor_H_W"
                            If CSAObligorIs = 2 Then
                                ret_ = "Mother"
                            ElseIf CSAObligorIs = 1 Then
                                ret_ = "Father"
                            Else
                                ret_ = ""
                            End If
                        Case "CSAObligee_H_W"
                            If CSAObligorIs = 2 Then
                                ret_ = "Father"
                            ElseIf CSAObligorIs = 1 Then
                                ret_ = "Mother"
                            Else
                                ret_ = ""
                            End If
                        ' Past-support tags follow the same party rules as the arrears tags, but
                        ' read PastCareAndSupObligorIs.
                        Case "IsPastSupportObligor_F"
                            If PastCareAndSupObligorIs = 1 Then
                                ret_ = True
                            Else
                                ret_ = False
                            End If
                        Case "IsPastSupportObligor_M"
                            If PastCareAndSupObligorIs = 2 Then
                                ret_ = True
                            Else
                                ret_ = False
                            End If
                        Case "PrincipalPastCareAndSupAmt"
                            ret_ = Principal_PastCareAndSup_Amt.GetPrintAmount

                        Case "PastSupportObligorName"
                            If PastCareAndSupObligorIs = 1 Then
                                ret_ = Common.GetFullName(HusbandBO_.Name1, HusbandBO_.MiddleInitial, HusbandBO_.Name2)
                            ElseIf PastCareAndSupObligorIs = 2 Then
                                ret_ = Common.GetFullName(WifeBO_.Name1, WifeBO_.MiddleInitial, WifeBO_.Name2)
                            Else
                                ret_ = ""
                            End If
                        Case "PastSupportObligeeName"
                            If PastCareAndSupObligorIs = 2 Then
                                ret_ = Common.GetFullName(HusbandBO_.Name1, HusbandBO_.MiddleInitial, HusbandBO_.Name2)
                            ElseIf PastCareAndSupObligorIs = 1 Then
                                ret_ = Common.GetFullName(WifeBO_.Name1, WifeBO_.MiddleInitial, WifeBO_.Name2)
                            Else
                                ret_ = ""
                            End If
                        Case "PastSupportObligor_H_W"
                            If PastCareAndSupObligorIs = 2 Then
                                ret_ = "Mother"
                            ElseIf PastCareAndSupObligorIs = 1 Then
                                ret_ = "Father"
                            Else
                                ret_ = ""
                            End If
                        Case "PastSupportObligee_H_W"
                            If PastCareAndSupObligorIs = 2 Then
                                ret_ = "Father"
                            ElseIf PastCareAndSupObligorIs = 1 Then
                                ret_ = "Mother"
                            Else
                                ret_ = ""
                            End If
                        Case "Ins1Obligor_F"
                            If Ins1_ObligorIs = 1 Then
                                ret_ = True
                            Else
                                ret_ = False
                            End If
                        Case "Ins1Obligor_M"
                            If Ins1_ObligorIs = 2 Then
                                ret_ = True
                            Else
                                ret_ = False
                            End If

                        ' The _F tag shows the petitioner's share when PetitionerIs is 1 and the
                        ' respondent's share when it is 2; _M does the opposite, and any other
                        ' PetitionerIs gives an empty string. Example: PetitionerIs 2 with a
                        ' petitioner share of 60 and a respondent share of 40 gives _F 40 and _M
                        ' 60.
                        Case "UninsShared_F"
                            If Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                ret_ = UninsShared_Pet
                            ElseIf Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                ret_ = UninsShared_Res
                            Else
                                ret_ = ""
                            End If
                        Case "UninsShared_M"
                            If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                ret_ = UninsShared_Pet
                            ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                ret_ = UninsShared_Res
                            Else
                                ret_ = ""
                            End If
                        ' Travel-cost tags use the same petitioner-to-side mapping as the
                        ' uninsured-cost tags.
                        Case "TravelCostShared_F"
                            If Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                ret_ = TravelCostShared_Pet
                            ElseIf Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                ret_ = TravelCostShared_Res
                            Else
                                ret_ = ""
                            End If
                        Case "TravelCostShared_M"
                            If Manager_.GeneralInfoBO.PetitionerIs = 2 Then
                                ret_ = TravelCostShared_Pet
                            ElseIf Manager_.GeneralInfoBO.PetitionerIs = 1 Then
                                ret_ = TravelCostShared_Res
                            Else
                                ret_ = ""
                            End If
                        Case "CurrChildSupport"
                            ret_ = CurrChildSupport.GetPrintAmount
                        Case "CurrSpousalMain"
                            ret_ = CurrSpousalMain.GetPrintAmount
                        Case "ChildSupportArresInt"
                            ret_ = ChildSupportArresInt.GetPrintAmount
                        Case "SpousalMainInt"
                            ret_ = SpousalMainInt.GetPrintAmount
                        ' Doubles are formatted with ToString, which follows the current culture.
                        Case "ClearinghouseHandFee"
                            ret_ = ClearinghouseHandFee.ToString()
                        Case "TotalOrderAssignment"
                            ret_ = TotalOrderAssignment.ToString()

                        Case "ISGuidelineDeviation"
                            ret_ = ISGuidelineDeviation
                        Case "MonthlyArresAmt"
                            ret_ = Monthly_Arres_Amt.GetPrintAmount

                        Case "IsIns1"
                            ret_ = IsIns1
                        Case "IsIns2"
                            ret_ = IsIns2
                        ' Insurance obligor tags use the same mapping, where 1 is Father and 2 is
                        ' Mother, with an empty string for any other party.
                        Case "Ins1Obligor"
                            If Ins1_ObligorIs = 1 Then
                                ret_ = "Father"
                            ElseIf Ins1_ObligorIs = 2 Then
                                ret_ = "Mother"
                            Else
                                ret_ = ""
                            End If
                        Case "Ins2Obligor"
                            If Ins2_ObligorIs = 1 Then
                                ret_ = "Father"
                            ElseIf Ins2_ObligorIs = 2 Then
                                ret_ = "Mother"
                            Else
                                ret_ = ""
                            End If
                        Case "IsMedical1"
                            ret_ = IsMedical1
                        Case "IsMedical2"
                            ret_ = IsMedical2
                        Case "IsDental1"
                            ret_ = IsDental1
                        Case "IsDental2"
                            ret_ = IsDental2
                        Case "IsVision1"
                            ret_ = IsVision1
                        Case "IsVision2"
                            ret_ = IsVision2

                        Case "CurrArresIntPayment"
                            ' The Integer is converted to text implicitly; the value reflects the
                            ' last recalculation, not a fresh sum.
                            ret_ = CurrArresIntPayment
                        Case "CourtAllTaxExempt"
                            ret_ = CourtAllTaxExempt_Note
                        Case "ArrearsIntAmt"
                            ' Recomputed from the two arrears amounts on each call.
                            ret_ = ArrearsIntAmt.ToString()
                    End Select
            End Select
            ' Guard that turns an unmatched tag, or a branch that set nothing, into an exception
            ' rather than returning Nothing.
            If ret_ Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return ret_
        End Get
    End Property

    ''' <summary>
    ''' Writes the whole order as one support_order element into the manager's shared writer. All
    ''' attributes must be written before the first child element, because an XmlTextWriter cannot
    ''' add attributes once element content has started; the amount objects then write their own
    ''' child elements. Booleans, Integers and Doubles are converted to text implicitly. Derived
    ''' totals and party numbers are not written.
    ''' </summary>
    Friend Sub Save()
        Dim Writer As XmlTextWriter = Manager_.TextWriter
        Writer.WriteStartElement("support_order")
        Writer.WriteAttributeString("guideline_deviation", ISGuidelineDeviation)
        Writer.WriteAttributeString("separate_agreement", IsSeparateAgreement)
        Writer.WriteAttributeString("otherresonfor_deviation", IsOtherReasonForDeviation)
        Writer.WriteAttributeString("other_reasondeviation_explain", OtherReasonDeviationExplain)
        ' Only the selection codes are saved, not the derived party numbers, so the parties depend
        ' on PetitionerIs when they are next derived.
        Writer.WriteAttributeString("obligor", Obligor)
        Writer.WriteAttributeString("child_support_obligor", IsChildSupportObligor)
        Writer.WriteAttributeString("firstcsamtduenotes", FirstCSPmtDueNotes)
        Writer.WriteAttributeString("presumptive_ter_dt_notes", PresumptiveTrminationDTNotes)
        Writer.WriteAttributeString("childsupport_arrears", IsCSArrears)
        Writer.WriteAttributeString("cs_arrears_obligor", CSAObligor)
        Writer.WriteAttributeString("arrears_period_from_notes", Arrears_Period_From)
        Writer.WriteAttributeString("arrears_period_to_notes", Arrears_Period_To)
        Writer.WriteAttributeString("arrears_finding", Arrears_Findings)

        Writer.WriteAttributeString("CS_PAST_CARE", IsPastCareAndSupObligor)
        Writer.WriteAttributeString("CS_PASTCARE_OBLIGOR", PastCareAndSupObligor)
        Writer.WriteAttributeString("CS_PASTCARE_FROM", PastCareAndSup_Period_From)
        Writer.WriteAttributeString("CS_PASTCARE_TO", PastCareAndSup_Period_To)
        Writer.WriteAttributeString("CS_PASTCARE_FINDINGS", PastCareAndSup_Findings)

        Writer.WriteAttributeString("INS1_OBLIGOR", Ins1_Obligor)
        Writer.WriteAttributeString("INS2_OBLIGOR", Ins2_Obligor)
        Writer.WriteAttributeString("INSURANCE_1", IsIns1)
        Writer.WriteAttributeString("INSURANCE_2", IsIns2)
        Writer.WriteAttributeString("MEDIAL_INSURANCE_1", IsMedical1)
        Writer.WriteAttributeString("MEDIAL_INSURANCE_2", IsMedical2)
        Writer.WriteAttributeString("DENTAL_INSURANCE_1", IsDental1)
        Writer.WriteAttributeString("DENTAL_INSURANCE_2", IsDental2)
        Writer.WriteAttributeString("VISION_INSURANCE_1", IsVision1)
        Writer.WriteAttributeString("VISION_INSURANCE_2", IsVision2)
        Writer.WriteAttributeString("UNINSURENSESHARE_PETITIONER", UninsShared_Pet)
        Writer.WriteAttributeString("UNINSURENSESHARE_RESPONDENT", UninsShared_Res)
        Writer.WriteAttributeString("TRAVEL_COST_PETITIONER", TravelCostShared_Pet)
        Writer.WriteAttributeString("TRAVEL_COST_RESPONDENT", TravelCostShared_Res)

        Writer.WriteAttributeString("COURTALLOCATEDTAXEXEMPTION_NOTES", CourtAllTaxExempt_Note)

        Writer.WriteAttributeString("CLEARING_HOUSE_HAND_FEE", ClearinghouseHandFee)
        Writer.WriteAttributeString("Notes", Notes)

        ' Each amount writes its own child element under the given name, nested inside
        ' support_order because that element is still open.
        Before_Deviation_Amt.SaveCompElement("before_deviation_amount")
        After_Deviation_Amt.SaveCompElement("after_deviation_amount")
        Monthly_CS_Amt.SaveCompElement("child_support_amt")
        Principal_Arres_Amt.SaveCompElement("principal_arres_amt")
        Total_Arres_Amt.SaveCompElement("total_arres_amt")
        Monthly_Arres_Amt.SaveCompElement("monthly_arres_amt")
        Principal_PastCareAndSup_Amt.SaveCompElement("principal_pastcare_support_amt")
        Total_PastCareAndSup_Amt.SaveCompElement("Total_PASTCARE_SUPPORT_Amt")
        Monthly_PastCareAndSup_Amt.SaveCompElement("MONTHLY_PASTCARE_SUPPORT_Amt")
        CurrChildSupport.SaveCompElement("CURRENT_CHILD_SUPPORT")
        CurrSpousalMain.SaveCompElement("CURRENT_SPOUSAL_MAINTENANCE")
        ChildSupportArresInt.SaveCompElement("CHILD_SUPPORT_ARREARAGES_INTEREST")
        SpousalMainInt.SaveCompElement("SPOUSAL_MAINTENANCE_ARREARAGES_INTEREST")
        ' Closes support_order. Clearing Writer only drops the local reference; the manager's
        ' writer stays open for the elements that follow.
        Writer.WriteEndElement()
        Writer = Nothing
    End Sub

End Class
