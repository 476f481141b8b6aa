' Holds the combined, both-parent figures of one child support worksheet and runs the
' recalculation chain that turns them into each parent's preliminary, guideline and ordered
' support amounts. Results are written back onto the parent worksheet's Husband and Wife objects.
' Setting a combined amount cascades through property setters: basic support feeds the teen
' adjustment, total child-related expenses, the total obligation, each parent's preliminary
' amount, the equal-share split, the guideline amount, the reserve test and finally the support to
' be ordered. Parenting-time tables A and B are kept from both being selected and choose which
' adjustment lookup the data provider uses. Most setters mark the case manager dirty and raise
' PropertyChanged only on a real change. The class also serves print fields by tag, saves a few
' settings to the manager's XML writer and copies values from another instance.
Imports System.Xml
Imports System.ComponentModel
Imports ElbeZa.SupportAZ.Common

''' <summary>
''' Implements INotifyPropertyChanged so bound views refresh as the combined figures change.
''' </summary>
Public Class WSCommon
    Implements IWorkSheetsXML
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Case manager shared across the worksheet; supplies the dirty flag, the LoadingData switch,
    ''' the data provider lookups and the XML writer used by SaveData.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Owning worksheet whose Husband, Wife and BasicInfo objects supply the inputs and receive
    ''' every per-parent result computed here.
    ''' </summary>
    Private ParentBO_ As Worksheet
    Private WithEvents BasicInfoBO_ As WorkSheetBasicInfo
    ''' <summary>
    ''' Set True by the reserve test when the obligor's remaining income is below the guideline
    ''' amount, and False when it is not.
    ''' </summary>
    Private CourtOrderChange_ As Boolean = False
    Private ExceptionalCaseTestMessage_ As Boolean = False

    ''' <summary>
    ''' Raised at the end of CalculateCombindAdjGrossIncome; this class handles it itself by
    ''' recomputing the combined basic support amount.
    ''' </summary>
    Friend Delegate Sub OnCombindAdjGrossIncomeChangedEventHandler()
    Friend Event OnCombindAdjGrossIncomeChanged As OnCombindAdjGrossIncomeChangedEventHandler

    ''' <summary>
    ''' Raised when ExceptionalCaseTest or CourtOrderChange actually changes, so listeners can
    ''' refresh worksheet warnings.
    ''' </summary>
    Friend Delegate Sub RefereshWorksheetWarningEventHandler()
    Friend Event RefereshWorksheetWarning As RefereshWorksheetWarningEventHandler

    'used in court order income determination
    Private CombindAdjGrossIncome_ As Integer
    ''' <summary>
    ''' Combined basic support amount from the data provider table; its setter starts the
    ''' recalculation chain that ends at the support to be ordered.
    ''' </summary>
    Private CombindBasicSupportAmt_ As Integer
    ''' <summary>
    ''' Obligor's adjusted gross income less the reserve amount and arrears paid; it may be
    ''' negative, and it caps the support to be ordered.
    ''' </summary>
    Private ObligorIncomeForResTest_ As Integer
    Private ComMedicalSupport_ As Integer
    Private ComNetChildCareCosts_ As Integer
    Private ComEducationExpenses_ As Integer
    Private ComExtraordinaryChildExpenses_ As Integer
    Private ComTeenChildExpAdj_ As Integer
    Private ComTotalChildRelatedExpenses_ As Integer
    Private TotalChildSupportObli_ As Integer
    Private ExceptionalCaseTest_ As YesNoType
    ''' <summary>
    ''' Written together with ObligorIncomeForResTest by CalcReserveTestAmt and holds the same
    ''' value; it is zero when neither parent is the obligor.
    ''' </summary>
    Private ReserveTestAmt_ As Integer
    Private WithEvents HusbandChildeCareBO_ As ChildCare
    Private WithEvents WifeChildeCareBO_ As ChildCare
    ''' <summary>
    ''' When False, both parents' child care tax credits are forced to zero.
    ''' </summary>
    Private ChildTaxCreditFlag_ As Boolean = True
    ''' <summary>
    ''' Table A starts selected and table B does not; the setters keep them from both being True.
    ''' </summary>
    Private PTTableAFlag_ As Boolean = True
    Private PTTableBFlag_ As Boolean = False
    ''' <summary>
    ''' Raised by SetNCPOvernight with False when a low noncustodial overnight count forces table A,
    ''' and with True otherwise.
    ''' </summary>
    Public Event NCPOverNightsChanged(ByVal Value As Boolean)
    Friend Event ChildTaxCreditFlagChanged As EventHandler
    ''' <summary>
    ''' NCPOverNights_ and NCPOverNightsUpdate_ receive the same count in SetNCPON and
    ''' SetNCPOvernight; only the second has a public setter and change notification.
    ''' </summary>
    Private NCPOverNights_ As Integer = 0
    Private NCPOverNightsUpdate_ As Integer = 0
    ''' <summary>
    ''' Parenting time adjustment shown as a percentage, the looked-up fraction times 100, or 0 when
    ''' no adjustment applies.
    ''' </summary>
    Private PTCAPercent_ As Double = 0
    Private WithEvents CurtOrderedArrearsActPaid_ As SupportAZCalcAmount
    Private DatePrepared_ As Date = Nothing
    ''' <summary>
    ''' Not read by the DatePreparedExists getter, which derives its answer from DatePrepared_
    ''' instead.
    ''' </summary>
    Private DatePreparedExists_ As Boolean = False
    ''' <summary>
    ''' Text naming the preliminary obligor, set by CalGuidLineSupAmt and printed in the l11msg
    ''' field.
    ''' </summary>
    Private Label11Text_ As String = ""
    Private Label13Text_ As String = "" 'reserve test

    Private PreliminarySupportObligor_ As PreliminarySupportObligor
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Property names are passed as strings, so renaming a property also requires updating the
    ''' string passed here.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub
    ''' <summary>
    ''' The parent must already have its BasicInfo set, since it is captured here; each instance
    ''' gets its own arrears amount object.
    ''' </summary>
    Public Sub New(ByVal Manager As CaseManager, ByVal Parent As Worksheet)
        Manager_ = Manager
        ParentBO_ = Parent
        BasicInfoBO_ = ParentBO_.BasicInfo
        CurtOrderedArrearsActPaid_ = New SupportAZCalcAmount(Manager)
    End Sub

    ''' <summary>
    ''' Write-only pass-through to the manager's dirty flag, so any change made here marks the whole
    ''' case as changed.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property CombindAdjGrossIncome() As Integer
        Get
            Return CombindAdjGrossIncome_
        End Get
        Set(ByVal Value As Integer)
            If CombindAdjGrossIncome_ <> Value Then
                CombindAdjGrossIncome_ = Value
                MarkDirty = True
                NotifyPropertyChanged("CombindAdjGrossIncome")
            End If
        End Set
    End Property
    Public Property CombindBasicSupportAmt() As Integer
        Get
            Return CombindBasicSupportAmt_
        End Get
        Set(ByVal Value As Integer)
            If CombindBasicSupportAmt_ <> Value Then
                CombindBasicSupportAmt_ = Value
                MarkDirty = True
                ' The teen adjustment is recomputed first because it feeds total child-related
                ' expenses, then the total obligation; the parenting time adjustment comes last
                ' because it multiplies its looked-up fraction by this amount.
                CalComTeenChildExpensesAdjustment()
                CalTotalChildSupportObli()
                CalcParentingTimeAdj()
                NotifyPropertyChanged("CombindBasicSupportAmt")

            End If
        End Set
    End Property
    Public Property ObligorIncomeForResTest() As Integer
        Get
            Return ObligorIncomeForResTest_
        End Get
        Set(ByVal Value As Integer)
            If ObligorIncomeForResTest_ <> Value Then
                ObligorIncomeForResTest_ = Value
                MarkDirty = True
                NotifyPropertyChanged("ObligorIncomeForResTest")
            End If
        End Set
    End Property
    Public ReadOnly Property SelfSupportReserveAmt() As Integer
        Get
            ' Fixed amount; CalcReserveTestAmt subtracts the same literal 903, so changing one
            ' requires changing the other.
            Return 903
        End Get
    End Property

    Public Property ComMedicalSupport() As Integer
        Get
            Return ComMedicalSupport_
        End Get
        Set(ByVal Value As Integer)
            If ComMedicalSupport_ <> Value Then
                ComMedicalSupport_ = Value
                ' Totals are re-summed before the dirty mark, so the total expenses setter and its
                ' chain run first; the other combined expense setters follow the same pattern.
                CalComTotalChildRelatedExpenses()
                MarkDirty = True
                NotifyPropertyChanged("ComMedicalSupport")
            End If
        End Set
    End Property
    Public Property ChildTaxCreditFlag() As Boolean
        Get
            Return ChildTaxCreditFlag_
        End Get
        Set(ByVal Value As Boolean)
            If ChildTaxCreditFlag_ <> Value Then
                MarkDirty = True
                ChildTaxCreditFlag_ = Value
                ' CalcTaxCredit runs here and again from the ChildTaxCreditFlagChanged handler
                ' raised below, so the credits are computed twice per change.
                CalcTaxCredit()
                RaiseEvent ChildTaxCreditFlagChanged(Nothing, Nothing)
            End If
        End Set
    End Property
    Public Property PTTableAFlag() As Boolean
        Get
            Return PTTableAFlag_
        End Get
        Set(ByVal Value As Boolean)
            If PTTableAFlag_ <> Value Then
                MarkDirty = True
                PTTableAFlag_ = Value
                If PTTableAFlag_ = True Then
                    ' Selecting table A clears B through B's setter; that setter receives False,
                    ' so it does not set A again and the two setters cannot recurse.
                    PTTableBFlag = False
                End If
            End If
            ' This check sits outside the change test, so assigning True again still recomputes
            ' the adjustment unless data is loading; the notification below is likewise raised on
            ' every assignment.
            If PTTableAFlag_ = True AndAlso Manager_.LoadingData = False Then
                CalcParentingTimeAdj()
            End If
            NotifyPropertyChanged("PTTableAFlag")
        End Set
    End Property
    Public Property PTTableBFlag() As Boolean
        Get
            Return PTTableBFlag_
        End Get
        Set(ByVal Value As Boolean)
            If PTTableBFlag_ <> Value Then
                MarkDirty = True
                PTTableBFlag_ = Value
                If PTTableBFlag_ = True Then
                    ' Mirror of the table A setter: selecting B clears A through A's setter.
                    PTTableAFlag = False
                End If
            End If
            If PTTableBFlag_ = True AndAlso Manager_.LoadingData = False Then
                CalcParentingTimeAdj()
            End If
            NotifyPropertyChanged("PTTableBFlag")
        End Set
    End Property
    Public Property ComNetChildCareCosts() As Integer
        Get
            Return ComNetChildCareCosts_
        End Get
        Set(ByVal Value As Integer)
            If ComNetChildCareCosts_ <> Value Then
                ComNetChildCareCosts_ = Value
                CalComTotalChildRelatedExpenses()
                MarkDirty = True
                NotifyPropertyChanged("ComNetChildCareCosts")
            End If
        End Set
    End Property
    Public Property ComEducationExpenses() As Integer
        Get
            Return ComEducationExpenses_
        End Get
        Set(ByVal Value As Integer)
            If ComEducationExpenses_ <> Value Then
                ComEducationExpenses_ = Value
                CalComTotalChildRelatedExpenses()
                MarkDirty = True
                NotifyPropertyChanged("ComEducationExpenses")
            End If
        End Set
    End Property
    Public Property ComExtraordinaryChildExpenses() As Integer
        Get
            Return ComExtraordinaryChildExpenses_
        End Get
        Set(ByVal Value As Integer)
            If ComExtraordinaryChildExpenses_ <> Value Then
                ComExtraordinaryChildExpenses_ = Value
                CalComTotalChildRelatedExpenses()
                MarkDirty = True
                NotifyPropertyChanged("ComExtraordinaryChildExpenses")
            End If
        End Set
    End Property
    Public Property ComTotalChildRelatedExpenses() As Integer
        Get
            Return ComTotalChildRelatedExpenses_
        End Get
        Set(ByVal Value As Integer)
            If ComTotalChildRelatedExpenses_ <> Value Then
                ComTotalChildRelatedExpenses_ = Value
                MarkDirty = True
                ' A new expense total changes the total obligation, whose setter carries the
                ' change on to the preliminary amounts.
                CalTotalChildSupportObli()
                NotifyPropertyChanged("ComTotalChildRelatedExpenses")
            End If
        End Set
    End Property
    Public Property ComTeenChildExpAdj() As Integer
        Get
            Return ComTeenChildExpAdj_
        End Get
        Set(ByVal Value As Integer)
            If ComTeenChildExpAdj_ <> Value Then
                ComTeenChildExpAdj_ = Value
                CalComTotalChildRelatedExpenses()
                MarkDirty = True
                NotifyPropertyChanged("ComTeenChildExpAdj")

            End If
        End Set
    End Property
    Public Property TotalChildSupportObli() As Integer
        Get
            Return TotalChildSupportObli_
        End Get
        Set(ByVal Value As Integer)
            If TotalChildSupportObli_ <> Value Then
                TotalChildSupportObli_ = Value
                MarkDirty = True
                ' A new total obligation flows into each parent's preliminary amount, the
                ' equal-share split, the guideline amount and the reserve test.
                CalPrelimarySupAmt()
                NotifyPropertyChanged("TotalChildSupportObli")
            End If
        End Set
    End Property
    Public Property ExceptionalCaseTest() As YesNoType
        Get
            Return ExceptionalCaseTest_
        End Get
        Set(ByVal Value As YesNoType)

            If ExceptionalCaseTest_ <> Value Then
                ExceptionalCaseTest_ = Value
                MarkDirty = True
                ' The message flag becomes True only for Yes; its notification, like this
                ' property's, is skipped while the manager is loading data.
                ExceptionalCaseTestMessage = (ExceptionalCaseTest_ = YesNoType.Yes)
                RaiseEvent RefereshWorksheetWarning()
                If Manager_.LoadingData = False Then
                    NotifyPropertyChanged("ExceptionalCaseTest")
                End If
            End If
        End Set
    End Property
    Public Property ExceptionalCaseTestMessage() As Boolean
        Get
            Return ExceptionalCaseTestMessage_
        End Get
        Private Set(ByVal Value As Boolean)
            ExceptionalCaseTestMessage_ = Value
            If Manager_.LoadingData = False Then
                NotifyPropertyChanged("ExceptionalCaseTestMessage")
            End If
        End Set
    End Property
    Public Property ReserveTestAmt() As Integer
        Get
            Return ReserveTestAmt_
        End Get
        Set(ByVal Value As Integer)
            ' Marks the case dirty but raises no change notification.
            If ReserveTestAmt_ <> Value Then
                ReserveTestAmt_ = Value
                MarkDirty = True
            End If
        End Set
    End Property
    Public Property Label11Text() As String
        Get
            Return Label11Text_
        End Get
        Set(ByVal Value As String)
            If Label11Text_ <> Value Then
                Label11Text_ = Value
                MarkDirty = True
                NotifyPropertyChanged("Label11Text")
            End If
        End Set
    End Property

    Public Property Labell3Text() As String
        Get
            Return Label13Text_
        End Get
        Set(ByVal Value As String)
            ' Holds the reserve test message; notifications use the property name Labell3Text as
            ' written.
            If Label13Text_ <> Value Then
                Label13Text_ = Value
                MarkDirty = True
                NotifyPropertyChanged("Labell3Text")
            End If
        End Set
    End Property

    Public Property CourtOrderChange() As Boolean
        Get
            Return CourtOrderChange_
        End Get
        Set(ByVal Value As Boolean)
            If CourtOrderChange_ <> Value Then
                CourtOrderChange_ = Value
                MarkDirty = True
                RaiseEvent RefereshWorksheetWarning()
                ' The notification is raised under the name ReserveTestMessage, not this
                ' property's name, so bindings must listen for that name.
                NotifyPropertyChanged("ReserveTestMessage")
            End If
        End Set
    End Property
    Public ReadOnly Property NCPOverNights() As Integer
        Get
            Return NCPOverNights_
        End Get
    End Property
    Public Property PTCAPercent() As Double
        Get
            Return PTCAPercent_
        End Get
        Set(ByVal Value As Double)
            ' Recomputed by CalcParentingTimeAdj; it is not saved and does not mark the case
            ' dirty.
            If PTCAPercent_ <> Value Then
                PTCAPercent_ = Value
                NotifyPropertyChanged("PTCAPercent")
            End If
        End Set
    End Property

    Public Property NCPOverNightsUpdate() As Integer
        Get
            Return NCPOverNightsUpdate_
        End Get
        Set(ByVal Value As Integer)
            ' Assigns and notifies on every call, without a change test or a dirty mark.
            NCPOverNightsUpdate_ = Value
            NotifyPropertyChanged("NCPOverNightsUpdate")
        End Set
    End Property

    Public ReadOnly Property CurtOrderedArrearsActPaid() As SupportAZCalcAmount
        Get
            Return CurtOrderedArrearsActPaid_
        End Get
    End Property
    Public Property DatePrepared() As Date
        Get
            ' Round-trips through the short date string to drop the time of day, so any value
            ' comes back at midnight of the same day.
            Return CDate(DatePrepared_.ToShortDateString)
        End Get
        Set(ByVal Value As Date)
            ' Dates are compared as short date strings, so a new time on the same day is not a
            ' change and does not mark the case dirty.
            If DatePrepared_.ToShortDateString <> Value.ToShortDateString Then
                MarkDirty = True
                DatePrepared_ = CDate(Value.ToShortDateString)
            End If
        End Set
    End Property
    Public Property DatePreparedExists() As Boolean
        Get
            ' True whenever the stored date differs from Date.MinValue at day precision, whatever
            ' DatePreparedExists_ holds.
            Return (DatePrepared_.ToShortDateString <> Date.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If DatePreparedExists_ <> Value Then
                MarkDirty = True
                DatePreparedExists_ = Value
            End If
            ' Setting False, even when it is already False, resets the date to Date.MinValue, so
            ' the getter then reports False.
            If DatePreparedExists_ = False Then
                DatePrepared = CDate(Date.MinValue.ToShortDateString)
            End If
        End Set
    End Property
    Public Property PreliminarySupportObligor() As PreliminarySupportObligor
        Get
            Return PreliminarySupportObligor_
        End Get
        Set(ByVal Value As PreliminarySupportObligor)
            If PreliminarySupportObligor_ <> Value Then
                PreliminarySupportObligor_ = Value
                MarkDirty = True
                NotifyPropertyChanged("PreliminarySupportObligor")
            End If
        End Set
    End Property
    'used to recalcs function for court order
    Friend Sub CalComMedicalSupport()
        ' Combined Med_Vis_Den cost is the sum of both parents' amounts, converted to Integer by
        ' CInt.
        ComMedicalSupport = CInt(ParentBO_.Husband.ChildCare.Med_Vis_Den_ChildCareCost.GetAmount + ParentBO_.Wife.ChildCare.Med_Vis_Den_ChildCareCost.GetAmount)
    End Sub
    Friend Sub CalComNetChildCareCosts()
        ' Uses each parent's already computed net child care cost, so CalcNetCCC must have run for
        ' both parents first.
        ComNetChildCareCosts = ParentBO_.Husband.ChildCare.NetChildCareCost + ParentBO_.Wife.ChildCare.NetChildCareCost
    End Sub
    Friend Sub CalComEducationExpenses()
        ComEducationExpenses = CInt(ParentBO_.Husband.ChildCare.EducationExp.GetAmount + ParentBO_.Wife.ChildCare.EducationExp.GetAmount)
    End Sub
    Friend Sub CalComExtraordinaryChildExpenses()
        ComExtraordinaryChildExpenses = CInt(ParentBO_.Husband.ChildCare.ExtraordinaryExp.GetAmount + ParentBO_.Wife.ChildCare.ExtraordinaryExp.GetAmount)
    End Sub
    Friend Sub CalComTeenChildExpensesAdjustment()
        Dim ChildThisGuidelin As Integer
        Dim ChildThisGuidelinovr12 As Integer
        ChildThisGuidelin = CInt(ParentBO_.BasicInfo.ChildThisGuidelines.GetAmount)
        ChildThisGuidelinovr12 = CInt(ParentBO_.BasicInfo.ChildThisGuidelinesOver12.GetAmount)
        ' Example: basic support 1000 with 3 children, 1 of them over 12, gives 1000 * 0.1 * (1/3)
        ' = 33.33, rounded to 33. Zero children or zero basic support gives 0, which also avoids
        ' dividing by zero.
        If CombindBasicSupportAmt > 0 And ChildThisGuidelin > 0 Then
            ComTeenChildExpAdj = CInt(CombindBasicSupportAmt * 0.1 * (ChildThisGuidelinovr12 / ChildThisGuidelin))
        Else
            ComTeenChildExpAdj = 0
        End If
    End Sub
    Friend Sub CalComTotalChildRelatedExpenses()
        ' Sum of the five combined components; assigning it triggers CalTotalChildSupportObli
        ' through the setter.
        ComTotalChildRelatedExpenses = ComMedicalSupport + ComNetChildCareCosts + ComEducationExpenses + ComExtraordinaryChildExpenses + ComTeenChildExpAdj
    End Sub
    Friend Sub CalculateCombindAdjGrossIncome()
        CombindAdjGrossIncome = ParentBO_.Husband.AdjustedGrossIncome + ParentBO_.Wife.AdjustedGrossIncome
        'do calc ASAP
        ParentBO_.Husband.CalPerShareOfIncome()
        ' Each parent's share of income is recomputed after the combined total is stored, and the
        ' obligation shares after the income shares, because each step reads the one before it.
        ParentBO_.Wife.CalPerShareOfIncome()

        ParentBO_.Husband.CalPerShareChileSupObli()
        ParentBO_.Wife.CalPerShareChileSupObli()

        ' Handled in this class by CalcBasicSupport, which looks up the new basic support amount
        ' and starts the downstream chain.
        RaiseEvent OnCombindAdjGrossIncomeChanged()
    End Sub
    Friend Sub CalcOtherChildSupport()
        'Long Form ln4 -- Have to calculate the other child support amount here to avoid dead lock - between CalcBasic and CalcOtherChildSupport
        ParentBO_.Husband.OtherChildrenSupportAmount = Manager_.DataProvider.GetBasicAndOtherChildSupportAmount( _
            ParentBO_.Husband.GrossIncome, CInt(ParentBO_.Husband.OtherRelationChildren.GetAmount))
        ' Same lookup as for the husband, using the wife's gross income and her
        ' OtherRelationChildren count.
        ParentBO_.Wife.OtherChildrenSupportAmount = Manager_.DataProvider.GetBasicAndOtherChildSupportAmount(ParentBO_.Wife.GrossIncome, CInt(ParentBO_.Wife.OtherRelationChildren.GetAmount))
    End Sub
    Friend Sub CalcBasicSupport()
        ' Looks up the basic amount from the combined adjusted gross income and the number of
        ' children in this guideline; the setter then recalculates everything downstream.
        CombindBasicSupportAmt = Manager_.DataProvider.GetBasicAndOtherChildSupportAmount(CombindAdjGrossIncome, CInt(ParentBO_.BasicInfo.ChildThisGuidelines.GetAmount))
    End Sub

    ''' <summary>
    ''' Returns OneValue as a percentage of CombinedValue, rounded to two decimals through a
    ''' formatted string; for example, 1 and 3 give 33.33. A zero combined value returns 0 instead
    ''' of dividing.
    ''' </summary>
    Private Function CalcPercentage(ByVal OneValue As Integer, ByVal CombinedValue As Integer) As Double
        Dim Pect As Double = 0
        If CombinedValue <> 0 Then
            Pect = CDbl(Format(OneValue / CombinedValue * 100.0, "0.00"))
        End If
        Return (Pect)
    End Function
    Friend Sub CalcParentingTimeAdj()
        Dim Pect As Double
        ' Negative overnight counts are clamped to 0 before the lookup; the values are held as
        ' Object and passed to the data provider that way.
        Dim NumOfOverNightsHusband As Object = 0
        Dim NumOfOverNightsWife As Object = 0
        Dim PTTableType As ParentingTimeTable

        If ParentBO_.Husband.NumOfOverNights < 0 Then
            NumOfOverNightsHusband = 0
        Else
            NumOfOverNightsHusband = ParentBO_.Husband.NumOfOverNights
        End If

        If ParentBO_.Wife.NumOfOverNights < 0 Then
            NumOfOverNightsWife = 0
        Else
            NumOfOverNightsWife = ParentBO_.Wife.NumOfOverNights
        End If

        Pect = 0
        ' Table A takes precedence if both flags are True. With neither selected, both adjustments
        ' and the percent are zeroed and nothing further runs, including CalAdjSubTotal.
        If PTTableAFlag = True Then
            PTTableType = ParentingTimeTable.TableA
        ElseIf PTTableBFlag = True Then
            PTTableType = ParentingTimeTable.TableB
        ElseIf PTTableAFlag = False And PTTableBFlag = False Then
            ParentBO_.Husband.ParentingTimeCostAdj = 0
            ParentBO_.Wife.ParentingTimeCostAdj = 0
            PTCAPercent = 0.0
            Exit Sub
        End If

        ' Equal parenting zeroes both adjustments without calling CalAdjSubTotal, so the subtotals
        ' and preliminary amounts are not refreshed in this branch.
        If ParentBO_.BasicInfo.ISEqualParenting = True Then
            ParentBO_.Husband.ParentingTimeCostAdj = 0
            ParentBO_.Wife.ParentingTimeCostAdj = 0
            PTCAPercent = 0.0
        ElseIf ParentBO_.BasicInfo.CustodialParentIs = CustodialParent.Mother Then
            ' The lookup uses the husband's (the noncustodial parent's) overnight count, and the
            ' adjustment is credited to the husband.
            Pect = Manager_.DataProvider.GetParentingTimeAdjPect(NumOfOverNightsHusband, PTTableType)
            ' Example: a looked-up fraction of 0.05 with combined basic support 1000 gives 50,
            ' rounded to a whole number by the "0" format, and a PTCAPercent of 5.
            ParentBO_.Husband.ParentingTimeCostAdj = CInt(Format(Pect * CombindBasicSupportAmt, "0"))
            ParentBO_.Wife.ParentingTimeCostAdj = 0
            ' Subtotals are rebuilt after the adjustment changes, cascading into the preliminary,
            ' equal-share, guideline, reserve test and ordered amounts.
            CalAdjSubTotal()
            PTCAPercent = Pect * 100.0
        ElseIf ParentBO_.BasicInfo.CustodialParentIs = CustodialParent.Father Then
            ' Mirror case: with the father custodial, the wife's overnights are looked up and the
            ' adjustment goes to her.
            Pect = Manager_.DataProvider.GetParentingTimeAdjPect(NumOfOverNightsWife, PTTableType)
            ParentBO_.Wife.ParentingTimeCostAdj = CInt(Format(Pect * CombindBasicSupportAmt, "0"))
            ParentBO_.Husband.ParentingTimeCostAdj = 0
            CalAdjSubTotal()
            PTCAPercent = Pect * 100.0
        ElseIf PTTableAFlag = False And PTTableBFlag = False Then
            ParentBO_.Husband.ParentingTimeCostAdj = 0
            ParentBO_.Wife.ParentingTimeCostAdj = 0
            PTCAPercent = 0.0
        End If
    End Sub
    Friend Sub CalAdjSubTotal()
        ' Each parent's subtotal is that parent's parenting time adjustment plus their own
        ' Med_Vis_Den, net child care, education and extraordinary costs; for example, 50 + 100 +
        ' 200 + 0 + 0 = 350.
        ParentBO_.Husband.AdjSubTotal = CInt(ParentBO_.Husband.ParentingTimeCostAdj + ParentBO_.Husband.ChildCare.Med_Vis_Den_ChildCareCost.GetAmount + ParentBO_.Husband.ChildCare.NetChildCareCost + ParentBO_.Husband.ChildCare.EducationExp.GetAmount + ParentBO_.Husband.ChildCare.ExtraordinaryExp.GetAmount)
        ParentBO_.Wife.AdjSubTotal = CInt(ParentBO_.Wife.ParentingTimeCostAdj + ParentBO_.Wife.ChildCare.Med_Vis_Den_ChildCareCost.GetAmount + ParentBO_.Wife.ChildCare.NetChildCareCost + ParentBO_.Wife.ChildCare.EducationExp.GetAmount + ParentBO_.Wife.ChildCare.ExtraordinaryExp.GetAmount)
        CalPrelimarySupAmt()
    End Sub
    Friend Sub CalPrelimarySupAmt()
        ' Preliminary amount is the parent's share of the total obligation less their subtotal,
        ' for example 700 - 350 = 350; it can be negative.
        ParentBO_.Husband.PreliminarySupportAmount = ParentBO_.Husband.PerShareForChildSupOBli - ParentBO_.Husband.AdjSubTotal
        ParentBO_.Wife.PreliminarySupportAmount = ParentBO_.Wife.PerShareForChildSupOBli - ParentBO_.Wife.AdjSubTotal
        CalEqlShareSupAmt()
    End Sub
    Public Sub CalcTaxCredit()
        Dim ChildThisGuideline As Integer
        Dim AdjGrossIncmF As Integer
        Dim AdjGrossIncomeM As Integer
        Dim MonthChildCareCostF As Integer
        Dim MonthChildCareCostM As Integer

        ' Each parent's credit is looked up from that parent's own adjusted gross income and
        ' monthly child care cost, together with the number of children in this guideline.
        AdjGrossIncomeM = ParentBO_.Husband.AdjustedGrossIncome
        AdjGrossIncmF = ParentBO_.Wife.AdjustedGrossIncome
        MonthChildCareCostF = CInt(ParentBO_.Husband.ChildCare.ChildCareCost.GetAmount)
        MonthChildCareCostM = CInt(ParentBO_.Wife.ChildCare.ChildCareCost.GetAmount)
        ChildThisGuideline = CInt(ParentBO_.BasicInfo.ChildThisGuidelines.GetAmount)

        If ChildTaxCreditFlag = False Then
            ParentBO_.Husband.ChildCare.TaxCredit = 0
            ParentBO_.Wife.ChildCare.TaxCredit = 0
        Else
            ParentBO_.Husband.ChildCare.TaxCredit = Manager_.DataProvider.GetCCTaxCredit(AdjGrossIncomeM, ChildThisGuideline, MonthChildCareCostF)
            ParentBO_.Wife.ChildCare.TaxCredit = Manager_.DataProvider.GetCCTaxCredit(AdjGrossIncmF, ChildThisGuideline, MonthChildCareCostM)
        End If
        ' Net child care cost is recomputed for both parents after the credits change, whether the
        ' credits were looked up or zeroed.
        ParentBO_.Husband.ChildCare.CalcNetCCC()
        ParentBO_.Wife.ChildCare.CalcNetCCC()
    End Sub
    Private Sub CalTotalChildSupportObli()
        ' Total obligation is basic support plus all child-related expenses; its setter
        ' recalculates the preliminary amounts, and the per-share obligations are refreshed after
        ' that.
        TotalChildSupportObli = CombindBasicSupportAmt + ComTotalChildRelatedExpenses
        ParentBO_.Husband.CalPerShareChileSupObli()
        ParentBO_.Wife.CalPerShareChileSupObli()
    End Sub
    Friend Sub SetNCPOvernight()
        Dim intNCPOverNights As Integer = 0
        ' SetNCPON already stores the count and notifies; the count is stored and notified again
        ' here.
        intNCPOverNights = SetNCPON()
        NCPOverNights_ = intNCPOverNights
        NCPOverNightsUpdate = intNCPOverNights
        ' Fewer than 143 noncustodial overnights without equal parenting forces table A. For
        ' example, 100 overnights selects A and raises NCPOverNightsChanged(False); 143 or more,
        ' or equal parenting, leaves the flags as they are and raises True.
        If intNCPOverNights < 143 And ParentBO_.BasicInfo.ISEqualParenting = False Then
            PTTableBFlag = False
            PTTableAFlag = True
            RaiseEvent NCPOverNightsChanged(False)
        Else
            RaiseEvent NCPOverNightsChanged(True)
        End If
        NotifyPropertyChanged("NCPOverNightsUpdate")
        ' Recomputes the adjustment with whichever table is now selected; after equal parenting
        ' both flags are clear, so the adjustments are zeroed.
        CalcParentingTimeAdj()
    End Sub
    Private Function SetNCPON() As Integer
        Dim intNCPOverNights As Integer = 0

        ' Equal parenting clears both table flags, which makes CalcParentingTimeAdj zero the
        ' adjustments, and counts 0 noncustodial overnights.
        If ParentBO_.BasicInfo.ISEqualParenting = True Then
            PTTableAFlag = False
            PTTableBFlag = False
            intNCPOverNights = 0
        ElseIf ParentBO_.BasicInfo.CustodialParentIs = CustodialParent.Mother Then
            ' The overnight count is taken from the parent who is not custodial; if
            ' CustodialParentIs is neither Mother nor Father, the count stays 0.
            intNCPOverNights = ParentBO_.Husband.NumOfOverNights
        ElseIf ParentBO_.BasicInfo.CustodialParentIs = CustodialParent.Father Then
            intNCPOverNights = ParentBO_.Wife.NumOfOverNights
        End If
        NCPOverNights_ = intNCPOverNights
        NCPOverNightsUpdate = intNCPOverNights

        NotifyPropertyChanged("NCPOverNightsUpdate")
        Return (intNCPOverNights)
    End Function

    ''' <summary>
    ''' Same 143 rule as SetNCPOvernight, but it raises no event and does not recompute; it returns
    ''' True exactly when table A was forced.
    ''' </summary>
    Public Function SetTableBFlage() As Boolean
        Dim intNCPOverNights As Integer
        Dim booFlag As Boolean = False
        intNCPOverNights = 0
        intNCPOverNights = SetNCPON()
        If intNCPOverNights < 143 And ParentBO_.BasicInfo.ISEqualParenting = False Then
            booFlag = True
            PTTableBFlag = False
            PTTableAFlag = True
        End If
        Return booFlag
    End Function
    Friend Sub CalEqlShareSupAmt()
        ' Without equal parenting both equal-share amounts are 0. With it, each parent owes half
        ' the difference between the preliminary amounts, floored at 0: husband 400 and wife 100
        ' give husband 150 and wife 0. CInt rounds halves to even, so a difference of 301 gives
        ' 150.
        If ParentBO_.BasicInfo.ISEqualParenting = False Then
            ParentBO_.Husband.EqlShareSupAmt = 0
            ParentBO_.Wife.EqlShareSupAmt = 0
        Else
            ParentBO_.Husband.EqlShareSupAmt = CInt((ParentBO_.Husband.PreliminarySupportAmount - ParentBO_.Wife.PreliminarySupportAmount) / 2)
            If ParentBO_.Husband.EqlShareSupAmt < 0 Then
                ParentBO_.Husband.EqlShareSupAmt = 0
            End If
            ParentBO_.Wife.EqlShareSupAmt = CInt((ParentBO_.Wife.PreliminarySupportAmount - ParentBO_.Husband.PreliminarySupportAmount) / 2)
            If ParentBO_.Wife.EqlShareSupAmt < 0 Then
                ParentBO_.Wife.EqlShareSupAmt = 0
            End If
        End If
        ''Long Form 11 Guidline Support Amount
        CalGuidLineSupAmt()
    End Sub

    Public Sub CalGuidLineSupAmt()
        Dim LabelText As String

        ' With equal parenting the guideline amount is the equal-share amount; otherwise the
        ' parent with fewer overnights pays their preliminary amount and the other pays 0.
        If ParentBO_.BasicInfo.ISEqualParenting = True Then
            ParentBO_.Husband.GuidLineSupportAmt = ParentBO_.Husband.EqlShareSupAmt
            ParentBO_.Wife.GuidLineSupportAmt = ParentBO_.Wife.EqlShareSupAmt
        Else
            ' If both parents have the same overnights outside equal parenting, neither branch
            ' runs and the previous guideline amounts remain.
            If ParentBO_.Husband.NumOfOverNights > ParentBO_.Wife.NumOfOverNights Then
                ParentBO_.Wife.GuidLineSupportAmt = ParentBO_.Wife.PreliminarySupportAmount
                ParentBO_.Husband.GuidLineSupportAmt = 0
            ElseIf ParentBO_.Wife.NumOfOverNights > ParentBO_.Husband.NumOfOverNights Then
                ParentBO_.Husband.GuidLineSupportAmt = ParentBO_.Husband.PreliminarySupportAmount
                ParentBO_.Wife.GuidLineSupportAmt = 0
            End If
        End If

        ' The larger guideline amount names the obligor, with the label taken from the
        ' CustodialParent enum name; husband 350 and wife 0 give "Father". Equal amounts,
        ' including both 0, give "Neither Party".
        If ParentBO_.Husband.GuidLineSupportAmt > ParentBO_.Wife.GuidLineSupportAmt Then
            LabelText = (CustodialParent.Father).ToString
            Label11Text = LabelText
            PreliminarySupportObligor = PreliminarySupportObligor.Father
        ElseIf ParentBO_.Wife.GuidLineSupportAmt > ParentBO_.Husband.GuidLineSupportAmt Then
            LabelText = (CustodialParent.Mother).ToString
            Label11Text = LabelText
            PreliminarySupportObligor = PreliminarySupportObligor.Mother
        Else
            Label11Text = "Neither Party"
            PreliminarySupportObligor = PreliminarySupportObligor.Neither
        End If
        ''Do ln12
        CalcReserveTestAmt()
    End Sub
    Friend Sub CalSupportToBeOrderd()
        ' With the manual check on, the support to be ordered is left untouched.
        If ParentBO_.ManualCheckOn = True Then
            Exit Sub
        End If
        ' The obligor is ordered the smaller of the guideline amount and the income left after the
        ' reserve test; guideline 600 with 450 left orders 450. The other parent is ordered 0.
        Select Case PreliminarySupportObligor
            Case PreliminarySupportObligor.Father ''This is calculated amount on ln 13 on longform
                If ObligorIncomeForResTest >= ParentBO_.Husband.GuidLineSupportAmt Then
                    ParentBO_.Husband.SupportToBeOrder = ParentBO_.Husband.GuidLineSupportAmt
                Else
                    ParentBO_.Husband.SupportToBeOrder = ObligorIncomeForResTest
                End If
                ParentBO_.Wife.SupportToBeOrder = 0
            Case PreliminarySupportObligor.Mother ''This is calculated amount on ln 13 on longform
                If ObligorIncomeForResTest >= ParentBO_.Wife.GuidLineSupportAmt Then
                    ParentBO_.Wife.SupportToBeOrder = ParentBO_.Wife.GuidLineSupportAmt
                Else
                    ParentBO_.Wife.SupportToBeOrder = ObligorIncomeForResTest
                End If
                ParentBO_.Husband.SupportToBeOrder = 0
            Case PreliminarySupportObligor.Neither
                ParentBO_.Husband.SupportToBeOrder = 0
                ParentBO_.Wife.SupportToBeOrder = 0
        End Select
    End Sub
    Friend Sub CalcReserveTestAmt()

        Dim IncomeForResTest As Integer = 0
        If PreliminarySupportObligor = PreliminarySupportObligor.Father Then
            ' Example: adjusted gross income 2500 less 903 and 100 of arrears paid leaves 1497. A
            ' guideline amount of 400 does not apply the test, while 1600 does and caps support at
            ' 1497.
            ReserveTestAmt = ParentBO_.Husband.AdjustedGrossIncome - 903 - CurtOrderedArrearsActPaid_.GetAmount
            ObligorIncomeForResTest = ReserveTestAmt

            If ReserveTestAmt >= ParentBO_.Husband.GuidLineSupportAmt Then
                Labell3Text = "Self support reserve test not applied."
                CourtOrderChange = False
            Else
                ' A negative remaining income is shown as $0 in the message, while
                ' ObligorIncomeForResTest keeps the negative value and is what
                ' CalSupportToBeOrderd compares.
                If ObligorIncomeForResTest >= 0 Then
                    IncomeForResTest = ObligorIncomeForResTest
                End If
                Labell3Text = "Self support reserve test applied. Maximum child support allowed is $" + IncomeForResTest.ToString
                CourtOrderChange = True

            End If
        ElseIf PreliminarySupportObligor = PreliminarySupportObligor.Mother Then
            ' Mirror of the father branch, using the wife's income and guideline amount.
            ReserveTestAmt = ParentBO_.Wife.AdjustedGrossIncome - 903 - CurtOrderedArrearsActPaid_.GetAmount
            ObligorIncomeForResTest = ReserveTestAmt
            If ReserveTestAmt >= ParentBO_.Wife.GuidLineSupportAmt Then
                Labell3Text = "Self support reserve test not applied."
                CourtOrderChange = False
            Else
                If ObligorIncomeForResTest >= 0 Then
                    IncomeForResTest = ObligorIncomeForResTest
                End If
                Labell3Text = "Self support reserve test applied. Maximum child support allowed is $" + IncomeForResTest.ToString
                CourtOrderChange = True


            End If
        Else
            ' With no obligor, ObligorIncomeForResTest and CourtOrderChange keep their previous
            ' values.
            ReserveTestAmt = 0
            Labell3Text = ""
        End If
        ''Long Form 13 Support To Be Ordered
        CalSupportToBeOrderd()
        ' Notifies even when the message text is unchanged, since the setter notifies only on a
        ' change.
        NotifyPropertyChanged("Labell3Text")
    End Sub

    ''' <summary>
    ''' Writes only the tax credit flag, both table flags, the preparation date and the arrears
    ''' amount; computed figures are not written.
    ''' </summary>
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        Dim writerXML As XmlTextWriter

        ' Writes into the manager's shared writer at its current position, so the enclosing XML
        ' must already be open.
        writerXML = Manager_.TextWriter
        With writerXML
            .WriteStartElement("worksheet_common")
            .WriteAttributeString("child_taxcredit_flag", CStr(ChildTaxCreditFlag))
            .WriteAttributeString("tableaflag", CStr(PTTableAFlag))
            .WriteAttributeString("tablebflag", CStr(PTTableBFlag))
            ' Booleans are written as True or False, and the date through CStr, whose form follows
            ' the current culture.
            .WriteAttributeString("date_worksheet_prepared", CStr(DatePrepared))
            CurtOrderedArrearsActPaid.SaveCompElement("court_orderd_arrears_payment_paid")

            .WriteEndElement()
        End With
        writerXML = Nothing
    End Sub

    ''' <summary>
    ''' Values pass through the setters, so each copy can mark the case dirty and start
    ''' recalculations. The date flag is copied before the date, so the flag's reset cannot erase
    ''' the copied date.
    ''' </summary>
    Friend Sub ImportData(ByVal WSCommonBO As WSCommon)
        With WSCommonBO
            CombindAdjGrossIncome = .CombindAdjGrossIncome
            PreliminarySupportObligor = .PreliminarySupportObligor
            ObligorIncomeForResTest = .ObligorIncomeForResTest
            ComMedicalSupport = .ComMedicalSupport
            ComNetChildCareCosts = .ComNetChildCareCosts
            ComEducationExpenses = .ComEducationExpenses
            ComExtraordinaryChildExpenses = .ComExtraordinaryChildExpenses
            ChildTaxCreditFlag = .ChildTaxCreditFlag
            ExceptionalCaseTest = .ExceptionalCaseTest
            ReserveTestAmt = .ReserveTestAmt
            CourtOrderChange = .CourtOrderChange
            ExceptionalCaseTestMessage = .ExceptionalCaseTestMessage
            DatePreparedExists = .DatePreparedExists
            DatePrepared = .DatePrepared
            CurtOrderedArrearsActPaid.ImportData(.CurtOrderedArrearsActPaid)
        End With
    End Sub

    ''' <summary>
    ''' Default indexed property returning one print field as text. "m" reads from the wife, "f"
    ''' from the husband, and an empty first name selects a combined field by tag; SubObjName2 is
    ''' not used.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim FieldVal As String = Nothing

            Select Case SubObjName1
                Case "m"
                    FieldVal = ParentBO_.Wife(FieldName)
                Case "f"
                    FieldVal = ParentBO_.Husband(FieldName)
                Case ""
                    ' Money fields use a dollar sign and thousands separators: 1234 prints as
                    ' $1,234 and -50 as ($-50).
                    Select Case FieldName
                        Case "comagi"
                            '' combined adjusted gross income based on SupportAZ 2013 worksheet A
                            FieldVal = Format(CombindAdjGrossIncome, "$#,##0;($-#,##0)")
                        Case "cbs"
                            '' combined basic support amt  based on SupportAZ 2013 worksheet A
                            FieldVal = Format(CombindBasicSupportAmt, "$#,##0;($-#,##0)")
                        Case "4a"
                            FieldVal = Format(ComMedicalSupport, "$#,##0;($-#,##0)")
                        Case "4b"
                            FieldVal = Format(ComNetChildCareCosts, "$#,##0;($-#,##0)")
                        Case "4c"
                            FieldVal = Format(ComEducationExpenses, "$#,##0;($-#,##0)")
                        Case "4d"
                            FieldVal = Format(ComExtraordinaryChildExpenses, "$#,##0;($-#,##0)")
                        Case "4e"
                            FieldVal = Format(ComTeenChildExpAdj, "$#,##0;($-#,##0)")
                        Case "4eChildren"
                            FieldVal = CStr(ParentBO_.BasicInfo.ChildThisGuidelinesOver12.GetAmount)
                        Case "4"
                            FieldVal = Format(ComTotalChildRelatedExpenses, "$#,##0;($-#,##0)")
                        Case "5"
                            FieldVal = Format(TotalChildSupportObli, "$#,##0;($-#,##0)")
                        Case "12a"
                            FieldVal = Format(SelfSupportReserveAmt, "$#,##0;($-#,##0)")
                        Case "12b"
                            FieldVal = CurtOrderedArrearsActPaid.GetPrintAmount
                        Case "12c"
                            FieldVal = Format(ObligorIncomeForResTest, "$#,##0;($-#,##0)")
                        Case "wscomments"
                            ' The comments and ManualCheck fields read the manager's default
                            ' worksheet rather than the parent worksheet.
                            FieldVal = Manager_.ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet.Comments
                        Case "PrepDate"
                            If DatePreparedExists Then
                                ' Prints the full month name, a two-digit day and a four-digit
                                ' year; the field is empty when no date is stored.
                                FieldVal = Format(DatePrepared, "MMMM dd, yyyy")
                            Else
                                FieldVal = ""
                            End If
                        Case "ChildrenInThisGuidLine"
                            FieldVal = CStr(ParentBO_.BasicInfo.ChildThisGuidelines.GetAmount)
                        Case "ChildrenOver12"
                            FieldVal = CStr(ParentBO_.BasicInfo.ChildThisGuidelinesOver12.GetAmount)
                        Case "ncpovernights"
                            FieldVal = CType(NCPOverNightsUpdate, String)
                        Case "ptcapercent"
                            FieldVal = Format(PTCAPercent, "0.00")
                        Case "chkTableA"
                            FieldVal = CStr(PTTableAFlag)
                        Case "chkTableB"
                            FieldVal = CStr(PTTableBFlag)
                        Case "l10msg"
                            If ParentBO_.BasicInfo.ISEqualParenting = True Then
                                FieldVal = "(Equal custody applicable)"
                            Else
                                FieldVal = "(Equal custody not applicable)"
                            End If
                        Case "l11msg"
                            ' Produces, for example, "(Obligor is Father )".
                            FieldVal = "(Obligor is " & Label11Text.ToString + " )"
                        Case "l13msg"
                            FieldVal = Labell3Text
                        Case "CustodiaParent"
                            FieldVal = ""
                            ' Decided by comparing overnights, not CustodialParentIs; equal counts
                            ' outside equal parenting leave the field empty.
                            If ParentBO_.BasicInfo.ISEqualParenting = True Then
                                FieldVal = "Equal Parenting"
                            Else
                                Select Case True
                                    Case ParentBO_.Wife.NumOfOverNights > ParentBO_.Husband.NumOfOverNights
                                        FieldVal = "Mother"
                                    Case ParentBO_.Wife.NumOfOverNights < ParentBO_.Husband.NumOfOverNights
                                        FieldVal = "Father"
                                End Select
                            End If

                        Case "ManualCheck"
                            If Manager_.ChildSupportWorksheets.WorksheetsList.GetDefaultWorkSheet.ManualCheckOn = True Then
                                FieldVal = "Manual"
                            Else
                                FieldVal = ""
                            End If
                    End Select

            End Select
            ' An unmatched tag, or a first name other than m, f or empty, leaves the value Nothing
            ' and throws; the empty strings set by the cases above are returned normally.
            If FieldVal Is Nothing Then Throw New Exception(FieldName + " Not a valid field tag.")

            Return (FieldVal)
        End Get
    End Property
    ''' <summary>
    ''' Runs after ChildTaxCreditFlag's setter has already called CalcTaxCredit.
    ''' </summary>
    Private Sub WSCommon_ChildTaxCreditFlagChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ChildTaxCreditFlagChanged
        CalcTaxCredit()
    End Sub
    ''' <summary>
    ''' Links combined adjusted gross income to basic support; it runs each time
    ''' CalculateCombindAdjGrossIncome finishes.
    ''' </summary>
    Private Sub WSCommon_OnCombindAdjGrossIncomeChanged() Handles Me.OnCombindAdjGrossIncomeChanged
        CalcBasicSupport()
    End Sub
    ''' <summary>
    ''' A change in either parent's net child care cost recomputes both parents' net costs.
    ''' </summary>
    Private Sub AmtChanged__NetChildCareCostChanged() Handles HusbandChildeCareBO_.NetChildCareCostChanged, WifeChildeCareBO_.NetChildCareCostChanged
        ParentBO_.Husband.ChildCare.CalcNetCCC()
        ParentBO_.Wife.ChildCare.CalcNetCCC()
    End Sub

    ''' <summary>
    ''' Any change to the arrears amount or its TBD state reruns the reserve test and the support to
    ''' be ordered.
    ''' </summary>
    Private Sub ReCalcReserveTestAmt(ByVal sender As Object, ByVal e As System.EventArgs) Handles CurtOrderedArrearsActPaid_.TBDChanged, CurtOrderedArrearsActPaid_.AmountChanged
        CalcReserveTestAmt()
    End Sub

End Class
