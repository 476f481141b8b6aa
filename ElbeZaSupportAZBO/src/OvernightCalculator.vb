' Turns a parent's schedule counts into annual overnights and keeps their combined sum within 366.
' Each of the six count setters hands the new value to CalculateAnnualOvernights. That function
' converts the value to a yearly figure and asks IsComputedTotalValid whether all six totals would
' still fit. On success it updates that type's annual total and Total_, and the setter then stores
' the count and raises UserNeedRefresh. Save writes only the counts and Notes as attributes of one
' XML element, and ImportData rebuilds the totals by feeding counts back through the same setters.
Imports System.Xml

''' <summary>
''' Holds a parent's visit schedule and the yearly overnights derived from each entry. Every
''' accepted change marks the owning case dirty through the case manager, and a changed entry
''' raises UserNeedRefresh so a screen shows the new annual totals.
''' </summary>
Public Class OvernightCalculator
    ''' <summary>
    ''' Supplies the dirty flag and the XML writer, so it must be set before any changing assignment
    ''' or Save.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Raised only by the six count setters after a value is accepted; the total and Notes setters
    ''' never raise it.
    ''' </summary>
    Public Event UserNeedRefresh()
    ''' <summary>
    ''' Friend, so only code in this assembly can handle it; the only place it is raised is
    ''' ApplyChanges.
    ''' </summary>
    Friend Event ApplyChangesToParent()
    ''' <summary>
    ''' Counts as entered by the user; these six are what Save persists.
    ''' </summary>
    Private Weekly3to5hr_ As Integer
    Private Weekly6to11hr_ As Integer
    Private Weekly12to24hr_ As Integer
    Private BiWeeklyFullDays_ As Integer
    Private MonthlyFullDays_ As Integer
    Private AdditionalAnnulaDays_ As Integer

    ''' <summary>
    ''' Yearly figures derived from the counts above; they are not saved and are recomputed when
    ''' counts are set again.
    ''' </summary>
    Private Weekly3to5hrAnnualTotal_ As Integer
    Private Weekly6to11hrAnnualTotal_ As Integer
    Private Weekly12to24hrAnnualTotal_ As Integer
    Private BiWeeklyFullDaysAnnualTotal_ As Integer
    Private MonthlyFullDaysAnnualTotal_ As Integer
    Private AdditionalAnnualTotal_ As Integer
    ''' <summary>
    ''' Sum of the six annual totals from the last check that passed the 366 cap.
    ''' </summary>
    Private Total_ As Integer
    Private Notes_ As String = ""

    Public Sub New(ByVal Manager As CaseManager)
        MyBase.New()
        Manager_ = Manager
    End Sub

    ''' <summary>
    ''' Pass-through to the case manager; nothing in this class ever sets the flag back to False.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property Weekly3to5hr() As Integer
        Get
            Return Weekly3to5hr_
        End Get
        Set(ByVal Value As Integer)
            ' An unchanged value skips the recalculation, so no dirty mark and no refresh event.
            If Weekly3to5hr_ <> Value Then
                ' On rejection the count keeps its old value and nothing is marked or raised, so a
                ' caller learns of it only by reading the property back. For example, with 260
                ' already used, setting MonthlyFullDays to 10 gives 260 + 120 = 380, which fails.
                If CalculateAnnualOvernights(Common.OvernightType.Weekly3to5hr, Value) Then
                    MarkDirty = True
                    Weekly3to5hr_ = Value
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

    Public Property Weekly6to11hr() As Integer
        Get
            Return Weekly6to11hr_
        End Get
        Set(ByVal Value As Integer)
            If Weekly6to11hr_ <> Value Then
                If CalculateAnnualOvernights(Common.OvernightType.Weekly6to11hr, Value) Then
                    MarkDirty = True
                    Weekly6to11hr_ = Value
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

    Public Property Weekly12to24hr() As Integer
        Get
            Return Weekly12to24hr_
        End Get
        Set(ByVal Value As Integer)
            If Weekly12to24hr_ <> Value Then
                If CalculateAnnualOvernights(Common.OvernightType.Weekly12to24hr, Value) Then
                    MarkDirty = True
                    Weekly12to24hr_ = Value
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

    Public Property BiWeeklyFullDays() As Integer
        Get
            Return BiWeeklyFullDays_
        End Get
        Set(ByVal Value As Integer)
            If BiWeeklyFullDays_ <> Value Then
                If CalculateAnnualOvernights(Common.OvernightType.BiWeeklyfulldays, Value) Then
                    MarkDirty = True
                    BiWeeklyFullDays_ = Value
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

    Public Property MonthlyFullDays() As Integer
        Get
            Return MonthlyFullDays_
        End Get
        Set(ByVal Value As Integer)
            If MonthlyFullDays_ <> Value Then
                If CalculateAnnualOvernights(Common.OvernightType.MonthlyFullDays, Value) Then
                    MarkDirty = True
                    MonthlyFullDays_ = Value
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

    Public Property AdditionalAnnulaDays() As Integer
        Get
            Return AdditionalAnnulaDays_
        End Get
        Set(ByVal Value As Integer)
            If AdditionalAnnulaDays_ <> Value Then
                If CalculateAnnualOvernights(Common.OvernightType.AdditionalAnnulaDays, Value) Then
                    MarkDirty = True
                    AdditionalAnnulaDays_ = Value
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A direct assignment here marks the case dirty but neither rechecks the cap nor updates
    ''' Total_. CalculateAnnualOvernights also stores through this setter after its own check.
    ''' </summary>
    Public Property Weekly3to5hrAnnualTotal() As Integer
        Get
            Return Weekly3to5hrAnnualTotal_
        End Get
        Set(ByVal Value As Integer)
            If Weekly3to5hrAnnualTotal_ <> Value Then
                MarkDirty = True
                Weekly3to5hrAnnualTotal_ = Value
            End If
        End Set
    End Property

    Public Property Weekly6to11hrAnnualTotal() As Integer
        Get
            Return Weekly6to11hrAnnualTotal_
        End Get
        Set(ByVal Value As Integer)
            If Weekly6to11hrAnnualTotal_ <> Value Then
                MarkDirty = True
                Weekly6to11hrAnnualTotal_ = Value
            End If
        End Set
    End Property

    Public Property Weekly12to24hrAnnualTotal() As Integer
        Get
            Return Weekly12to24hrAnnualTotal_
        End Get
        Set(ByVal Value As Integer)
            If Weekly12to24hrAnnualTotal_ <> Value Then
                MarkDirty = True
                Weekly12to24hrAnnualTotal_ = Value
            End If
        End Set
    End Property

    Public Property BiWeeklyFullDaysAnnualTotal() As Integer
        Get
            Return BiWeeklyFullDaysAnnualTotal_
        End Get
        Set(ByVal Value As Integer)
            If BiWeeklyFullDaysAnnualTotal_ <> Value Then
                MarkDirty = True
                BiWeeklyFullDaysAnnualTotal_ = Value
            End If
        End Set
    End Property

    Public Property MonthlyFullDaysAnnualTotal() As Integer
        Get
            Return MonthlyFullDaysAnnualTotal_
        End Get
        Set(ByVal Value As Integer)
            If MonthlyFullDaysAnnualTotal_ <> Value Then
                MarkDirty = True
                MonthlyFullDaysAnnualTotal_ = Value
            End If
        End Set
    End Property

    Public Property AdditionalAnnualTotal() As Integer
        Get
            Return AdditionalAnnualTotal_
        End Get
        Set(ByVal Value As Integer)
            If AdditionalAnnualTotal_ <> Value Then
                MarkDirty = True
                AdditionalAnnualTotal_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes Total_ without comparing it to the annual totals; IsComputedTotalValid normally
    ''' maintains it.
    ''' </summary>
    Public Property Total() As Integer
        Get
            Return Total_
        End Get
        Set(ByVal Value As Integer)
            If Total_ <> Value Then
                MarkDirty = True
                Total_ = Value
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

    Public Sub ApplyChanges()
        RaiseEvent ApplyChangesToParent()
    End Sub

    ''' <summary>
    ''' Computes the candidate annual figure for one type and checks it together with the other five
    ''' stored totals. On failure nothing is stored and Total_ is left as it was. A type not listed
    ''' in the Select leaves retVal False, so the setter ignores the value.
    ''' </summary>
    Private Function CalculateAnnualOvernights(ByVal type As Common.OvernightType, ByVal value As Integer) As Boolean
        Dim intAnnualTotal As Integer = 0
        Dim ComputedTotal As Integer = 0
        Dim retVal As Boolean = False
        Select Case type
            Case Common.OvernightType.Weekly3to5hr
                ' A quarter overnight per week, that is value * 13, so the Double result is always
                ' a whole number and the conversion never rounds; 2 gives 26.
                intAnnualTotal = CType(((value * 0.25) * 52), Integer)
                ' The candidate takes its own slot while the other slots use stored totals, so the
                ' test sees the would-be sum before anything is written.
                retVal = IsComputedTotalValid(intAnnualTotal _
                    , Weekly6to11hrAnnualTotal_ _
                    , Weekly12to24hrAnnualTotal_ _
                    , BiWeeklyFullDaysAnnualTotal_ _
                    , MonthlyFullDaysAnnualTotal_ _
                    , AdditionalAnnualTotal_)
                If retVal Then
                    Weekly3to5hrAnnualTotal = intAnnualTotal
                End If
            Case Common.OvernightType.Weekly6to11hr
                ' Half an overnight per week, value * 26; 3 gives 78.
                intAnnualTotal = CType(((value * 0.5) * 52), Integer)
                retVal = IsComputedTotalValid(Weekly3to5hrAnnualTotal_ _
                , intAnnualTotal _
                , Weekly12to24hrAnnualTotal_ _
                , BiWeeklyFullDaysAnnualTotal_ _
                , MonthlyFullDaysAnnualTotal_ _
                , AdditionalAnnualTotal_)
                If retVal Then
                    Weekly6to11hrAnnualTotal = intAnnualTotal
                End If
            Case Common.OvernightType.Weekly12to24hr
                ' One overnight per week, 52 per unit; 5 gives 260.
                intAnnualTotal = (value * 1) * 52
                retVal = IsComputedTotalValid(Weekly3to5hrAnnualTotal_ _
    , Weekly6to11hrAnnualTotal_ _
    , intAnnualTotal _
    , BiWeeklyFullDaysAnnualTotal_ _
    , MonthlyFullDaysAnnualTotal_ _
    , AdditionalAnnualTotal_)
                If retVal Then
                    Weekly12to24hrAnnualTotal = intAnnualTotal
                End If
            Case Common.OvernightType.BiWeeklyfulldays
                ' One overnight every second week, 26 per unit; 4 gives 104.
                intAnnualTotal = (value * 1) * 26
                retVal = IsComputedTotalValid(Weekly3to5hrAnnualTotal_ _
    , Weekly6to11hrAnnualTotal_ _
    , Weekly12to24hrAnnualTotal_ _
    , intAnnualTotal _
    , MonthlyFullDaysAnnualTotal_ _
    , AdditionalAnnualTotal_)
                If retVal Then
                    BiWeeklyFullDaysAnnualTotal_ = intAnnualTotal
                End If
            Case Common.OvernightType.MonthlyFullDays
                intAnnualTotal = (value * 1) * 12 ' 12 Months in a year
                retVal = IsComputedTotalValid(Weekly3to5hrAnnualTotal_ _
    , Weekly6to11hrAnnualTotal_ _
    , Weekly12to24hrAnnualTotal_ _
    , BiWeeklyFullDaysAnnualTotal_ _
    , intAnnualTotal _
    , AdditionalAnnualTotal_)
                If retVal Then
                    MonthlyFullDaysAnnualTotal_ = intAnnualTotal
                End If
            Case Common.OvernightType.AdditionalAnnulaDays
                ' Already a yearly count, so no conversion is applied.
                intAnnualTotal = value
                retVal = IsComputedTotalValid(Weekly3to5hrAnnualTotal_ _
    , Weekly6to11hrAnnualTotal_ _
    , Weekly12to24hrAnnualTotal_ _
    , BiWeeklyFullDaysAnnualTotal_ _
    , MonthlyFullDaysAnnualTotal_ _
    , intAnnualTotal)
                If retVal Then
                    AdditionalAnnualTotal = intAnnualTotal
                End If
        End Select
        Return retVal
    End Function

    ''' <summary>
    ''' Adds the six values; 260 + 104 = 364 passes, while 365 + 2 = 367 fails.
    ''' </summary>
    Private Function IsComputedTotalValid(ByVal weekly3to5hr As Integer _
    , ByVal weekly6to11hr As Integer _
    , ByVal weekly12to24hr As Integer _
    , ByVal BiWeekly As Integer _
    , ByVal Monthly As Integer _
    , ByVal additionalannual As Integer) As Boolean
        Dim intComputedTotal As Integer = 0
        intComputedTotal = weekly3to5hr + weekly6to11hr + weekly12to24hr + BiWeekly + Monthly + additionalannual
        If intComputedTotal > 366 Then '366 is the days in a leap year
            Return False
        Else
            ' Assigns the field rather than the Total property, so this step does not itself mark
            ' the case dirty; the calling count setter does.
            Total_ = intComputedTotal
            Return True
        End If
    End Function

    ''' <summary>
    ''' Writes to the manager's shared writer without starting or closing the document, so the
    ''' caller must have an element open around this call.
    ''' </summary>
    Public Sub Save(ByVal compName As String)
        Dim Writer As XmlTextWriter
        Writer = Manager_.TextWriter
        Writer.WriteStartElement(compName)
        ' The Integer counts are converted to strings implicitly, and the annual totals are left
        ' out because the setters derive them on load.
        Writer.WriteAttributeString("weekly3to5hr", Weekly3to5hr)
        Writer.WriteAttributeString("weekly6to11hr", Weekly6to11hr)
        Writer.WriteAttributeString("weekly12to24hr", Weekly12to24hr)
        Writer.WriteAttributeString("biWeeklyfulldays", BiWeeklyFullDays)
        Writer.WriteAttributeString("monthlyfulldays", MonthlyFullDays)
        Writer.WriteAttributeString("addAnnualfulldays", AdditionalAnnulaDays)
        Writer.WriteAttributeString("Notes", Notes)
        Writer.WriteEndElement()
        ' Only drops the local reference; the writer stays open for the caller.
        Writer = Nothing
    End Sub

    ''' <summary>
    ''' Copies through the property setters, so each value is recalculated and checked against
    ''' the 366 cap in the order listed. The current counts are cleared first, so the check runs
    ''' against the imported values rather than the ones this object held before.
    ''' </summary>
    Friend Sub ImportData(ByVal overnightBO As OvernightCalculator)
        ' Each zero goes through its setter, so clearing a count that was not already zero marks
        ' the case dirty and raises UserNeedRefresh. Lowering a count cannot raise the sum, so
        ' these steps pass the cap unless the totals already exceeded it.
        Weekly3to5hr = 0
        Weekly6to11hr = 0
        Weekly12to24hr = 0
        BiWeeklyFullDays = 0
        MonthlyFullDays = 0
        AdditionalAnnulaDays = 0
        ' The source is read through its count getters only, so its stored annual totals and Total
        ' are not copied; they are recomputed here.
        With overnightBO
            Weekly3to5hr = .Weekly3to5hr
            Weekly6to11hr = .Weekly6to11hr
            Weekly12to24hr = .Weekly12to24hr
            BiWeeklyFullDays = .BiWeeklyFullDays
            MonthlyFullDays = .MonthlyFullDays
            AdditionalAnnulaDays = .AdditionalAnnulaDays
            ' Notes has no cap check and is copied last, after all the counts.
            Notes = .Notes
        End With
    End Sub
End Class
