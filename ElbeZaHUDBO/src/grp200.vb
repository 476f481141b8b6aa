Public Class grp200
    Private ParentBO_ As Purchase

    Public Event UserNeedRefresh()
    Public Event PrincipalLoanAmtChanged()
    ''' <summary>
    ''' Carries the amount to use, so listeners do not need to read Line3Amount back.
    ''' </summary>
    Friend Event ExistingLoanAmtChanged(ByVal LoanAmt As Double)


#Region "Structure"

    ' Fededal Only - Methode two.
    ' Uniform Residential Loan Application - 2002.
    '////////////////////////////



    Friend Sub New(ByVal Parent As Purchase)
        ' The parent provides the shared manager, with its dirty flag, loading state and XML
        ' writer, and provides Group500, which the change handlers below write into.
        ParentBO_ = Parent

        ' Each WithEvents field hooks up its handlers when it is assigned here. No handler
        ' does anything until the object exists.
        Line4_ = New DescAmt(ParentBO_)
        Line5_ = New DescAmt(ParentBO_)
        Line6_ = New DescAmt(ParentBO_)
        Line7_ = New DescAmt(ParentBO_)
        Line8_ = New DescAmt(ParentBO_)
        Line9_ = New DescAmt(ParentBO_)

        ' More must exist before Save, the netting and summary methods read its DataTable, and
        ' before its UserNeedRefresh can be passed on.
        grp200More_ = New grp200More(ParentBO_)

        Line10_ = New DateRangeDescAmt(ParentBO_)
        Line11_ = New DateRangeDescAmt(ParentBO_)
        Line12_ = New DateRangeDescAmt(ParentBO_)
        Line13_ = New DescAmt(ParentBO_)
        Line14_ = New DescAmt(ParentBO_)
        Line15_ = New DescAmt(ParentBO_)
        Line16_ = New DescAmt(ParentBO_)                'TaxCity  -- $86,000
        Line17_ = New DescAmt(ParentBO_)                'TaxCty
        Line18_ = New DescAmt(ParentBO_)                'TaxCity Seller Amt
        Line19_ = New DescAmt(ParentBO_)


    End Sub

#End Region

#Region "Property Screen"

    ''' <summary>
    ''' Dirty state is kept on the shared manager, not on this section.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    ' HUD_DOLLAR
    Public ReadOnly Property GetMessage() As String
        Get
            ' This is a fixed text about recalculating charges after the loan amount changes.
            ' It does not depend on any value.
            GetMessage = "Loan amount has changed." & vbCrLf & "Please re-calculate govt recording and transfer charges (1201-1205)."
        End Get
    End Property

#End Region


#Region " Change Tracking "

    ' Data cahnged on 7/17/2006 
    ' Total Change - 1
#Region " Change 1: Data I/O "
    ''' <summary>
    ''' These five amounts are the parts of Line1Amount. Each has its own property that follows the
    ''' same compare, mark dirty, then refresh pattern.
    ''' </summary>
    Private AmtHoldBy701_ As Double = 0
    Private AmtHoldBy702_ As Double = 0
    Private AmtHoldBy704_ As Double = 0
    Private AmtToSeller501_ As Double = 0
    Private AmtToTrust_ As Double = 0

    ''' <summary>
    ''' Backing values for Line2Amount and Line3Amount. Line20Amount and Save read these fields
    ''' directly, not through the properties.
    ''' </summary>
    Private L2Amt_ As Double = 0
    Private L3Amt_ As Double = 0
    ''' <summary>
    ''' On by default, so a new existing loan amount is passed on unless the user turns it off.
    ''' </summary>
    Private L203To503_ As Boolean = True
    ''' <summary>
    ''' Payees start as "from ", so a new form shows that text in the PayTo cell and saves it as the
    ''' payor attribute until the user changes it.
    ''' </summary>
    Private L4Payee_ As String = "from "
    Private L5Payee_ As String = "from "

    ''' <summary>
    ''' Net flags only decide whether a line is added to the netted rows. They do not change
    ''' Line20Amount.
    ''' </summary>
    Private L6Net_ As Boolean = False
    Private L7Net_ As Boolean = False
    Private L8Net_ As Boolean = False
    Private L9Net_ As Boolean = False
#End Region

