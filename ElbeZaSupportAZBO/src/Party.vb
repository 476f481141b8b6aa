' Holds one parent's figures on a support worksheet and keeps them recomputed as inputs change.
' Income and Deduction events feed CalculatGrossIncome, which flows into adjusted gross income and
' then into WSCommon's combined totals and tax credit; the alimony, other-children and court-order
' amounts re-run the adjusted-gross step through their AmountChanged events. Most setters act only
' on a differing value, mark the case dirty through the manager, and raise PropertyChanged only
' while Manager_.LoadingData is False, so bulk loads do not fire those notifications. Subclasses
' must supply OnNumOverNightChanged. Save writes the party to the manager's XML writer, ImportData
' copies another party, and the default property formats fields by short key for printing.
Imports ElbeZa.SupportAZ.CSDataTranslator
Imports System.Xml
Imports ElbeZa.SupportAZ.Common.CollectionClass
Public MustInherit Class Party
    Implements System.ComponentModel.INotifyPropertyChanged

#Region "Declares"
    ''' <summary>
    ''' Shared case manager: supplies the LoadingData flag checked by the setters, the dirty flag,
    ''' and the XML writer used by Save.
    ''' </summary>
    Protected Manager_ As CaseManager
    ''' <summary>
    ''' Owning worksheet; its WSCommon and BasicInfo objects receive the recalculation calls this
    ''' party makes after its values change.
    ''' </summary>
    Protected WorksheetBO_ As Worksheet
    ''' <summary>
    ''' Declared WithEvents so that its ApplyChangesToParent event reaches
    ''' Overnight__ApplyChangesToParent.
    ''' </summary>
    Private WithEvents Overnight_ As OvernightCalculator
    Private WithEvents ChildCare_ As ChildCare
    Private NumOfOverNights_ As Integer = 0


    ''' <summary>
    ''' Income_ and Deduction_ are WithEvents; their change events drive OnIncomeChanged and the
    ''' FICA recalculation below.
    ''' </summary>
    Private WithEvents Income_ As Income
    Private WithEvents Deduction_ As Deduction

    Private GrossInc_ As Integer = 0
    Private OtherChildrenSupportAmount_ As Integer = 0
    Private AdjdGrossInc_ As Integer = 0
    Private PerShareOfInc_ As Double = 0
    Private PerShareForChildSupOBli_ As Integer = 0
    Private ParentingTimeCostAdj_ As Integer = 0
    Private PreliminarySupportAmount_ As Integer = 0
    Private PerShareOfIncAfterPrelimSupport_ As Double = 0
    Private TotalChildRelatedExpenses_ As Integer = 0
    Private TotalParentingAdj_ As Integer = 0
    Private PSOShare_ As Integer = 0
    Private GuidLineSupportAmt_ As Integer
    Private SupportToBeOrder_ As Integer = 0
    Private AdjSubTotal_ As Integer = 0
    Private EqlShareSupAmt_ As Integer = 0

    ' NOTE:
    ' should never touch field level variable, 
    ' always use property 
    Private WithEvents ChildOtherCourtOrder_ As SupportAZNumericAmount
    ''' <summary>
    ''' A change here reaches two handlers, ReCalculatedAdjGrossAmount and ReCalOtherChildSupport,
    ''' because both list OtherRelationChildren_.AmountChanged.
    ''' </summary>
    Private WithEvents OtherRelationChildren_ As SupportAZNumericAmount
    Private WithEvents AlimonyPaidCurrentOrPastRelation_ As SupportAZCalcAmount
    Private WithEvents AlimonyReceivedCurrentOrPastRelation_ As SupportAZCalcAmount
    Private WithEvents SupportBeingPaidForOtherChildren_ As SupportAZCalcAmount
    Private WithEvents MedicalSupport_ As SupportAZCalcAmount
    Private WithEvents ChildCareCosts_ As SupportAZCalcAmount
    Private WithEvents EducationExpenses_ As SupportAZCalcAmount
    Private WithEvents ExtraordinaryChildExpenses_ As SupportAZCalcAmount
#End Region

#Region "Events"
    ''' <summary>
    ''' OnNumberOfOverNightsChanged is raised only from the NumOfOverNights setter when not loading;
    ''' RefereshWorksheetWarning also comes from the AdjustedGrossIncome setter.
    ''' </summary>
    Friend Event OnNumberOfOverNightsChanged()
    Public Event OnSupportOrderChanged()
    Friend Event RefereshWorksheetWarning()
