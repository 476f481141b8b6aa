' Holds a case's overnight counts per week, per two weeks, per month and as an additional yearly
' figure, and turns each into a yearly total whose sum must stay at or below 366. Each count
' setter passes the new value to CalculateAnnualOvernights, which scales it to a year and adds it
' to the stored yearly totals of the other three kinds. IsComputedTotalValid then accepts or
' rejects the sum. Only when it is accepted are the yearly total, Total and the count stored and
' the owning CaseManager marked dirty. Save writes the counts and notes through the manager's
' shared XmlTextWriter, and ImportData copies them back through the same setters.
Imports System.Xml
Imports ElbeZa.CIS.Common

Public Class OvernightCalculator

    ''' <summary>
    ''' Owning case; it receives the dirty flag and supplies the XML writer used by Save.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Raw counts as the user enters them; each is kept in step with its matching yearly total
    ''' below.
    ''' </summary>
    Private WeeklyOvernights_ As Integer
    Private BiWeeklyOvernights_ As Integer
    Private MonthlyOvernights_ As Integer
    Private AddHolidayOvernights_ As Integer
    Private AddAnnualOvernights_ As Integer

    ''' <summary>
    ''' Yearly equivalents of the counts above; the 366 check adds these four together.
    ''' </summary>
    Private WeeklyOvernightsAnnualTotal_ As Integer
    Private BiWeeklyOvernightsAnnualTotal_ As Integer
    Private MonthlyOvernightsAnnualTotal_ As Integer
    Private AddAnnualOvernightsAnnualTotal_ As Integer
    ''' <summary>
    ''' Sum of the four yearly totals, written by IsComputedTotalValid whenever a sum passes the 366
    ''' check.
    ''' </summary>
    Private Total_ As Integer

    Private Notes_ As String = ""

    Public Event UserNeedRefresh As EventHandler
    Friend Event ApplyChangesToParent As EventHandler

    Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    ''' <summary>
    ''' Forwards the flag to the case manager, so any change here marks the whole case as changed.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

#Region "Data Fields"

    Public Property WeeklyOvernights() As Integer
        Get
            Return WeeklyOvernights_
        End Get
        Set(ByVal Value As Integer)
            ' A rejected value is dropped without an exception: the count, its yearly total and
            ' Total keep their old values, and nothing is marked dirty.
            If WeeklyOvernights_ <> Value Then
                If CalculateAnnualOvernights(OvernightType.Weekly, Value) Then
                    Me.MarkDirty = True
                    WeeklyOvernights_ = Value
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same flow as WeeklyOvernights, scaled by 26 periods a year.
    ''' </summary>
    Public Property BiWeeklyOvernights() As Integer
        Get
            Return BiWeeklyOvernights_
        End Get
        Set(ByVal Value As Integer)
            If BiWeeklyOvernights_ <> Value Then
                If CalculateAnnualOvernights(OvernightType.BiWeekly, Value) Then
                    Me.MarkDirty = True
                    BiWeeklyOvernights_ = Value
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same flow as WeeklyOvernights, scaled by 12 months a year.
    ''' </summary>
    Public Property MonthlyOvernights() As Integer
        Get
            Return MonthlyOvernights_
        End Get
        Set(ByVal Value As Integer)
            If MonthlyOvernights_ <> Value Then
                If CalculateAnnualOvernights(OvernightType.Monthly, Value) Then
                    Me.MarkDirty = True
                    MonthlyOvernights_ = Value
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same flow as WeeklyOvernights, with no scaling because the value is already yearly.
    ''' </summary>
    Public Property AddAnnualOvernights() As Integer
        Get
            Return AddAnnualOvernights_
        End Get
        Set(ByVal Value As Integer)
            If AddAnnualOvernights_ <> Value Then
                If CalculateAnnualOvernights(OvernightType.AdditionalAnnual, Value) Then
                    Me.MarkDirty = True
                    AddAnnualOvernights_ = Value
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting this directly does not recompute Total or run the 366 check; the count setters reach
    ''' it only after the check passes.
    ''' </summary>
    Public Property WeeklyOvernightsAnnualTotal() As Integer
        Get
            Return WeeklyOvernightsAnnualTotal_
        End Get
        Set(ByVal Value As Integer)
            If WeeklyOvernightsAnnualTotal_ <> Value Then
                Me.MarkDirty = True
                WeeklyOvernightsAnnualTotal_ = Value
            End If
        End Set
    End Property
    Public Property BiWeeklyOvernightsAnnualTotal() As Integer
        Get
            Return BiWeeklyOvernightsAnnualTotal_
        End Get
        Set(ByVal Value As Integer)
            If BiWeeklyOvernightsAnnualTotal_ <> Value Then
                Me.MarkDirty = True
                BiWeeklyOvernightsAnnualTotal_ = Value
            End If
        End Set
    End Property
    Public Property MonthlyOvernightsAnnualTotal() As Integer
        Get
            Return MonthlyOvernightsAnnualTotal_
        End Get
        Set(ByVal Value As Integer)
            If MonthlyOvernightsAnnualTotal_ <> Value Then
                Me.MarkDirty = True
                MonthlyOvernightsAnnualTotal_ = Value
            End If
        End Set
    End Property
    Public Property AddAnnualOvernightsAnnualTotal() As Integer
        Get
            Return AddAnnualOvernightsAnnualTotal_
        End Get
        Set(ByVal Value As Integer)
            If AddAnnualOvernightsAnnualTotal_ <> Value Then
                Me.MarkDirty = True
                AddAnnualOvernightsAnnualTotal_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsComputedTotalValid writes the backing field directly, so that path does not go through
    ''' this setter.
    ''' </summary>
    Public Property Total() As Integer
        Get
            Return Total_
        End Get
        Set(ByVal Value As Integer)
            If Total_ <> Value Then
                Me.MarkDirty = True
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
                Me.MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property