#Region " Change 2 - 701 - 704 "

    Public Property Retained701Amount() As Double
        Get
            Retained701Amount = AmtHoldBy701_
        End Get
        Set(ByVal Value As Double)
            ' An equal value does nothing: it neither marks the record dirty nor raises
            ' events. The test is an exact Double comparison.
            If AmtHoldBy701_ <> Value Then
                MarkDirty = True
                AmtHoldBy701_ = Value

                ' The dirty flag is set even while data is loading. Only the events are held
                ' back, so a load does not start refreshes or mirror copies.
                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent UserNeedRefresh()
                End If

            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Retained701Amount, for the 702 part of Line1Amount.
    ''' </summary>
    Public Property Retained702Amount() As Double
        Get
            Retained702Amount = AmtHoldBy702_
        End Get
        Set(ByVal Value As Double)
            If AmtHoldBy702_ <> Value Then
                MarkDirty = True
                AmtHoldBy702_ = Value

                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent UserNeedRefresh()
                End If

            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Retained701Amount, for the 704 part of Line1Amount.
    ''' </summary>
    Public Property Retained704Amount() As Double
        Get
            Retained704Amount = AmtHoldBy704_
        End Get
        Set(ByVal Value As Double)
            If AmtHoldBy704_ <> Value Then
                MarkDirty = True
                AmtHoldBy704_ = Value

                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

#End Region

#Region " Change 3 - 501"

    ''' <summary>
    ''' Amount to 501. It counts toward Line1Amount and is saved as nAmtTo501.
    ''' </summary>
    Public Property AmountToSeller() As Double
        Get
            AmountToSeller = AmtToSeller501_
        End Get
        Set(ByVal Value As Double)
            If AmtToSeller501_ <> Value Then
                MarkDirty = True
                AmtToSeller501_ = Value

                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

#End Region

#Region " Changer 4 - 502 "

    ''' <summary>
    ''' Amount to trust. It counts toward Line1Amount and is saved as nAmtToTrust.
    ''' </summary>
    Public Property AmountToTrust() As Double
        Get
            AmountToTrust = AmtToTrust_
        End Get
        Set(ByVal Value As Double)
            If AmtToTrust_ <> Value Then
                MarkDirty = True
                AmtToTrust_ = Value

                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

#End Region

#Region " Change 5 -  200 "

    ''' <summary>
    ''' Worked out again on every read from the five properties. For example, 100 + 200 + 0 + 50 +
    ''' 25 gives 375. There is no setter, so a change always goes through one of the parts.
    ''' </summary>
    Public ReadOnly Property Line1Amount() As Double
        Get
            Dim LineTotal As Double = 0
            LineTotal = Retained701Amount + Retained702Amount + Retained704Amount + AmountToSeller + AmountToTrust
            Line1Amount = LineTotal
        End Get
    End Property

    ''' <summary>
    ''' The principal loan amount. This is the only setter that raises PrincipalLoanAmtChanged.
    ''' </summary>
    Public Property Line2Amount() As Double
        Get
            Line2Amount = L2Amt_
        End Get
        Set(ByVal Value As Double)
            If L2Amt_ <> Value Then
                MarkDirty = True
                L2Amt_ = Value

                If ParentBO_.Manager.LoadingData = False Then
                    ' PrincipalLoanAmtChanged is raised before UserNeedRefresh, so its
                    ' listeners can update dependent values before the screen is redrawn.
                    RaiseEvent PrincipalLoanAmtChanged()
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The existing loan amount. Besides the refresh, its setter may pass the new value on through
    ''' ExistingLoanAmtChanged.
    ''' </summary>
    Public Property Line3Amount() As Double
        Get
            Line3Amount = L3Amt_
        End Get
        Set(ByVal Value As Double)
            If L3Amt_ <> Value Then
                MarkDirty = True
                L3Amt_ = Value

                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent UserNeedRefresh()
                    ' The existing loan amount is passed on only while Line203To503 is on.
                    ' Changes made while it is off are not sent later, except by turning the
                    ' option back on.
                    If Line203To503 Then RaiseEvent ExistingLoanAmtChanged(Value)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decides whether Line3Amount changes are passed on through ExistingLoanAmtChanged. It is
    ''' saved as n203Option.
    ''' </summary>
    Public Property Line203To503() As Boolean
        Get
            Line203To503 = L203To503_
        End Get
        Set(ByVal Value As Boolean)
            If L203To503_ <> Value Then
                MarkDirty = True
                L203To503_ = Value

                ' Turning the option on sends the current Line3 amount at once, so the other
                ' side picks up any change made while it was off. Turning it off raises
                ' nothing.
                If ParentBO_.Manager.LoadingData = False AndAlso L203To503_ Then
                    ' The current Line3Amount is sent, because Value here is only the Boolean
                    ' flag.
                    RaiseEvent ExistingLoanAmtChanged(Line3Amount)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Adds Line1Amount, L2Amt_, L3Amt_ and the Amount of every line object from 4 to 19. Rows in
    ''' More are not part of this sum, and net flags do not subtract anything. For example, Line1
    ''' 375, Line2 1000 and Line6 20 with its net flag on give 1395.
    ''' </summary>
    Public ReadOnly Property Line20Amount() As Double
        Get
            Dim LineTotal As Double
            LineTotal = Line1Amount + L2Amt_ + L3Amt_ + Line4_.Amount + Line5_.Amount + Line6_.Amount _
            + Line7_.Amount + Line8_.Amount + Line9_.Amount + Line10_.Amount + Line11_.Amount _
            + Line12_.Amount + Line13_.Amount + Line14_.Amount + Line15_.Amount + Line16_.Amount _
            + Line17_.Amount + Line18_.Amount + Line19_.Amount
            Line20Amount = LineTotal
        End Get
    End Property


