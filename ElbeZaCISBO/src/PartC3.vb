' Holds a year-to-date earnings section: a date range, a dependents count, gross earned income,
' tax and other deduction lists, and derived net figures. Changing a date recomputes the week
' count from the inclusive day span (except while the manager is loading). A change in week count
' reruns CalculateTotal, and change events from gross income and both deduction lists do the same.
' CalculateTotal derives gross net of taxes, net year-to-date, and net per month and per week,
' then raises UserNeedRefresh. ImportIncomeFromWS multiplies a worksheet weekly salary by the week
' count, so the weeks must be known first. Save writes one XML element, and the default
' GetFieldData maps tags to formatted strings.
Option Explicit On
Option Strict On

Public Class PartC3

    Private Manager_ As CaseManager
    ''' <summary>
    ''' Assigning Nothing to a DateTime gives DateTime.MinValue. The Exists getters compare against
    ''' that value instead of reading the *Exists_ flags.
    ''' </summary>
    Private FromDt_ As DateTime = Nothing
    Private FromDtExists_ As Boolean = False
    Private ToDt_ As DateTime = Nothing
    Private ToDtExists_ As Boolean = False

    Private WithEvents GrossEarnedIncome_ As CISAmount
    Private NumOfDependents_ As Integer
    ''' <summary>
    ''' Double because the week count comes from a day count divided by 7 and is usually fractional.
    ''' </summary>
    Private NumOfWeeks_ As Double = 0
    Private WithEvents TaxDeductions_ As TaxDeductions
    Private WithEvents OtherDeductions_ As OtherDeductions

    ''' <summary>
    ''' CalculateTotal writes the first two of these fields directly, without marking the case
    ''' dirty. It sets the per-month and per-week values through their properties, which do mark it
    ''' dirty on change.
    ''' </summary>
    Private GrossIncNetTaxes_ As Long = 0
    Private NetYTDIncome_ As Long = 0
    Private NetIncomePerMo_ As Long = 0
    Private NetIncomePerWk_ As Long = 0
    Private NetYTDComments_ As String = ""

    Public Event UserNeedRefresh As System.EventHandler

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        GrossEarnedIncome_ = New CISAmount(Manager_)
        TaxDeductions_ = New TaxDeductions(Manager_)
        OtherDeductions_ = New OtherDeductions(Manager_)
    End Sub

