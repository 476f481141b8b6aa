' Estimates the value of a defined benefit pension for either the payor or the receiver, first at
' the retirement date and then discounted back to the valuation date, and derives the marital
' portion of that value. Life expectancy rows come from the parent CaseManager's table, filtered
' by gender, rate type and age. GetFactoredRate projects each row's mortality rate to the
' pensioner's birth year. Each input setter marks the case dirty and reruns CalculatePV, which
' fills the results in a fixed order because each later step reads the field the earlier one
' wrote. GetAuditTrailData reruns the same helpers with a string passed by reference to collect a
' row-by-row trace, without changing the stored results.
Imports ElbeZa.CDF.Enum.CDFEnum

Public Class PensionValue

    ''' <summary>
    ''' Owning case. It supplies the pensioners' personal data, the marriage date and the life
    ''' expectancy table, and the setters use it to mark the case dirty.
    ''' </summary>
    Private ParentBO_ As CaseManager
    Private iData_ As ElbeZa.Data.IDataServer

#Region "Icles Meta Data Def"
    'ClassName: PensionVal
    'Property: PensionEstFor;                   Type=Int32; DefaultValue=1
    'Property: EqtDisCutOffDt;                  Type=DateTime; DefaultValue=DateTime.Today
    'Property: ValuationDt;                     Type=DateTime; DefaultValue=DateTime.Today
    'Property: PlanEntryDt;                     Type=DateTime; DefaultValue=DateTime.Today
    'Property: RetirementAge;                   Type=Int32; DefaultValue=65
    'Property: MonthlyPensionAmt;               Type=Double; DefaultValue=0
    'Property: CostOfLivingAdj;                 Type=Double; DefaultValue=0
    'Property: PreRetireInterestRateAssumption; Type=Double; DefaultValue=5
    'Property: PostRetireInterestRateAssumption; Type=Double; DefaultValue=5
    'Property: ExpectancyTable;                 Type=Int32; DefaultValue=3
    'Property: ConvertureFactor;                Type=Double; DefaultValue=0