#End Region

#Region " Change 6 - 204 - 209"

    Private WithEvents Line4_ As DescAmt
    Public ReadOnly Property Line4() As DescAmt
        Get
            Line4 = Line4_
        End Get
    End Property

    Public Property Line4Payee() As String
        Get
            Line4Payee = L4Payee_
        End Get
        Set(ByVal Value As String)
            ' A payee change marks the record dirty but raises no refresh.
            If L4Payee_ <> Value Then
                MarkDirty = True
                L4Payee_ = Value
            End If
        End Set
    End Property

    Private WithEvents Line5_ As DescAmt
    Public ReadOnly Property Line5() As DescAmt
        Get
            Line5 = Line5_
        End Get
    End Property

    Public Property Line5Payee() As String
        Get
            Line5Payee = L5Payee_
        End Get
        Set(ByVal Value As String)
            If L5Payee_ <> Value Then
                MarkDirty = True
                L5Payee_ = Value
            End If
        End Set
    End Property

    Private WithEvents Line6_ As DescAmt
    Public ReadOnly Property Line6() As DescAmt
        Get
            Line6 = Line6_
        End Get
    End Property

    Public Property Line6Net() As Boolean
        Get
            Line6Net = L6Net_
        End Get
        Set(ByVal Value As Boolean)
            ' Changing a net flag raises no event. It takes effect the next time netted rows
            ' are built.
            If L6Net_ <> Value Then
                MarkDirty = True
                L6Net_ = Value
            End If
        End Set
    End Property

    Private WithEvents Line7_ As DescAmt
    Public ReadOnly Property Line7() As DescAmt
        Get
            Line7 = Line7_
        End Get
    End Property

    Public Property Line7Net() As Boolean
        Get
            Line7Net = L7Net_
        End Get
        Set(ByVal Value As Boolean)
            If L7Net_ <> Value Then
                MarkDirty = True
                L7Net_ = Value
            End If
        End Set
    End Property

    Private WithEvents Line8_ As DescAmt
    Public ReadOnly Property Line8() As DescAmt
        Get
            Line8 = Line8_
        End Get
    End Property

    Public Property Line8Net() As Boolean
        Get
            Line8Net = L8Net_
        End Get
        Set(ByVal Value As Boolean)
            If L8Net_ <> Value Then
                MarkDirty = True
                L8Net_ = Value
            End If
        End Set
    End Property

    Private WithEvents Line9_ As DescAmt
    Public ReadOnly Property Line9() As DescAmt
        Get
            Line9 = Line9_
        End Get
    End Property

    Public Property Line9Net() As Boolean
        Get
            Line9Net = L9Net_
        End Get
        Set(ByVal Value As Boolean)
            If L9Net_ <> Value Then
                MarkDirty = True
                L9Net_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Line9 is exposed again under a generic name. Setting LastLineNetValue goes through Line9Net,
    ''' so it marks the record dirty in the same way.
    ''' </summary>
    Friend ReadOnly Property LastLine() As DescAmt
        Get
            Return Line9_
        End Get
    End Property

    Friend Property LastLineNetValue() As Boolean
        Get
            Return Line9Net
        End Get
        Set(ByVal Value As Boolean)
            Line9Net = Value
        End Set
    End Property

#End Region

#Region " Change 7 "

    Private WithEvents Line10_ As DateRangeDescAmt
    Public ReadOnly Property Line10() As DateRangeDescAmt
        Get
            Line10 = Line10_
        End Get
    End Property

#End Region

