Imports ElbeZa.CDF.[Enum]
Imports System.Math

''' <summary>
''' Start and end both default to today. Any setter that changes a value marks the case dirty,
''' recalculates, and raises OnCalculateResult.
''' </summary>
Public Class DateDuration
    Private ParentBO_ As CaseManager
    Public Event OnCalculateResult()

    Private StartDt_ As Date = Date.Today
    Private EndDt_ As Date = Date.Today
    Private IncludeEndDate_ As Boolean = False
    Private Duration_ As Integer = 0
    Private DurationYears_ As Integer = 0
    Private DurationMonths_ As Integer = 0
    Private DurationDays_ As Integer = 0

    Public Sub New(ByVal ParentBO As CaseManager)
        ParentBO_ = ParentBO
    End Sub

    Public Property StartDt() As Date
        Get
            Return StartDt_
        End Get
        Set(ByVal Value As Date)
            If StartDt_ <> Value Then
                ParentBO_.MarkDirty = True
                StartDt_ = Value
                CalculateDuration()
            End If
        End Set
    End Property

    Public Property EndDt() As Date
        Get
            Return EndDt_
        End Get
        Set(ByVal Value As Date)
            If EndDt_ <> Value Then
                ParentBO_.MarkDirty = True
                EndDt_ = Value
                CalculateDuration()
            End If
        End Set
    End Property

    Public Property IncludeEndDate() As Boolean
        Get
            Return IncludeEndDate_
        End Get
        Set(ByVal Value As Boolean)
            If IncludeEndDate_ <> Value Then
                ParentBO_.MarkDirty = True
                IncludeEndDate_ = Value
                CalculateDuration()
            End If
        End Set
    End Property

    Public ReadOnly Property Duration() As Integer
        Get
            Return Duration_
        End Get
    End Property

    Public ReadOnly Property DurationYears() As Integer
        Get
            Return DurationYears_
        End Get
    End Property

    Public ReadOnly Property DurationMonths() As Integer
        Get
            Return DurationMonths_
        End Get
    End Property

    Public ReadOnly Property DurationDays() As Integer
        Get
            Return DurationDays_
        End Get
    End Property

    Public Sub CalculateDuration()
        Y_M_D_Diff(StartDt, EndDt)
        RaiseEvent OnCalculateResult()
    End Sub

    Private Sub Y_M_D_Diff(ByVal StartDate As Date, ByVal EndDate As Date)
        ' Dates are swapped if reversed, so every result is non-negative and argument order does
        ' not matter.
        If EndDate < StartDate Then
            Dim TempDate As Date
            TempDate = StartDate
            StartDate = EndDate
            EndDate = TempDate
        End If

        '
        ' Get the total number of days between the 
        ' two dates. This is accurate for determining 
        ' the number of days since we aren't including 
        ' months (with different numbers of days) in the
        ' calculation at this point. However, this 
        ' becomes inaccurate when we deal with the months
        ' and start comparing complete months together 
        ' since the number of days in a month can vary. 
        ' If we calculate the days first, then the numbers
        ' of days left over will not allow us to skip a
        ' full month erroneously. 
        ' i.e., if we determine that are two dates are
        ' 5 weeks and 5 days apart, then we have the 
        ' following situation...
        '
        '         Month 1         Month 2         
        '       | Week 1 | Week 2 | Week 3 | Week 4 | Week 5 |
        '                    |---------------------------|5 Days 
        '               June 15                      July 20
        ' (Days are not really aligned with weeks, but 
        ' this is just to illustrate the point).
        '
        ' Therefore, we can already be certain that there
        ' will not be 2 full months (June 15 + 2 months = 
        ' August 15 which is past June 20. So, we can just 
        ' check against 1 month at a time starting from 
        ' the date with the greatest year, month, and day 
        ' value and subtracting out until we reach the 
        ' first date. 
        '
        Duration_ = DateDiff("d", StartDate, EndDate)
        ' Counts both ends when set. Example: Jan 1 to Jan 10 is 9 days, or 10 with
        ' IncludeEndDate.
        If IncludeEndDate_ Then
            Duration_ = Duration_ + 1
        End If

        'There is no need to complicate the year/month/day
        'computations by including a start or end date, 
        'like in the DateDuration. Always evaluate the duration
        'based on actual dates given, for the years, months and days
        'There was a bug regarding this fact.
        If EndDate.Year > StartDate.Year Then
            ' Subtracting the start year leaves the year difference, e.g. 2023 - 2020 = 3. When
            ' both years match, this is skipped and the count is reset at the end.
            DurationYears_ = (EndDate.AddYears(-(StartDate.Year))).Year
        End If

        ' Gives the month difference modulo 12, with 0 showing as 12. Example: March to June gives
        ' 3, June to June gives 12, and the 12 is folded into a year below.
        DurationMonths_ = EndDate.AddMonths(-(StartDate.Month)).Month

        'this case occurs during differences accross years 
        'ex. 6 month and 8 days before appropriate year away
        If EndDate.Month <= StartDate.Month Then
            If DurationYears_ > 0 Then
                DurationYears_ -= 1
            End If
        End If

        ' Gives the day difference when the end day is later. Example: Jan 5 to Mar 20 gives 15.
        ' Otherwise it wraps into the previous month's length.
        DurationDays_ = EndDate.AddDays(-(StartDate.Day)).Day

        If IncludeEndDate_ Then
            DurationDays_ = DurationDays_ + 1
        End If

        If EndDate.Day <= StartDate.Day Then
            If DurationMonths_ > 0 Then
                DurationMonths_ -= 1
            End If
        End If

        ' Same day of month means whole months: days are 0 even with IncludeEndDate, and this
        ' undoes the decrement just above.
        If StartDate.Day = EndDate.Day Then
            DurationDays_ = 0
            DurationMonths_ += 1
        End If

        'Cases exist in which the duration months come out to be some integral
        'of a year. In such cases, adjust the years and months accordingly
        'such that the maximum number of months is 11. Ref: BugID 1232
        If DurationMonths_ = 12 Then
            DurationMonths_ = 0
            DurationYears_ += 1
        End If

        'Special meaning of Month
        If StartDate.Year = EndDate.Year Then
            If StartDate.Month = StartDate.Month Then
                DurationYears_ = 0
            End If
        End If

    End Sub
End Class