#End Region

    ''' <summary>
    ''' Stores the parent only. The results stay 0 until an input changes or CalculatePV is called.
    ''' </summary>
    Friend Sub New(ByVal ParentBO As CaseManager)
        ParentBO_ = ParentBO
    End Sub

    Private PensionEstFor_ As Int32 = 1
    Public Property PensionEstFor() As Int32
        Get
            Return PensionEstFor_
        End Get
        Set(ByVal Value As Int32)
            ' Choosing the pensioner changes the gender and date of birth, and therefore the rows
            ' selected and every result. Like every setter here, an unchanged value returns
            ' without marking dirty or recalculating.
            If PensionEstFor_ <> Value Then
                ParentBO_.MarkDirty = True
                PensionEstFor_ = Value
                CalculatePV()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Cut-off date against which CalcConvertureFactor measures both the marriage span and the plan
    ''' span. Changing it does not recompute ConvertureFactor by itself.
    ''' </summary>
    Private EqtDisCutOffDt_ As Date = Date.Today
    Public Property EqtDisCutOffDt() As Date
        Get
            Return EqtDisCutOffDt_
        End Get
        Set(ByVal Value As Date)
            If EqtDisCutOffDt_ = Value Then Exit Property
            ParentBO_.MarkDirty = True
            EqtDisCutOffDt_ = Value
            CalculatePV()
        End Set
    End Property

    ''' <summary>
    ''' GetAge measures the pensioner's age at this date, and that age decides both the
    ''' pre-retirement rows and the number of discount years.
    ''' </summary>
    Private ValuationDt_ As Date = Date.Today
    Public Property ValuationDt() As Date
        Get
            Return ValuationDt_
        End Get
        Set(ByVal Value As Date)
            If ValuationDt_ = Value Then Exit Property
            ParentBO_.MarkDirty = True
            ValuationDt_ = Value
            CalculatePV()
        End Set
    End Property

    ''' <summary>
    ''' Start of plan participation, read only by CalcConvertureFactor.
    ''' </summary>
    Private PlanEntryDt_ As Date = Date.Today
    Public Property PlanEntryDt() As Date
        Get
            Return PlanEntryDt_
        End Get
        Set(ByVal Value As Date)
            If PlanEntryDt_ = Value Then Exit Property
            ParentBO_.MarkDirty = True
            PlanEntryDt_ = Value
            CalculatePV()
        End Set
    End Property

    ''' <summary>
    ''' Splits the life expectancy rows: ages from here upward price the payments, and ages below it
    ''' discount the value back to the valuation date.
    ''' </summary>
    Private RetirementAge_ As Int32 = 65
    Public Property RetirementAge() As Int32
        Get
            Return RetirementAge_
        End Get
        Set(ByVal Value As Int32)
            If RetirementAge_ <> Value Then
                ParentBO_.MarkDirty = True
                RetirementAge_ = Value
                CalculatePV()
            End If
        End Set
    End Property

    Private MonthlyPensionAmt_ As Double = 0
    Public Property MonthlyPensionAmt() As Double
        Get
            Return MonthlyPensionAmt_
        End Get
        Set(ByVal Value As Double)
            If MonthlyPensionAmt_ <> Value Then
                ParentBO_.MarkDirty = True
                MonthlyPensionAmt_ = Value
                CalculatePV()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Annual increase in percent, applied to the pension after each year of payments.
    ''' </summary>
    Private CostOfLivingAdj_ As Double = 0
    Public Property CostOfLivingAdj() As Double
        Get
            Return CostOfLivingAdj_
        End Get
        Set(ByVal Value As Double)
            If CostOfLivingAdj_ <> Value Then
                ParentBO_.MarkDirty = True
                CostOfLivingAdj_ = Value
                CalculatePV()
            End If
        End Set
    End Property

    Private PreRetireInterestRateAssumption_ As Double = 5
    Public Property PreRetireInterestRateAssumption() As Double
        Get
            Return PreRetireInterestRateAssumption_
        End Get
        Set(ByVal Value As Double)
            If PreRetireInterestRateAssumption_ <> Value Then
                ParentBO_.MarkDirty = True
                PreRetireInterestRateAssumption_ = Value
                CalculatePV()
            End If
        End Set
    End Property

    Private PostRetireInterestRateAssumption_ As Double = 5
    Public Property PostRetireInterestRateAssumption() As Double
        Get
            Return PostRetireInterestRateAssumption_
        End Get
        Set(ByVal Value As Double)
            If PostRetireInterestRateAssumption_ <> Value Then
                ParentBO_.MarkDirty = True
                PostRetireInterestRateAssumption_ = Value
                CalculatePV()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Code of the life expectancy table. GetGender and GetLifeExpType read it to pick the gender
    ''' rows and rate type rows.
    ''' </summary>
    Private ExpectancyTable_ As Int32 = 3
    Public Property ExpectancyTable() As Int32
        Get
            Return ExpectancyTable_
        End Get
        Set(ByVal Value As Int32)
            If ExpectancyTable_ <> Value Then
                ParentBO_.MarkDirty = True
                ExpectancyTable_ = Value
                CalculatePV()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Percentage applied to the valuation-date value by CalcMaritalPortionPensionValue. It can be
    ''' typed in or derived by CalcConvertureFactor.
    ''' </summary>
    Private ConvertureFactor_ As Double = 0
    Public Property ConvertureFactor() As Double
        Get
            Return ConvertureFactor_
        End Get
        Set(ByVal Value As Double)
            If ConvertureFactor_ <> Value Then
                ParentBO_.MarkDirty = True
                ConvertureFactor_ = Value
                CalculatePV()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raised last in CalculatePV, after all results are stored.
    ''' </summary>
    Public Event OnCalculateResult() 'CalculatePV calls this event because of changes
    Public Event OnPensionerValueChange() 'PensionerValueChange calls this event

    'Pensioner:  Payor or Receiver
    'PensionerDOB:    format as DateTime
    'PensionerGender: format as GenderTypeEnum
    '1 = Male
    '2 = Female
    'PensionerName:   format as String
    Friend Sub PensionerValueChange()
        ' OnPensionerValueChange fires before the recalculation, so its handlers still see results
        ' computed from the previous pensioner data. OnCalculateResult follows once CalculatePV
        ' finishes.
        RaiseEvent OnPensionerValueChange()
        'refresh the data
        CalculatePV()
    End Sub

    Public ReadOnly Property PensionerName() As String
        Get
            ' Any PensionEstFor value other than Payor selects the receiver. The same rule holds
            ' for gender and date of birth.
            If PensionEstFor = PensionEnum.Payor Then
                Return ParentBO_.DFData.Payor.Name
            Else
                Return ParentBO_.DFData.Receiver.Name
            End If
        End Get
    End Property

    Public ReadOnly Property PensionerGender() As Int32
        Get
            If PensionEstFor = PensionEnum.Payor Then
                Return ParentBO_.DFData.Payor.Gender
            Else
                Return ParentBO_.DFData.Receiver.Gender
            End If
        End Get
    End Property

    Public ReadOnly Property PensionerDOB() As String
        Get
            If PensionEstFor = PensionEnum.Payor Then
                ' Returned as a short date string. GetAge and GetFactoredRate convert it back with
                ' CDate, so both directions go through the current culture's date format.
                Return ParentBO_.DFData.Payor.DOB.ToShortDateString
            Else
                Return ParentBO_.DFData.Receiver.DOB.ToShortDateString
            End If
        End Get
    End Property

    Public ReadOnly Property PensionerDOM() As String
        Get
            Return ParentBO_.MarriageDate.ToShortDateString
        End Get
    End Property

    ''' <summary>
    ''' Number of rows from retirement age that CalcLifeExpectancyYears counted. No other
    ''' calculation here reads it.
    ''' </summary>
    Private LifeExcpectancyPensionStart_ As Int32 = 0
    Public ReadOnly Property LifeExcpectancyPensionStart() As Int32
        Get
            Return LifeExcpectancyPensionStart_
        End Get
    End Property

    Private PensionValueAtDtOfRetire_ As Int32 = 0
    Public ReadOnly Property PensionValueAtDtOfRetire() As Int32
        Get
            Return PensionValueAtDtOfRetire_
        End Get
    End Property

    ''' <summary>
    ''' The Double from CalcTotalValueAtValuationDt is rounded to whole dollars when stored here.
    ''' </summary>
    Private TotalPensionValueAtValDate_ As Int32 = 0
    Public ReadOnly Property TotalPensionValueAtValDate() As Int32
        Get
            Return TotalPensionValueAtValDate_
        End Get
    End Property

    Private MaritalPortion_ As Int32 = 0
    Public ReadOnly Property MaritalPortion() As Int32
        Get
            Return MaritalPortion_
        End Get
    End Property

    'GetAuditTrailData: Dev perform
    Public Function GetAuditTrailData() As String
        Dim AuditTrailDataString As String = ""
        ' The audit trace uses the same rows as CalculatePV, so its per-age lines match the stored
        ' values as long as no input has changed since the last calculation.
        Dim LEDT As DataTable = GetLifeExpectDataTable(ExpectanciesType.OverRetirementAge)

        AuditTrailDataString = "Defined Benfit Pension Value Estimation Autid Trial Report for Pension Value at Date Of Retirement" + vbNewLine + vbNewLine + _
            "Normal Retirament Age: " & RetirementAge & vbNewLine + _
            "Monthly Pension Amount: $" & MonthlyPensionAmt & vbNewLine + _
            "Annual Cost of Living Adjustment: " & CostOfLivingAdj & "%" & vbNewLine + _
            "Life Expectancy Table Used: " & CType(ExpectancyTable, LifeExpectancyTable).ToString() + vbNewLine + _
            "Post-Retirement Interest Rate: " & PostRetireInterestRateAssumption & "%" + vbNewLine + _
            "Total Pension Value at Date of Retirement $" & PensionValueAtDtOfRetire & vbNewLine

        ' The return value is discarded. The call only appends one line per age to the report
        ' through the ByRef parameter.
        GetTotalValueAtRetirement(LEDT, AuditTrailDataString)

        AuditTrailDataString = AuditTrailDataString + vbNewLine + vbNewLine + "Defined Benfit Pension Value Estimation Autid Trial Report for Pension Value at Date Of Valuation" + vbNewLine + vbNewLine + _
        "Age at Valuation: " & Me.GetAge & vbNewLine + _
        "Pre-Retirement Interest Rate: " & PreRetireInterestRateAssumption & "%" & vbNewLine + _
        "Total  Value at Date of Valuation $" & TotalPensionValueAtValDate & vbNewLine

        ' Appends survival lines for each age from the current age up to retirement. The totals in
        ' the header come from the stored fields, not from this call.
        CalcTotalValueAtValuationDt(AuditTrailDataString)

        Return AuditTrailDataString
    End Function

    Public Sub CalculatePV()

        ' Rows from retirement age upward feed both the life expectancy count and the value at
        ' retirement.
        Dim LifeExpDT As DataTable = GetLifeExpectDataTable(ExpectanciesType.OverRetirementAge)
        CalcLifeExpectancyYears(LifeExpDT)

        ' Passing Nothing skips all audit text building. This must run before the next step, which
        ' discounts the stored PensionValueAtDtOfRetire_.
        PensionValueAtDtOfRetire_ = GetTotalValueAtRetirement(LifeExpDT, Nothing)

        TotalPensionValueAtValDate_ = CalcTotalValueAtValuationDt(Nothing)

        ' Runs last because it scales the valuation-date total just stored.
        CalcMaritalPortionPensionValue()

        RaiseEvent OnCalculateResult()
    End Sub

    Public Sub CalcConvertureFactor()
        ' Both spans are counted in days and divided by 365. The marriage date arrives as a short
        ' date string.
        Dim marriage As Double = (DateDiff("d", PensionerDOM, EqtDisCutOffDt) / 365)
        Dim plan As Double = (DateDiff("d", PlanEntryDt, EqtDisCutOffDt) / 365)
        ' If the marriage date or the plan entry date is on or after the cut-off date, the factor
        ' is 0.
        If marriage <= 0 Or plan <= 0 Then
            ConvertureFactor = 0
            Exit Sub
        End If

        ' The marriage span as a percentage of the plan span, rounded to two places; for example,
        ' 10 years married over 20 years in the plan gives 50.00. A marriage longer than
        ' participation is capped at 100. Each assignment goes through the property, so a capped
        ' value recalculates twice.
        ConvertureFactor = Format(((marriage / plan) * 100), "0.00")
        If ConvertureFactor >= 100 Then
            ConvertureFactor = 100
        End If
    End Sub

#Region "Imports/Private Helper Functions"


    'Pensioner:  Payor or Receiver
    'GenderType: format as DBCodeTableEnum.GenderTypeEnum
    '1 = Male
    '2 = Female
    'RateType:    format as DBCodeTableEnum.RateTypeEnum
    '1 = RateType_Ind
    '2 = RateType_UKTi

    'LifeExpectanciesType: format as LifeExpectDataContainer 
    'Contains LifeExpectDataContainer columns: GenderTypeID, Age, Rate, Factor, RateTypeID
    'RetirementAge:   format as Int32 public property
    'PensionerDOB:    format as DateTime public property
    'GetFactoredRate: format as Double
    'DataType will be a DataTable and parameters will be:
    'LifeExpectanciesType, GenderType, RateType, RetirementAge, PensionerDOB
    Private Enum ExpectanciesType As Int32
        ''' <summary>
        ''' OverRetirementAge selects ages from RetirementAge upward. AgeToRetirement selects ages
        ''' from the current age up to, but not including, RetirementAge.
        ''' </summary>
        OverRetirementAge = 1
        AgeToRetirement = 2
    End Enum

    'LifeExpectanciesType       = based on value of ExpectanciesType
    'GenderType                 = use LifeExpectancyTables
    'RateType                   = use LifeExpectancyTables
    'GenderTypeID               = GenderType
    'RateTypeID                 = RateType
    'RetirementAge              = public property
    'Factor                     = GetFactoredRate
    'Age                        = format as String
    'Rate                       = RowRate
    Private Function GetLifeExpectDataTable(ByVal Value As ExpectanciesType) As DataTable
        Dim dt As DataTable
        Dim where As String
        Dim gt As GenderType = Me.GetGender
        Dim rt As LifeExpectancyType = Me.GetLifeExpType
        Dim DV As DataView = ParentBO_.GetLifeExpectanciesDataTable().DefaultView
        ' The enum values are concatenated as their numbers, giving a RowFilter such as
        ' GenderTypeID = g AND RateTypeID = r AND Age >= 65 for the default retirement age.
        where = "GenderTypeID = " & gt & " AND RateTypeID = " & rt
        Dim Age As Integer

        Select Case Value
            Case ExpectanciesType.OverRetirementAge
                where = where & " AND Age >= " & RetirementAge
            Case ExpectanciesType.AgeToRetirement
                Age = Me.GetAge()
                where = where & " AND Age >= " & Age & " AND Age < " & RetirementAge
            Case Else
                ' Only the two members above are accepted; any other value throws.
                Throw New Exception("Invalid Expectancy Type.")
        End Select

        ' Sorting by age ascending lets the callers multiply survival year by year and count years
        ' in order.
        With DV
            .RowFilter = where
            .Sort = "Age"
        End With

        ' ToTable copies the filtered, sorted rows into a new table, which the callers iterate.
        dt = DV.ToTable()

        Return dt

    End Function

    'GenderType, RateType, GenderTypeID, RateTypeID: use GetLifeExpectDataTable public function
    'LifeExpectancyTable, GenderType, RateType: implicitly define these using new datatables
    Private Function GetGender() As GenderType
        ' Only the Ind1994 and UKTi2000 tables use the pensioner's gender. Any other table selects
        ' unisex rows.
        Select Case Me.ExpectancyTable
            Case LifeExpectancyTable.Ind1994, LifeExpectancyTable.UKTi2000
                Return PensionerGender
            Case Else
                Return GenderType.Unisex
        End Select
    End Function

    Private Function GetLifeExpType() As LifeExpectancyTable
        Select Case Me.ExpectancyTable
            ' Both Ind1994 variants read Ind rate rows. Every other table reads UKTi rows.
            Case LifeExpectancyTable.Ind1994, LifeExpectancyTable.Ind1994Unisex
                Return LifeExpectancyType.Ind
            Case Else
                Return LifeExpectancyType.UKTi
        End Select
    End Function

    'Year of the life expectancy table for the rate type in use
    Private Function GetLifeExpTableYear() As Integer
        Dim lifeExpType As LifeExpectancyType = Me.GetLifeExpType
        ' Gives the base year of the rate rows, which GetFactoredRate uses as the starting point
        ' for projecting mortality improvement.
        Select Case lifeExpType
            Case LifeExpectancyType.UKTi
                Return LifeExpectancyTableYear.Ind2000
            Case Else
                Return LifeExpectancyTableYear.Ind1994
        End Select
    End Function

    'set LifeExcpectancyPensionStart = number of rows until the summed factored rate exceeds 1
    Private Sub CalcLifeExpectancyYears(ByVal DT As DataTable)
        Dim index As Integer = 0
        Dim sum As Double = 0
        ' An empty table leaves the count at 0. Otherwise the loop does not check the row count,
        ' so the factored rates must add up to more than 1 before the last row is reached. For
        ' example, rates of 0.4, 0.4 and 0.3 pass 1 on the third row, giving 3.
        If DT.Rows.Count > 0 Then
            Do Until sum > 1
                sum = sum + Me.GetFactoredRate(DT.Rows(index).Item("Age"), _
                                               DT.Rows(index).Item("Rate"), _
                                               DT.Rows(index).Item("Factor"))
                index = index + 1
            Loop
        End If
        LifeExcpectancyPensionStart_ = index
    End Sub

    'Factored rate of a row for the pensioner's year of birth
    Private Function GetFactoredRate(ByVal RowAge As Integer, ByVal RowRate As Double, ByVal RowFactor As Double) As Double
        Dim iBornInYear As Integer
        Dim FactoredRate As Double = 0
        Dim yeartoUse As Integer = GetLifeExpTableYear()
        ' Birth year plus the row's age is the calendar year the pensioner reaches that age. The
        ' exponent is how many years that year lies after the table's base year. If it is 10 years
        ' after, a rate of 0.02 with factor 0.01 becomes 0.02 × 0.99^10 ≈ 0.0181. A year before
        ' the base year gives a negative exponent and a larger rate.
        iBornInYear = CDate(PensionerDOB).Year 'when was the pensioner born
        'Factored Rate = Rate * (1 - Factor) ^((iBornInYear + Age) - YEAR OF TABLE
        FactoredRate = RowRate * ((1 - RowFactor) ^ ((iBornInYear + RowAge) - yeartoUse))
        Return FactoredRate
    End Function

    'GetTotalValueAtRetirement: Dev perform
    'AnnualPenAmt   = monthly pension amount * 12 months
    Private Function GetTotalValueAtRetirement(ByVal DT As DataTable, ByRef TotalValRetireAuditString As String) As Integer
        ' CoLAdj         = (new variable on UI), divided by 100
        ' YearCount      = counter that increments by one
        ' PostRetirIntRJ = Post Retirement Interest Rate Assumption, divided by 100
        Dim YearCount As Integer = 0
        Dim CurrentMortalValue As Double = 0
        Dim CummMortalValue As Double = 1
        ' Reads the backing fields directly. The annual amount starts at 12 times the monthly
        ' amount.
        Dim AnnualPenAmt As Double = MonthlyPensionAmt_ * 12
        Dim CoLAdj As Double = (CostOfLivingAdj / 100)
        Dim PostRetirIntRJ As Double = PostRetireInterestRateAssumption_ / 100
        Dim CurrentYearValue As Double = 0
        ' Untyped accumulator. It is reassigned from the Integer total each year, so the running
        ' sum is held in whole dollars.
        Dim CummValueRetirement As Object = 0.0
        Dim CummValueRetirementInt As Integer = 0
        Dim Row As DataRow
        For Each Row In DT.Rows
            YearCount = YearCount + 1

            ' Survival for the row's year is 1 minus the projected mortality rate. CummMortalValue
            ' is the product of these over all years so far.
            CurrentMortalValue = (1 - _
                                  Me.GetFactoredRate(Row.Item("Age"), _
                                                     Row.Item("Rate"), _
                                                     Row.Item("Factor")))

            CummMortalValue = CummMortalValue * CurrentMortalValue

            ' Year n's payment is discounted n years at the post-retirement rate and weighted by
            ' the chance of surviving to it. Example: 1000 monthly at 5 percent with a first-row
            ' rate of 0.01 gives 12000 / 1.05 × 0.99 ≈ 11314.29.
            CurrentYearValue = AnnualPenAmt / ((1 + PostRetirIntRJ) ^ YearCount) * CummMortalValue

            ' Assigning to an Integer rounds the running total to whole dollars every year, not
            ' only at the end, so 11314.29 is kept as 11314.
            CummValueRetirementInt = CummValueRetirement + CurrentYearValue
            CummValueRetirement = CummValueRetirementInt

            ' The increase is applied after the year is valued, so the first year is paid at the
            ' base amount; at 2 percent, 12000 becomes 12240 for the second year. The audit line
            ' below therefore shows the amount for the following year.
            AnnualPenAmt = AnnualPenAmt + (AnnualPenAmt * CoLAdj)

            If TotalValRetireAuditString IsNot Nothing Then
                TotalValRetireAuditString = TotalValRetireAuditString + vbNewLine + _
                "Age: " & Row.Item("Age") & _
                ", AnnualPenAmt: " & AnnualPenAmt & _
                ", Current Mortal Value: = " & CurrentMortalValue & _
                ", Cumm Mortal Value: = " & CummMortalValue & _
                ", Current Year Value: " & CurrentYearValue & _
                ", Cumm Value Retirement: " & CummValueRetirementInt
            End If

        Next
        Return CummValueRetirementInt
    End Function

    'Age of the pensioner at the valuation date
    Private Function GetAge() As Double
        Dim DOB As Date = CDate(PensionerDOB)
        ' Days divided by 365 is converted to Long, which rounds to the nearest whole year, so
        ' 50.6 years gives 51. A valuation date before birth gives 0.
        Dim Age As Long = DateDiff("d", DOB, ValuationDt) / 365
        If Age < 0 Then
            Age = 0
        End If
        Return Age
    End Function

    'Function CalcTotalValueAtValuationDt: Dev Perform
    'Age  Of Death significes the Age at retirement
    'PostRetirIntRJ is PostRetirementIntRate which is recieved from the UI
    'PreRetirIntRJ is PreRetirementIntRate which is recieved from the UI
    'CurrentMortalValue = (1 - RowFactoredValue) where factored value is retrieved by the given formula (Rate * (1 - Factor) ^ ((iBornInYear + Age) - Year))
    'CummMortalValue = CummMortalValue * CurrentMortalValue
    'PensionValueAtDtOfRetire_/(1 + PreRetirIntRJ) ^ YearsTillDeath
    Private Function CalcTotalValueAtValuationDt(ByRef TotalValRetireAuditString As String) As Double
        Dim CurrentAge As Integer = Me.GetAge
        Dim DT As DataTable = GetLifeExpectDataTable(ExpectanciesType.AgeToRetirement)
        Dim CurrentMortalValue As Double = 0
        Dim CummMortalValue As Double = 1
        Dim PreRetirIntRJ As Double = PreRetireInterestRateAssumption_ / 100
        ' For a pensioner at or past RetirementAge, the years are zero or negative, so the
        ' division leaves the value unchanged or raises it. The AgeToRetirement filter then
        ' returns no rows, leaving survival at 1.
        Dim YearsTillDeath As Integer = (RetirementAge - CurrentAge)
        ' Example: 150000 at retirement, 5 percent and 15 years give 150000 / 1.05^15 ≈ 72153
        ' before survival weighting.
        Dim Total As Double = (PensionValueAtDtOfRetire_ / ((1 + PreRetirIntRJ) ^ (YearsTillDeath)))
        Dim row As DataRow
        For Each row In DT.Rows

            CurrentMortalValue = (1 - _
                                  Me.GetFactoredRate(row.Item("Age"), _
                                                     row.Item("Rate"), _
                                                     row.Item("Factor")))


            ' Survival from the current age to retirement is the product of 1 minus each year's
            ' projected rate. The discounted value is multiplied by it once, after the loop.
            CummMortalValue = CummMortalValue * CurrentMortalValue
            If TotalValRetireAuditString IsNot Nothing Then
                TotalValRetireAuditString = TotalValRetireAuditString + vbNewLine + _
                "Age: " & row.Item("Age") & _
                ", Current Mortal Value: = " & CurrentMortalValue & _
                ", Cumm Mortal Value: = " & CummMortalValue
            End If
        Next
        Return Total * CummMortalValue
    End Function

    'PensionValueVal portion
    Private Sub CalcMaritalPortionPensionValue()
        ' Continuing the example, 72153 at a factor of 50 gives 36076.5. Storing it in an Int32
        ' rounds to the nearest even number, 36076.
        MaritalPortion_ = TotalPensionValueAtValDate_ * ConvertureFactor / 100
    End Sub

#End Region

End Class