#Region " Change 8 "
    ''' <summary>
    ''' Same as Line10, mirrored into Group500's Line11.
    ''' </summary>
    Private WithEvents Line11_ As DateRangeDescAmt
    Public ReadOnly Property Line11() As DateRangeDescAmt
        Get
            Line11 = Line11_
        End Get
    End Property

#End Region

#Region " Change 9 "
    ''' <summary>
    ''' Same as Line10, mirrored into Group500's Line12.
    ''' </summary>
    Private WithEvents Line12_ As DateRangeDescAmt
    Public ReadOnly Property Line12() As DateRangeDescAmt
        Get
            Line12 = Line12_
        End Get
    End Property

#End Region

#Region " Change 10 "
    Private WithEvents Line13_ As DescAmt

    Public ReadOnly Property Line13() As DescAmt
        Get
            Line13 = Line13_
        End Get
    End Property

#End Region

#Region "Change 11"
    Private WithEvents Line14_ As DescAmt
    Public ReadOnly Property Line14() As DescAmt
        Get
            Line14 = Line14_
        End Get
    End Property


#End Region

#Region " Change 12 "

    Private WithEvents Line15_ As DescAmt
    Public ReadOnly Property Line15() As DescAmt
        Get
            Line15 = Line15_
        End Get
    End Property

#End Region

#Region " Change 13-1 - Line16 Description, City Property"

    Private WithEvents Line16_ As DescAmt
    Public ReadOnly Property Line16() As DescAmt
        Get
            Line16 = Line16_
        End Get
    End Property


#End Region

#Region " Change 13-2 - Line17 Description, City Property"

    Private WithEvents Line17_ As DescAmt
    Public ReadOnly Property Line17() As DescAmt
        Get
            Line17 = Line17_
        End Get
    End Property

#End Region

#Region " Change 13-3 - Line18 Description, City Property"

    Private WithEvents Line18_ As DescAmt
    Public ReadOnly Property Line18() As DescAmt
        Get
            Line18 = Line18_
        End Get
    End Property

#End Region

#Region " Change 13-4 - Line19 Description, City Property"

    Private WithEvents Line19_ As DescAmt
    Public ReadOnly Property Line19() As DescAmt
        Get
            Line19 = Line19_
        End Get
    End Property

#End Region