#Region " Properties "

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns a prompt whenever the week count is zero or negative, and an empty string otherwise.
    ''' </summary>
    Public ReadOnly Property GetMessage() As String
        Get
            Dim strMsg As String = ""
            If NumOfWeeks <= 0 Then
                strMsg = "first enter from and to dates"
            End If
            Return strMsg
        End Get
    End Property

    Public ReadOnly Property GrossEarnedIncome() As CISAmount
        Get
            Return GrossEarnedIncome_
        End Get
    End Property
    Public Property FromDate() As String
        Get
            Return FromDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Compares the date part only, through short-date strings, and stores the date
            ' truncated to midnight. CDate throws if Value cannot be parsed as a date. While the
            ' manager is loading, the week count is not recomputed.
            If FromDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                FromDt_ = CDate(CDate(Value).ToShortDateString)
                If Not Manager_.LoadingData Then CalculateNumOfWeeks()
            End If
        End Set
    End Property
    Public Property FromDateExists() As Boolean
        Get
            ' True whenever the stored date differs from MinValue. Setting True alone changes no
            ' date, so the getter keeps returning False until a date is set. Setting False resets
            ' the date to MinValue, which drops the week count to 0 outside of loading.
            Return (FromDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If FromDtExists_ <> Value Then
                MarkDirty = True
                FromDtExists_ = Value
            End If
            If Not FromDtExists_ Then FromDate = DateTime.MinValue.ToShortDateString
        End Set
    End Property
    Public Property ToDate() As String
        Get
            Return ToDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If ToDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                ToDt_ = CDate(CDate(Value).ToShortDateString)
                If Not Manager_.LoadingData Then CalculateNumOfWeeks()
            End If
        End Set
    End Property
    Public Property ToDateExists() As Boolean
        Get
            Return (ToDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If ToDtExists_ <> Value Then
                MarkDirty = True
                ToDtExists_ = Value
            End If
            If Not ToDtExists_ Then ToDate = DateTime.MinValue.ToShortDateString
        End Set
    End Property
    Public Property NumOfDependents() As Integer
        Get
            Return NumOfDependents_
        End Get
        Set(ByVal Value As Integer)
            If NumOfDependents_ <> Value Then
                MarkDirty = True
                NumOfDependents_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Also used for manual entry. A changed value reruns the totals, while an equal value does
    ''' nothing.
    ''' </summary>
    Public Property NumOfWeeks() As Double
        Get
            Return NumOfWeeks_
        End Get
        Set(ByVal Value As Double)
            If NumOfWeeks_ <> Value Then
                MarkDirty = True
                NumOfWeeks_ = Value
                'This is done because NumofWeeks can be entered manually by users.
                CalculateTotal(Nothing, Nothing)
            End If
        End Set
    End Property
    Public ReadOnly Property TaxDeductions() As TaxDeductions
        Get
            Return TaxDeductions_
        End Get
    End Property
    Public ReadOnly Property OtherDeductions() As OtherDeductions
        Get
            Return OtherDeductions_
        End Get
    End Property
    Public Property GrossIncNetTaxes() As Long
        Get
            Return GrossIncNetTaxes_
        End Get
        Set(ByVal Value As Long)
            If GrossIncNetTaxes_ <> Value Then
                MarkDirty = True
                GrossIncNetTaxes_ = Value
            End If
        End Set
    End Property
    Public Property NetYTDIncome() As Long
        Get
            Return NetYTDIncome_
        End Get
        Set(ByVal Value As Long)
            If NetYTDIncome_ <> Value Then
                MarkDirty = True
                NetYTDIncome_ = Value
            End If
        End Set
    End Property
    Public Property NetIncomePerMo() As Long
        Get
            Return NetIncomePerMo_
        End Get
        Set(ByVal Value As Long)
            If NetIncomePerMo_ <> Value Then
                MarkDirty = True
                NetIncomePerMo_ = Value
            End If
        End Set
    End Property
    Public Property NetIncomePerWk() As Long
        Get
            Return NetIncomePerWk_
        End Get
        Set(ByVal Value As Long)
            If NetIncomePerWk_ <> Value Then
                MarkDirty = True
                NetIncomePerWk_ = Value
            End If
        End Set
    End Property

    Public Property NetYTDComments() As String
        Get
            Return NetYTDComments_
        End Get
        Set(ByVal Value As String)
            If NetYTDComments_ <> Value Then
                MarkDirty = True
                NetYTDComments_ = Value
            End If
        End Set
    End Property

#End Region

    Public Sub ImportIncomeFromWS()
        Dim CurrentWorksheet As Worksheet = Manager_.DefaultWorkSheet
        If CurrentWorksheet Is Nothing Then Exit Sub
        ' Returns early without a positive week count, so an existing gross amount is not wiped
        ' out by a multiplication by zero.
        If NumOfWeeks <= 0 Then Exit Sub
        'Initialize data.
        If Manager_.GroupAttorney.Preparer_C_Is = Common.Preparer_C_Is.Custodial Then
            ' For example, a weekly salary of 500 over 4.0 weeks sets gross earned income to 2000.
            GrossEarnedIncome_.Amount = _
                CurrentWorksheet.Custodial.TaxableIncome.FicaIncome.Salaries.GetAmount * NumOfWeeks
        End If
        If Manager_.GroupAttorney.Preparer_C_Is = Common.Preparer_C_Is.NonCustodial Then
            GrossEarnedIncome_.Amount = _
                CurrentWorksheet.NonCustodial.TaxableIncome.FicaIncome.Salaries.GetAmount * NumOfWeeks
        End If
        'Calculate totals.
        CalculateTotal(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Needs both dates. Setting NumOfWeeks already reruns the totals when the count changes, and
    ''' the trailing CalculateTotal call refreshes them even when the count stays the same.
    ''' </summary>
    Friend Sub CalculateNumOfWeeks()
        If FromDateExists And ToDateExists Then
            Dim iNumOfDays As Integer = 0
            ' The +1 makes the span inclusive. Jan 1 to Jan 14 gives 13 + 1 = 14 days, which is
            ' 2.0 weeks, and a single day gives about 0.14 weeks. A To date before the From date
            ' yields zero or negative weeks, which CalculateTotal treats as no weeks. The week
            ' arguments do not affect a day interval.
            iNumOfDays = CInt(DateDiff(DateInterval.Day, FromDt_, ToDt_, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1)
            NumOfWeeks = CDbl(iNumOfDays / 7)
        Else
            NumOfWeeks = 0
        End If
        'Used to be a change in properties only, however no event will be needed.
        CalculateTotal(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Example: gross 10000, taxes 2000 and other deductions 500 give 8000 net of taxes and 7500
    ''' net year-to-date. Over 10 weeks that is 750 per week and CLng(750 × 4.3) = 3225 per month.
    ''' CLng rounds halves to even.
    ''' </summary>
    Private Sub CalculateTotal(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrossEarnedIncome_.TBDChanged, GrossEarnedIncome_.AmountChanged, TaxDeductions_.RefreshTotal, OtherDeductions_.RefreshTotal
        'Gross income net taxes.
        GrossIncNetTaxes_ = GrossEarnedIncome_.GetAmount - TaxDeductions_.Total
        'Net YTD income.
        NetYTDIncome_ = GrossEarnedIncome_.GetAmount - TaxDeductions_.Total - OtherDeductions_.Total
        'Per month.
        If NumOfWeeks > 0 Then
            ' The positive-weeks guard keeps the Double division from producing infinity or NaN,
            ' which CLng cannot convert.
            NetIncomePerMo = CLng(NetYTDIncome_ / NumOfWeeks * 4.3)
        Else
            NetIncomePerMo = 0
        End If
        'Per week.
        If NumOfWeeks > 0 Then
            NetIncomePerWk = CLng(NetYTDIncome_ / NumOfWeeks)
        Else
            NetIncomePerWk = 0
        End If
        RaiseEvent UserNeedRefresh(Nothing, Nothing)
    End Sub

#Region " Save "
    ''' <summary>
    ''' Dates go out as short-date strings, and MinValue is written when a date is unset. All
    ''' attributes precede the child elements, as the writer requires.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("c3")
            .WriteAttributeString("from", FromDate)
            .WriteAttributeString("to", ToDate)
            .WriteAttributeString("noOfDependents", CStr(NumOfDependents))
            ' CStr of a Double uses the current culture, so the decimal separator follows the
            ' machine's settings.
            .WriteAttributeString("num_of_weeks", CStr(NumOfWeeks))
            .WriteAttributeString("netytd_comments", NetYTDComments)
            GrossEarnedIncome.SaveCompElement("grossEarnedIncome")
            TaxDeductions_.Save()
            OtherDeductions_.Save()
            .WriteEndElement()
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Three-part default indexer. An empty first name selects this part's own fields, while
    ''' "TaxDed" and "OtherDed" pass all three names to the deduction lists. Unset dates read as "".
    ''' An unknown tag throws.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim s As String = Nothing
            Select Case SubObjName1
                Case ""
                    Select Case FieldName
                        Case "FromDate" : If FromDateExists Then s = FromDate.ToString Else s = ""
                        Case "ToDate" : If ToDateExists Then s = ToDate.ToString Else s = ""
                        Case "NumOfDep" : s = NumOfDependents.ToString
                            'NumOfWeeks, if 0 then must be hand entered by the user.
                        Case "NumOfWeeks" : s = CStr(Format(NumOfWeeks, "0.00"))
                        Case "GrossEarnedIncome" : s = GrossEarnedIncome.GetPrintAmount
                        ' Money uses a two-section format with no decimals: 1234 prints as
                        ' "$1,234" and -1234 as "($-1,234)". The minus is a literal in the
                        ' negative section.
                        Case "GrossIncNetTaxes" : s = Format(GrossIncNetTaxes, "$#,##0;($-#,##0)")
                        Case "NetYTDIncome" : s = Format(NetYTDIncome, "$#,##0;($-#,##0)")
                        Case "NetIncomePerMo" : s = Format(NetIncomePerMo, "$#,##0;($-#,##0)")
                        Case "NetIncomePerWk" : s = Format(NetIncomePerWk, "$#,##0;($-#,##0)")
                        Case "NetYTDComments" : s = NetYTDComments
                    End Select
                Case "TaxDed" : s = TaxDeductions.GetFieldData(SubObjName1, SubObjName2, FieldName)
                Case "OtherDed" : s = OtherDeductions.GetFieldData(SubObjName1, SubObjName2, FieldName)
            End Select
            If s Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
            Return s
        End Get
    End Property

End Class
