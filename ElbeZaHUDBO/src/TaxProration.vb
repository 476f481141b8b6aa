' Prorates property taxes at closing for five kinds of tax (city, county, school, condominium and
' sewer), each held as a TaxProGrp owned by one TaxProration. A TaxProGrp derives its period start
' date and day count from the closing date and period type, then computes a per-diem rate, the
' days the seller is responsible for, and a signed balance that is reported as over-paid or
' under-paid. TaxProration.CopyData loads each group from the Purchase's own TaxProration while
' LoadingData is set, which stops the setters from recalculating on their own. ApplytoMainCache
' raises an event that the owning TaxProration handles by copying the group back into the Purchase
' and writing its balance to one of two Purchase lines while blanking the other. Save writes all
' five groups as child elements of a Tax_Proration element.
Option Explicit On 
Imports Microsoft.VisualBasic
Imports ElbeZa.HUD.Common


'*********************************************************************
'
'    This is an extension of Disclosure bussiness object.
'    It contains 5 objects which could be used individually.
'    However, this is used for printing back up sheet only.
'
'*********************************************************************

Public Class TaxProGrp
    ''' <summary>
    ''' Date = Nothing is Date.MinValue; a date counts as present only when its short-date text
    ''' differs from Date.MinValue's.
    ''' </summary>
    Private StartDt_ As Date = Nothing
    Private ClosingDt_ As Date = Nothing
    Private StartDtExists_ As Boolean = False
    Private CloseDtExists_ As Boolean = False
    Private gPayTo_ As String = ""
    Private gIncludeCloseDt_ As Boolean = True
    Private TaxPerType_ As Int32 = Constants.TaxPeriodType.CalendarYear
    Private gNumDays_ As Int32 = 0
    Private gTaxAmt_ As Double = 0
    Private gSellerAmt_ As Double = 0
    Private gCopyTo_ As Boolean = False
    Private gShowCopy_ As Boolean = False
    Private ChkBoxText_ As String = ""
    ''' <summary>
    ''' Owning TaxProration, read by the PeriodType and ClosingDate setters so they skip
    ''' recalculation while the owner is loading data.
    ''' </summary>
    Private ParentBO_ As TaxProration
    ''' <summary>
    ''' Numbered 1 to 12 so a member can be passed straight to DateTime.DaysInMonth as a month
    ''' number.
    ''' </summary>
    Private Enum CalMonths
        Jan = 1
        Feb = 2
        Mar = 3
        Apr = 4
        May = 5
        Jun = 6
        July = 7
        Aug = 8
        Sep = 9
        Oct = 10
        Nov = 11
        Dec = 12
    End Enum
    Private mbDataChanged As Boolean = False
    ''' <summary>
    ''' Every public setter below sets this flag only when the incoming value differs from the
    ''' stored one, so copying identical data leaves it unchanged.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            mbDataChanged = Value
        End Set
    End Property

    ''' <summary>
    ''' Friend, so groups are created only inside this assembly, in practice by TaxProration's
    ''' constructor.
    ''' </summary>
    Friend Sub New(ByVal Parent As TaxProration)
        ParentBO_ = Parent
    End Sub
    ''' <summary>
    ''' The setter is Friend; TaxProration's constructor turns this on for the city and sewer groups
    ''' only.
    ''' </summary>
    Public Property ShowCopy() As Boolean
        Get
            Return gShowCopy_
        End Get
        Friend Set(ByVal Value As Boolean)
            gShowCopy_ = Value
        End Set
    End Property
    Public Property GetCopyChkBoxText() As String
        Get
            Return ChkBoxText_
        End Get
        Friend Set(ByVal Value As String)
            ChkBoxText_ = Value
        End Set
    End Property

    Public Property Payee() As String
        Get
            Return gPayTo_
        End Get
        Set(ByVal Value As String)
            If gPayTo_ <> Value Then
                MarkDirty() = True
                gPayTo_ = Value
            End If
        End Set
    End Property

    Public Property Include() As Boolean
        Get
            Return gIncludeCloseDt_
        End Get
        Set(ByVal Value As Boolean)
            If gIncludeCloseDt_ <> Value Then
                MarkDirty() = True
                gIncludeCloseDt_ = Value
            End If
        End Set
    End Property

    Public Property PeriodType() As Int32
        Get
            Return TaxPerType_
        End Get
        Set(ByVal Value As Int32)
            ' A changed period type moves the period start and length, so both are rebuilt from
            ' the closing date unless the owner is loading.
            If TaxPerType_ <> Value Then
                MarkDirty() = True
                TaxPerType_ = Value
                If Not ParentBO_.LoadingData Then
                    '       user can enter data in any order
                    '       so, make sure these following variables 
                    '       can not be calculated untill "closing date" 
                    '       is known
                    CalculateStartingDate()
                    ' Runs after CalculateStartingDate; both read ClosingDate, and TaxDays becomes
                    ' 0 when no closing date is set.
                    CalculateTaxDays()
                End If
            End If
        End Set
    End Property

    Public Property TaxDays() As Int32
        Get
            Return gNumDays_
        End Get
        Set(ByVal Value As Int32)
            If gNumDays_ <> Value Then
                MarkDirty() = True
                gNumDays_ = Value
            End If
        End Set
    End Property

    Public Property DueTaxAmount() As Double
        Get
            Return gTaxAmt_
        End Get
        Set(ByVal Value As Double)
            If gTaxAmt_ <> Value Then
                gTaxAmt_ = Value
                MarkDirty() = True
            End If
        End Set
    End Property

    Public Property SellerAmt() As Double
        Get
            Return gSellerAmt_
        End Get
        Set(ByVal Value As Double)
            If gSellerAmt_ <> Value Then
                gSellerAmt_ = Value
                MarkDirty() = True
            End If
        End Set
    End Property

    Public Property CopySummary() As Boolean
        Get
            Return gCopyTo_
        End Get
        Set(ByVal Value As Boolean)
            If gCopyTo_ <> Value Then
                MarkDirty() = True
                gCopyTo_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property SellerResponsibleDays() As Int32
        Get
            Dim liTotalDays As Int32 = 0
            ' Counts days from start date to closing date, plus one when the closing day is
            ' included. Example: start 1/1, closing 1/31 gives a DateDiff of 30, or 31 with
            ' Include. Yields 0 if either date is missing.
            If StartDateExists And ClosingDateExists Then
                liTotalDays = CType(DateDiff(DateInterval.Day, CDate(StartDate), CDate(ClosingDate)), Int32)
                If Include Then liTotalDays += 1
            End If
            Return liTotalDays
        End Get
    End Property

    Public ReadOnly Property PerDiemAmount() As Double
        Get
            Dim lfDiemAmt As Double = 0
            ' The zero check avoids dividing by zero; the rate is rounded to five decimals through
            ' Format. Example: 1200 / 365 = 3.28767.
            If Not TaxDays = 0 Then
                lfDiemAmt = CDbl(Format(DueTaxAmount / TaxDays, "0.00000"))
            End If
            Return lfDiemAmt
        End Get
    End Property

    Public ReadOnly Property BalanceAmount() As Double
        Get
            ' Always non-negative; the sign lives in GetActualBalAmt and is put into words by
            ' BalanceText.
            Return Math.Abs(GetActualBalAmt)
        End Get
    End Property

    Public ReadOnly Property GetActualBalAmt() As Double
        Get
            ' Seller's payment minus the seller's share, rounded to cents. Example: SellerAmt
            ' 1200, rate 3.28767, 31 days: 3.28767 * 31 = 101.91777, so 1200 - 101.91777 =
            ' 1098.08223, formatted to 1098.08 (over-paid).
            Return CDbl(Format(SellerAmt - (PerDiemAmount * SellerResponsibleDays), "0.00"))
        End Get
    End Property

    Public ReadOnly Property BalanceText() As String
        Get
            Dim lsText As String = ""
            ' A balance of exactly zero falls into the Under-Paid branch.
            If GetActualBalAmt > 0 Then
                lsText = "Over-Paid"
            Else
                lsText = "Under-Paid"
            End If
            Return lsText
        End Get
    End Property

    Public Property StartDate() As String
        Get
            ' A missing date is returned as Date.MinValue's short-date text, not as an empty
            ' string.
            Return StartDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Compares and stores at day precision: the round trip through ToShortDateString drops
            ' any time part. CDate raises an exception if Value is not a date.
            If StartDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty() = True
                StartDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property

    Public Property StartDateExists() As Boolean
        Get
            ' Derived from the stored date, not from StartDtExists_; that flag only decides
            ' whether the setter clears the date.
            Return (StartDt_.ToShortDateString <> Date.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If StartDtExists_ <> Value Then
                MarkDirty() = True
                StartDtExists_ = Value
            End If
            ' Runs whenever Value is False, even if the flag did not change, resetting the date to
            ' Date.MinValue; setting True does not supply a date.
            If Not StartDtExists_ Then StartDate = Date.MinValue.ToShortDateString
        End Set
    End Property

    Public Property ClosingDate() As String
        Get
            Return ClosingDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If ClosingDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty() = True
                ClosingDt_ = CDate(CDate(Value).ToShortDateString)

                ' Recalculation happens only when the closing date actually changes and the owner
                ' is not loading, so the user may enter fields in any order.
                If Not ParentBO_.LoadingData Then
                    '       the user can enter data in any order
                    '       so, make sure these following property
                    '       can not be calculated untill "closing date" 
                    '       is known
                    CalculateStartingDate()
                    CalculateTaxDays()
                End If
            End If
        End Set
    End Property

    Public Property ClosingDateExists() As Boolean
        Get
            Return (ClosingDt_.ToShortDateString <> Date.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If CloseDtExists_ <> Value Then
                MarkDirty() = True
                CloseDtExists_ = Value
            End If
            ' Setting the closing date back to Date.MinValue goes through the setter above, so
            ' when not loading the start date is recomputed from that empty date and TaxDays drops
            ' to 0.
            If Not CloseDtExists_ Then ClosingDate = Date.MinValue.ToShortDateString
        End Set
    End Property

    Public ReadOnly Property EndingDateExists() As Boolean
        Get
            ' The ending date is derived from the start date, so it exists exactly when the start
            ' date does.
            Return StartDateExists
        End Get
    End Property

    Public ReadOnly Property EndingDate() As String
        Get
            Dim lsReturn As String = StartDate
            If StartDateExists Then
                ' Inclusive end of the period: start plus TaxDays minus one. Example: Quarter
                ' starting 4/1 has 30 + 31 + 30 = 91 days, giving 6/30.
                lsReturn = CDate(CDate(StartDate).AddDays(TaxDays - 1))
            Else
                lsReturn = StartDate
            End If

            Return lsReturn
        End Get
    End Property

    '*********************************************************************
    '  
    '    "closing date" has to set first...then 
    '   "tax period type" and "tax days" property 
    '********************************************************************* 
    Private Sub CalculateTaxDays()
        ' Sets TaxDays to the length of the calendar period that contains the closing date.
        ' Example: closing 5/15/2024 gives 366 for CalendarYear, 31 for CalendarMonth, 91 for
        ' Quarter (Apr to Jun) and 182 for HalfYear (Jan to Jun).
        Dim liTotalNumOfDays As Int32 = 0
        Dim CloseDt As Date = CDate(ClosingDate)
        Dim TaxPerType As Constants.TaxPeriodType = PeriodType
        Dim DtNothing As Date = Nothing

        ' With no closing date, or with a period type that no Case matches, the count stays 0 and
        ' TaxDays is set to 0.
        If CloseDt <> CDate(DtNothing.ToShortDateString) Then
            Select Case TaxPerType
                Case Constants.TaxPeriodType.CalendarYear
                    liTotalNumOfDays = GetNumOfDays(CloseDt.Year, CalMonths.Jan, CalMonths.Dec)
                Case Constants.TaxPeriodType.CalendarMonth
                    liTotalNumOfDays = System.DateTime.DaysInMonth(CloseDt.Year, CloseDt.Month)
                Case Constants.TaxPeriodType.Quarter
                    ' Quarter boundaries are months 1-3, 4-6, 7-9 and 10-12; the month ranges here
                    ' must match those in CalculateStartingDate so EndingDate lands on the
                    ' period's last day.
                    If CloseDt.Month <= 3 Then
                        liTotalNumOfDays = GetNumOfDays(CloseDt.Year, CalMonths.Jan, CalMonths.Mar)
                    ElseIf CloseDt.Month > 3 And CloseDt.Month <= 6 Then
                        liTotalNumOfDays = GetNumOfDays(CloseDt.Year, CalMonths.Apr, CalMonths.Jun)
                    ElseIf CloseDt.Month > 6 And CloseDt.Month <= 9 Then
                        liTotalNumOfDays = GetNumOfDays(CloseDt.Year, CalMonths.July, CalMonths.Sep)
                    Else
                        liTotalNumOfDays = GetNumOfDays(CloseDt.Year, CalMonths.Oct, CalMonths.Dec)
                    End If
                Case Constants.TaxPeriodType.HalfYear
                    If CloseDt.Month <= 6 Then
                        liTotalNumOfDays = GetNumOfDays(CloseDt.Year, CalMonths.Jan, CalMonths.Jun)
                    Else
                        liTotalNumOfDays = GetNumOfDays(CloseDt.Year, CalMonths.July, CalMonths.Dec)
                    End If
            End Select

        End If
        TaxDays = liTotalNumOfDays
    End Sub



    ''' <summary>
    ''' Adds DaysInMonth for each month from FromMonth through ToMonth inclusive in the given year,
    ''' so leap-year Februaries count 29. Returns 0 if FromMonth is after ToMonth.
    ''' </summary>
    Private Function GetNumOfDays(ByVal CloseYear As Int32, ByVal FromMonth As CalMonths, ByVal ToMonth As CalMonths) As Int32
        Dim liTotalDay As Int32 = 0
        Dim liCount As Int32
        For liCount = CType(FromMonth, Int32) To CType(ToMonth, Int32)
            liTotalDay = liTotalDay + System.DateTime.DaysInMonth(CloseYear, liCount)
        Next
        Return liTotalDay
    End Function

    '*********************************************************************
    '
    '   calculate starting date based on closing date
    '   and tax period type
    '********************************************************************* 
    Private Sub CalculateStartingDate()
        ' Sets StartDate to the first day of the period containing the closing date, using the
        ' same period boundaries as CalculateTaxDays.
        Dim CloseDt As Date = CDate(ClosingDate)
        Dim StartDt As Date = Nothing
        Dim TaxPerType As Constants.TaxPeriodType = PeriodType
        Dim DtNothing As Date = Nothing

        ' Default start is Date.MinValue, so a period type that no Case matches leaves the start
        ' date cleared.
        StartDt = CDate(DtNothing.ToShortDateString)

        TaxPerType = PeriodType
        Select Case TaxPerType
            Case Constants.TaxPeriodType.CalendarYear
                ' Parsing "01/01/" plus the year gives January 1 of the closing year, the same
                ' start the New Date calls produce for the other periods.
                StartDt = CDate(CDate("01/01/" & CloseDt.Year).ToShortDateString)
            Case Constants.TaxPeriodType.CalendarMonth
                StartDt = New Date(CloseDt.Year, CloseDt.Month, 1)
            Case Constants.TaxPeriodType.HalfYear
                If CloseDt.Month <= 6 Then
                    StartDt = CDate(CDate("01/01/" & CloseDt.Year).ToShortDateString)
                Else
                    StartDt = New Date(CloseDt.Year, 7, 1)
                End If
            Case Constants.TaxPeriodType.Quarter
                If CloseDt.Month <= 3 Then
                    StartDt = CDate(CDate("01/01/" & CloseDt.Year).ToShortDateString)
                ElseIf CloseDt.Month > 3 And CloseDt.Month <= 6 Then
                    StartDt = New Date(CloseDt.Year, 4, 1)
                ElseIf CloseDt.Month > 6 And CloseDt.Month <= 9 Then
                    StartDt = New Date(CloseDt.Year, 7, 1)
                Else
                    StartDt = New Date(CloseDt.Year, 10, 1)
                End If
        End Select

        ' Assigned through the StartDate property so the day-precision comparison and dirty
        ' marking apply.
        StartDate = CType(StartDt, String)
    End Sub

    ''' <summary>
    ''' True only when a start date is set and both SellerAmt and DueTaxAmount are nonzero, since
    ''' Nothing compared with a Double means 0.
    ''' </summary>
    Private Function IsDataExist() As Boolean
        Dim lbReturnExist As Boolean = False


        lbReturnExist = StartDateExists And (SellerAmt <> Nothing) And (DueTaxAmount <> Nothing)

        Return lbReturnExist
    End Function


    ''' <summary>
    ''' Copies Source into this group, then, when the copy lacks a start date or either amount and a
    ''' settlement date is known, seeds the closing date from it. The explicit recalculation is
    ''' needed because TaxProration.CopyData sets LoadingData, which stops the ClosingDate setter
    ''' from recalculating.
    ''' </summary>
    Friend Overloads Sub CopyData(ByVal Source As TaxProGrp, ByVal SettlementDate As Date)
        CopyData(Source, Me)
        If Not IsDataExist() Then
            If SettlementDate.ToShortDateString <> Date.MinValue.ToShortDateString Then
                ClosingDate() = CType(SettlementDate, String)
                CalculateStartingDate()
                CalculateTaxDays()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each Exists flag is assigned after its date, so a source without a date clears the
    ''' destination's date. PeriodType comes before ClosingDate; when Destination's owner is not
    ''' loading and the closing date changes, the ClosingDate setter recomputes StartDate and
    ''' TaxDays, replacing the values copied earlier.
    ''' </summary>
    Friend Overloads Sub CopyData(ByVal Source As TaxProGrp, ByVal Destination As TaxProGrp)
        With Source
            Destination.ShowCopy = .ShowCopy
            Destination.Include = .Include
            Destination.PeriodType = .PeriodType
            Destination.TaxDays = .TaxDays
            Destination.DueTaxAmount = .DueTaxAmount
            Destination.SellerAmt = .SellerAmt
            Destination.CopySummary = .CopySummary
            Destination.Payee = .Payee
            Destination.StartDate = .StartDate
            Destination.StartDateExists = .StartDateExists
            Destination.ClosingDate = .ClosingDate
            Destination.ClosingDateExists = .ClosingDateExists
        End With
    End Sub
    Friend Event onApplytoMainCache(ByVal ParentBO As Purchase)
    ''' <summary>
    ''' The event is handled by the owning TaxProration, which copies this group into ParentBO and
    ''' posts its balance to the Purchase lines.
    ''' </summary>
    Public Overloads Sub ApplytoMainCache(ByVal ParentBO As Purchase)
        RaiseEvent onApplytoMainCache(ParentBO)
    End Sub
    ''' <summary>
    ''' Writes one element named CompName into the Purchase manager's open writer, so the caller
    ''' must already have started the enclosing element; dates are written as short-date text and
    ''' other values through CType to String.
    ''' </summary>
    Friend Overloads Sub Save(ByVal ParentBO As Purchase, ByVal CompName As String)
        With ParentBO.Manager.TextWriter
            .WriteStartElement(CompName)
            .WriteAttributeString("ShowCopy", CType(ShowCopy, String))
            .WriteAttributeString("include", CType(Include, String))
            .WriteAttributeString("CopySummary", CType(CopySummary, String))
            .WriteAttributeString("payee", Payee)
            .WriteAttributeString("PeriodType", CType(PeriodType, String))
            .WriteAttributeString("TaxDays", CType(TaxDays, String))
            .WriteAttributeString("DueTaxAmount", CType(DueTaxAmount, String))
            .WriteAttributeString("SellerAmt", CType(SellerAmt, String))
            .WriteAttributeString("StartDate", StartDate)
            .WriteAttributeString("ClosingDate", ClosingDate)
            .WriteEndElement()
        End With
    End Sub