#Region " Change 14 - Last Row Tag "

    ''' <summary>
    ''' Extra rows for this section. More raises its own refresh, and its DataTable feeds the
    ''' netting and summary methods.
    ''' </summary>
    Private WithEvents grp200More_ As grp200More
    Public ReadOnly Property More() As grp200More
        Get
            More = grp200More_
        End Get
    End Property

    ''' <summary>
    ''' This is always L221, whatever More contains.
    ''' </summary>
    Public ReadOnly Property LastRowTag() As grpGFE.FixedRowTag
        Get
            LastRowTag = grpGFE.FixedRowTag.L221
        End Get
    End Property

#End Region

#Region "Change Event"
    '\ Amt Change ====== L4, L5, L6, L7, L8, L9
    Private Sub GrpLine_AmountChange(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles Line9_.AmountChanged, Line8_.AmountChanged, _
        Line7_.AmountChanged, Line6_.AmountChanged, Line5_.AmountChanged, Line4_.AmountChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        RaiseEvent UserNeedRefresh()
    End Sub


    '\ Amt/Desc/Date Change ====== L10, L11, L12
    Private Sub Line10__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line10_.AmountChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ' The copy is made before the refresh, so any refresh handler that reads Group500 already
        ' sees the new value. During a load neither side is touched, and each section keeps what
        ' it loaded.
        ParentBO_.Group500.Line10.Amount() = Line10.Amount()
        RaiseEvent UserNeedRefresh()
    End Sub
    ''' <summary>
    ''' The description, and for date-range lines both dates, follow the same copy-then-refresh
    ''' order as the amount.
    ''' </summary>
    Private Sub Line10__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line10_.DescriptionChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line10.Description() = Line10.Description()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line10__FromDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line10_.FromDateChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line10.FromDate() = Line10.FromDate()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line10__ToDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line10_.ToDateChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line10.ToDate() = Line10.ToDate()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line11__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line11_.AmountChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line11.Amount() = Line11.Amount()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line11__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line11_.DescriptionChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line11.Description() = Line11.Description()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line11__FromDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line11_.FromDateChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line11.FromDate() = Line11.FromDate()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line11__ToDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line11_.ToDateChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line11.ToDate() = Line11.ToDate()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line12__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line12_.AmountChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line12.Amount() = Line12.Amount()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line12__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line12_.DescriptionChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line12.Description() = Line12.Description()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line12__FromDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line12_.FromDateChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line12.FromDate() = Line12.FromDate()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line12__ToDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line12_.ToDateChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line12.ToDate() = Line12.ToDate()
        RaiseEvent UserNeedRefresh()
    End Sub

    '\ Desc/Amt Change ====== L13, L14, L15
    Private Sub Line13__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line13_.AmountChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line13.Amount() = Line13.Amount()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line13__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line13_.DescriptionChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line13.Description() = Line13.Description()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line14__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line14_.AmountChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line14.Amount() = Line14.Amount()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line14__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line14_.DescriptionChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line14.Description() = Line14.Description()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line15__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line15_.AmountChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line15.Amount() = Line15.Amount()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line15__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line15_.DescriptionChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line15.Description() = Line15.Description()
        RaiseEvent UserNeedRefresh()
    End Sub

    '\ ------------------ City Taxes Change Event -------------------------\
    '\ -------------- Line 16 - 19 ------------
    Private InternalCopy_ As Boolean = False
    Private Sub Line16__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line16_.AmountChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line16.Amount() = Line16.Amount()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line16__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line16_.DescriptionChanged
        ' Skipped while CopyCityDescription fills the text, so only descriptions typed by the
        ' user reach the seller's Line16. Amount changes are still mirrored in every case.
        If InternalCopy_ = True Or ParentBO_.Manager.LoadingData Then Exit Sub

        ' Unlike the amount handlers, a mirrored description raises no refresh of its own.
        ParentBO_.Group500.Line16.Description() = Line16.Description()
    End Sub
    Private Sub Line17__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line17_.AmountChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line17.Amount() = Line17.Amount()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line17__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line17_.DescriptionChanged
        If InternalCopy_ = True Or ParentBO_.Manager.LoadingData Then Exit Sub

        ' Same guard and copy as Line16's description handler, for Line17.
        ParentBO_.Group500.Line17.Description() = Line17.Description()
    End Sub
    Private Sub Line18__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line18_.AmountChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line18.Amount() = Line18.Amount()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line18__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line18_.DescriptionChanged
        If InternalCopy_ = True Or ParentBO_.Manager.LoadingData Then Exit Sub

        ' Same guard and copy as Line16's description handler, for Line18.
        ParentBO_.Group500.Line18.Description() = Line18.Description()
    End Sub
    Private Sub Line19__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line19_.AmountChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub

        ParentBO_.Group500.Line19.Amount() = Line19.Amount()
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line19__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line19_.DescriptionChanged
        If InternalCopy_ = True Or ParentBO_.Manager.LoadingData Then Exit Sub

        ' Same guard and copy as Line16's description handler, for Line19.
        ParentBO_.Group500.Line19.Description() = Line19.Description()
    End Sub

    Friend Sub CopyCityDescription(ByVal SourceCity As TaxProGrp)
        Try
            ' Setting InternalCopy_ keeps the Line16 to Line19 description handlers from
            ' copying this generated text into the seller's section. The Finally block clears
            ' it even when reading SourceCity throws, so later user edits are mirrored again.
            ' One refresh is raised at the end instead of one per line.
            InternalCopy_ = True

            ' The number is joined with VB's default string conversion, not formatted. For
            ' example, a due amount of 1200.5 gives "Taxes Current Year $1200.5".
            Line16.Description() = "Taxes Current Year $" & SourceCity.DueTaxAmount()
            Line17.Description() = "Per Diem $" & SourceCity.PerDiemAmount()
            Line18.Description() = "Seller Paid $" & SourceCity.SellerAmt()
            Line19.Description() = "Seller Owes " & SourceCity.SellerResponsibleDays() & " days"
        Catch ex As Exception
            ' A bare Throw keeps the original stack trace. The Finally block still runs before the
            ' exception leaves this method.
            Throw
        Finally
            InternalCopy_ = False

            ' Because this is in Finally, the refresh is raised even when one of the source reads
            ' has failed and the lines are only partly filled.
            If ParentBO_.Manager.LoadingData = False Then
                RaiseEvent UserNeedRefresh()
            End If
        End Try
    End Sub

    '\ GRP200MORE Change Event -----------------------------------------------\
    Private Sub grp200More__UserNeedRefresh() Handles grp200More_.UserNeedRefresh
        ' Changes in More are passed on as one refresh, except while loading.
        If ParentBO_.Manager.LoadingData Then Exit Sub

        RaiseEvent UserNeedRefresh()
    End Sub

#End Region

#End Region

#Region " User Control I/O "


    ''' <summary>
    ''' This is the default indexer, so callers write grp200("L4", "Amt", type). It returns
    ''' display text for a cell.
    ''' </summary>
    Default Friend Overloads ReadOnly Property GetFieldData(ByVal LineName As String, _
         ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            ' Nothing marks "no match". Every recognized case sets a string, even an empty one, so
            ' the check at the end can tell an unknown tag from a blank value.
            Dim FieldData As String = Nothing

            ' When LoadType is SellerOnly every field comes back empty, and LineName and FieldName
            ' are not checked.
            If LoadType = Constants.DataType.SellerOnly Then
                FieldData = ""
            Else

                Select Case LineName
                    Case "L1"
                        If FieldName = "Amt" Then
                            FieldData = ""
                            ' Zero shows as an empty cell. Other values get thousands
                            ' separators and two decimals, for example 1234.5 becomes
                            ' "1,234.50".
                            If Line1Amount() <> 0 Then _
                                FieldData = Format(Line1Amount(), "#,##0.00")
                        End If

                    Case "L2"
                        If FieldName = "Amt" Then
                            FieldData = ""
                            ' For example, a loan of 150000 shows as "150,000.00", and 0 shows as
                            ' an empty cell, the same as L1.
                            If Line2Amount() <> 0 Then _
                                FieldData = Format(Line2Amount(), "#,##0.00")
                        End If

                    Case "L3"
                        If FieldName = "Amt" Then
                            FieldData = ""
                            If Line3Amount() <> 0 Then _
                                FieldData = Format(Line3Amount(), "#,##0.00")
                        End If

                    Case "L4"
                        If FieldName = "PayTo" Then
                            ' PayTo comes from L4Payee_, not from Line4. Every other field name
                            ' goes to the line object.
                            FieldData = L4Payee_
                        Else
                            ' Every field except the payee is read through the line's own
                            ' indexer.
                            FieldData = Line4(FieldName)
                        End If

                    Case "L5"
                        If FieldName = "PayTo" Then
                            FieldData = L5Payee_
                        Else
                            FieldData = Line5(FieldName)
                        End If

                    Case "L6"
                        FieldData = Line6(FieldName)

                    Case "L7"
                        FieldData = Line7(FieldName)

                    Case "L8"
                        FieldData = Line8(FieldName)

                    Case "L9"
                        FieldData = Line9(FieldName)

                    Case "L10"
                        With Line10()
                            Select Case FieldName
                                ' For the date-range lines, the "Desc" column shows the date
                                ' range text and the stored description is shown in the
                                ' "PayTo" column.
                                Case "Desc" : FieldData = .GetDatesString()
                                Case "PayTo" : FieldData = .GetFieldData("Desc")
                                Case Else : FieldData = .GetFieldData(FieldName)
                            End Select
                        End With

                    Case "L11"
                        With Line11()
                            Select Case FieldName
                                Case "Desc" : FieldData = .GetDatesString()
                                Case "PayTo" : FieldData = .GetFieldData("Desc")
                                Case Else : FieldData = .GetFieldData(FieldName)
                            End Select
                        End With

                    Case "L12"
                        With Line12()
                            Select Case FieldName
                                Case "Desc" : FieldData = .GetDatesString()
                                Case "PayTo" : FieldData = .GetFieldData("Desc")
                                Case Else : FieldData = .GetFieldData(FieldName)
                            End Select
                        End With

                    Case "L13"
                        FieldData = Line13(FieldName)

                    Case "L14"
                        FieldData = Line14(FieldName)

                    Case "L15"
                        FieldData = Line15(FieldName)

                    Case "L16"
                        FieldData = Line16(FieldName)

                    Case "L16"
                        FieldData = Line16(FieldName)

                    Case "L17"
                        FieldData = Line17(FieldName)

                    Case "L18"
                        FieldData = Line18(FieldName)

                    Case "L19"
                        FieldData = Line19(FieldName)

                    Case "L20"
                        ' Line20Amount is worked out again on each read, so this cell always
                        ' reflects the current lines without any stored total to update.
                        If FieldName = "Amt" Then
                            FieldData = ""
                            If Line20Amount() <> 0 Then
                                FieldData = Format(Line20Amount(), "#,##0.00")
                            End If

                            ' In a closing cost quote the section total is always left blank,
                            ' even when it is not zero.
                            If LoadType = Constants.DataType.CLOSING_COST_QUOTE Then
                                FieldData = ""
                            End If
                        End If

                End Select
            End If

            ' FieldData stays Nothing when the line name does not match, or when L1, L2, L3 or
            ' L20 are asked for anything but "Amt". That is reported as an invalid tag rather
            ' than shown blank.
            If FieldData Is Nothing Then
                ' For example, LineName "L1" with FieldName "Desc" throws "L1.Desc Not an valid
                ' field tag."
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If

            Return FieldData

        End Get
    End Property

#End Region


#Region " Can Picuture "

    ''' <summary>
    ''' dt must have "Description" and "colAmount" columns. It is filled in place, and the ByRef
    ''' does not replace it. For example, Line7 with its net flag on and an amount of 250 adds a row
    ''' of -250.
    ''' </summary>
    Public Sub AppendNettedLines(ByRef dt As DataTable)
        Dim dr As DataRow

        If Line6Net And Line6.Amount <> 0 Then
            dr = dt.NewRow
            dr("Description") = Line6.Description
            ' Multiplying by -1 turns the line's amount into a deduction. A negative amount
            ' becomes a positive row.
            dr("colAmount") = -1 * Line6.Amount
            dt.Rows.Add(dr)
        End If

        If Line7Net And Line7.Amount <> 0 Then
            dr = dt.NewRow
            dr("Description") = Line7.Description
            dr("colAmount") = -1 * Line7.Amount
            dt.Rows.Add(dr)
        End If

        If Line8Net And Line8.Amount <> 0 Then
            dr = dt.NewRow
            dr("Description") = Line8.Description
            dr("colAmount") = -1 * Line8.Amount
            dt.Rows.Add(dr)
        End If

        If Line9Net And Line9.Amount <> 0 Then
            dr = dt.NewRow
            dr("Description") = Line9.Description
            dr("colAmount") = -1 * Line9.Amount
            dt.Rows.Add(dr)
        End If

        Append200MoreNettedLines(dt)
    End Sub

    ''' <summary>
    ''' Only rows whose net flag is set and whose amount is nonzero are added, each with its
    ''' sign reversed.
    ''' </summary>
    Public Sub Append200MoreNettedLines(ByRef dt As DataTable)
        Dim PayAmt As Double
        Dim NewRow As DataRow, OldRow As DataRow
        ' Each row in More must hold a number in "amount", because CDbl cannot convert DBNull.
        ' "NetFlag" is read as a Boolean.
        For Each OldRow In grp200More_.DataTable.Rows
            PayAmt = CDbl(OldRow("amount"))
            If OldRow("NetFlag") And PayAmt <> 0 Then
                NewRow = dt.NewRow
                NewRow("Description") = OldRow("Description")
                NewRow("colAmount") = -1 * PayAmt
                dt.Rows.Add(NewRow)
            End If
        Next
    End Sub

