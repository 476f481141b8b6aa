''' <summary>
''' Works out a temporary spousal maintenance award from the payor and receiver net incomes of the
''' SpousalWS it is built with, and holds every intermediate line value as a read-only integer.
''' CalculateAll is the only code that fills these values. It resets them all through ClearAll,
''' recomputes them, then raises SupportSheetNeedRefresh so listeners can redraw. GetFieldData, the
''' class's default indexer, maps report field tags to those values as dollar strings. The three
''' low-income fields come back blank when the adjustment does not apply. Until CalculateAll runs,
''' every value reads as zero.
''' </summary>
Public Class SpousalSupport

    Private Manager_ As CaseManager

    ''' <summary>
    ''' Source of the Payor and Receiver parties that CalculateAll reads on each run.
    ''' </summary>
    Private WorksheetBO_ As SpousalWS

#Region " Constructors "
    Friend Sub New(ByVal Manager As CaseManager, ByVal WorksheetBO As SpousalWS)

        Manager_ = Manager
        WorksheetBO_ = WorksheetBO

    End Sub

#End Region

#Region " Public Properties - Primary "

    ''' <summary>
    ''' Payor net income after clamping to the range 0 to 500000 in CalculateAll.
    ''' </summary>
    Private PayorIncome_ As Integer = 0

    Public ReadOnly Property PayorIncome() As Integer
        Get
            Return PayorIncome_
        End Get
    End Property

    Private ReceiverIncome_ As Integer = 0

    Public ReadOnly Property ReceiverIncome() As Integer
        Get
            Return ReceiverIncome_
        End Get
    End Property

    Private L3Value_ As Integer = 0

    Public ReadOnly Property L3Value() As Integer
        Get
            Return L3Value_
        End Get
    End Property

    Private L4Value_ As Integer = 0

    Public ReadOnly Property L4Value() As Integer
        Get
            Return L4Value_
        End Get
    End Property

    Private L5Value_ As Integer = 0

    Public ReadOnly Property L5Value() As Integer
        Get
            Return L5Value_
        End Get
    End Property

    Private TotalIncome_ As Integer = 0

    Public ReadOnly Property TotalIncome() As Integer
        Get
            Return TotalIncome_
        End Get
    End Property

    Private L7Value_ As Integer = 0

    Public ReadOnly Property L7Value() As Integer
        Get
            Return L7Value_
        End Get
    End Property

    Private L8Value_ As Integer = 0

    Public ReadOnly Property L8Value() As Integer
        Get
            Return L8Value_
        End Get
    End Property

    Private CalculatedGuidelineAmt_ As Integer = 0

    Public ReadOnly Property CalculatedGuidelineAmount() As Integer
        Get
            Return CalculatedGuidelineAmt_
        End Get
    End Property

    Private L12Value_ As Integer = 0

    Public ReadOnly Property L12Value() As Integer
        Get
            Return L12Value_
        End Get
    End Property

    Private LIAdjustedPayorIncome_ As Integer = 0

    Public ReadOnly Property LIAdjustedPayorIncome() As Integer
        Get
            Return LIAdjustedPayorIncome_
        End Get
    End Property

    Private SelfSupportReserveAmount_ As Integer = 0

    Public ReadOnly Property SelfSupportReserveAmount() As Integer
        Get
            Return SelfSupportReserveAmount_
        End Get
    End Property

    ''' <summary>
    ''' Kept private; callers see it only through the LowIncomeAdjustmentApplicable text and through
    ''' the blank low-income fields in GetFieldData.
    ''' </summary>
    Private LowIncomeAdjustmentApplicable_ As Boolean = False

    Private ReadOnly Property IsLowIncomeAdjustmentApplicable() As Boolean
        Get
            Return LowIncomeAdjustmentApplicable_
        End Get
    End Property

    ''' <summary>
    ''' Stays 0 unless the low-income adjustment applies and payor income is above 14702.
    ''' </summary>
    Private MaximumAllowedAward_ As Integer = 0

    Public ReadOnly Property MaximumAllowedAward() As Integer
        Get
            Return MaximumAllowedAward_
        End Get
    End Property

    Private TemporaryMaintenanceSupportAward_ As Integer = 0

    Public ReadOnly Property TemporaryMaintenanceSupportAward() As Integer
        Get
            Return TemporaryMaintenanceSupportAward_
        End Get
    End Property