End Class

Public Class TaxProration
    Private WithEvents CityTax_ As TaxProGrp
    Private WithEvents CountyTax_ As TaxProGrp
    Private WithEvents SchoolTax_ As TaxProGrp
    Private WithEvents CondominiumTax_ As TaxProGrp
    Private WithEvents SewerTax_ As TaxProGrp
    ''' <summary>
    ''' While True, the PeriodType and ClosingDate setters of all five groups skip recalculating
    ''' start date and tax days.
    ''' </summary>
    Private mbLoadingData As Boolean = False

    ''' <summary>
    ''' Only the city and sewer groups start with CopySummary and ShowCopy on and get checkbox text;
    ''' the other three keep their field defaults.
    ''' </summary>
    Public Sub New()
        CityTax_ = New TaxProGrp(Me)
        CountyTax_ = New TaxProGrp(Me)
        SchoolTax_ = New TaxProGrp(Me)
        CondominiumTax_ = New TaxProGrp(Me)
        SewerTax_ = New TaxProGrp(Me)

        '       These two values should be set to "True"
        '       (copy summary and copy summary to)
        With CityTax_
            .CopySummary = True
            .ShowCopy = True
            .GetCopyChkBoxText = "Copy summary to lines 216-219"
        End With
        With SewerTax_
            .CopySummary = True
            .ShowCopy = True
            .GetCopyChkBoxText = "Copy summary to lines 516-519"
        End With

        ' Runs after all five groups exist, because it sets Include on each of them.
        SetDefaultIncludeClosingDate()
    End Sub
    Friend Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal Value As Boolean)
            mbLoadingData = Value
        End Set
    End Property
    Public ReadOnly Property CityTax() As TaxProGrp
        Get
            Return CityTax_
        End Get
    End Property
    Public ReadOnly Property CountyTax() As TaxProGrp
        Get
            Return CountyTax_
        End Get
    End Property
    Public ReadOnly Property SchoolTax() As TaxProGrp
        Get
            Return SchoolTax_
        End Get
    End Property
    Public ReadOnly Property CondominiumTax() As TaxProGrp
        Get
            Return CondominiumTax_
        End Get
    End Property
    Public ReadOnly Property SewerTax() As TaxProGrp
        Get
            Return SewerTax_
        End Get
    End Property
    ''' <summary>
    ''' Loads every group from the Purchase's TaxProration using its settlement date. LoadingData
    ''' stays True for the whole copy and is reset in Finally even when an exception occurs; the
    ''' Catch rethrows it unchanged.
    ''' </summary>
    Public Sub CopyData(ByVal ParentBO As Purchase)
        Try
            LoadingData = True


            'Now this loads the data, but will not "cause" an autoclosing check
            Dim sfROBO As TaxProration = ParentBO.TaxProration
            ' CDate raises an exception if the settlement date text is not a date; the Finally
            ' block still clears LoadingData.
            Dim settlementDate As Date = CDate(ParentBO.SettlementAgent.SettlementDate)
            CityTax.CopyData(sfROBO.CityTax, settlementDate)
            CountyTax.CopyData(sfROBO.CountyTax, settlementDate)
            SchoolTax.CopyData(sfROBO.SchoolTax, settlementDate)
            CondominiumTax.CopyData(sfROBO.CondominiumTax, settlementDate)
            SewerTax.CopyData(sfROBO.SewerTax, settlementDate)
        Catch ex As Exception
            Throw
        Finally
            LoadingData = False
        End Try
    End Sub
    ''' <summary>
    ''' Include is True for every group only when the DefaultTaxProExpense setting, read as a
    ''' number, equals IncludeClosingDate; otherwise all five get False. CDbl raises an exception if
    ''' the setting is not numeric.
    ''' </summary>
    Private Sub SetDefaultIncludeClosingDate()
        '       by default disclosure user setting page:
        '       "tax Pro expense"
        '       "closing date will be include"...NO
        Dim lObjSetting As DefaultSettings = New DefaultSettings()
        Dim lvDefaultVar As Boolean = False

        If CDbl(lObjSetting.DefaultTaxProExpense) = Constants.TaxProExp.IncludeClosingDate Then
            lvDefaultVar = True
        End If
        CityTax_.Include = lvDefaultVar
        CountyTax_.Include = lvDefaultVar
        SchoolTax_.Include = lvDefaultVar
        CondominiumTax_.Include = lvDefaultVar
        SewerTax_.Include = lvDefaultVar
    End Sub
    ''' <summary>
    ''' Copies this group into the Purchase's city group, then posts the balance. A positive balance
    ''' goes to Group100.Line6 dated closing to ending date and blanks Group200.Line10; otherwise
    ''' Group200.Line10 gets it dated start to closing date and Group100.Line6 is blanked, so only
    ''' one of the two lines carries an amount.
    ''' </summary>
    Private Sub CityTax__onApplytoMainCache( _
            ByVal ParentBO As Purchase) _
            Handles CityTax_.onApplytoMainCache
        Dim CityTax As TaxProGrp = CityTax_
        Dim ParentTax As TaxProGrp = ParentBO.TaxProration.CityTax

        ParentTax.CopyData(CityTax, ParentTax)

        With CityTax
            ' Example: a balance of 1098.08 puts 1098.08 on Group100.Line6 and zeroes
            ' Group200.Line10; a balance of -50 puts 50 on Group200.Line10 instead.
            If .GetActualBalAmt > 0 Then
                ParentBO.Group100.Line6.FromDate = .ClosingDate
                ParentBO.Group100.Line6.ToDate = .EndingDate
                ParentBO.Group100.Line6.Amount = .BalanceAmount
                ParentBO.Group100.Line6.Description = .Payee
                With ParentBO.Group200.Line10
                    .Description = ""
                    .FromDateExists = False
                    .ToDateExists = False
                    .Amount = 0
                End With
            Else
                ParentBO.Group200.Line10.FromDate = .StartDate
                ParentBO.Group200.Line10.ToDate = .ClosingDate
                ParentBO.Group200.Line10.Amount = .BalanceAmount
                ParentBO.Group200.Line10.Description = .Payee
                With ParentBO.Group100.Line6
                    .Description = ""
                    .FromDateExists = False
                    .ToDateExists = False
                    .Amount = 0
                End With
            End If

            ' Only when CopySummary is set, which the constructor turns on for the city group, is
            ' the group's description also copied into Group200.
            If .CopySummary Then ParentBO.Group200.CopyCityDescription(CityTax)
        End With
    End Sub

    ''' <summary>
    ''' Same over/under split as the city handler, using Group100.Line7 and Group200.Line11, with no
    ''' copy-summary step.
    ''' </summary>
    Private Sub CountyTax__onApplytoMainCache( _
            ByVal ParentBO As Purchase) _
            Handles CountyTax_.onApplytoMainCache
        Dim CountyTax As TaxProGrp = CountyTax_
        Dim ParentTax As TaxProGrp = ParentBO.TaxProration.CountyTax

        ParentTax.CopyData(CountyTax, ParentTax)

        With CountyTax
            If .GetActualBalAmt > 0 Then
                ParentBO.Group100.Line7.FromDate = .ClosingDate
                ParentBO.Group100.Line7.ToDate = .EndingDate
                ParentBO.Group100.Line7.Amount = .BalanceAmount
                ParentBO.Group100.Line7.Description = .Payee
                With ParentBO.Group200.Line11
                    .Description = ""
                    .FromDateExists = False
                    .ToDateExists = False
                    .Amount = 0
                End With
            Else
                ParentBO.Group200.Line11.FromDate = .StartDate
                ParentBO.Group200.Line11.ToDate = .ClosingDate
                ParentBO.Group200.Line11.Amount = .BalanceAmount
                ParentBO.Group200.Line11.Description = .Payee
                With ParentBO.Group100.Line7
                    .Description = ""
                    .FromDateExists = False
                    .ToDateExists = False
                    .Amount = 0
                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' School lines take no separate date fields; the period is written into the description as two
    ''' short-date strings joined by a hyphen. Positive balances go to Group100.Line10, others to
    ''' Group200.Line14, and the unused line is blanked.
    ''' </summary>
    Private Sub SchoolTax__onApplytoMainCache( _
            ByVal ParentBO As Purchase) _
            Handles SchoolTax_.onApplytoMainCache
        Dim SchoolTax As TaxProGrp = SchoolTax_
        Dim ParentTax As TaxProGrp = ParentBO.TaxProration.SchoolTax

        ParentTax.CopyData(SchoolTax, ParentTax)

        With SchoolTax
            If .GetActualBalAmt > 0 Then
                ParentBO.Group100.Line10.Description = "School Tax " + .ClosingDate + "-" + .EndingDate
                ParentBO.Group100.Line10.Amount = .BalanceAmount

                With ParentBO.Group200.Line14
                    .Description = ""
                    .Amount = 0
                End With
            Else
                ParentBO.Group200.Line14.Description = "School Tax " + .StartDate + "-" + .ClosingDate
                ParentBO.Group200.Line14.Amount = .BalanceAmount

                With ParentBO.Group100.Line10
                    .Description = ""
                    .Amount = 0
                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' Uses a fixed description and no dates: positive balances go to Group100.Line11, others to
    ''' Group200.Line15, and the unused line is blanked.
    ''' </summary>
    Private Sub CondominiumTax__onApplytoMainCache( _
            ByVal ParentBO As Purchase) _
            Handles CondominiumTax_.onApplytoMainCache
        Dim MyCondominiumTax As TaxProGrp = CondominiumTax_
        Dim ParentTax As TaxProGrp = ParentBO.TaxProration.CondominiumTax

        ParentTax.CopyData(MyCondominiumTax, ParentTax)

        With MyCondominiumTax
            If .GetActualBalAmt > 0 Then
                ParentBO.Group100.Line11.Description = "Condominium Charges"
                ParentBO.Group100.Line11.Amount = .BalanceAmount

                With ParentBO.Group200.Line15
                    .Description = ""
                    .Amount = 0
                End With
            Else
                ParentBO.Group200.Line15.Description = "Condominium Charges"
                ParentBO.Group200.Line15.Amount = .BalanceAmount

                With ParentBO.Group100.Line11
                    .Description = ""
                    .Amount = 0
                End With
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fixed description: positive balances go to Group100.Line9, others to Group200.Line13, and
    ''' the unused line is blanked. When CopySummary is set, the group's description is also copied
    ''' into Group500 rather than Group200.
    ''' </summary>
    Private Sub SewerTax__onApplytoMainCache( _
            ByVal ParentBO As Purchase) _
            Handles SewerTax_.onApplytoMainCache
        Dim SewerTax As TaxProGrp = SewerTax_
        Dim ParentTax As TaxProGrp = ParentBO.TaxProration.SewerTax

        ParentTax.CopyData(SewerTax, ParentTax)

        With SewerTax
            If .GetActualBalAmt > 0 Then
                ParentBO.Group100.Line9.Description = "Sewer Adjustments"
                ParentBO.Group100.Line9.Amount = .BalanceAmount

                With ParentBO.Group200.Line13
                    .Description = ""
                    .Amount = 0
                End With
            Else
                ParentBO.Group200.Line13.Description = "Sewer Adjustments"
                ParentBO.Group200.Line13.Amount = .BalanceAmount

                With ParentBO.Group100.Line9
                    .Description = ""
                    .Amount = 0
                End With
            End If

            If .CopySummary Then ParentBO.Group500.CopyCityDescription(SewerTax)
        End With
    End Sub
    ''' <summary>
    ''' Wraps the five groups in one Tax_Proration element, written in the order city, county,
    ''' condo, school, sewer, each under a lowercase element name.
    ''' </summary>
    Friend Overloads Sub Save(ByVal ParentBO As Purchase)
        ParentBO.Manager.TextWriter.WriteStartElement("Tax_Proration")
        CityTax.Save(ParentBO, "city")
        CountyTax.Save(ParentBO, "county")
        CondominiumTax.Save(ParentBO, "condo")
        SchoolTax.Save(ParentBO, "school")
        SewerTax.Save(ParentBO, "sewer")
        ParentBO.Manager.TextWriter.WriteEndElement()
    End Sub
End Class