#End Region

#Region " Save "
    Public Sub Save()
        Dim writer As System.Xml.XmlTextWriter = ParentBO_.Manager.TextWriter
        writer.WriteStartElement("n200")

        ' n201 stores the derived total for readers of the file. Its parts are saved
        ' separately below.
        writer.WriteAttributeString("n201", Line1Amount)
        writer.WriteAttributeString("n202", L2Amt_)
        writer.WriteAttributeString("n203", L3Amt_)
        ' Booleans and Doubles here are written with VB's implicit string conversion.
        writer.WriteAttributeString("n203Option", L203To503_)
        writer.WriteAttributeString("nAmtTo501", AmtToSeller501_)
        writer.WriteAttributeString("nAmtTo701", AmtHoldBy701_)
        writer.WriteAttributeString("nAmtTo702", AmtHoldBy702_)
        writer.WriteAttributeString("nAmtTo704", AmtHoldBy704_)
        writer.WriteAttributeString("nAmtToTrust", AmtToTrust_)

        writer.WriteStartElement("n204")
        writer.WriteAttributeString("amount", Line4_.Amount)
        writer.WriteAttributeString("description", Line4_.Description)
        writer.WriteAttributeString("payor", L4Payee_)
        writer.WriteEndElement()

        writer.WriteStartElement("n205")
        writer.WriteAttributeString("amount", Line5_.Amount)
        writer.WriteAttributeString("description", Line5_.Description)
        writer.WriteAttributeString("payor", L5Payee_)
        writer.WriteEndElement()

        writer.WriteStartElement("n206")
        writer.WriteAttributeString("amount", Line6_.Amount)
        writer.WriteAttributeString("description", Line6_.Description)
        writer.WriteAttributeString("net", L6Net_)
        writer.WriteEndElement()

        writer.WriteStartElement("n207")
        writer.WriteAttributeString("amount", Line7_.Amount)
        writer.WriteAttributeString("description", Line7_.Description)
        writer.WriteAttributeString("net", L7Net_)
        writer.WriteEndElement()

        writer.WriteStartElement("n208")
        writer.WriteAttributeString("amount", Line8_.Amount)
        writer.WriteAttributeString("description", Line8_.Description)
        writer.WriteAttributeString("net", L8Net_)
        writer.WriteEndElement()

        writer.WriteStartElement("n209")
        writer.WriteAttributeString("amount", Line9_.Amount)
        writer.WriteAttributeString("description", Line9_.Description)
        writer.WriteAttributeString("net", L9Net_)
        writer.WriteEndElement()

        ' Only the local reference is cleared. The manager still holds the open writer, and the
        ' closing call below reads it from the manager again.
        writer = Nothing
        ' Each line writes its own element, named by the argument, inside n200.
        Line10_.SaveCompElement("n210")
        Line11_.SaveCompElement("n211")
        Line12_.SaveCompElement("n212")
        Line13_.SaveCompElement("n213")
        Line14_.SaveCompElement("n214")
        Line15_.SaveCompElement("n215")
        Line16_.SaveCompElement("n216")
        Line17_.SaveCompElement("n217")
        Line18_.SaveCompElement("n218")
        Line19_.SaveCompElement("n219")

        ' More is written last, so its data sits inside n200 after the n219 element.
        grp200More_.Save()

        ' This closes n200. Any element left open by the calls above would shift this close.
        ParentBO_.Manager.TextWriter.WriteEndElement()
    End Sub