#End Region

#Region " Public Properties - Formatted for Reports "
    ' Low Income Adjustment
    Public ReadOnly Property LowIncomeAdjustmentApplicable() As String
        Get
            Dim RetVal As String = "Low income adjustment not applicable."
            ' Turns the private flag into the fixed sentence shown on reports.
            If IsLowIncomeAdjustmentApplicable = True Then
                RetVal = "Low income adjustment applicable."
            End If

            Return RetVal

        End Get
    End Property


#End Region


#Region " Private/Friend Methods "

    ''' <summary>
    ''' Recomputes every line value in sequence, each step using the results of earlier ones, so the
    ''' order of assignments matters.
    ''' </summary>
    Friend Sub CalculateAll()

        ' Reset first so nothing from an earlier run survives, since MaximumAllowedAward_ and the
        ' low-income fields are set only on some paths.
        ClearAll()

        Dim Payor_ As Party = WorksheetBO_.Payor
        Dim Receiver_ As Party = WorksheetBO_.Receiver

        ' With no payor, every value stays zero, but the refresh event below is still raised.
        If Not Payor_ Is Nothing Then

            PayorIncome_ = Payor_.NetIncome

            ' Incomes are clamped to 0..500000; amounts above the cap are reported separately by
            ' SpousalWarningData.
            If PayorIncome_ < 0 Then
                PayorIncome_ = 0
            ElseIf PayorIncome_ > 500000 Then
                PayorIncome_ = 500000
            End If

            ReceiverIncome_ = Receiver_.NetIncome

            If ReceiverIncome_ < 0 Then
                ReceiverIncome_ = 0
            ElseIf ReceiverIncome_ > 500000 Then
                ReceiverIncome_ = 500000
            End If

            ' The percentage products are Double and are rounded to the nearest Integer on
            ' assignment, with halves going to the even value.
            L3Value_ = PayorIncome_ * (30 / 100)
            L4Value_ = ReceiverIncome_ * (20 / 100)
            L5Value_ = L3Value_ - L4Value_

            TotalIncome_ = PayorIncome_ + ReceiverIncome_
            L7Value_ = TotalIncome_ * (40 / 100)
            L8Value_ = L7Value_ - ReceiverIncome_

            ' The guideline is the smaller of the two results; for payor 100000 and receiver
            ' 40000, L5 is 30000 - 8000 = 22000 and L8 is 56000 - 40000 = 16000, giving 16000.
            If L5Value_ < L8Value_ Then : CalculatedGuidelineAmt_ = L5Value_
            Else : CalculatedGuidelineAmt_ = L8Value_
            End If

            ' A receiver who earns more gives negative results; for payor 30000 and receiver
            ' 60000, L5 is -3000 and L8 is -24000, so the guideline becomes 0.
            If CalculatedGuidelineAmt_ < 0 Then
                CalculatedGuidelineAmt_ = 0
            End If

            L12Value_ = PayorIncome_ - CalculatedGuidelineAmt_

            ' For payor 20000 and receiver 0, the guideline is 6000 and L12 is 14000, which is
            ' below 14702, so the adjustment applies.
            LowIncomeAdjustmentApplicable_ = (L12Value_ < 14702)

            If LowIncomeAdjustmentApplicable_ = True Then

                LIAdjustedPayorIncome_ = PayorIncome_
                SelfSupportReserveAmount_ = 14702

                ' Continuing that example, the cap is 20000 - 14702 = 5298. For a payor at or
                ' below 14702 the cap stays 0, which forces the award to 0.
                If PayorIncome_ > 14702 Then : MaximumAllowedAward_ = PayorIncome_ - 14702
                End If

                ' The award is the smaller of the guideline and the cap; in the example that is
                ' 5298 instead of 6000.
                If CalculatedGuidelineAmt_ < MaximumAllowedAward_ Then : TemporaryMaintenanceSupportAward_ = CalculatedGuidelineAmt_
                Else : TemporaryMaintenanceSupportAward_ = MaximumAllowedAward_
                End If

            Else
                ' Without the adjustment, the guideline amount is the award unchanged; in the
                ' 100000/40000 example the award is 16000.
                TemporaryMaintenanceSupportAward_ = CalculatedGuidelineAmt_
            End If

        End If

        ' Raised on every call, including when no payor exists.
        RaiseEvent SupportSheetNeedRefresh()

    End Sub

    ''' <summary>
    ''' Returns every computed value and the low-income flag to their initial state.
    ''' </summary>
    Private Sub ClearAll()

        PayorIncome_ = 0
        ReceiverIncome_ = 0

        L3Value_ = 0
        L4Value_ = 0
        L5Value_ = 0

        TotalIncome_ = 0
        L7Value_ = 0
        L8Value_ = 0

        CalculatedGuidelineAmt_ = 0

        L12Value_ = 0

        LIAdjustedPayorIncome_ = 0
        SelfSupportReserveAmount_ = 0
        LowIncomeAdjustmentApplicable_ = False

        MaximumAllowedAward_ = 0
        TemporaryMaintenanceSupportAward_ = 0

    End Sub

#End Region

    '--------------------------------------------------------------------------------
    '   Method:      GetFieldData        (Internal)
    '   Purpose:     Returns a spousal support specific field 
    '                from this WS bo. 
    '   Arguments:	 Sub object names and the field tag requested
    '   Returns:     A string which is the value contained by the requested 
    '                field, to be printed or displayed
    Default Friend Overloads ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get

            ' Nothing marks an unmatched tag; the matched cases below always assign a string, even
            ' an empty one.
            Dim RetVal As String = Nothing

            Select Case FieldName
                Case "PayorInc"
                    RetVal = Format(PayorIncome, "$#,##0;($-#,##0)")

                Case "PayeeInc"
                    RetVal = Format(ReceiverIncome, "$#,##0;($-#,##0)")

                Case "L3Value"
                    RetVal = Format(L3Value, "$#,##0;($-#,##0)")

                Case "L4Value"
                    RetVal = Format(L4Value, "$#,##0;($-#,##0)")

                Case "L5Value"
                    RetVal = Format(L5Value, "$#,##0;($-#,##0)")

                Case "L6Value"
                    RetVal = Format(TotalIncome, "$#,##0;($-#,##0)")

                Case "L7Value"
                    RetVal = Format(L7Value, "$#,##0;($-#,##0)")

                Case "L8Value"
                    RetVal = Format(L8Value, "$#,##0;($-#,##0)")

                Case "GuidelineAmt"
                    RetVal = Format(CalculatedGuidelineAmount, "$#,##0;($-#,##0)")

                Case "L12Value"
                    RetVal = Format(L12Value, "$#,##0;($-#,##0)")

                ' The three low-income fields print as empty text, not $0, when the adjustment
                ' does not apply.
                Case "LIAdjPayorInc"
                    RetVal = ""
                    If IsLowIncomeAdjustmentApplicable = True Then
                        RetVal = Format(LIAdjustedPayorIncome, "$#,##0;($-#,##0)")
                    End If

                Case "SSRAmt"
                    RetVal = ""
                    If IsLowIncomeAdjustmentApplicable = True Then
                        RetVal = Format(SelfSupportReserveAmount, "$#,##0;($-#,##0)")
                    End If

                Case "L15Value"
                    RetVal = ""
                    If IsLowIncomeAdjustmentApplicable = True Then
                        RetVal = Format(MaximumAllowedAward, "$#,##0;($-#,##0)")
                    End If

                Case "TempMainSpousalSupAward"
                    RetVal = Format(TemporaryMaintenanceSupportAward, "$#,##0;($-#,##0)")

            End Select

            ' Any tag not listed above is an error, not a blank field.
            If RetVal Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If

            Return RetVal

        End Get
    End Property


    ''' <summary>
    ''' Raised at the end of CalculateAll so displays bound to these values can reload.
    ''' </summary>
    Public Event SupportSheetNeedRefresh()

End Class