#End Region

#Region "Constructor"
    Public Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As Worksheet)
        Manager_ = Manager
        WorksheetBO_ = WorksheetBO

        Income_ = New Income(Manager_, Me)
        Deduction_ = New Deduction(Manager_, Me)
        Overnight_ = New OvernightCalculator(Manager)
        ChildOtherCourtOrder_ = New SupportAZNumericAmount(Manager)
        OtherRelationChildren_ = New SupportAZNumericAmount(Manager)
        AlimonyPaidCurrentOrPastRelation_ = New SupportAZCalcAmount(Manager)
        AlimonyReceivedCurrentOrPastRelation_ = New SupportAZCalcAmount(Manager)
        SupportBeingPaidForOtherChildren_ = New SupportAZCalcAmount(Manager)
        MedicalSupport_ = New SupportAZCalcAmount(Manager)
        ChildCareCosts_ = New SupportAZCalcAmount(Manager)
        EducationExpenses_ = New SupportAZCalcAmount(Manager)
        ExtraordinaryChildExpenses_ = New SupportAZCalcAmount(Manager)
        ChildCare_ = New ChildCare(Manager_, WorksheetBO_, Me)
    End Sub
#End Region

    ''' <summary>
    ''' Write-only passthrough to the manager's dirty flag; when Manager_ is Nothing the assignment
    ''' is dropped rather than failing.
    ''' </summary>
    Protected WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Manager_ IsNot Nothing Then
                Manager_.MarkDirty = Value
            End If
        End Set
    End Property

