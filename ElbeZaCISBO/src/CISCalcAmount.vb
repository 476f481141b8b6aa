' Holds one money figure for a case together with eight breakdown amounts, from annual down to
' hourly, converts them into a weekly or monthly total, and keeps a nested year-to-date helper
' that turns a year-to-date figure into an annual amount. Each breakdown amount's CalcTotal event
' drives CalculateTotal, which stores Total_ and raises TotalChanged. ApplyChanges then copies
' Total_ into Amount. Every setter that changes a value flags the CaseManager dirty, and the
' change events they raise are held back while the manager reports LoadingData. SaveCompElement
' writes the whole state, with a YearToDate child, through the manager's shared TextWriter.
Option Explicit On

Imports ElbeZa.CIS.Common

Public Class CISCalcAmount

    ''' <summary>
    ''' Picks the period that CalculateTotal converts the breakdown into: Weekly uses GetWeeklyTotal
    ''' and Monthly uses GetMonthlyTotal.
    ''' </summary>
    Public Enum CalcAmtConvertTypes
        Weekly = 1
        Monthly = 2
    End Enum

    ''' <summary>
    ''' Used by YTD.RecalculateFromDate to choose the step size. None, the default, turns that
    ''' recalculation off.
    ''' </summary>
    Public Enum PayPeriodType
        None
        Weekly
        EveryTwoWeeks
        TwicePerMonth
        Monthly
    End Enum

    ''' <summary>
    ''' DBNull.Value means no amount has been entered. Otherwise it holds whatever numeric value the
    ''' Amount setter accepted, stored as given, so it can be a numeric string.
    ''' </summary>
    Private Amt_ As Object = DBNull.Value
    Private TBD_ As Boolean = False
    Private WithEvents Annually_ As CISNumericAmount
    Private WithEvents SemiAnnually_ As CISNumericAmount
    Private WithEvents Quarterly_ As CISNumericAmount
    Private WithEvents Monthly_ As CISNumericAmount
    Private WithEvents SemiMonthly_ As CISNumericAmount
    Private WithEvents BiWeekly_ As CISNumericAmount
    Private WithEvents Weekly_ As CISNumericAmount
    Private WithEvents Hourly_ As CISNumericAmount
    ''' <summary>
    ''' Hours per week that multiply the hourly rate in both conversions. The default of 40 applies
    ''' until it is set or imported.
    ''' </summary>
    Private NumOfHours_ As Integer = 40
    Private Notes_ As String = ""
    Private Total_ As Long = 0  '*** Just for fun, make 0 the default value
    Friend Event AmountChanged As EventHandler
    Friend Event TBDChanged As EventHandler
    Private CalcAmtConvertType_ As CalcAmtConvertTypes = CalcAmtConvertTypes.Weekly
    Private WithEvents YTD_ As YTD

    Protected Manager_ As CaseManager

    Public Event ApplyChangesToParent As EventHandler
    Public Event TotalChanged As EventHandler
    Public Event AnnualAmountChanged As EventHandler

    ''' <summary>
    ''' Defaults to a weekly total.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)

        Call InitObject(Manager, CalcAmtConvertTypes.Weekly)

    End Sub

    Friend Sub New(ByVal Manager As CaseManager, ByVal CalcAmtConvertType As CalcAmtConvertTypes)

        Call InitObject(Manager, CalcAmtConvertType)

    End Sub

    ''' <summary>
    ''' All eight amounts and the YTD helper share this manager. Because the amount fields are
    ''' WithEvents, their CalcTotal events are routed to CalculateTotal. YTD gets a back-reference
    ''' so ApplyYTDAmount can write into Annually.
    ''' </summary>
    Private Sub InitObject(ByVal Manager As CaseManager, ByVal CalcAmtConvertType As CalcAmtConvertTypes)

        Manager_ = Manager
        CalcAmtConvertType_ = CalcAmtConvertType

        Manager_ = Manager

        Annually_ = New CISNumericAmount(Manager_)
        SemiAnnually_ = New CISNumericAmount(Manager_)
        Quarterly_ = New CISNumericAmount(Manager_)
        Monthly_ = New CISNumericAmount(Manager_)
        SemiMonthly_ = New CISNumericAmount(Manager_)
        BiWeekly_ = New CISNumericAmount(Manager_)
        Weekly_ = New CISNumericAmount(Manager_)
        Hourly_ = New CISNumericAmount(Manager_)

        YTD_ = New YTD(Manager_, Me)

    End Sub

#Region " Common Elements "

    ''' <summary>
    ''' Forwards to the manager's dirty flag and does nothing when there is no manager. The setters
    ''' below still read Manager_.LoadingData directly, so they need a manager.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)

            If Manager_ Is Nothing = False Then Manager_.MarkDirty = Value

        End Set
    End Property