#End Region

#Region "Functions"
    ''' <summary>
    ''' Raises the event with no sender and no arguments, so handlers cannot rely on either.
    ''' </summary>
    Public Sub ApplyChanges()
        RaiseEvent ApplyChangesToParent(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Returns True and stores the new yearly total only if the four totals, with this kind's total
    ''' replaced by the new one, sum to 366 or less. The caller stores the count only on True.
    ''' </summary>
    Private Function CalculateAnnualOvernights(ByVal type As OvernightType, ByVal value As Integer) As Boolean
        Dim AnnualValue As Integer = 0
        Dim TotalSum As Integer = 0
        Dim IsValid As Boolean = False

        Select Case type
            Case OvernightType.Weekly
                ' The weeks-per-year factor comes from the shared constant rather than a literal.
                AnnualValue = value * VersionDataProvider.WEEKS_PER_YEAR
                IsValid = IsComputedTotalValid(AnnualValue, BiWeeklyOvernightsAnnualTotal_, MonthlyOvernightsAnnualTotal_, AddAnnualOvernightsAnnualTotal_)

                If IsValid Then Me.WeeklyOvernightsAnnualTotal = AnnualValue

            Case OvernightType.BiWeekly
                ' Example: 2 overnights every two weeks gives 2 * 26 = 52 a year.
                AnnualValue = value * 26

                IsValid = IsComputedTotalValid(WeeklyOvernightsAnnualTotal_, AnnualValue, MonthlyOvernightsAnnualTotal_, AddAnnualOvernightsAnnualTotal_)

                If IsValid Then Me.BiWeeklyOvernightsAnnualTotal = AnnualValue

            Case OvernightType.Monthly
                ' Example: with weekly total 0, bi-weekly total 260 and additional 0, entering 9 a
                ' month gives 108, a sum of 368. That is over 366, so the value is rejected.
                AnnualValue = value * 12

                IsValid = IsComputedTotalValid(WeeklyOvernightsAnnualTotal_, BiWeeklyOvernightsAnnualTotal_, AnnualValue, AddAnnualOvernightsAnnualTotal_)

                If IsValid Then Me.MonthlyOvernightsAnnualTotal = AnnualValue

            Case OvernightType.AdditionalAnnual
                ' The additional value is counted one-for-one in the yearly sum.
                AnnualValue = value
                IsValid = IsComputedTotalValid(WeeklyOvernightsAnnualTotal_, BiWeeklyOvernightsAnnualTotal_, MonthlyOvernightsAnnualTotal_, AnnualValue)

                If IsValid Then Me.AddAnnualOvernightsAnnualTotal = AnnualValue

        End Select

        Return IsValid
    End Function


    ''' <summary>
    ''' Only an upper bound is enforced; negative inputs are not rejected here and lower the sum.
    ''' </summary>
    Private Function IsComputedTotalValid(ByVal weekly As Integer, ByVal BiWeekly As Integer, ByVal Monthly As Integer, ByVal annual As Integer) As Boolean
        Dim total As Integer = 0
        total = weekly + BiWeekly + Monthly + annual

        ' A sum of exactly 366 is accepted.
        If total > 366 Then
            Return False
        Else
            ' Total is updated as a side effect before the caller stores the yearly total and the
            ' count.
            Total_ = total
            Return True
        End If
    End Function

#End Region

#Region " Persistence  "
    ''' <summary>
    ''' Writes one element, named by the caller, with the four counts and the notes as attributes.
    ''' The yearly totals and Total are not written because the count setters derive them.
    ''' </summary>
    Public Sub Save(ByVal compName As String)
        Dim xml As XmlTextWriter

        xml = Manager_.TextWriter
        With xml
            .WriteStartElement(compName)
            .WriteAttributeString("weeklyOvernights", CStr(Me.WeeklyOvernights))
            .WriteAttributeString("biWeeklyOvernights", CStr(Me.BiWeeklyOvernights))
            .WriteAttributeString("monthlyOvernights", CStr(Me.MonthlyOvernights))
            .WriteAttributeString("addAnnualOvernights", CStr(Me.AddAnnualOvernights))
            .WriteAttributeString("notes", Me.Notes)
            .WriteEndElement()
        End With
        xml = Nothing
    End Sub

    ''' <summary>
    ''' Values go through the property setters, so each one is checked against 366 and marks the
    ''' case dirty. The current counts are cleared first, so the check runs against the imported
    ''' values rather than the ones this object held before.
    ''' </summary>
    Friend Sub ImportData(ByVal overnightBO As OvernightCalculator)
        ' With every count at zero, each imported value in turn is checked against a sum that
        ' holds only the values already imported.
        WeeklyOvernights = 0
        BiWeeklyOvernights = 0
        MonthlyOvernights = 0
        AddAnnualOvernights = 0
        With overnightBO
            WeeklyOvernights = .WeeklyOvernights

            BiWeeklyOvernights = .BiWeeklyOvernights

            MonthlyOvernights = .MonthlyOvernights

            AddAnnualOvernights = .AddAnnualOvernights

            Notes = .Notes
        End With
    End Sub


#End Region

End Class
