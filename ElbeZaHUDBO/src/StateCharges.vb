Imports ElbeZa.HUD.DAL
Imports System.Xml
Imports com.ElbeZa

#Region "StateCharges"
''' <summary>
''' Holds the state-charge lines for one Purchase: the record fee and the 1202–1205 other fees, each
''' split between buyer and seller. Values move between this object, the parent's
''' StateChargesMainCache, the database and XML.
''' </summary>
Public Class StateCharges
#Region "Declarations"
    ''' <summary>
    ''' The owning Purchase. Every database query here goes through its Manager.DataServer, and the
    ''' Group100, Group200 and Group1200 lines, StateChargesMainCache and the XML writer are all
    ''' reached through it, so it must be set before any other member is used.
    ''' </summary>
    Private ParentBO_ As Purchase

    ''' <summary>
    ''' Holds the three recording lines (deed, mortgage, release). Their totals come from
    ''' CalculateTax and reach Group1200 in SaveToMainCache.
    ''' </summary>
    Private RecFee_ As RecordFee
    ''' <summary>
    ''' Typed as OtherFeeBase so GetOtherFeeData can fill all four groups through one parameter. The
    ''' constructor stores the Other1202Fee to Other1205Fee subclasses in these fields.
    ''' </summary>
    Private Other1202Fee_ As OtherFeeBase
    Private Other1203Fee_ As OtherFeeBase
    Private Other1204Fee_ As OtherFeeBase
    Private Other1205Fee_ As OtherFeeBase
    ''' <summary>
    ''' flag indicates whether or not the data has changed
    ''' </summary>
    ''' <remarks></remarks>
    Private mbDataChanged As Boolean = False
    ''' <summary>
    ''' While True, the amount setters raise no change events and the edit-flag setters leave the
    ''' amounts alone.
    ''' </summary>
    Private LoadingData_ As Boolean = False

    ''' <summary>
    ''' The sale price that CalculateNJTax reads. It follows Group100.Line1Amount while
    ''' SaleAmtEditFlag is False.
    ''' </summary>
    Private SaleAmt_ As Double
    ''' <summary>
    ''' Follows Group200.Line2Amount while LoanAmtEditFlag is False. Nothing in this class computes
    ''' a charge from it; it is only stored, copied and written to XML.
    ''' </summary>
    Private LoanAmt_ As Double
    ''' <summary>
    ''' Stays -1 until LoadDataFromDB sets a state.
    ''' </summary>
    Private StateID_ As Integer = -1
    ''' <summary>
    ''' True means the user owns SaleAmt. False lets the flag setter and OnSalesPriceChange
    ''' overwrite SaleAmt from Group100.Line1Amount.
    ''' </summary>
    Private SaleAmtEditFlag_ As Boolean = False
    ''' <summary>
    ''' Plays the same role for LoanAmt with Group200.Line2Amount, but only the flag setter applies
    ''' that source.
    ''' </summary>
    Private LoanAmtEditFlag_ As Boolean = False

    ''' <summary>
    ''' These values are the RF1201TypeID keys in RecordFee1201, so renumbering them changes which
    ''' rows load.
    ''' </summary>
    Public Enum RecFeeType
        Deed = 1
        Mortgage = 2
        Release = 3
    End Enum
    ''' <summary>
    ''' These values are the OtherRFTypeID keys in OtherFee.
    ''' </summary>
    Public Enum OtherFeeType
        Deed = 1
        Mortgage = 2
    End Enum
    ''' <summary>
    ''' These values are the OtherRFGrpID keys, with OF1202 to OF1205 mapped to 1 to 4.
    ''' </summary>
    Public Enum OtherFeeGrpType
        OF1202 = 1
        OF1203 = 2
        OF1204 = 3
        OF1205 = 4
    End Enum

    ''' <summary>
    ''' Friend events let other classes in the assembly react to amount changes. Both are raised
    ''' only outside loading and only when the value actually changes.
    ''' </summary>
    Friend Event SaleAmtChanged As EventHandler
    Friend Event LoanAmtChanged As EventHandler
    ''' <summary>
    ''' Raised only by the two edit-flag setters, when a flag is cleared outside loading, after the
    ''' amount has been pulled again.
    ''' </summary>
    Public Event UserNeedRefresh()

#End Region

#Region "Constructor"
    ''' <summary>
    ''' Each sub BO receives this instance as its parent.
    ''' </summary>
    Public Sub New(ByVal Parent As Purchase)
        ' Set before the sub BOs are built, so the parent link is already in place when they
        ' receive Me.
        ParentBO_ = Parent
        'Sub BO's
        RecFee_ = New bo.RecordFee(Me)
        ' Each fee group gets its own subclass instance, and the BO1202 to BO1205 properties hand
        ' back these same objects.
        Other1202Fee_ = New bo.Other1202Fee(Me)
        Other1203Fee_ = New bo.Other1203Fee(Me)
        Other1204Fee_ = New bo.Other1204Fee(Me)
        Other1205Fee_ = New bo.Other1205Fee(Me)
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Exposes the owning Purchase to code in the same assembly.
    ''' </summary>
    Friend ReadOnly Property PurchaseBO() As Purchase
        Get
            Return Me.ParentBO_
        End Get
    End Property
    ''' <summary>
    ''' Within this class the flag is only ever set to True, by the SaleAmt and LoanAmt setters on a
    ''' real change. Clearing it takes an explicit MarkDirty = False.
    ''' </summary>
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return mbDataChanged
        End Get
    End Property

    ''' <summary>
    ''' Friend write-only setter; only IsDirty reads the flag back.
    ''' </summary>
    Friend WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            mbDataChanged = Value
        End Set
    End Property

    ''' <summary>
    ''' SaveToMainCache sets this on the parent's StateChargesMainCache, so that object's setters
    ''' see a load in progress while values are copied into it.
    ''' </summary>
    Friend Property LoadingData() As Boolean
        Get
            Return LoadingData_
        End Get
        Set(ByVal Value As Boolean)
            LoadingData_ = Value
        End Set
    End Property
    Public ReadOnly Property RecordFeeBO() As RecordFee
        Get
            Return RecFee_
        End Get
    End Property
    ''' <summary>
    ''' Other1202Fee_ is declared OtherFeeBase, so this return is an implicit narrowing conversion.
    ''' It succeeds because the constructor stored an Other1202Fee there, and BO1203 to BO1205 work
    ''' the same way.
    ''' </summary>
    Public ReadOnly Property BO1202() As Other1202Fee
        Get
            Return Other1202Fee_
        End Get
    End Property
    Public ReadOnly Property BO1203() As Other1203Fee
        Get
            Return Other1203Fee_
        End Get
    End Property
    Public ReadOnly Property BO1204() As Other1204Fee
        Get
            Return Other1204Fee_
        End Get
    End Property
    Public ReadOnly Property BO1205() As Other1205Fee
        Get
            Return Other1205Fee_
        End Get
    End Property
    Public Property SaleAmt() As Double
        Get
            Return SaleAmt_
        End Get
        Set(ByVal Value As Double)
            ' An equal value exits early, so there is no dirty mark and no event.
            If SaleAmt_ = Value Then Exit Property
            ' The dirty mark is not gated by LoadingData, so CopyDataFromSourceObject and other
            ' bulk copies still mark this object dirty whenever they change the amount.
            MarkDirty = True
            SaleAmt_ = Value
            ' The change event is suppressed while loading, so bulk copies don't reach its
            ' handlers.
            If LoadingData = False Then
                ' Sender and arguments are both Nothing, so handlers learn only that the amount
                ' changed and must read SaleAmt back.
                RaiseEvent SaleAmtChanged(Nothing, Nothing)
            End If
        End Set
    End Property
    Public Property LoanAmt() As Double
        Get
            Return LoanAmt_
        End Get
        Set(ByVal Value As Double)
            ' Mirrors SaleAmt: an equal value exits before the dirty mark and before the event.
            If LoanAmt_ = Value Then Exit Property
            MarkDirty = True
            LoanAmt_ = Value
            If LoadingData = False Then
                ' As in SaleAmt, the event carries Nothing for sender and arguments.
                RaiseEvent LoanAmtChanged(Nothing, Nothing)
            End If
        End Set
    End Property
    Public Property SaleAmtEditFlag() As Boolean
        Get
            Return SaleAmtEditFlag_
        End Get
        Set(ByVal value As Boolean)
            ' The flag is stored first, even while loading, so a bulk copy sets it without the
            ' side effects below.
            SaleAmtEditFlag_ = value
            If LoadingData = False Then
                ' There is no equality check, so assigning False when the flag is already False
                ' still pulls the amount again and raises UserNeedRefresh. Assigning True only
                ' stores the flag.
                If SaleAmtEditFlag_ = False Then
                    ' This goes through the SaleAmt setter, so a different Line1Amount marks this
                    ' object dirty and raises SaleAmtChanged before UserNeedRefresh. Example: with
                    ' SaleAmt 250,000 and Line1Amount 260,000, SaleAmt ends at 260,000, with one
                    ' SaleAmtChanged and then one UserNeedRefresh.
                    SaleAmt = ParentBO_.Group100.Line1Amount
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property
    Public Property LoanAmtEditFlag() As Boolean
        Get
            Return LoanAmtEditFlag_
        End Get
        Set(ByVal value As Boolean)
            LoanAmtEditFlag_ = value
            If LoadingData = False Then
                ' Works like SaleAmtEditFlag. Clearing the flag outside loading pulls the amount
                ' from Group200.Line2Amount through the LoanAmt setter and raises UserNeedRefresh,
                ' even when the amount does not change.
                If LoanAmtEditFlag_ = False Then
                    LoanAmt = ParentBO_.Group200.Line2Amount
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Runs only when the manager is not loading. It pulls SaleAmt from Group100.Line1Amount unless
    ''' the user has taken over the amount, then recalculates and writes the 1205 values when the
    ''' current Group1200 state has one of the six NJ codes.
    ''' </summary>
    Friend Sub OnSalesPriceChange(ByVal NewPrice As Double)
        'recalculate 1205 - New Jersey tax
        If ParentBO_.Manager.LoadingData = False Then
            ' SaleAmt must be updated before Calculate1205Values, because CalculateNJTax reads
            ' Me.SaleAmt. In the reverse order the tax would use the old price.
            If SaleAmtEditFlag = False Then SaleAmt = ParentBO_.Group100.Line1Amount

            'Line 1205
            Dim nStateID As Integer = ParentBO_.Group1200.CurrentState
            Dim sCode As String = GetStateCode(nStateID)
            ' Any other code skips the recalculation and leaves Group1200's 1205 values as they
            ' were. This includes the empty string that GetStateCode returns for an unknown ID.
            Select Case sCode
                Case "NJSR", "NJSC", "NJSCR", "NJSCC", "NJNCR", "NJNCC"
                    ' Inside, nothing happens unless 1203's AutoCalculate is True. The NJ tax
                    ' replaces the 1204 deed total only when 1204 is blocked.
                    Calculate1205Values(nStateID, True)
            End Select
        End If
    End Sub

    Public Sub CopyDataFromSourceObject()
        ' This is the reverse of SaveToMainCache. LoadingData_ stays True during the copy, so the
        ' SaleAmt and LoanAmt setters raise no change events and the edit-flag setters don't pull
        ' amounts from Group100 or Group200. Finally clears the flag even when a step throws.
        Try
            LoadingData_ = True
            Dim Buyer1204Amt, Seller1204Amt, NJ1204Amt As Double
            Dim StateCode As String

            '#######################################################################
            '############################StateChargesMainCache######################
            '#######################################################################
            With ParentBO_.StateChargesMainCache
                ' A value equal to the current one skips the setter body. A different one marks
                ' this object dirty even though the change event stays suppressed.
                Me.SaleAmt = .SaleAmt
                Me.LoanAmt = .LoanAmt
                ' Flags are copied after the amounts. With loading suppressed, a False flag keeps
                ' the cached amount instead of resetting it.
                Me.SaleAmtEditFlag = .SaleAmtEditFlag
                Me.LoanAmtEditFlag = .LoanAmtEditFlag
            End With

            '#######################################################################
            '############################StateChargesRecordFeeCache#################
            '#######################################################################
            With ParentBO_.StateChargesMainCache.RecordFeeBO
                ' Each RecordFee input is copied field by field. A field added to RecordFee or its
                ' lines must be added here and in SaveToMainCache to survive the round trip.
                Me.RecFee_.FixedAmount = .FixedAmount
                Me.RecFee_.FixedAmtFlag = .FixedAmtFlag
                Me.RecFee_.Payee = .Payee
                Me.RecFee_.AutoCalculate = .AutoCalculate
                Me.RecFee_.BlockedUIFlag = .BlockedUIFlag
                Me.RecFee_.RecFeeLineDeed.FirstNumOfPages = .RecFeeLineDeed.FirstNumOfPages
                Me.RecFee_.RecFeeLineDeed.FirstAmtPerPage = .RecFeeLineDeed.FirstAmtPerPage
                Me.RecFee_.RecFeeLineDeed.FirstFixedFlag = .RecFeeLineDeed.FirstFixedFlag
                Me.RecFee_.RecFeeLineDeed.SecondNumOfPages = .RecFeeLineDeed.SecondNumOfPages
                Me.RecFee_.RecFeeLineDeed.SecondAmtPerPage = .RecFeeLineDeed.SecondAmtPerPage
                Me.RecFee_.RecFeeLineDeed.SecondFixedFlag = .RecFeeLineDeed.SecondFixedFlag
                Me.RecFee_.RecFeeLineDeed.BuyerPercentage = .RecFeeLineDeed.BuyerPercentage
                Me.RecFee_.RecFeeLineMortgage.FirstNumOfPages = .RecFeeLineMortgage.FirstNumOfPages
                Me.RecFee_.RecFeeLineMortgage.FirstAmtPerPage = .RecFeeLineMortgage.FirstAmtPerPage
                Me.RecFee_.RecFeeLineMortgage.FirstFixedFlag = .RecFeeLineMortgage.FirstFixedFlag
                Me.RecFee_.RecFeeLineMortgage.SecondNumOfPages = .RecFeeLineMortgage.SecondNumOfPages
                Me.RecFee_.RecFeeLineMortgage.SecondAmtPerPage = .RecFeeLineMortgage.SecondAmtPerPage
                Me.RecFee_.RecFeeLineMortgage.SecondFixedFlag = .RecFeeLineMortgage.SecondFixedFlag
                Me.RecFee_.RecFeeLineMortgage.BuyerPercentage = .RecFeeLineMortgage.BuyerPercentage
                Me.RecFee_.RecFeeLineRelease.FirstNumOfPages = .RecFeeLineRelease.FirstNumOfPages
                Me.RecFee_.RecFeeLineRelease.FirstAmtPerPage = .RecFeeLineRelease.FirstAmtPerPage
                Me.RecFee_.RecFeeLineRelease.FirstFixedFlag = .RecFeeLineRelease.FirstFixedFlag
                Me.RecFee_.RecFeeLineRelease.SecondNumOfPages = .RecFeeLineRelease.SecondNumOfPages
                Me.RecFee_.RecFeeLineRelease.SecondAmtPerPage = .RecFeeLineRelease.SecondAmtPerPage
                Me.RecFee_.RecFeeLineRelease.SecondFixedFlag = .RecFeeLineRelease.SecondFixedFlag
                Me.RecFee_.RecFeeLineRelease.BuyerPercentage = .RecFeeLineRelease.BuyerPercentage
            End With

            '#######################################################################
            '############################StateChargesBO1202CACHE####################
            '#######################################################################
            With ParentBO_.StateChargesMainCache.BO1202
                ' Each tiered field has separate Deed and Mortgage halves, while
                ' Tier1AmtLimitTypeID and Payee are single values for the whole group.
                Me.Other1202Fee_.BlockedUIFlag = .BlockedUIFlag
                Me.Other1202Fee_.AutoCalculate = .AutoCalculate
                Me.Other1202Fee_.Tier1UnitRate.Deed = .Tier1UnitRate.Deed
                Me.Other1202Fee_.Tier1UnitRate.Mortgage = .Tier1UnitRate.Mortgage
                Me.Other1202Fee_.Tier1UnitSize.Deed = .Tier1UnitSize.Deed
                Me.Other1202Fee_.Tier1UnitSize.Mortgage = .Tier1UnitSize.Mortgage
                Me.Other1202Fee_.Tier1AmountLimit.Deed = .Tier1AmountLimit.Deed
                Me.Other1202Fee_.Tier1AmountLimit.Mortgage = .Tier1AmountLimit.Mortgage
                Me.Other1202Fee_.Tier1AmtLimitTypeID = .Tier1AmtLimitTypeID
                Me.Other1202Fee_.Tier2UnitRate.Deed = .Tier2UnitRate.Deed
                Me.Other1202Fee_.Tier2UnitRate.Mortgage = .Tier2UnitRate.Mortgage
                Me.Other1202Fee_.Tier2UnitSize.Deed = .Tier2UnitSize.Deed
                Me.Other1202Fee_.Tier2UnitSize.Mortgage = .Tier2UnitSize.Mortgage
                Me.Other1202Fee_.MaxAmount.Deed = .MaxAmount.Deed
                Me.Other1202Fee_.MaxAmount.Mortgage = .MaxAmount.Mortgage
                Me.Other1202Fee_.BuyerPercentage.Deed = .BuyerPercentage.Deed
                Me.Other1202Fee_.BuyerPercentage.Mortgage = .BuyerPercentage.Mortgage
                Me.Other1202Fee_.Payee = .Payee
            End With

            '#######################################################################
            '############################StateChargesBO1203CACHE####################
            '#######################################################################
            With ParentBO_.StateChargesMainCache.BO1203
                ' Uses the same field list as 1202. These four blocks and the four in
                ' SaveToMainCache must be kept in step when OtherFeeBase gains a field.
                Me.Other1203Fee_.BlockedUIFlag = .BlockedUIFlag
                Me.Other1203Fee_.AutoCalculate = .AutoCalculate
                Me.Other1203Fee_.Tier1UnitRate.Deed = .Tier1UnitRate.Deed
                Me.Other1203Fee_.Tier1UnitRate.Mortgage = .Tier1UnitRate.Mortgage
                Me.Other1203Fee_.Tier1UnitSize.Deed = .Tier1UnitSize.Deed
                Me.Other1203Fee_.Tier1UnitSize.Mortgage = .Tier1UnitSize.Mortgage
                Me.Other1203Fee_.Tier1AmountLimit.Deed = .Tier1AmountLimit.Deed
                Me.Other1203Fee_.Tier1AmountLimit.Mortgage = .Tier1AmountLimit.Mortgage
                Me.Other1203Fee_.Tier1AmtLimitTypeID = .Tier1AmtLimitTypeID
                Me.Other1203Fee_.Tier2UnitRate.Deed = .Tier2UnitRate.Deed
                Me.Other1203Fee_.Tier2UnitRate.Mortgage = .Tier2UnitRate.Mortgage
                Me.Other1203Fee_.Tier2UnitSize.Deed = .Tier2UnitSize.Deed
                Me.Other1203Fee_.Tier2UnitSize.Mortgage = .Tier2UnitSize.Mortgage
                Me.Other1203Fee_.MaxAmount.Deed = .MaxAmount.Deed
                Me.Other1203Fee_.MaxAmount.Mortgage = .MaxAmount.Mortgage
                Me.Other1203Fee_.BuyerPercentage.Deed = .BuyerPercentage.Deed
                Me.Other1203Fee_.BuyerPercentage.Mortgage = .BuyerPercentage.Mortgage
                Me.Other1203Fee_.Payee = .Payee
            End With

            '#######################################################################
            '############################StateChargesBO1204CACHE####################
            '#######################################################################
            With ParentBO_.StateChargesMainCache.BO1204
                Me.Other1204Fee_.BlockedUIFlag = .BlockedUIFlag
                Me.Other1204Fee_.AutoCalculate = .AutoCalculate
                Me.Other1204Fee_.Tier1UnitRate.Deed = .Tier1UnitRate.Deed
                Me.Other1204Fee_.Tier1UnitRate.Mortgage = .Tier1UnitRate.Mortgage
                Me.Other1204Fee_.Tier1UnitSize.Deed = .Tier1UnitSize.Deed
                Me.Other1204Fee_.Tier1UnitSize.Mortgage = .Tier1UnitSize.Mortgage
                Me.Other1204Fee_.Tier1AmountLimit.Deed = .Tier1AmountLimit.Deed
                Me.Other1204Fee_.Tier1AmountLimit.Mortgage = .Tier1AmountLimit.Mortgage
                Me.Other1204Fee_.Tier1AmtLimitTypeID = .Tier1AmtLimitTypeID
                Me.Other1204Fee_.Tier2UnitRate.Deed = .Tier2UnitRate.Deed
                Me.Other1204Fee_.Tier2UnitRate.Mortgage = .Tier2UnitRate.Mortgage
                Me.Other1204Fee_.Tier2UnitSize.Deed = .Tier2UnitSize.Deed
                Me.Other1204Fee_.Tier2UnitSize.Mortgage = .Tier2UnitSize.Mortgage
                Me.Other1204Fee_.MaxAmount.Deed = .MaxAmount.Deed
                Me.Other1204Fee_.MaxAmount.Mortgage = .MaxAmount.Mortgage
                Me.Other1204Fee_.BuyerPercentage.Deed = .BuyerPercentage.Deed
                Me.Other1204Fee_.BuyerPercentage.Mortgage = .BuyerPercentage.Mortgage
                Me.Other1204Fee_.Payee = .Payee
            End With

            '#######################################################################
            '############################StateChargesBO1205CACHE####################
            '#######################################################################
            With ParentBO_.StateChargesMainCache.BO1205
                Me.Other1205Fee_.BlockedUIFlag = .BlockedUIFlag
                Me.Other1205Fee_.AutoCalculate = .AutoCalculate
                Me.Other1205Fee_.Tier1UnitRate.Deed = .Tier1UnitRate.Deed
                Me.Other1205Fee_.Tier1UnitRate.Mortgage = .Tier1UnitRate.Mortgage
                Me.Other1205Fee_.Tier1UnitSize.Deed = .Tier1UnitSize.Deed
                Me.Other1205Fee_.Tier1UnitSize.Mortgage = .Tier1UnitSize.Mortgage
                Me.Other1205Fee_.Tier1AmountLimit.Deed = .Tier1AmountLimit.Deed
                Me.Other1205Fee_.Tier1AmountLimit.Mortgage = .Tier1AmountLimit.Mortgage
                Me.Other1205Fee_.Tier1AmtLimitTypeID = .Tier1AmtLimitTypeID
                Me.Other1205Fee_.Tier2UnitRate.Deed = .Tier2UnitRate.Deed
                Me.Other1205Fee_.Tier2UnitRate.Mortgage = .Tier2UnitRate.Mortgage
                Me.Other1205Fee_.Tier2UnitSize.Deed = .Tier2UnitSize.Deed
                Me.Other1205Fee_.Tier2UnitSize.Mortgage = .Tier2UnitSize.Mortgage
                Me.Other1205Fee_.MaxAmount.Deed = .MaxAmount.Deed
                Me.Other1205Fee_.MaxAmount.Mortgage = .MaxAmount.Mortgage
                Me.Other1205Fee_.BuyerPercentage.Deed = .BuyerPercentage.Deed
                Me.Other1205Fee_.BuyerPercentage.Mortgage = .BuyerPercentage.Mortgage
                Me.Other1205Fee_.Payee = .Payee
            End With

            ' Totals are not copied from the cache; they are recomputed here from the copied rates
            ' and page counts.
            Me.RecordFeeBO.RecFeeLineDeed.CalculateTax()
            Me.RecordFeeBO.RecFeeLineMortgage.CalculateTax()
            Me.RecordFeeBO.RecFeeLineRelease.CalculateTax()

            Me.BO1202.CalculateOtherFeeDeedTotal()
            Me.BO1202.CalculateOtherFeeMortgageTotal()
            Me.BO1203.CalculateOtherFeeDeedTotal()
            Me.BO1203.CalculateOtherFeeMortgageTotal()
            ' The 1204 totals are computed before the NJ check below. For a blocked 1204 in an NJ
            ' state, the override then replaces the computed deed total, not the other way round.
            Me.BO1204.CalculateOtherFeeDeedTotal()
            Me.BO1204.CalculateOtherFeeMortgageTotal()
            ' When 1204 is blocked, the computed deed total is replaced by the NJ tax for the
            ' current Group1200 state, and non-NJ codes keep the computed value. The buyer and
            ' seller parts are not used here.
            If Me.BO1204.BlockedUIFlag = True Then
                Buyer1204Amt = 0
                Seller1204Amt = 0
                NJ1204Amt = 0
                ' The state comes from Group1200.CurrentState, whereas LoadDataFromDB uses
                ' StateID_.
                StateCode = GetStateCode(ParentBO_.Group1200.CurrentState)
                Select Case StateCode
                    Case "NJSR", "NJSC", "NJSCR", "NJSCC", "NJNCR", "NJNCC"
                        ' CalculateNJTax reads Me.SaleAmt, which was copied from the cache at the
                        ' top of this method, so this step must stay after that copy.
                        NJ1204Amt = CalculateNJTax(StateCode, Buyer1204Amt, Seller1204Amt)
                        Me.BO1204.TotalAmount.Deed = NJ1204Amt
                End Select
            End If
            Me.BO1205.CalculateOtherFeeDeedTotal()
            Me.BO1205.CalculateOtherFeeMortgageTotal()

        Catch ex As Exception
            ' Rethrows the same exception with its original stack trace. Finally still clears
            ' LoadingData_ first.
            Throw
        Finally
            ' Cleared on both normal exit and failure, so later setter calls raise their events
            ' again.
            LoadingData_ = False
        End Try
    End Sub

    ''' <summary>
    ''' Loads the rates for StateID and keeps the ID in StateID_ for later 1205 calculations. Only
    ''' the first row of each table is read, and fields whose table has no row keep their current
    ''' values.
    ''' </summary>
    Public Sub LoadDataFromDB(ByVal StateID As Integer)
        Try
            ' StateID_ is stored before any query, so it keeps the new ID even if a later step
            ' throws. SaveToMainCache later passes it to Calculate1205Values.
            LoadingData_ = True : Me.StateID_ = StateID
            Dim Buyer1204Amt, Seller1204Amt, NJ1204Amt As Double
            Dim StateCode As String
            '#######################################################################
            '############################StateChargesRecordFee######################
            '#######################################################################
            Me.GetRecordFeeData(StateID)

            '#######################################################################
            '############################StateChargesBO1202#########################
            '#######################################################################
            GetOtherFeeData(Me.BO1202, StateID, StateCharges.OtherFeeGrpType.OF1202)

            '#######################################################################
            '############################StateChargesBO1203#########################
            '#######################################################################
            GetOtherFeeData(Me.BO1203, StateID, StateCharges.OtherFeeGrpType.OF1203)

            '#######################################################################
            '############################StateChargesBO1204#########################
            '#######################################################################
            GetOtherFeeData(Me.BO1204, StateID, StateCharges.OtherFeeGrpType.OF1204)

            '#######################################################################
            '############################StateChargesBO1205#########################
            '#######################################################################
            GetOtherFeeData(Me.BO1205, StateID, StateCharges.OtherFeeGrpType.OF1205)


            ' Page counts are not loaded, so these taxes combine the new state's per-page rates
            ' with whatever page counts the lines already hold.
            Me.RecordFeeBO.RecFeeLineDeed.CalculateTax()
            Me.RecordFeeBO.RecFeeLineMortgage.CalculateTax()
            Me.RecordFeeBO.RecFeeLineRelease.CalculateTax()
            Me.BO1202.CalculateOtherFeeDeedTotal()
            Me.BO1202.CalculateOtherFeeMortgageTotal()
            Me.BO1203.CalculateOtherFeeDeedTotal()
            Me.BO1203.CalculateOtherFeeMortgageTotal()
            Me.BO1204.CalculateOtherFeeDeedTotal()
            Me.BO1204.CalculateOtherFeeMortgageTotal()
            ' BlockedUIFlag now holds the value read from StateOtherFeeGrp for 1204, or its
            ' earlier value when that query returned no row.
            If Me.BO1204.BlockedUIFlag = True Then
                Buyer1204Amt = 0
                Seller1204Amt = 0
                NJ1204Amt = 0
                ' This uses the loaded StateID_, whereas CopyDataFromSourceObject uses
                ' Group1200.CurrentState.
                StateCode = GetStateCode(Me.StateID_)
                Select Case StateCode
                    Case "NJSR", "NJSC", "NJSCR", "NJSCC", "NJNCR", "NJNCC"
                        ' SaleAmt is not loaded from the database, so the NJ tax here uses the
                        ' sale amount already on this object. With SaleAmt at 0 every band counts
                        ' 0 units, and the 1204 deed total becomes 0.
                        NJ1204Amt = CalculateNJTax(StateCode, Buyer1204Amt, Seller1204Amt)
                        Me.BO1204.TotalAmount.Deed = NJ1204Amt
                End Select
            End If
            Me.BO1205.CalculateOtherFeeDeedTotal()
            Me.BO1205.CalculateOtherFeeMortgageTotal()

        Catch ex As Exception
            Throw
        Finally
            ' Cleared in Finally, so a failed load does not leave this object with its change
            ' events suppressed.
            Me.LoadingData_ = False
        End Try

    End Sub

    ''' <summary>
    ''' Page counts and AutoCalculate are not read from the database and keep their values.
    ''' </summary>
    Private Sub GetRecordFeeData(ByVal StateID As Integer)
        ' Every field set below comes from Rows(0) of its table; any further rows are ignored.
        Dim RecFeeMainTable As DataTable = GetRecFeeMainData(StateID)
        ' An empty table leaves the four group fields untouched, so a state without a group row
        ' keeps the previous state's payee, fixed amount and flags.
        If RecFeeMainTable.Rows.Count > 0 Then
            With RecFeeMainTable.Rows(0)
                ' These conversions throw when a column holds a database NULL, and the exception
                ' leaves through LoadDataFromDB after its Finally runs.
                Me.RecordFeeBO.Payee = CStr(.Item("payee"))
                Me.RecordFeeBO.FixedAmount = CDbl(.Item("FixedAmount"))
                Me.RecordFeeBO.FixedAmtFlag = CBool(.Item("FixedAmtFlag"))
                Me.RecordFeeBO.BlockedUIFlag = CBool(.Item("BlockedUIFlag"))
            End With
        End If

        ' Each GetRecFeeDetail call repeats the group lookup, so this method issues seven queries
        ' per state: one for the group and two for each of the three lines.
        Dim RecFeeDeedTable As DataTable = GetRecFeeDetail(StateID, StateCharges.RecFeeType.Deed)
        If RecFeeDeedTable.Rows.Count > 0 Then
            With RecFeeDeedTable.Rows(0)
                ' The column names differ from the property names: FirstAmount feeds
                ' FirstAmtPerPage, and FirstAmtFixedFlag feeds FirstFixedFlag.
                Me.RecordFeeBO.RecFeeLineDeed.FirstAmtPerPage = CDbl(.Item("FirstAmount"))
                Me.RecordFeeBO.RecFeeLineDeed.FirstFixedFlag = CBool(.Item("FirstAmtFixedFlag"))
                Me.RecordFeeBO.RecFeeLineDeed.SecondAmtPerPage = CDbl(.Item("SecondAmount"))
                Me.RecordFeeBO.RecFeeLineDeed.SecondFixedFlag = CBool(.Item("SecondAmtFixedFlag"))
                Me.RecordFeeBO.RecFeeLineDeed.BuyerPercentage = CDbl(.Item("BuyerPercentage"))
            End With
        End If

        Dim RecFeeMortgageTable As DataTable = GetRecFeeDetail(StateID, StateCharges.RecFeeType.Mortgage)
        If RecFeeMortgageTable.Rows.Count > 0 Then
            With RecFeeMortgageTable.Rows(0)
                Me.RecordFeeBO.RecFeeLineMortgage.FirstAmtPerPage = CDbl(.Item("FirstAmount"))
                Me.RecordFeeBO.RecFeeLineMortgage.FirstFixedFlag = CBool(.Item("FirstAmtFixedFlag"))
                Me.RecordFeeBO.RecFeeLineMortgage.SecondAmtPerPage = CDbl(.Item("SecondAmount"))
                Me.RecordFeeBO.RecFeeLineMortgage.SecondFixedFlag = CBool(.Item("SecondAmtFixedFlag"))
                Me.RecordFeeBO.RecFeeLineMortgage.BuyerPercentage = CDbl(.Item("BuyerPercentage"))
            End With
        End If

        Dim RecFeeReleaseTable As DataTable = GetRecFeeDetail(StateID, StateCharges.RecFeeType.Release)
        If RecFeeReleaseTable.Rows.Count > 0 Then
            With RecFeeReleaseTable.Rows(0)
                Me.RecordFeeBO.RecFeeLineRelease.FirstAmtPerPage = CDbl(.Item("FirstAmount"))
                Me.RecordFeeBO.RecFeeLineRelease.FirstFixedFlag = CBool(.Item("FirstAmtFixedFlag"))
                Me.RecordFeeBO.RecFeeLineRelease.SecondAmtPerPage = CDbl(.Item("SecondAmount"))
                Me.RecordFeeBO.RecFeeLineRelease.SecondFixedFlag = CBool(.Item("SecondAmtFixedFlag"))
                Me.RecordFeeBO.RecFeeLineRelease.BuyerPercentage = CDbl(.Item("BuyerPercentage"))
            End With
        End If

    End Sub

    ''' <summary>
    ''' The deed and mortgage rows fill the .Deed and .Mortgage halves of each tier. AutoCalculate
    ''' is not read.
    ''' </summary>
    Private Sub GetOtherFeeData(ByVal OtherFeeBO As OtherFeeBase, ByVal StateID As Integer, _
            ByVal OFgrpType As StateCharges.OtherFeeGrpType)

        ' Loading one group takes five queries: one for the group row and two each for the deed
        ' and mortgage rows. Only Rows(0) of each result is read.
        Dim OtherFeeMainTable As DataTable = GetOtherFeeMainData(StateID, OFgrpType)
        ' With no group row, the payee, limit type and blocked flag keep their previous values, as
        ' in GetRecordFeeData.
        If OtherFeeMainTable.Rows.Count > 0 Then
            With OtherFeeMainTable.Rows(0)
                OtherFeeBO.Payee = CStr(.Item("payee"))
                ' Tier1AmtLimitTypeID is kept per group, not separately for deed and mortgage.
                OtherFeeBO.Tier1AmtLimitTypeID = CInt(.Item("Tier1AmtLimitTypeID"))
                OtherFeeBO.BlockedUIFlag = CBool(.Item("BlockedUIFlag"))
            End With
        End If

        Dim OtherFeeDeedTable As DataTable = GetOtherFeeDetail(StateID, OFgrpType, _
                StateCharges.OtherFeeType.Deed)
        If OtherFeeDeedTable.Rows.Count > 0 Then
            With OtherFeeDeedTable.Rows(0)
                OtherFeeBO.Tier1UnitRate.Deed = CDbl(.Item("Tier1UnitRate"))
                OtherFeeBO.Tier1UnitSize.Deed = CDbl(.Item("Tier1UnitSize"))
                ' The column Tier1AmtLimit feeds the property Tier1AmountLimit.
                OtherFeeBO.Tier1AmountLimit.Deed = CDbl(.Item("Tier1AmtLimit"))
                OtherFeeBO.Tier2UnitRate.Deed = CDbl(.Item("Tier2UnitRate"))
                OtherFeeBO.Tier2UnitSize.Deed = CDbl(.Item("Tier2UnitSize"))
                OtherFeeBO.BuyerPercentage.Deed = CDbl(.Item("BuyerPercentage"))
                OtherFeeBO.MaxAmount.Deed = CDbl(.Item("MaxAmount"))
            End With
        End If

        Dim OtherFeeMortgageTable As DataTable = GetOtherFeeDetail(StateID, OFgrpType, _
                StateCharges.OtherFeeType.Mortgage)
        If OtherFeeMortgageTable.Rows.Count > 0 Then
            With OtherFeeMortgageTable.Rows(0)
                OtherFeeBO.Tier1UnitRate.Mortgage = CDbl(.Item("Tier1UnitRate"))
                OtherFeeBO.Tier1UnitSize.Mortgage = CDbl(.Item("Tier1UnitSize"))
                OtherFeeBO.Tier1AmountLimit.Mortgage = CDbl(.Item("Tier1AmtLimit"))
                OtherFeeBO.Tier2UnitRate.Mortgage = CDbl(.Item("Tier2UnitRate"))
                OtherFeeBO.Tier2UnitSize.Mortgage = CDbl(.Item("Tier2UnitSize"))
                OtherFeeBO.BuyerPercentage.Mortgage = CDbl(.Item("BuyerPercentage"))
                OtherFeeBO.MaxAmount.Mortgage = CDbl(.Item("MaxAmount"))
            End With
        End If
    End Sub

    Private Function GetOtherFeeMainData(ByVal stateID As Integer, _
                                 ByVal groupType As OtherFeeGrpType) As DataTable

        ' The enum value is the OtherRFGrpID key, so renumbering OtherFeeGrpType changes which
        ' group loads.
        Dim sql As String = "select * from StateOtherFeeGrp where HUDStateID = " & stateID & _
                " And OtherRFGrpID = " & CInt(groupType)
        ' The result may hold no table; that case becomes an empty table below.
        Dim resultDS As DataSet = ParentBO_.Manager.DataServer.ExecuteQuery(sql)
        Dim resultTable As New DataTable
        If resultDS.Tables.Count > 0 Then
            resultTable = resultDS.Tables(0)
        End If
        ' Returns an empty table rather than Nothing when the query yields no table, so callers
        ' can check Rows.Count.
        Return resultTable
    End Function

    ''' <summary>
    ''' The group lookup here is the same query that GetOtherFeeMainData runs.
    ''' </summary>
    Private Function GetOtherFeeDetail(ByVal stateID As Integer, _
            ByVal groupType As OtherFeeGrpType, ByVal otherFeeType As OtherFeeType) As DataTable

        ' The first query finds the group's StateOtherFeeGrpID; the second selects the deed or
        ' mortgage row by OtherRFTypeID.
        Dim sql As String = "SELECT * FROM StateOtherFeeGrp" & _
                " Where HUDStateID = " & stateID & _
                " AND OtherRFGrpID = " & CInt(groupType)
        Dim resultDS As DataSet = ParentBO_.Manager.DataServer.ExecuteQuery(sql)
        Dim recFeeGrpID As New Guid
        ' Only the first group row is used when a state has several rows for one group.
        If resultDS.Tables(0).Rows.Count > 0 Then
            ' CType requires the column value to be a Guid; any other type throws
            ' InvalidCastException.
            recFeeGrpID = CType(resultDS.Tables(0).Rows(0).Item("StateOtherFeeGrpID"), System.Guid)
        End If

        ' Guid.ToString gives the hyphenated form of the value, which is quoted here as a string
        ' literal in the SQL.
        sql = "SELECT * FROM OtherFee" & _
                " Where StateOtherFeeGrpID = '" & recFeeGrpID.ToString & "'" & _
                " AND OtherRFTypeID = " & CInt(otherFeeType)
        resultDS = ParentBO_.Manager.DataServer.ExecuteQuery(sql)
        Dim resultTable As New DataTable
        If resultDS.Tables.Count > 0 Then
            resultTable = resultDS.Tables(0)
        End If
        Return resultTable
    End Function

    ''' <summary>
    ''' Returns every RF1201Grp row for the state; GetRecordFeeData reads only the first.
    ''' </summary>
    Private Function GetRecFeeMainData(ByVal stateID As Integer) As DataTable
        Dim sql As String = "select * from RF1201Grp where HUDStateID = " & stateID
        Dim resultDS As DataSet = ParentBO_.Manager.DataServer.ExecuteQuery(sql)
        Dim resultTable As New DataTable
        If resultDS.Tables.Count > 0 Then
            resultTable = resultDS.Tables(0)
        End If
        Return resultTable
    End Function

    ''' <summary>
    ''' Mirrors GetOtherFeeDetail but is keyed by state alone, with no group number.
    ''' </summary>
    Private Function GetRecFeeDetail(ByVal stateID As Integer, ByVal RecFeeType As RecFeeType) As DataTable
        Dim sql As String = "SELECT * FROM RF1201Grp" & _
                " Where HUDStateID = " & stateID
        Dim resultDS As DataSet = ParentBO_.Manager.DataServer.ExecuteQuery(sql)
        Dim recFeeGrpID As New Guid
        If resultDS.Tables(0).Rows.Count > 0 Then
            ' CType requires RF1201GrpID to hold a Guid.
            recFeeGrpID = CType(resultDS.Tables(0).Rows(0).Item("RF1201GrpID"), System.Guid)
        End If
        ' The second query selects the deed, mortgage or release row by RF1201TypeID within the
        ' group found above.
        sql = "SELECT * FROM RecordFee1201" & _
                " Where RF1201GrpID = '" & recFeeGrpID.ToString & "'" & _
                " AND RF1201TypeID = " & CInt(RecFeeType)
        resultDS = ParentBO_.Manager.DataServer.ExecuteQuery(sql)
        Dim resultTable As New DataTable
        If resultDS.Tables.Count > 0 Then
            resultTable = resultDS.Tables(0)
        End If
        Return resultTable
    End Function

    ''' <summary>
    ''' Declared without an access modifier, so it is Public. Returns every HUDState row with all
    ''' its columns.
    ''' </summary>
    Function GetStateTable() As DataTable
        ' Rows are ordered by SortID, then Description.
        Dim sql As String = "Select * from HUDState ORDER BY SortID, Description"
        Dim resultDS As DataSet = ParentBO_.Manager.DataServer.ExecuteQuery(sql)
        Dim resultTable As New DataTable
        If resultDS.Tables.Count > 0 Then
            resultTable = resultDS.Tables(0)
        End If
        Return resultTable
    End Function

    ''' <summary>
    ''' Returns every row of Tier1AmtLimitType, the table whose name matches the Tier1AmtLimitTypeID
    ''' value that GetOtherFeeData reads.
    ''' </summary>
    Function GetTier1AmtLimitTable() As DataTable
        Dim sql As String = "SELECT * FROM Tier1AmtLimitType"
        Dim resultDS As DataSet = ParentBO_.Manager.DataServer.ExecuteQuery(sql)
        Dim resultTable As New DataTable
        If resultDS.Tables.Count > 0 Then
            resultTable = resultDS.Tables(0)
        End If
        Return resultTable
    End Function

    ''' <summary>
    ''' Returns an empty string when the query yields no table or no row.
    ''' </summary>
    Public Function GetStateDescription(ByVal StateID As Integer) As String
        Dim stateDesc As String = ""
        Dim sql As String = "Select Description from HUDState Where HUDStateID = " & StateID

        Dim resultDS As DataSet = ParentBO_.Manager.DataServer.ExecuteQuery(sql)
        Dim resultTable As New DataTable
        If resultDS.Tables.Count > 0 Then
            resultTable = resultDS.Tables(0)
            If resultTable.Rows.Count > 0 Then
                stateDesc = CStr(resultTable.Rows(0).Item("Description"))
            End If
        End If
        Return stateDesc
    End Function

    ''' <summary>
    ''' Returns an empty string when the ID has no row.
    ''' </summary>
    Public Function GetStateCode(ByVal StateID As Integer) As String
        Dim stateCode As String = ""
        ' StateID is an Integer, so concatenating it puts a plain number in the WHERE clause.
        Dim sql As String = "Select Code from HUDState Where HUDStateID = " & StateID

        Dim resultDS As DataSet = ParentBO_.Manager.DataServer.ExecuteQuery(sql)
        Dim resultTable As New DataTable
        If resultDS.Tables.Count > 0 Then
            resultTable = resultDS.Tables(0)
            If resultTable.Rows.Count > 0 Then
                ' Only the first row's Code is used.
                stateCode = CStr(resultTable.Rows(0).Item("Code"))
            End If
        End If
        Return stateCode
    End Function
    Public Function GetStateID(ByVal StateCode As String) As Integer
        ' Held as text. The ID found below is converted with CStr and converted back with CInt on
        ' return.
        Dim StateID As String = ""
        ' Single quotes in the code are doubled so the value stays inside the SQL string literal.
        Dim sql As String = "Select HUDStateID from HUDState Where Code = '" & Replace(StateCode, "'", "''") & "' "

        Dim resultDS As DataSet = ParentBO_.Manager.DataServer.ExecuteQuery(sql)
        Dim resultTable As New DataTable
        If resultDS.Tables.Count > 0 Then
            resultTable = resultDS.Tables(0)
            If resultTable.Rows.Count > 0 Then
                ' For a known code this round-trips: an ID of 12 becomes "12" and comes back as
                ' 12.
                StateID = CStr(resultTable.Rows(0).Item("HUDStateID"))
            End If
        End If
        ' An unknown code leaves StateID empty, and CInt of an empty string throws
        ' InvalidCastException.
        Return CInt(StateID)
    End Function

    ''' <summary>
    ''' put the information from the UI to Cache class
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SaveToMainCache()
        ' Copies this object into the parent's StateChargesMainCache, then pushes the amounts and
        ' the buyer/seller splits into Group1200.
        Dim RecFeeDeedAmt As Double
        Dim RecFeeMortgageAmt As Double
        Dim nBuyerAmt As Double
        Dim nSellerAmt As Double
        Dim nFeeAmt As Double

        Try
            ' The whole manager is marked dirty before any copy, so it stays marked even if a
            ' later step throws.
            ParentBO_.Manager.MarkDirty = True
            ' The cache's LoadingData is held True for the copy and cleared in Finally, also when
            ' a step throws.
            ParentBO_.StateChargesMainCache.LoadingData = True
            With ParentBO_.StateChargesMainCache
                '#######################################################################
                '############################StateChargesMainInfo#######################
                '#######################################################################
                .SaleAmt = Me.SaleAmt
                .SaleAmtEditFlag = Me.SaleAmtEditFlag
                .LoanAmt = Me.LoanAmt
                .LoanAmtEditFlag = Me.LoanAmtEditFlag
            End With

            '#######################################################################
            '############################StateChargesRecordFee######################
            '#######################################################################
            With ParentBO_.StateChargesMainCache.RecordFeeBO
                .BlockedUIFlag = Me.RecFee_.BlockedUIFlag
                .AutoCalculate = Me.RecFee_.AutoCalculate
                .FixedAmount = Me.RecFee_.FixedAmount
                .FixedAmtFlag = Me.RecFee_.FixedAmtFlag
                .Payee = Me.RecFee_.Payee
                ' Page counts go to the cache here, although LoadDataFromDB never reads them from
                ' the database.
                .RecFeeLineDeed.FirstNumOfPages = Me.RecFee_.RecFeeLineDeed.FirstNumOfPages
                .RecFeeLineDeed.FirstAmtPerPage = Me.RecFee_.RecFeeLineDeed.FirstAmtPerPage
                .RecFeeLineDeed.FirstFixedFlag = Me.RecFee_.RecFeeLineDeed.FirstFixedFlag
                .RecFeeLineDeed.SecondNumOfPages = Me.RecFee_.RecFeeLineDeed.SecondNumOfPages
                .RecFeeLineDeed.SecondAmtPerPage = Me.RecFee_.RecFeeLineDeed.SecondAmtPerPage
                .RecFeeLineDeed.SecondFixedFlag = Me.RecFee_.RecFeeLineDeed.SecondFixedFlag
                .RecFeeLineDeed.BuyerPercentage = Me.RecFee_.RecFeeLineDeed.BuyerPercentage
                ' Unlike CopyDataFromSourceObject, totals are stored here too. The reverse copy
                ' rebuilds them from the inputs instead.
                .RecFeeLineDeed.TotalAmount = Me.RecFee_.RecFeeLineDeed.TotalAmount

                .RecFeeLineMortgage.FirstNumOfPages = Me.RecFee_.RecFeeLineMortgage.FirstNumOfPages
                .RecFeeLineMortgage.FirstAmtPerPage = Me.RecFee_.RecFeeLineMortgage.FirstAmtPerPage
                .RecFeeLineMortgage.FirstFixedFlag = Me.RecFee_.RecFeeLineMortgage.FirstFixedFlag
                .RecFeeLineMortgage.SecondNumOfPages = Me.RecFee_.RecFeeLineMortgage.SecondNumOfPages
                .RecFeeLineMortgage.SecondAmtPerPage = Me.RecFee_.RecFeeLineMortgage.SecondAmtPerPage
                .RecFeeLineMortgage.SecondFixedFlag = Me.RecFee_.RecFeeLineMortgage.SecondFixedFlag
                .RecFeeLineMortgage.BuyerPercentage = Me.RecFee_.RecFeeLineMortgage.BuyerPercentage
                .RecFeeLineMortgage.TotalAmount = Me.RecFee_.RecFeeLineMortgage.TotalAmount

                .RecFeeLineRelease.FirstNumOfPages = Me.RecFee_.RecFeeLineRelease.FirstNumOfPages
                .RecFeeLineRelease.FirstAmtPerPage = Me.RecFee_.RecFeeLineRelease.FirstAmtPerPage
                .RecFeeLineRelease.FirstFixedFlag = Me.RecFee_.RecFeeLineRelease.FirstFixedFlag
                .RecFeeLineRelease.SecondNumOfPages = Me.RecFee_.RecFeeLineRelease.SecondNumOfPages
                .RecFeeLineRelease.SecondAmtPerPage = Me.RecFee_.RecFeeLineRelease.SecondAmtPerPage
                .RecFeeLineRelease.SecondFixedFlag = Me.RecFee_.RecFeeLineRelease.SecondFixedFlag
                .RecFeeLineRelease.BuyerPercentage = Me.RecFee_.RecFeeLineRelease.BuyerPercentage
                .RecFeeLineRelease.TotalAmount = Me.RecFee_.RecFeeLineRelease.TotalAmount
            End With

            '#######################################################################
            '############################StateChargesBO1202#########################
            '#######################################################################
            With ParentBO_.StateChargesMainCache.BO1202
                ' The 1202 to 1205 totals are stored alongside their inputs. For a blocked 1204 in
                ' an NJ state, the deed total stored may be the NJ tax that replaced the computed
                ' value.
                .BlockedUIFlag = Me.Other1202Fee_.BlockedUIFlag
                .AutoCalculate = Me.Other1202Fee_.AutoCalculate
                .Tier1UnitRate.Deed = Me.Other1202Fee_.Tier1UnitRate.Deed
                .Tier1UnitRate.Mortgage = Me.Other1202Fee_.Tier1UnitRate.Mortgage
                .Tier1UnitSize.Deed = Me.Other1202Fee_.Tier1UnitSize.Deed
                .Tier1UnitSize.Mortgage = Me.Other1202Fee_.Tier1UnitSize.Mortgage
                .Tier1AmountLimit.Deed = Me.Other1202Fee_.Tier1AmountLimit.Deed
                .Tier1AmountLimit.Mortgage = Me.Other1202Fee_.Tier1AmountLimit.Mortgage
                .Tier1AmtLimitTypeID = Me.Other1202Fee_.Tier1AmtLimitTypeID
                .Tier2UnitRate.Deed = Me.Other1202Fee_.Tier2UnitRate.Deed
                .Tier2UnitRate.Mortgage = Me.Other1202Fee_.Tier2UnitRate.Mortgage
                .Tier2UnitSize.Deed = Me.Other1202Fee_.Tier2UnitSize.Deed
                .Tier2UnitSize.Mortgage = Me.Other1202Fee_.Tier2UnitSize.Mortgage
                .MaxAmount.Deed = Me.Other1202Fee_.MaxAmount.Deed
                .MaxAmount.Mortgage = Me.Other1202Fee_.MaxAmount.Mortgage
                .BuyerPercentage.Deed = Me.Other1202Fee_.BuyerPercentage.Deed
                .BuyerPercentage.Mortgage = Me.Other1202Fee_.BuyerPercentage.Mortgage
                .TotalAmount.Deed = Me.Other1202Fee_.TotalAmount.Deed
                .TotalAmount.Mortgage = Me.Other1202Fee_.TotalAmount.Mortgage
                .Payee = Me.Other1202Fee_.Payee
            End With

            '#######################################################################
            '############################StateChargesBO1203#########################
            '#######################################################################
            With ParentBO_.StateChargesMainCache.BO1203
                .BlockedUIFlag = Me.Other1203Fee_.BlockedUIFlag
                .AutoCalculate = Me.Other1203Fee_.AutoCalculate
                .Tier1UnitRate.Deed = Me.Other1203Fee_.Tier1UnitRate.Deed
                .Tier1UnitRate.Mortgage = Me.Other1203Fee_.Tier1UnitRate.Mortgage
                .Tier1UnitSize.Deed = Me.Other1203Fee_.Tier1UnitSize.Deed
                .Tier1UnitSize.Mortgage = Me.Other1203Fee_.Tier1UnitSize.Mortgage
                .Tier1AmountLimit.Deed = Me.Other1203Fee_.Tier1AmountLimit.Deed
                .Tier1AmountLimit.Mortgage = Me.Other1203Fee_.Tier1AmountLimit.Mortgage
                .Tier1AmtLimitTypeID = Me.Other1203Fee_.Tier1AmtLimitTypeID
                .Tier2UnitRate.Deed = Me.Other1203Fee_.Tier2UnitRate.Deed
                .Tier2UnitRate.Mortgage = Me.Other1203Fee_.Tier2UnitRate.Mortgage
                .Tier2UnitSize.Deed = Me.Other1203Fee_.Tier2UnitSize.Deed
                .Tier2UnitSize.Mortgage = Me.Other1203Fee_.Tier2UnitSize.Mortgage
                .MaxAmount.Deed = Me.Other1203Fee_.MaxAmount.Deed
                .MaxAmount.Mortgage = Me.Other1203Fee_.MaxAmount.Mortgage
                .BuyerPercentage.Deed = Me.Other1203Fee_.BuyerPercentage.Deed
                .BuyerPercentage.Mortgage = Me.Other1203Fee_.BuyerPercentage.Mortgage
                .TotalAmount.Deed = Me.Other1203Fee_.TotalAmount.Deed
                .TotalAmount.Mortgage = Me.Other1203Fee_.TotalAmount.Mortgage
                .Payee = Me.Other1203Fee_.Payee
            End With

            '#######################################################################
            '############################StateChargesBO1204#########################
            '#######################################################################
            With ParentBO_.StateChargesMainCache.BO1204
                .BlockedUIFlag = Me.Other1204Fee_.BlockedUIFlag
                .AutoCalculate = Me.Other1204Fee_.AutoCalculate
                .Tier1UnitRate.Deed = Me.Other1204Fee_.Tier1UnitRate.Deed
                .Tier1UnitRate.Mortgage = Me.Other1204Fee_.Tier1UnitRate.Mortgage
                .Tier1UnitSize.Deed = Me.Other1204Fee_.Tier1UnitSize.Deed
                .Tier1UnitSize.Mortgage = Me.Other1204Fee_.Tier1UnitSize.Mortgage
                .Tier1AmountLimit.Deed = Me.Other1204Fee_.Tier1AmountLimit.Deed
                .Tier1AmountLimit.Mortgage = Me.Other1204Fee_.Tier1AmountLimit.Mortgage
                .Tier1AmtLimitTypeID = Me.Other1204Fee_.Tier1AmtLimitTypeID
                .Tier2UnitRate.Deed = Me.Other1204Fee_.Tier2UnitRate.Deed
                .Tier2UnitRate.Mortgage = Me.Other1204Fee_.Tier2UnitRate.Mortgage
                .Tier2UnitSize.Deed = Me.Other1204Fee_.Tier2UnitSize.Deed
                .Tier2UnitSize.Mortgage = Me.Other1204Fee_.Tier2UnitSize.Mortgage
                .MaxAmount.Deed = Me.Other1204Fee_.MaxAmount.Deed
                .MaxAmount.Mortgage = Me.Other1204Fee_.MaxAmount.Mortgage
                .BuyerPercentage.Deed = Me.Other1204Fee_.BuyerPercentage.Deed
                .BuyerPercentage.Mortgage = Me.Other1204Fee_.BuyerPercentage.Mortgage
                .TotalAmount.Deed = Me.Other1204Fee_.TotalAmount.Deed
                .TotalAmount.Mortgage = Me.Other1204Fee_.TotalAmount.Mortgage
                .Payee = Me.Other1204Fee_.Payee
            End With

            '#######################################################################
            '############################StateChargesBO1205#########################
            '#######################################################################
            With ParentBO_.StateChargesMainCache.BO1205
                .BlockedUIFlag = Me.Other1205Fee_.BlockedUIFlag
                .AutoCalculate = Me.Other1205Fee_.AutoCalculate
                .Tier1UnitRate.Deed = Me.Other1205Fee_.Tier1UnitRate.Deed
                .Tier1UnitRate.Mortgage = Me.Other1205Fee_.Tier1UnitRate.Mortgage
                .Tier1UnitSize.Deed = Me.Other1205Fee_.Tier1UnitSize.Deed
                .Tier1UnitSize.Mortgage = Me.Other1205Fee_.Tier1UnitSize.Mortgage
                .Tier1AmountLimit.Deed = Me.Other1205Fee_.Tier1AmountLimit.Deed
                .Tier1AmountLimit.Mortgage = Me.Other1205Fee_.Tier1AmountLimit.Mortgage
                .Tier1AmtLimitTypeID = Me.Other1205Fee_.Tier1AmtLimitTypeID
                .Tier2UnitRate.Deed = Me.Other1205Fee_.Tier2UnitRate.Deed
                .Tier2UnitRate.Mortgage = Me.Other1205Fee_.Tier2UnitRate.Mortgage
                .Tier2UnitSize.Deed = Me.Other1205Fee_.Tier2UnitSize.Deed
                .Tier2UnitSize.Mortgage = Me.Other1205Fee_.Tier2UnitSize.Mortgage
                .MaxAmount.Deed = Me.Other1205Fee_.MaxAmount.Deed
                .MaxAmount.Mortgage = Me.Other1205Fee_.MaxAmount.Mortgage
                .BuyerPercentage.Deed = Me.Other1205Fee_.BuyerPercentage.Deed
                .BuyerPercentage.Mortgage = Me.Other1205Fee_.BuyerPercentage.Mortgage
                .TotalAmount.Deed = Me.Other1205Fee_.TotalAmount.Deed
                .TotalAmount.Mortgage = Me.Other1205Fee_.TotalAmount.Mortgage
                .Payee = Me.Other1205Fee_.Payee
            End With


            ' The locals are reset before each block, so no amount carries over from the record
            ' fee to the 1202 group.
            RecFeeDeedAmt = 0
            nBuyerAmt = 0
            nSellerAmt = 0
            nFeeAmt = 0
            ' With AutoCalculate off, nothing from the record fee reaches Group1200, not even the
            ' payor.
            If RecFee_.AutoCalculate = True Then
                ' The payor is set even when all three totals are 0.
                ParentBO_.Group1200.Line1.Payor = RecFee_.Payee

                ' Line amounts reach Group1200 only when at least one record-fee line is positive,
                ' so all-zero totals leave existing entries alone.
                If Me.RecFee_.RecFeeLineDeed.TotalAmount > 0 Or _
                        Me.RecFee_.RecFeeLineMortgage.TotalAmount > 0 Or _
                        Me.RecFee_.RecFeeLineRelease.TotalAmount > 0 Then
                    ParentBO_.Group1200.Deed1202 = Me.RecFee_.RecFeeLineDeed.TotalAmount
                    ParentBO_.Group1200.Mortgage1202 = Me.RecFee_.RecFeeLineMortgage.TotalAmount
                    ParentBO_.Group1200.Release1202 = Me.RecFee_.RecFeeLineRelease.TotalAmount
                End If

                ' RecFeeDeedAmt holds the total of all three record-fee lines, not only the deed
                ' line.
                RecFeeDeedAmt = Me.RecFee_.RecFeeLineDeed.TotalAmount _
                    + Me.RecFee_.RecFeeLineMortgage.TotalAmount _
                    + Me.RecFee_.RecFeeLineRelease.TotalAmount
                nBuyerAmt = (Me.RecFee_.RecFeeLineDeed.TotalAmount * _
                              Me.RecFee_.RecFeeLineDeed.BuyerPercentage / 100) + _
                             (Me.RecFee_.RecFeeLineMortgage.TotalAmount * _
                              Me.RecFee_.RecFeeLineMortgage.BuyerPercentage / 100) + _
                             (Me.RecFee_.RecFeeLineRelease.TotalAmount * _
                              Me.RecFee_.RecFeeLineRelease.BuyerPercentage / 100)
                ' The split is written only when the buyer share is positive and below the total,
                ' so at 0% or 100% buyer nothing is split. Example: deed 100 at 50% and mortgage
                ' 60 at 100% give buyer 110 and seller 50.
                If nBuyerAmt < RecFeeDeedAmt Then
                    ' Rounding goes up to whole cents, so the seller absorbs the fraction.
                    ' Example: a single deed line of 100.25 at 50% gives a buyer share of 50.125,
                    ' rounded to 50.13, and a seller share of 50.12.
                    nBuyerAmt = GetRoundedAmount(nBuyerAmt)
                    If nBuyerAmt > 0 Then
                        ParentBO_.Group1200.Line1.BorrowerAmt = nBuyerAmt
                        ' The buyer amount goes to Line1 and the seller amount to Line2, so the
                        ' two halves of the record fee sit on different Group1200 lines.
                        ParentBO_.Group1200.Line2.SellerAmt = RecFeeDeedAmt - nBuyerAmt
                    End If
                End If
            End If

            ' The 1202 group reuses RecFeeMortgageAmt and nBuyerAmt for its own deed-plus-mortgage
            ' total and its buyer share.
            If Other1202Fee_.AutoCalculate = True Then
                ParentBO_.Group1200.Line3.Payor = Other1202Fee_.Payee
                RecFeeMortgageAmt = 0
                nBuyerAmt = 0
                RecFeeMortgageAmt = Me.Other1202Fee_.TotalAmount.Deed + _
                    Me.Other1202Fee_.TotalAmount.Mortgage
                ' Here the seller share is always written when the total is positive. At 100%
                ' buyer the unrounded buyer share leaves it exactly 0.
                If RecFeeMortgageAmt > 0 Then
                    nBuyerAmt = (Me.Other1202Fee_.TotalAmount.Deed * _
                                 Me.Other1202Fee_.BuyerPercentage.Deed / 100) + _
                                (Me.Other1202Fee_.TotalAmount.Mortgage * _
                                 Me.Other1202Fee_.BuyerPercentage.Mortgage / 100)
                    If nBuyerAmt < RecFeeMortgageAmt Then
                        nBuyerAmt = GetRoundedAmount(nBuyerAmt)
                    End If
                    nSellerAmt = RecFeeMortgageAmt - nBuyerAmt
                    ' The 1202 group's totals go to Group1200's Deed1204 and Mortgage1204 fields
                    ' and its seller share to Line4; its buyer share is not written to Group1200.
                    ParentBO_.Group1200.Deed1204 = Me.Other1202Fee_.TotalAmount.Deed
                    ParentBO_.Group1200.Mortgage1204 = Me.Other1202Fee_.TotalAmount.Mortgage
                    ParentBO_.Group1200.Line4.SellerAmt = nSellerAmt
                End If
            End If

            'Line 1205
            Calculate1205Values(Me.StateID_, True)

        Catch ex As Exception
            Throw
        Finally
            ParentBO_.StateChargesMainCache.LoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' Sums the 1203, 1204 and 1205 totals into Group1200's Deed1205 and Mortgage1205, and their
    ''' seller shares into Line5.SellerAmt. With bUpdateMain1205Value False nothing is written to
    ''' Group1200, though a blocked 1204 in an NJ state still has its deed total replaced.
    ''' </summary>
    Friend Sub Calculate1205Values(ByVal StateID As Integer, ByVal bUpdateMain1205Value As Boolean)
        Dim nBuyerAmt1203 As Double = 0
        Dim nSellerAmt1203 As Double = 0
        Dim nBuyerAmt1204 As Double = 0
        Dim nSellerAmt1204 As Double = 0
        Dim nBuyerAmt1205 As Double = 0
        Dim nSellerAmt1205 As Double = 0
        Dim nFeeDeedAmt1205 As Double = 0
        Dim nFeeMortgageAmt1205 As Double = 0
        Dim nSellerAmt As Double = 0
        Dim nFeeAmt As Double = 0

        ' The 1203 AutoCalculate flag gates the whole computation, including the 1204 and 1205
        ' parts.
        If Other1203Fee_.AutoCalculate = True Then
            nFeeAmt = 0
            nFeeDeedAmt1205 += Me.Other1203Fee_.TotalAmount.Deed
            nFeeMortgageAmt1205 += Me.Other1203Fee_.TotalAmount.Mortgage
            nFeeAmt = Me.Other1203Fee_.TotalAmount.Deed + Me.Other1203Fee_.TotalAmount.Mortgage
            If nFeeAmt > 0 Then
                nBuyerAmt1203 = (Me.Other1203Fee_.TotalAmount.Deed * Me.Other1203Fee_.BuyerPercentage.Deed / 100) + _
                                (Me.Other1203Fee_.TotalAmount.Mortgage * Me.Other1203Fee_.BuyerPercentage.Mortgage / 100)
                ' Rounding applies only when the buyer share is below the total. At 100% buyer the
                ' unrounded total stays and the seller share is exactly 0. Example: deed 200 at
                ' 50% and mortgage 100.5 at 0% give buyer 100 and seller 200.5.
                If nBuyerAmt1203 < nFeeAmt Then
                    nBuyerAmt1203 = GetRoundedAmount(nBuyerAmt1203)
                End If
                nSellerAmt1203 = nFeeAmt - nBuyerAmt1203
            End If


            ' When 1204 is blocked, its deed total is replaced by the NJ tax, and its seller share
            ' comes back through nSellerAmt1204. This must run before the 1204 totals are added
            ' below.
            If Me.Other1204Fee_.BlockedUIFlag = True Then
                '#######################################################################################
                'Buyer1204Amt is to hold the Buyer portion - applying the % from NJ state charge rule 1a
                'Seller1204Amt is to hold the Seller portion - applying the % from NJ state charge rule 1b
                '#######################################################################################
                Dim sStateCode As String
                ' -1 means no state is known. The lookup is then skipped and the 1204 deed total
                ' keeps its current value.
                If StateID > -1 Then
                    sStateCode = GetStateCode(StateID)
                    ' For a blocked 1204 outside the six NJ codes, the deed total keeps its value
                    ' and nSellerAmt1204 stays 0. In that case 1204 adds to the 1205 sums but not
                    ' to the seller total.
                    Select Case sStateCode
                        Case "NJSR", "NJSC", "NJSCR", "NJSCC", "NJNCR", "NJNCC"
                            ' Only the seller part, returned through nSellerAmt1204, joins the
                            ' Line5 total, while the deed total includes both parts. For a price
                            ' of 1,200,000 the 1204 deed total becomes 23,995 and its seller share
                            ' 11,995.
                            nFeeAmt = CalculateNJTax(sStateCode, nBuyerAmt1204, nSellerAmt1204)
                            Me.Other1204Fee_.TotalAmount.Deed = nFeeAmt
                    End Select
                End If
            Else
                ' An unblocked 1204 is split by its own buyer percentages, with the same round-up
                ' rule as 1203.
                nFeeAmt = 0
                nBuyerAmt1204 = 0
                nFeeAmt = Me.Other1204Fee_.TotalAmount.Deed + Me.Other1204Fee_.TotalAmount.Mortgage
                If nFeeAmt > 0 Then
                    nBuyerAmt1204 = (Me.Other1204Fee_.TotalAmount.Deed * Me.Other1204Fee_.BuyerPercentage.Deed / 100) + _
                                    (Me.Other1204Fee_.TotalAmount.Mortgage * Me.Other1204Fee_.BuyerPercentage.Mortgage / 100)
                    If nBuyerAmt1204 < nFeeAmt Then
                        nBuyerAmt1204 = GetRoundedAmount(nBuyerAmt1204)
                    End If
                    nSellerAmt1204 = nFeeAmt - nBuyerAmt1204
                End If
            End If
            ' Added after the possible NJ override, so the 1205 deed sum includes the tax rather
            ' than the computed 1204 deed total.
            nFeeDeedAmt1205 += Me.Other1204Fee_.TotalAmount.Deed
            nFeeMortgageAmt1205 += Me.Other1204Fee_.TotalAmount.Mortgage


            nFeeAmt = 0
            ' 1205's own totals are always added last and split by the same rule as 1203.
            nFeeDeedAmt1205 += Me.Other1205Fee_.TotalAmount.Deed
            nFeeMortgageAmt1205 += Me.Other1205Fee_.TotalAmount.Mortgage
            nFeeAmt = Me.Other1205Fee_.TotalAmount.Deed + Me.Other1205Fee_.TotalAmount.Mortgage
            If nFeeAmt > 0 Then
                nBuyerAmt1205 = (Me.Other1205Fee_.TotalAmount.Deed * Me.Other1205Fee_.BuyerPercentage.Deed / 100) + _
                                (Me.Other1205Fee_.TotalAmount.Mortgage * Me.Other1205Fee_.BuyerPercentage.Mortgage / 100)
                If nBuyerAmt1205 < nFeeAmt Then
                    nBuyerAmt1205 = GetRoundedAmount(nBuyerAmt1205)
                End If
                nSellerAmt1205 = nFeeAmt - nBuyerAmt1205
            End If

            nFeeAmt = 0
            ' Example: a 1203 deed total of 200 and a 1204 mortgage total of 50, with nothing on
            ' 1205, give a Deed1205 of 200 and a Mortgage1205 of 50.
            nFeeAmt = nFeeDeedAmt1205 + nFeeMortgageAmt1205
            ' When all three groups total 0, nothing is written, and Group1200 keeps its earlier
            ' 1205 values and Line5 seller amount.
            If nFeeAmt > 0 Then
                If bUpdateMain1205Value = True Then
                    ParentBO_.Group1200.Deed1205 = nFeeDeedAmt1205
                    ParentBO_.Group1200.Mortgage1205 = nFeeMortgageAmt1205
                End If

                nSellerAmt = nSellerAmt1203 + nSellerAmt1204 + nSellerAmt1205
                ' The seller amount is written only when it is positive. A zero seller share
                ' leaves Line5's earlier seller amount in place.
                If nSellerAmt > 0 Then
                    If bUpdateMain1205Value = True Then
                        ParentBO_.Group1200.Line5.SellerAmt = nSellerAmt
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rounds up to whole cents by working on the text of amount.ToString. When a nonzero digit
    ''' follows the second decimal, the two-digit cent value is raised by one: 12.345 gives 12.35
    ''' and 12.045 gives 12.05. An amount with no more than two decimals, or with no decimal point
    ''' in its text, comes back unchanged.
    ''' </summary>
    Public Function GetRoundedAmount(ByVal amount As Double) As Double
        Dim roundedAmt As Double = 0
        Dim amtStr As String = amount.ToString
        Dim dotIndex As Integer = amtStr.IndexOf(".")
        ' A whole number such as 50 prints without a point and comes back here unchanged.
        If dotIndex < 0 Then
            Return amount
        End If
        Dim strAmtBefore As String = ""
        Dim strAmtAfter As String = ""
        Dim strAmtAfterP2 As String = "00"
        Dim strAmtAfterP3 As String = ""

        ' The whole part keeps its sign, so -12.345 splits into "-12" and ".345".
        strAmtBefore = amtStr.Substring(0, dotIndex)
        ' strAmtAfter keeps the point, so its length exceeds 2 only when there are at least two
        ' decimals.
        strAmtAfter = amtStr.Substring(dotIndex, amtStr.Length - dotIndex)
        ' This default covers a single decimal: 12.3 is rebuilt as "12.3" below.
        strAmtAfterP2 = amtStr.Substring(dotIndex + 1, amtStr.Length - dotIndex - 1)

        If strAmtAfter.Length > 2 Then
            dotIndex = strAmtAfter.IndexOf(".")
            If dotIndex = 0 Then
                ' Takes every digit past the second decimal: "5" for 12.345, or "0001" for
                ' 12.340001.
                strAmtAfterP3 = strAmtAfter.Substring(dotIndex + 3, strAmtAfter.Length - 3)
                strAmtAfterP2 = strAmtAfter.Substring(dotIndex + 1, 2)
                If strAmtAfterP3.Length > 0 Then
                    Dim dAmt3 As Double = CDbl(strAmtAfterP3)
                    ' Negative amounts also gain a cent, moving away from zero: -12.345 gives
                    ' -12.35.
                    If dAmt3 > 0 AndAlso strAmtAfterP2.Length > 0 Then
                        ' The cents are raised by one and kept at two digits, so "04" becomes
                        ' "05" and the result stays 12.05 rather than 12.5. Cents of 100 carry
                        ' into the whole part.
                        roundedAmt = CDbl(strAmtAfterP2) + 1
                        ' Example: for 12.995 the cents "99" rise to 100, which carries into the
                        ' whole part and gives 13.00.
                        If roundedAmt >= 100 Then
                            roundedAmt -= 100
                            ' The carry follows the sign, so -12.995 becomes -13.
                            strAmtBefore = (CDbl(strAmtBefore) + If(strAmtBefore.StartsWith("-"), -1, 1)).ToString
                        End If
                        strAmtAfterP2 = roundedAmt.ToString("00")
                    End If
                End If
            End If
        End If


        Dim finalStr As String
        finalStr = strAmtBefore & "." & strAmtAfterP2
        ' The result is the Double nearest to the rebuilt two-decimal text.
        roundedAmt = CDbl(finalStr)
        Return roundedAmt

    End Function

    ''' <summary>
    ''' Works from the current SaleAmt and returns seller plus buyer portion. The seller part comes
    ''' back through SellerAmt1204 and the buyer part through BuyerAmt1204.
    ''' </summary>
    Private Function CalculateNJTax(ByVal StateCode As String, ByRef BuyerAmt1204 As Double, ByRef SellerAmt1204 As Double) As Double
        ' Read once into a local that shadows the property, so every band uses the same price.
        Dim SaleAmt As Double = Me.SaleAmt
        Dim SellerAmt As Double = 0
        Dim BuyerAmt As Double = 0
        Dim StateAmt As Double = 0
        Dim stateCurrent As Double
        Dim stateOverate As Double
        Dim stateOveratePlus As Double

        ' The first schedule splits the price into bands up to 150,000, from 150,000 to 200,000,
        ' and above 200,000. For 250,000 under NJSR: 300*2 + 100*3.35 + 100*3.9 = 1325.
        If SaleAmt > 150000 Then stateCurrent = 150000 Else stateCurrent = SaleAmt
        If SaleAmt > 150000 Then stateOverate = SaleAmt - 150000 Else stateOverate = 0
        ' Overrides the line above: above 200,000 the middle band is capped at its full 50,000.
        If SaleAmt > 200000 Then stateOverate = 50000
        If SaleAmt > 200000 Then stateOveratePlus = SaleAmt - 200000 Else stateOveratePlus = 0

        ' Assigning the Double quotient to a Long rounds to nearest, with ties to even. The next
        ' line lifts any remainder to a full unit, so every started 500 counts: 100,100 gives
        ' 200.2, rounds to 200 and is raised to 201.
        Dim current500 As Long = stateCurrent / 500
        If current500 * 500 < stateCurrent Then current500 += 1
        Dim over500 As Long = stateOverate / 500
        If over500 * 500 < stateOverate Then over500 += 1
        Dim overPlus500 As Long = stateOveratePlus / 500
        If overPlus500 * 500 < stateOveratePlus Then overPlus500 += 1

        Dim rateCurrent As Double
        Dim rateOverate As Double
        Dim rateOveratePlus As Double
        ' NJSCR alone uses the lower first-schedule rates. A code outside these six leaves every
        ' rate at zero.
        If StateCode = "NJSC" Or StateCode = "NJSR" Or StateCode = "NJSCC" Then
            rateCurrent = 2 : rateOverate = 3.35 : rateOveratePlus = 3.9
        End If
        If StateCode = "NJSCR" Then
            rateCurrent = 0.5 : rateOverate = 1.25 : rateOveratePlus = 1.25
        End If
        If StateCode = "NJNCR" Or StateCode = "NJNCC" Then
            rateCurrent = 2 : rateOverate = 3.35 : rateOveratePlus = 3.9
        End If
        ' Reset first, so every path that adds no buyer part returns 0 through BuyerAmt1204.
        BuyerAmt1204 = 0


        ' Example for 100,100 under NJSR: 201 units at 2 give 402, with nothing in the higher
        ' bands.
        SellerAmt = current500 * rateCurrent + _
                    over500 * rateOverate + _
                    overPlus500 * rateOveratePlus

        Dim StateCurrent2, StateOverate2, StateOveratePlus2, StateOveratePlus2Plus As Double
        Dim Current500_2, Over500_2, OveratePlus500_2, OvaratePlus500_2Plus As Long
        Dim RateCurrent2, RateOverate2, RateOveratePlus2, RateOveratePlus2Plus As Double
        StateCurrent2 = 0
        StateOverate2 = 0
        StateOveratePlus2 = 0
        StateOveratePlus2Plus = 0
        ' This second schedule applies only above 350,000, and then it covers the price from zero;
        ' at exactly 350,000 nothing is added. For 400,000 the whole price falls in the first
        ' band, giving 800 units * 0.9 = 720.
        If SaleAmt > 350000 Then
            ' The band variables are named out of order. StateOveratePlus2Plus holds the first
            ' 550,000, StateCurrent2 holds 550,000 to 850,000, StateOverate2 holds 850,000 to
            ' 1,000,000, and StateOveratePlus2 holds the rest.
            If SaleAmt > 1000000 Then
                StateOveratePlus2 = SaleAmt - 1000000
                StateOverate2 = 150000
                StateCurrent2 = 300000
                StateOveratePlus2Plus = 550000
            ElseIf SaleAmt > 850000 Then
                StateOveratePlus2 = 0
                StateOverate2 = SaleAmt - 850000
                StateCurrent2 = 300000
                StateOveratePlus2Plus = 550000
            ElseIf SaleAmt > 550000 Then
                StateOveratePlus2 = 0
                StateOverate2 = 0
                StateCurrent2 = SaleAmt - 550000
                StateOveratePlus2Plus = 550000
            Else
                StateOveratePlus2 = 0
                StateOverate2 = 0
                StateCurrent2 = 0
                StateOveratePlus2Plus = SaleAmt
            End If

            ' Counts units as in the first schedule, so each started 500 counts as a whole unit.
            OveratePlus500_2 = StateOveratePlus2 / 500
            If OveratePlus500_2 * 500 < StateOveratePlus2 Then OveratePlus500_2 += 1
            Over500_2 = StateOverate2 / 500
            If Over500_2 * 500 < StateOverate2 Then Over500_2 += 1
            Current500_2 = StateCurrent2 / 500
            If Current500_2 * 500 < StateCurrent2 Then Current500_2 += 1
            OvaratePlus500_2Plus = StateOveratePlus2Plus / 500
            If OvaratePlus500_2Plus * 500 < StateOveratePlus2Plus Then OvaratePlus500_2Plus += 1

            ' All three blocks assign the same values, so the second schedule is identical for all
            ' six codes.
            If StateCode = "NJSC" Or StateCode = "NJSR" Or StateCode = "NJSCC" Then
                RateCurrent2 = 0.9 : RateOverate2 = 1.4 : RateOveratePlus2 = 1.9 : RateOveratePlus2Plus = 2.15
            End If
            If StateCode = "NJSCR" Then
                RateCurrent2 = 0.9 : RateOverate2 = 1.4 : RateOveratePlus2 = 1.9 : RateOveratePlus2Plus = 2.15
            End If
            If StateCode = "NJNCR" Or StateCode = "NJNCC" Then
                RateCurrent2 = 0.9 : RateOverate2 = 1.4 : RateOveratePlus2 = 1.9 : RateOveratePlus2Plus = 2.15
            End If


            ' Rates pair with bands by position, not by name: the first 550,000 at 0.9 per 500,
            ' 550,000–850,000 at 1.4, 850,000–1,000,000 at 1.9, above 1,000,000 at 2.15. For
            ' 1,200,000 this adds 1100*0.9 + 600*1.4 + 300*1.9 + 400*2.15 = 3260.
            SellerAmt += OvaratePlus500_2Plus * RateCurrent2 + _
                         Current500_2 * RateOverate2 + _
                         Over500_2 * RateOveratePlus2 + _
                         OveratePlus500_2 * RateOveratePlus2Plus
        End If
        ' The seller part is the sum of both schedules. For a code outside the six, every rate is
        ' 0, so it is 0.
        SellerAmt1204 = SellerAmt

        If StateCode = "NJSR" Or StateCode = "NJSC" Or StateCode = "NJSCR" Or StateCode = "NJSCC" Or _
                StateCode = "NJNCR" Or StateCode = "NJNCC" Then
            ' Above 1,000,000 a buyer portion of 1% of the price is added and passed back through
            ' BuyerAmt1204; otherwise BuyerAmt1204 stays 0. For 1,200,000 the buyer part is 12,000
            ' and the seller part is 8735 + 3260 = 11,995, so 23,995 is returned.
            If SaleAmt > 1000000 Then
                BuyerAmt = SaleAmt * 0.01
                BuyerAmt1204 = BuyerAmt
            End If
        End If

        ' At or below 1,000,000 the result equals the seller part.
        StateAmt = SellerAmt + BuyerAmt

        Return StateAmt
    End Function

    ''' <summary>
    ''' Writes a StateCharges element to the manager's shared writer, which stays open here; only
    ''' the local reference is cleared.
    ''' </summary>
    Public Sub Save()
        ' The writer belongs to the manager, so this element is written at the writer's current
        ' position, nested inside any element the caller has left open.
        Dim writer As XmlTextWriter = ParentBO_.Manager.TextWriter
        writer.WriteStartElement("StateCharges")
        ' Attributes must come before the child elements written below, because an XmlWriter
        ' cannot add attributes once element content has started.
        writer.WriteAttributeString("scSaleAmt", Me.SaleAmt)
        ' Double and Boolean values become text by implicit conversion, so flags appear as True or
        ' False and numbers use the current culture's format.
        writer.WriteAttributeString("scLoanAmt", Me.LoanAmt)
        writer.WriteAttributeString("scSaleAmtFlag", Me.SaleAmtEditFlag)
        writer.WriteAttributeString("scLoanAmtFlag", Me.LoanAmtEditFlag)
        ' The five child elements are always written in this order: the record fee, then 1202 to
        ' 1205. The other-fee BOs take their element names as arguments.
        Me.RecordFeeBO.Save()
        Me.BO1202.Save("StateCharges1202")
        Me.BO1203.Save("StateCharges1203")
        Me.BO1204.Save("StateCharges1204")
        Me.BO1205.Save("StateCharges1205")
        ' Closed after the sub BOs so their elements nest inside.
        writer.WriteEndElement()
        writer = Nothing
    End Sub
#End Region
End Class
#End Region