#Region "Property Changed Notification"
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub
#End Region

    Public ReadOnly Property Income() As Income
        Get
            Return Income_
        End Get
    End Property

    Public ReadOnly Property Deduction() As Deduction
        Get
            Return Deduction_
        End Get
    End Property


    Public ReadOnly Property ChildCare() As ChildCare
        Get
            Return ChildCare_
        End Get
    End Property

    ''' <summary>
    ''' Subtracted from adjusted gross income in CalculatAdjGrossIncome; setting it does not itself
    ''' recompute that figure.
    ''' </summary>
    Public Property OtherChildrenSupportAmount() As Integer
        Get
            Return OtherChildrenSupportAmount_
        End Get
        Set(ByVal Value As Integer)
            If OtherChildrenSupportAmount_ <> Value Then
                OtherChildrenSupportAmount_ = Value
                MarkDirty = True

                If Manager_.LoadingData = False Then
                    Me.NotifyPropertyChanged("OtherChildrenSupportAmount")
                End If
            End If
        End Set
    End Property

    Public Property ParentingTimeCostAdj() As Integer
        Get
            Return ParentingTimeCostAdj_
        End Get
        Set(ByVal Value As Integer)
            If ParentingTimeCostAdj_ <> Value Then
                ParentingTimeCostAdj_ = Value
                ' Runs on every change, even while loading, so the worksheet's adjustment subtotal
                ' follows this value before the case is marked dirty.
                WorksheetBO_.WSCommon.CalAdjSubTotal()
                MarkDirty = True

                If Manager_.LoadingData = False Then
                    Me.NotifyPropertyChanged("ParentingTimeCostAdj")
                End If
            End If
        End Set
    End Property

    Public Property PreliminarySupportAmount() As Integer
        Get
            Return PreliminarySupportAmount_
        End Get
        Set(ByVal Value As Integer)
            ' Unlike its neighbours, this setter does not mark the case dirty.
            If PreliminarySupportAmount_ <> Value Then
                PreliminarySupportAmount_ = Value

                If Manager_.LoadingData = False Then
                    Me.NotifyPropertyChanged("PreliminarySupportAmount")
                End If
            End If
        End Set
    End Property

    Public Property PSOShare() As Integer
        Get
            Return PSOShare_
        End Get
        Set(ByVal Value As Integer)
            If PSOShare_ <> Value Then
                PSOShare_ = Value
                MarkDirty = True

                If Manager_.LoadingData = False Then
                    Me.NotifyPropertyChanged("PSOShare")
                End If
            End If
        End Set
    End Property


    Public Property GuidLineSupportAmt() As Integer
        Get
            Return GuidLineSupportAmt_
        End Get
        Set(ByVal Value As Integer)
            If GuidLineSupportAmt_ <> Value Then
                GuidLineSupportAmt_ = Value
                MarkDirty = True

                If Manager_.LoadingData = False Then
                    Me.NotifyPropertyChanged("GuidLineSupportAmt")
                End If
            End If
        End Set
    End Property

    Public Property TotalParentingAdj() As Integer
        Get
            Return TotalParentingAdj_
        End Get
        Set(ByVal Value As Integer)
            If TotalParentingAdj_ <> Value Then
                TotalParentingAdj_ = Value
                MarkDirty = True

                If Manager_.LoadingData = False Then
                    Me.NotifyPropertyChanged("TotalParentingAdj")
                End If
            End If
        End Set
    End Property

    Public Property AdjustedGrossIncome() As Integer
        Get
            Return AdjdGrossInc_
        End Get
        Set(ByVal Value As Integer)
            If AdjdGrossInc_ <> Value Then
                AdjdGrossInc_ = Value
                MarkDirty = True

                ' Raised on every change, including during loading, ahead of the LoadingData-gated
                ' PropertyChanged notification.
                RaiseEvent RefereshWorksheetWarning()

                If Manager_.LoadingData = False Then
                    Me.NotifyPropertyChanged("AdjustedGrossIncome")
                End If
            End If
        End Set
    End Property

    Public Property SupportToBeOrder() As Integer
        Get
            Return SupportToBeOrder_
        End Get
        Set(ByVal Value As Integer)
            If SupportToBeOrder_ <> Value Then
                SupportToBeOrder_ = Value
                ' The clamp happens after the change test: with a court-order change active, an
                ' old value of 0 and a new value of -5 still count as a change, store 0, mark
                ' dirty and raise OnSupportOrderChanged.
                If WorksheetBO_.WSCommon.CourtOrderChange AndAlso SupportToBeOrder_ <= 0 Then
                    SupportToBeOrder_ = 0
                End If

                MarkDirty = True

                If Manager_.LoadingData = False Then
                    Me.NotifyPropertyChanged("SupportToBeOrder")
                End If

                ' Raised on every change regardless of LoadingData, unlike PropertyChanged above.
                RaiseEvent OnSupportOrderChanged()
            End If
        End Set
    End Property

    Public Property AdjSubTotal() As Integer
        Get
            Return AdjSubTotal_
        End Get
        Set(ByVal Value As Integer)
            If AdjSubTotal_ <> Value Then
                ' This setter neither marks the case dirty nor checks LoadingData; each change
                ' re-runs the preliminary support calculation and always notifies.
                AdjSubTotal_ = Value

                WorksheetBO_.WSCommon.CalPrelimarySupAmt()

                Me.NotifyPropertyChanged("AdjSubTotal")
            End If
        End Set
    End Property

    Public Property EqlShareSupAmt() As Integer
        Get
            Return EqlShareSupAmt_
        End Get
        Set(ByVal Value As Integer)
            If EqlShareSupAmt_ <> Value Then
                ' Stored and announced only; no dirty flag and no further recalculation.
                EqlShareSupAmt_ = Value
                Me.NotifyPropertyChanged("EqlShareSupAmt")
            End If
        End Set
    End Property

    Public Property GrossIncome() As Integer
        Get
            Return GrossInc_
        End Get
        Set(ByVal Value As Integer)
            If GrossInc_ <> Value Then
                GrossInc_ = Value
                MarkDirty = True

                If Manager_.LoadingData = False Then
                    Me.NotifyPropertyChanged("GrossIncome")
                End If
            End If
        End Set
    End Property

    Public Property PerShareOfIncome() As Double
        Get
            Return PerShareOfInc_
        End Get
        Set(ByVal Value As Double)
            ' Values arriving from CalcPercentage are already rounded to two decimals, which keeps
            ' this exact Double comparison stable between recalculations.
            If PerShareOfInc_ <> Value Then
                PerShareOfInc_ = Value
                MarkDirty = True

                If Manager_.LoadingData = False Then
                    Me.NotifyPropertyChanged("PerShareOfIncome")
                End If
            End If
        End Set
    End Property

    Public Property PerShareForChildSupOBli() As Integer
        Get
            Return PerShareForChildSupOBli_
        End Get
        Set(ByVal Value As Integer)
            If PerShareForChildSupOBli_ <> Value Then
                PerShareForChildSupOBli_ = Value
                MarkDirty = True

                If Manager_.LoadingData = False Then
                    Me.NotifyPropertyChanged("PerShareForChildSupOBli")
                End If
            End If
        End Set
    End Property

    Public Property NumOfOverNights() As Integer
        Get
            Return NumOfOverNights_
        End Get
        Set(ByVal Value As Integer)
            If NumOfOverNights_ <> Value Then
                NumOfOverNights_ = Value
                MarkDirty = True

                ' While loading, the count is stored and marked dirty but none of the overnight
                ' cascade, custodial-parent check, events or notification runs.
                If Manager_.LoadingData = False Then
                    OnNumOverNightChanged()

                    WorksheetBO_.BasicInfo.CustodialParent()

                    RaiseEvent OnNumberOfOverNightsChanged()
                    RaiseEvent RefereshWorksheetWarning()

                    Me.NotifyPropertyChanged("NumOfOverNights")
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property Overnight() As OvernightCalculator
        Get
            Return Overnight_
        End Get
    End Property


    Public ReadOnly Property ChildOtherCourtOrder() As SupportAZNumericAmount
        Get
            Return ChildOtherCourtOrder_
        End Get
    End Property

    Public ReadOnly Property OtherRelationChildren() As SupportAZNumericAmount
        Get
            Return OtherRelationChildren_
        End Get
    End Property

    Public ReadOnly Property AlimonyPaidCurrentOrPastRelation() As SupportAZCalcAmount
        Get
            Return AlimonyPaidCurrentOrPastRelation_
        End Get
    End Property

    Public ReadOnly Property AlimonyReceivedCurrentOrPastRelation() As SupportAZCalcAmount
        Get
            Return AlimonyReceivedCurrentOrPastRelation_
        End Get
    End Property

    Public ReadOnly Property SupportBeingPaidForOtherChildren() As SupportAZCalcAmount
        Get
            Return SupportBeingPaidForOtherChildren_
        End Get
    End Property

    ''' <summary>
    ''' Adds the children under this guideline to those from other court orders and other
    ''' relationships, e.g. 2 + 1 + 1 = 4.
    ''' </summary>
    Private Function TotalChildren() As Integer
        Dim _TotalChildren As Integer = 0

        _TotalChildren = WorksheetBO_.BasicInfo.ChildThisGuidelines.GetAmount + ChildOtherCourtOrder.GetAmount + OtherRelationChildren.GetAmount

        Return _TotalChildren
    End Function

    ''' <summary>
    ''' Worked example: gross 4,200 minus alimony paid 300 plus alimony received 100 minus support
    ''' for other children 200 gives 3,800.
    ''' </summary>
    Private Function CalculateTotalIncomeForOtherSupport() As Integer
        Dim GI As Integer = 0

        ' gross income minus Spousal maintenant being paid
        ' plus spousal maintenant Receviced
        ' minus care paid for children not part of this proceeding
        GI = GrossIncome - AlimonyPaidCurrentOrPastRelation.GetAmount + AlimonyReceivedCurrentOrPastRelation.GetAmount - SupportBeingPaidForOtherChildren.GetAmount
        Return GI
    End Function

    ''' <summary>
    ''' Gross income is income total minus deduction total, e.g. 5,000 - 800 = 4,200; the setter
    ''' does nothing further when the result is unchanged.
    ''' </summary>
    Friend Sub CalculatGrossIncome()
        ' Total ----- Gross Income  is Gross Income minus deduction

        GrossIncome = Income_.Total - Deduction_.Total

        ' since there may be changes, let recalculate other items
        ' and update Adjusted Gross income
        WorksheetBO_.WSCommon.CalcOtherChildSupport()
        ' Runs after CalcOtherChildSupport so the adjusted figure is built from the freshly
        ' recomputed gross income.
        CalculatAdjGrossIncome()
    End Sub

    ''' <summary>
    ''' Uses whatever combined value WSCommon currently holds, so it reflects both parties only once
    ''' CalculateCombindAdjGrossIncome has run.
    ''' </summary>
    Friend Sub CalPerShareOfIncome()
        ' calculatge PercentOfIncome
        PerShareOfIncome = CalcPercentage(AdjustedGrossIncome, WorksheetBO_.WSCommon.CombindAdjGrossIncome)
    End Sub

    ''' <summary>
    ''' Obligation times percent share, rounded to two decimals as text and then converted to
    ''' Integer: 1,000 x 37.5 x 0.01 = "375.00", stored as 375.
    ''' </summary>
    Friend Sub CalPerShareChileSupObli()
        ' Total ----- 5A	Per Share of Income: Mother  Father is DIV of PerShareOfIncome 
        PerShareForChildSupOBli = Format(WorksheetBO_.WSCommon.TotalChildSupportObli * PerShareOfIncome * 0.01, "0.00")
        ' The preliminary support amount depends on this share, so it is recomputed right after
        ' the share is stored.
        WorksheetBO_.WSCommon.CalPrelimarySupAmt()
    End Sub


    ''' <summary>
    ''' Returns OneValue as a percent of CombinedValue, rounded via Format to two decimals: 30,000
    ''' of 80,000 gives "37.50", converted back to 37.5. A combined value of zero returns 0 rather
    ''' than dividing.
    ''' </summary>
    Private Function CalcPercentage(ByVal OneValue As Integer, ByVal CombinedValue As Integer) As Double
        Dim EachPct As Double = 0

        If CombinedValue <> 0 Then
            EachPct = Format(OneValue / CombinedValue * 100, "0.00")
        End If

        Return EachPct
    End Function

    ''' <summary>
    ''' Continuing the example above: 3,800 minus other children support of 250 gives an adjusted
    ''' gross income of 3,550.
    ''' </summary>
    Friend Sub CalculatAdjGrossIncome()
        ' Total ----- Adjusted Gross Income (8A) is GrossIncome minus 
        '             Total Court Ordered Support and Adj to Income
        '             plus other children gross income

        AdjustedGrossIncome = CalculateTotalIncomeForOtherSupport() - OtherChildrenSupportAmount


        ' The combined figure must follow each party's change, since CalPerShareOfIncome divides
        ' by it.
        WorksheetBO_.WSCommon.CalculateCombindAdjGrossIncome()

        ' this also needs to recalulate since Adg Gross is changed
        If Manager_.LoadingData = False Then
            WorksheetBO_.WSCommon.CalcTaxCredit()
        End If

    End Sub


    ''' <summary>
    ''' Calls OnNumOverNightChanged and CustodialParent directly, so they run even when the total is
    ''' unchanged or data is loading; when the setter's own cascade also runs, they execute twice.
    ''' </summary>
    Private Sub Overnight__ApplyChangesToParent() Handles Overnight_.ApplyChangesToParent
        NumOfOverNights = Overnight.Total
        OnNumOverNightChanged()
        WorksheetBO_.BasicInfo.CustodialParent()
    End Sub

    ''' <summary>
    ''' FICA-relevant income changes only refresh the deduction; if that changes the deduction
    ''' total, DeductionChanged brings control back through OnIncomeChanged.
    ''' </summary>
    Private Sub Income__FicaIncomeChanged() Handles Income_.FicaIncomeChanged
        Deduction_.CalculateFICA()
    End Sub

    ''' <summary>
    ''' Shared handler for income and deduction changes; CalcOtherChildSupport runs once inside
    ''' CalculatGrossIncome and again here, after adjusted gross income has been updated.
    ''' </summary>
    Private Sub OnIncomeChanged() Handles Income_.GrossIncomeChanged, Deduction_.DeductionChanged
        CalculatGrossIncome()
        ' Added 05/18
        WorksheetBO_.WSCommon.CalcOtherChildSupport()
    End Sub

    ''' <summary>
    ''' Each concrete party decides what else must be recalculated when its overnight count changes;
    ''' called from the NumOfOverNights setter and from the overnight calculator's apply event.
    ''' </summary>
    Friend MustOverride Sub OnNumOverNightChanged()

    ''' <summary>
    ''' Any of the five listed amounts changing re-derives adjusted gross income, which in turn
    ''' refreshes the combined total and, when not loading, the tax credit.
    ''' </summary>
    Private Sub ReCalculatedAdjGrossAmount(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChildOtherCourtOrder_.AmountChanged, OtherRelationChildren_.AmountChanged, AlimonyPaidCurrentOrPastRelation_.AmountChanged, AlimonyReceivedCurrentOrPastRelation_.AmountChanged, SupportBeingPaidForOtherChildren_.AmountChanged
        CalculatAdjGrossIncome()   ' Total ----- Adjusted Gross Income (8A) minus additional chilren 
    End Sub

    ''' <summary>
    ''' Extra work for OtherRelationChildren_ only, which also triggers ReCalculatedAdjGrossAmount
    ''' above.
    ''' </summary>
    Private Sub ReCalOtherChildSupport(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherRelationChildren_.AmountChanged
        ' adding this to handle case when Adj Gross Income change 12/13/07
        WorksheetBO_.WSCommon.CalcOtherChildSupport()
    End Sub

    ''' <summary>
    ''' Writes into the manager's shared XmlTextWriter, which the caller must have open; the whole
    ''' party lands in one element named compName.
    ''' </summary>
    Public Sub Save(ByVal compName As String)
        Dim textWriter As XmlTextWriter = Manager_.TextWriter

        textWriter.WriteStartElement(compName)
        ' These attributes must directly follow WriteStartElement, because XmlTextWriter accepts
        ' attributes only while the start tag is still open, before any child content.
        textWriter.WriteAttributeString("num_overnight", NumOfOverNights)
        textWriter.WriteAttributeString("supporttobeorder", SupportToBeOrder)

        ChildOtherCourtOrder_.SaveAttribute("childothercourtorder")
        OtherRelationChildren_.SaveAttribute("otherrelationchildren")
        AlimonyPaidCurrentOrPastRelation_.SaveCompElement("alimonypaidcurrentorpast")
        AlimonyReceivedCurrentOrPastRelation_.SaveCompElement("alimonyreceivedcurrentorpast")
        SupportBeingPaidForOtherChildren_.SaveCompElement("courtorderedsupportforotherchild")
        MedicalSupport_.SaveCompElement("medicalsupport")
        ChildCareCosts_.SaveCompElement("childcarecosts")
        EducationExpenses_.SaveCompElement("educationexpenses")
        ExtraordinaryChildExpenses_.SaveCompElement("extraordinarychildexpenses")
        ' The overnight calculator is saved under "overnight_", followed by income, deduction and
        ' child care, all nested inside compName.
        Overnight_.Save("overnight_")

        Income.SaveData()
        Deduction.SaveData()
        ChildCare.SaveData("child_care")

        ' Closes compName; every nested save must have balanced its own elements for this to close
        ' the right one.
        textWriter.WriteEndElement() ' end compName
    End Sub


    ''' <summary>
    ''' Copies another party's values into this one through the public setters, so changed values
    ''' mark the case dirty and fire whatever recalculation each setter performs under the current
    ''' LoadingData state.
    ''' </summary>
    Friend Sub ImportData(ByVal PartyBO As Party)
        With PartyBO

            ' Set before the component data so the overnight setter sees the source count; the
            ' calculator's own data is copied later by Overnight.ImportData.
            NumOfOverNights = .NumOfOverNights
            SupportToBeOrder = .SupportToBeOrder
            ' The source's private amount fields are reachable here because both objects are Party
            ' instances.
            ChildOtherCourtOrder.Amount = .ChildOtherCourtOrder.Amount
            OtherRelationChildren.Amount = .OtherRelationChildren.Amount

            AlimonyPaidCurrentOrPastRelation.ImportData(.AlimonyPaidCurrentOrPastRelation)
            AlimonyReceivedCurrentOrPastRelation.ImportData(.AlimonyReceivedCurrentOrPastRelation)
            SupportBeingPaidForOtherChildren.ImportData(.SupportBeingPaidForOtherChildren)

            MedicalSupport_.ImportData(.MedicalSupport_)
            ChildCareCosts_.ImportData(.ChildCareCosts_)
            EducationExpenses_.ImportData(.EducationExpenses_)
            ExtraordinaryChildExpenses_.ImportData(.ExtraordinaryChildExpenses_)

            ' Derived figures are copied directly rather than recomputed; their setters still
            ' trigger side effects such as CalAdjSubTotal and the worksheet warning event.
            GrossIncome = .GrossIncome
            OtherChildrenSupportAmount = .OtherChildrenSupportAmount
            AdjustedGrossIncome = .AdjustedGrossIncome
            PerShareOfIncome = .PerShareOfIncome
            ParentingTimeCostAdj = .ParentingTimeCostAdj
            PreliminarySupportAmount = .PreliminarySupportAmount
            TotalParentingAdj = .TotalParentingAdj
            PSOShare = .PSOShare
            GuidLineSupportAmt = .GuidLineSupportAmt
            Overnight.ImportData(.Overnight)

            ' Income, deduction and child care copy themselves last; their change events may then
            ' recalculate the gross and adjusted figures copied just above.
            Me.Income.ImportData(.Income)
            Me.Deduction.ImportData(.Deduction)
            Me.ChildCare.ImportData(.ChildCare)
        End With
    End Sub


    ''' <summary>
    ''' Short keys accepted by the default property below; the numeric names match worksheet line
    ''' labels such as "5a" or "7b".
    ''' </summary>
    Public Const Gross_Income As String = "gi"
    Public Const Adj_Gross_Income As String = "agi"
    Public Const SMBP As String = "smbp"
    Public Const SMBR As String = "smbr"
    Public Const SBPFOC As String = "sbpfoc"
    Public Const OCSA As String = "ocsa"
    Public Const ShareOfIncome_Pct As String = "soipct"
    Public Const FiveA As String = "5a"
    Public Const SIX As String = "6"
    Public Const SEVEN As String = "7"
    Public Const SEVENA As String = "7a"
    Public Const SEVENB As String = "7b"
    Public Const SEVENC As String = "7c"
    Public Const SEVEND As String = "7d"
    Public Const L8 As String = "8"
    Public Const L9 As String = "9"
    Public Const L10 As String = "10"
    Public Const L11 As String = "11"
    Public Const L13 As String = "13"
    Public Const L1CA As String = "l1ca"
    Public Const L1DA As String = "l1da"
    ''' <summary>
    ''' Default property, so party("gi") returns a printable string for the keyed field; currency
    ''' values use "$#,##0;($-#,##0)", e.g. 4200 becomes "$4,200", and negatives take the
    ''' parenthesised second section.
    ''' </summary>
    Public Default ReadOnly Property [GetPartyFieldData](ByVal FieldName As String) As String
        Get
            Dim RStr As String = Nothing
            Select Case FieldName
                Case Gross_Income
                    RStr = Format(GrossIncome, "$#,##0;($-#,##0)")
                Case SMBP
                    RStr = AlimonyPaidCurrentOrPastRelation.GetPrintAmount
                Case SMBR
                    RStr = AlimonyReceivedCurrentOrPastRelation.GetPrintAmount
                Case SBPFOC
                    RStr = SupportBeingPaidForOtherChildren.GetPrintAmount
                Case OCSA
                    RStr = Format(OtherChildrenSupportAmount, "$#,##0;($-#,##0)")
                Case Adj_Gross_Income
                    RStr = Format(AdjustedGrossIncome, "$#,##0;($-#,##0)")
                Case ShareOfIncome_Pct
                    ' Percent share is printed as a plain two-decimal number, e.g. "37.50",
                    ' without a currency or percent sign.
                    RStr = Format(PerShareOfIncome, "0.00")
                Case FiveA
                    RStr = Format(PerShareForChildSupOBli, "$#,##0;($-#,##0)")
                Case SIX
                    RStr = Format(ParentingTimeCostAdj, "$#,##0;($-#,##0)")
                Case SEVENA
                    RStr = ChildCare.Med_Vis_Den_ChildCareCost.GetPrintAmount
                Case SEVENB
                    RStr = Format(ChildCare.NetChildCareCost, "$#,##0;($-#,##0)")
                Case SEVENC
                    RStr = ChildCare.EducationExp.GetPrintAmount
                Case SEVEND
                    RStr = ChildCare.ExtraordinaryExp.GetPrintAmount
                Case L8
                    RStr = Format(AdjSubTotal, "$#,##0;($-#,##0)")
                Case L9
                    RStr = Format(PreliminarySupportAmount, "$#,##0;($-#,##0)")
                Case L10
                    RStr = Format(EqlShareSupAmt, "$#,##0;($-#,##0)")
                Case L11
                    RStr = Format(GuidLineSupportAmt, "$#,##0;($-#,##0)")
                Case L13
                    RStr = Format(SupportToBeOrder, "$#,##0;($-#,##0)")
                Case L1CA
                    ' These two return the raw amount converted to text, with no currency
                    ' formatting.
                    RStr = ChildOtherCourtOrder.GetAmount
                Case L1DA
                    RStr = OtherRelationChildren.GetAmount
            End Select

            ' Any key not listed above returns Nothing.
            Return RStr
        End Get
    End Property

End Class