#End Region

#Region " Properties "

    Public ReadOnly Property YearToDate() As YTD
        Get
            Return YTD_
        End Get
    End Property

    Public ReadOnly Property ConvertType() As CalcAmtConvertTypes
        Get
            Return CalcAmtConvertType_
        End Get
    End Property

    ''' <summary>
    ''' Numeric view for calculations: TBD or a blank amount both count as 0.
    ''' </summary>
    Friend ReadOnly Property GetAmount() As Long
        Get

            If TBD_ Then Return 0
            If Amt_ Is DBNull.Value Then Return 0

            Return CLng(Amt_)

        End Get
    End Property

    ''' <summary>
    ''' Text used when saving. It is empty for TBD or blank, which makes SaveCompElement leave the
    ''' attribute out.
    ''' </summary>
    Friend ReadOnly Property GetSaveAmount() As String
        Get

            If TBD_ Then Return ""
            If Amt_ Is DBNull.Value Then Return ""

            Return Amt_.ToString

        End Get
    End Property

    ''' <summary>
    ''' For example, 1234 prints as "$1,234". A TBD amount prints "Unknown" and a blank amount
    ''' prints nothing.
    ''' </summary>
    Friend ReadOnly Property GetPrintAmount() As String
        Get

            If TBD_ Then Return "Unknown"
            If Amt_ Is DBNull.Value Then Return ""

            Return Format(CLng(Amt_), "$#,##0;($-#,##0)")

        End Get
    End Property

    ''' <summary>
    ''' While TBD is set the getter reports DBNull but Amt_ keeps its value, so clearing TBD brings
    ''' the old amount back.
    ''' </summary>
    Public Property Amount() As Object
        Get
            If TBD_ Then
                Return DBNull.Value
            Else
                Return Amt_
            End If
        End Get
        Set(ByVal Value As Object)

            ' DBNull or a blank or whitespace-only string clears the amount. Clearing an amount
            ' that is already blank returns early without marking dirty or raising anything.
            If Value Is DBNull.Value Or (TypeOf Value Is String And String.IsNullOrEmpty(Value.ToString.Trim)) Then
                If Amt_ Is DBNull.Value Then Return

                Amt_ = DBNull.Value
                MarkDirty = True

                If Manager_.LoadingData = False Then
                    RaiseEvent AmountChanged(Nothing, Nothing)
                End If

            ElseIf Not IsNumeric(Value) Then
                ' Any other non-numeric input is rejected, and the stored amount stays as it was.
                Throw New Exception("Value must be numeric.")

            ElseIf Amt_ Is DBNull.Value Then
                Amt_ = Value
                MarkDirty = True

                If Manager_.LoadingData = False Then
                    RaiseEvent AmountChanged(Nothing, Nothing)
                End If

            ElseIf Amt_ <> Value Then
                Amt_ = Value
                MarkDirty = True

                If Manager_.LoadingData = False Then
                    RaiseEvent AmountChanged(Nothing, Nothing)
                End If

            End If

        End Set
    End Property

    Public Property TBD() As Boolean
        Get
            Return TBD_
        End Get
        Set(ByVal Value As Boolean)
            If TBD_ <> Value Then
                TBD_ = Value
                MarkDirty = True

                If Manager_.LoadingData = False Then
                    RaiseEvent TBDChanged(Nothing, Nothing)
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property Annually() As CISNumericAmount
        Get
            Return Annually_
        End Get
    End Property

    Public ReadOnly Property SemiAnnually() As CISNumericAmount
        Get
            Return SemiAnnually_
        End Get
    End Property

    Public ReadOnly Property Quarterly() As CISNumericAmount
        Get
            Return Quarterly_
        End Get
    End Property

    Public ReadOnly Property Monthly() As CISNumericAmount
        Get
            Return Monthly_
        End Get
    End Property

    Public ReadOnly Property SemiMonthly() As CISNumericAmount
        Get
            Return SemiMonthly_
        End Get
    End Property

    Public ReadOnly Property BiWeekly() As CISNumericAmount
        Get
            Return BiWeekly_
        End Get
    End Property

    Public ReadOnly Property Weekly() As CISNumericAmount
        Get
            Return Weekly_
        End Get
    End Property

    Public ReadOnly Property Hourly() As CISNumericAmount
        Get
            Return Hourly_
        End Get
    End Property

    ''' <summary>
    ''' Changing the hours changes the hourly contribution without any breakdown amount raising
    ''' CalcTotal, so the setter recalculates the total itself.
    ''' </summary>
    Public Property NumOfHours() As Integer
        Get
            Return NumOfHours_
        End Get
        Set(ByVal value As Integer)
            If NumOfHours_ <> value Then
                NumOfHours_ = value
                MarkDirty = True

                Call CalculateTotal(Nothing, Nothing)

            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            If Notes_ <> value Then
                Notes_ = value
                MarkDirty = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting Total directly marks dirty, whereas CalculateTotal writes Total_ without marking
    ''' dirty.
    ''' </summary>
    Public Property Total() As Long
        Get
            Return Total_
        End Get
        Set(ByVal value As Long)
            If Total_ <> value Then
                MarkDirty = True
                Total_ = value
            End If
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Blank amounts are written as missing attributes rather than empty ones. TBD is written as
    ''' "True" or "False". The YTD child element is written after every attribute, because once
    ''' child content starts no further attributes can be added to this element.
    ''' </summary>
    Public Overridable Sub SaveCompElement(ByVal compName As String)

        With Manager_.TextWriter

            .WriteStartElement(compName)

            If GetSaveAmount.Length > 0 Then
                .WriteAttributeString("amount", GetSaveAmount)
            End If

            .WriteAttributeString("tbd", CStr(TBD))

            If Annually.GetSaveAmount.Length > 0 Then
                .WriteAttributeString("annually", Annually.GetSaveAmount)
            End If

            If SemiAnnually.GetSaveAmount.Length > 0 Then
                .WriteAttributeString("semiAnnually", SemiAnnually.GetSaveAmount)
            End If

            If Quarterly.GetSaveAmount.Length > 0 Then
                .WriteAttributeString("quarterly", Quarterly.GetSaveAmount)
            End If

            If Monthly.GetSaveAmount.Length > 0 Then
                .WriteAttributeString("monthly", Monthly.GetSaveAmount)
            End If

            If SemiMonthly.GetSaveAmount.Length > 0 Then
                .WriteAttributeString("semiMonthly", SemiMonthly.GetSaveAmount)
            End If

            If BiWeekly.GetSaveAmount.Length > 0 Then
                .WriteAttributeString("biWeekly", BiWeekly.GetSaveAmount)
            End If

            If Weekly.GetSaveAmount.Length > 0 Then
                .WriteAttributeString("weekly", Weekly.GetSaveAmount)
            End If

            If Hourly.GetSaveAmount.Length > 0 Then
                .WriteAttributeString("hourly", Hourly.GetSaveAmount)
            End If

            .WriteAttributeString("num_of_hours", CStr(NumOfHours))
            .WriteAttributeString("notes", Notes)

            YTD_.SaveData()

            .WriteEndElement()

        End With

    End Sub

    ''' <summary>
    ''' Copies through the public setters, so changed values mark dirty and raise their usual
    ''' events. The YTD data and Total are not copied here. NumOfHours recalculates the total only
    ''' when the imported hours differ.
    ''' </summary>
    Friend Sub ImportData(ByVal CalcBO As CISCalcAmount)

        With CalcBO

            Me.Amount = .Amount
            Me.TBD = .TBD
            Me.Annually.Amount = .Annually.Amount
            Me.SemiAnnually.Amount = .SemiAnnually.Amount
            Me.Quarterly.Amount = .Quarterly.Amount
            Me.Monthly.Amount = .Monthly.Amount
            Me.SemiMonthly.Amount = .SemiMonthly.Amount
            Me.BiWeekly.Amount = .BiWeekly.Amount
            Me.Weekly.Amount = .Weekly.Amount
            Me.Hourly.Amount = .Hourly.Amount
            Me.NumOfHours = .NumOfHours
            Me.Notes = .Notes

        End With

    End Sub

    ''' <summary>
    ''' Does nothing while TBD is set. Otherwise the computed total becomes the amount, and the
    ''' parent is told through ApplyChangesToParent unless data is loading.
    ''' </summary>
    Public Sub ApplyChanges()

        If TBD = False Then
            Amount = Total_

            If Manager_.LoadingData = False Then
                RaiseEvent ApplyChangesToParent(Nothing, Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lets the nested YTD class raise this class's event after it sets the annual amount.
    ''' </summary>
    Private Sub RaiseAnnualChangeEvent()
        RaiseEvent AnnualAmountChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs whenever any breakdown amount raises CalcTotal, and also directly from the NumOfHours
    ''' setter.
    ''' </summary>
    Private Sub CalculateTotal(ByVal sender As Object, ByVal e As System.EventArgs) Handles Annually_.CalcTotal, SemiAnnually_.CalcTotal, Quarterly_.CalcTotal, Monthly_.CalcTotal, SemiMonthly_.CalcTotal, BiWeekly_.CalcTotal, Weekly_.CalcTotal, Hourly_.CalcTotal

        Dim TempTotal As Long = 0

        Select Case CalcAmtConvertType_
            Case CalcAmtConvertTypes.Monthly : TempTotal = GetMonthlyTotal()
            Case CalcAmtConvertTypes.Weekly : TempTotal = GetWeeklyTotal()
        End Select

        ' Totals outside the Integer range are not stored, so Total_ keeps its previous value, yet
        ' TotalChanged is still raised below.
        If TempTotal < Integer.MaxValue And TempTotal > Integer.MinValue Then
            Total_ = TempTotal
        End If

        If Manager_.LoadingData = False Then
            RaiseEvent TotalChanged(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Each factor is about amount times periods per year divided by 52. The Double sum is rounded
    ''' by CLng, which uses banker's rounding. For example, Monthly 1300 gives 1300 * 0.230769 =
    ''' 299.9997, which becomes 300. Hourly 15 at 40 hours adds 600, for a total of 900.
    ''' </summary>
    Private Function GetWeeklyTotal() As Long

        Dim Total As Long = 0

        Total = CLng(Annually_.GetAmount * 0.0192307 + _
                     SemiAnnually_.GetAmount * 0.038462 + _
                     Quarterly_.GetAmount * 0.07692 + _
                     Monthly_.GetAmount * 0.230769 + _
                     SemiMonthly_.GetAmount * 0.461538 + _
                     BiWeekly_.GetAmount * 0.5 + _
                     Weekly_.GetAmount + _
                     Me.Hourly.GetAmount * NumOfHours)

        Return Total

    End Function

    ''' <summary>
    ''' Each factor is about amount times periods per year divided by 12. Weekly 100 gives 434.8121,
    ''' which rounds to 435. Hourly 15 at 40 hours gives 15 * 40 * 4.348121 = 2608.87, which rounds
    ''' to 2609.
    ''' </summary>
    Private Function GetMonthlyTotal() As Long

        Dim Total As Long = 0

        Total = CLng(Annually_.GetAmount * 0.0833333 + _
                    SemiAnnually_.GetAmount * 0.1666666 + _
                    Quarterly_.GetAmount * 0.3333332 + _
                    Monthly_.GetAmount * 1.0 + _
                    SemiMonthly_.GetAmount * 2.0 + _
                    BiWeekly_.GetAmount * 2.174061 + _
                    Weekly_.GetAmount * 4.348121 + _
                    Me.Hourly.GetAmount * NumOfHours * 4.348121)

        Return Total

    End Function

    ''' <summary>
    ''' Derives a statement start date and a week count from a pay period and a most recent pay
    ''' date, and from those projects a year-to-date amount onto the parent's Annually figure.
    ''' </summary>
    Public Class YTD

        Private ParentBO_ As CISCalcAmount
        Private Manager_ As CaseManager
        Private PayType_ As PayPeriodType = PayPeriodType.None
        ''' <summary>
        ''' Both dates start at today, so until the user sets them the week count is 0.
        ''' </summary>
        Private MostRecentDate_ As Date = Date.Today
        Private WithEvents YTDAmt_ As CISNumericAmount
        Private FromDate_ As Date = Date.Today
        Private Override_ As Boolean = False
        Private NumOfWeeks_ As Double = 0

        Friend Sub New(ByVal Manager As CaseManager, ByVal Parent As CISCalcAmount)

            Manager_ = Manager
            ParentBO_ = Parent

            YTDAmt_ = New CISNumericAmount(Manager_)

        End Sub

#Region " Common Elements "

        Private WriteOnly Property MarkDirty() As Boolean
            Set(ByVal Value As Boolean)

                If Manager_ Is Nothing = False Then Manager_.MarkDirty = Value

            End Set
        End Property

        Public Event UserNeedRefresh As EventHandler

#End Region

#Region " Properties "

        ''' <summary>
        ''' A change recalculates FromDate and NumOfWeeks unless data is loading, so values loaded
        ''' from a file are kept as saved.
        ''' </summary>
        Public Property PayPeriod() As PayPeriodType
            Get
                Return PayType_
            End Get
            Set(ByVal Value As PayPeriodType)
                If PayType_ <> Value Then
                    PayType_ = Value
                    MarkDirty = True

                    If Manager_.LoadingData = False Then
                        Call RecalculateFromDate()
                    End If

                End If
            End Set
        End Property

        Public ReadOnly Property YearToDateAmt() As CISNumericAmount
            Get
                Return YTDAmt_
            End Get
        End Property

        Public Property MostRecentDate() As Date
            Get
                Return MostRecentDate_
            End Get
            Set(ByVal Value As Date)
                If MostRecentDate_.CompareTo(Value) <> 0 Then
                    MostRecentDate_ = Value
                    MarkDirty = True

                    If Manager_.LoadingData = False Then
                        Call RecalculateFromDate()
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Turning Override on leaves FromDate as it is, because RecalculateFromDate skips its
        ''' work, so the date then changes only through the FromDate setter. Turning Override off
        ''' recomputes it at once. Either way the UI is told to refresh.
        ''' </summary>
        Public Property [Override]() As Boolean
            Get
                Return Override_
            End Get
            Set(ByVal Value As Boolean)
                If Override_ <> Value Then
                    Override_ = Value
                    MarkDirty = True

                    If Manager_.LoadingData = False Then
                        Call RecalculateFromDate()

                        RaiseEvent UserNeedRefresh(Nothing, Nothing)
                    End If

                End If
            End Set
        End Property

        ''' <summary>
        ''' A manual change recomputes only NumOfWeeks, not the pay-period walk.
        ''' </summary>
        Public Property FromDate() As Date
            Get
                Return FromDate_
            End Get
            Set(ByVal Value As Date)
                If FromDate_.CompareTo(Value) <> 0 Then
                    FromDate_ = Value
                    MarkDirty = True

                    If Manager_.LoadingData = False Then
                        Call RecalculateNumOfWeeks()
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' The value is stored as given, with no recalculation. It is the divisor in
        ''' ApplyYTDAmount.
        ''' </summary>
        Public Property NumOfWeeks() As Double
            Get
                Return NumOfWeeks_
            End Get
            Set(ByVal Value As Double)
                If NumOfWeeks_ <> Value Then
                    NumOfWeeks_ = Value
                    MarkDirty = True
                End If
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Annualizes the year-to-date figure: amount divided by weeks, times WEEKS_PER_YEAR. For
        ''' example, 26000 over 26.0 weeks gives 1000 per week times that constant, rounded by CInt.
        ''' If NumOfWeeks_ is 0 the division yields infinity or NaN, and CInt throws.
        ''' </summary>
        Public Sub ApplyYTDAmount()

            Dim Value As Integer = 0

            Value = CInt(YearToDateAmt.GetAmount / NumOfWeeks_ * VersionDataProvider.WEEKS_PER_YEAR)

            With ParentBO_
                .Annually.Amount = Value
                .RaiseAnnualChangeEvent()
            End With

        End Sub

        ''' <summary>
        ''' Steps back from MostRecentDate by whole pay periods until the date is on or before
        ''' January 1 of that year. For example, weekly with a most recent date of Jan 20 goes Jan
        ''' 13, Jan 6, then Dec 30 of the year before, giving 21 days and 3.0 weeks.
        ''' </summary>
        Private Sub RecalculateFromDate()

            '*** Recalc the From Date
            If PayType_ <> PayPeriodType.None And Not Override_ Then

                Dim TmpDate1 As Date = CDate("01/01/" & MostRecentDate_.Year)
                Dim TmpDate2 As Date = MostRecentDate_

                While TmpDate1.CompareTo(TmpDate2) < 0

                    Select Case PayType_
                        Case PayPeriodType.Weekly : TmpDate2 = TmpDate2.AddDays(-7)
                        Case PayPeriodType.EveryTwoWeeks : TmpDate2 = TmpDate2.AddDays(-14)
                        ' Twice-per-month pay steps back by whole months and is then corrected
                        ' below.
                        Case PayPeriodType.TwicePerMonth, PayPeriodType.Monthly : TmpDate2 = TmpDate2.AddMonths(-1)
                    End Select

                End While

                FromDate_ = TmpDate2

                ' If the month step went more than 15 days past January 1, the start date moves
                ' half a month forward. For example, Mar 10 steps back to Dec 10, which is 22 days
                ' before Jan 1, so FromDate becomes Dec 25.
                If PayType_ = PayPeriodType.TwicePerMonth AndAlso _
                       DateDiff(DateInterval.Day, TmpDate2, TmpDate1, _
                           FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 15 Then

                    FromDate_ = TmpDate2.AddDays(15)

                End If

                Call RecalculateNumOfWeeks()

            End If

        End Sub

        ''' <summary>
        ''' Rounds the day span to one decimal by formatting and reparsing. For example, 75 days / 7
        ''' = 10.714, which becomes 10.7. A FromDate after MostRecentDate gives a negative count.
        ''' </summary>
        Private Sub RecalculateNumOfWeeks()
            NumOfWeeks_ = CDbl(Format(DateDiff(DateInterval.Day, FromDate_, MostRecentDate_, _
                                               FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) / 7, "0.0"))

            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        End Sub

        ''' <summary>
        ''' PayPeriod is written as its numeric enum value. Dates use the current culture's short
        ''' date format, and a blank amount is left out.
        ''' </summary>
        Friend Sub SaveData()

            With Manager_.TextWriter

                .WriteStartElement("YearToDate")

                .WriteAttributeString("PayPeriod", CStr(PayPeriod))
                .WriteAttributeString("MostRecentDate", MostRecentDate.ToShortDateString)

                If YearToDateAmt.GetSaveAmount.Length > 0 Then
                    .WriteAttributeString("amount", YearToDateAmt.GetSaveAmount)
                End If

                .WriteAttributeString("StmtFromDate", FromDate.ToShortDateString)
                .WriteAttributeString("Override", CStr(Override))
                .WriteAttributeString("NumOfWeeks", CStr(NumOfWeeks))

                .WriteEndElement()

            End With

        End Sub

    End Class

End Class