#End Region


#Region " Summary "

    ''' <summary>
    ''' dt must have "description" and "BuyerCredit" columns. For example, Line1Amount 375 with
    ''' Line2Amount 0 adds only one Deposit row of 375.
    ''' </summary>
    Public Sub AppendSummaryHeaderItems(ByRef dt As DataTable)
        Dim dr As DataRow
        ' Only the deposit and the new loan go into the header. Rows are added only for
        ' nonzero amounts.
        If Line1Amount <> 0 Then
            dr = dt.NewRow
            dr("description") = "Deposit"
            dr("BuyerCredit") = Line1Amount
            dt.Rows.Add(dr)
        End If
        If Line2Amount <> 0 Then
            dr = dt.NewRow
            dr("description") = "Mortgage Loan"
            dr("BuyerCredit") = Line2Amount
            dt.Rows.Add(dr)
        End If
    End Sub


    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable)
        Dim dr As DataRow
        ' Existing loans are listed with the proration items, not in the header.
        If Line3Amount <> 0 Then
            dr = dt.NewRow
            dr("description") = "Existing Loans"
            dr("BuyerCredit") = Line3Amount
            dt.Rows.Add(dr)
        End If


        Line4.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)

        Line5.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)

        Line6.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)
        Line7.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)
        Line8.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)

        ' When More has any rows, they are listed in place of Line9 and Line9 is left out. When
        ' More is empty, Line9 is listed instead. Line9's amount counts in Line20Amount either
        ' way.
        If grp200More_.DataTable.Rows.Count > 0 Then
            Append200MoreSummaryItems(dt)
        Else
            Line9.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)
        End If

        ' The date-range lines are given a fixed caption for their rows. The other lines are not
        ' given one.
        Line10.AppendSummaryProrationItems(dt, "City/Town Taxes", Constants.SummaryItemType.PRORATION_ITEM)
        Line11.AppendSummaryProrationItems(dt, "County Taxes", Constants.SummaryItemType.PRORATION_ITEM)
        Line12.AppendSummaryProrationItems(dt, "Assessment Taxes", Constants.SummaryItemType.PRORATION_ITEM)
        Line13.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)
        Line14.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)
        Line15.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)
        Line16.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)
        Line17.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)
        Line18.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)
        Line19.AppendSummaryProrationItems(dt, Constants.SummaryItemType.PRORATION_ITEM)

    End Sub

    ''' <summary>
    ''' Rows from More are listed as buyer credits. Rows with a zero amount are left out.
    ''' </summary>
    Public Sub Append200MoreSummaryItems(ByRef dt As DataTable)
        Dim PayAmt As Double
        Dim NewRow As DataRow, OldRow As DataRow
        ' Every nonzero row in More becomes a buyer credit, whatever its net flag is.
        For Each OldRow In grp200More_.DataTable.Rows
            ' As in the netting method, CDbl fails if a row holds DBNull in "amount".
            PayAmt = CDbl(OldRow("amount"))
            If PayAmt <> 0 Then
                NewRow = dt.NewRow
                NewRow("description") = OldRow("Description")
                NewRow("BuyerCredit") = PayAmt
                dt.Rows.Add(NewRow)
            End If
        Next
    End Sub

#End Region


End Class
