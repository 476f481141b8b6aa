Imports System.IO
Imports System.Xml

Public Class grp900


    ''' <summary>
    ''' The owning purchase. Its Manager supplies the dirty flag, the LoadingData flag and the XML
    ''' writer, and its GroupGFE supplies GFE text. The constructor passes this same parent to every
    ''' child line.
    ''' </summary>
    Private ParentBO_ As Purchase

    ''' <summary>
    ''' Every child gets the same parent. The payor and Net defaults are set only after all five
    ''' lines and More exist.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        Me.ParentBO_ = Parent
        L1Dates_ = New DateRangeDescAmt(Me.ParentBO_)
        L1BorrowPayor_ = New DescPayorNetBorroSeller(Me.ParentBO_)
        Line2_ = New DescPayorNetBorroSeller(Me.ParentBO_)
        Line3_ = New DescPayorNetBorroSeller(Me.ParentBO_)
        Line4_ = New DescPayorNetBorroSeller(Me.ParentBO_)
        Line5_ = New DescPayorNetBorroSeller(Me.ParentBO_)
        grp900More_ = New grp900More(Me.ParentBO_)
        Line4_.Payor = "to "
        Line5_.Payor = "to "
        L1BorrowPayor_.Net = True
        Line2_.Net = True
        Line3_.Net = True
        Line4_.Net = True
        Line5_.Net = True
    End Sub

    ''' <summary>
    ''' Write-only pass-through to the manager's dirty flag. Every setter here sets it to True, and
    ''' only when the value really changes.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Me.ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Public Event UserNeedRefresh()
    ''' <summary>
    ''' Carries the fixed row tag (L901 to L905) whose GFE text should be rebuilt. Handlers here
    ''' raise it only when the manager is not loading.
    ''' </summary>
    Friend Event GFENeedRefresh(ByVal RowTag As grpGFE.FixedRowTag)
    ''' <summary>
    ''' Raised only from the More refresh handler, with More itself as the group.
    ''' </summary>
    Friend Event GFEGroupNeedRefresh(ByVal GrpTag As grpGFE.GroupTag, ByVal Grp As BaseMore)
    ''' <summary>
    ''' Raised when any of the five fixed lines changes its borrower amount, so one listener can
    ''' track the group total.
    ''' </summary>
    Friend Event BorrowerAmountChanged()
    Friend Event SellerAmountChanged()
    Friend Event Line2BorroAmtChanged()
    Friend Event Line3BorroAmtChanged()
    Friend Event L2MonthChanged()
    Friend Event L3MonthChanged()

    Private WithEvents L1Dates_ As DateRangeDescAmt
    Private WithEvents L1BorrowPayor_ As DescPayorNetBorroSeller
    ''' <summary>
    ''' When True, Get901Days adds one day so both the from and to dates are counted. It is saved as
    ''' the n901IncludeBothDates attribute.
    ''' </summary>
    Private L1Include_ As Boolean = False

    Public ReadOnly Property Line1DatesRate() As DateRangeDescAmt
        Get
            Return L1Dates_
        End Get
    End Property

    Public ReadOnly Property Line1BorrowerPayor() As DescPayorNetBorroSeller
        Get
            Return L1BorrowPayor_
        End Get
    End Property

    Public Property IncludeBothDates() As Boolean
        Get
            Return L1Include_
        End Get
        Set(ByVal Value As Boolean)
            ' Acts only on a real change. The recalculation is skipped during load so the saved
            ' borrower amount is kept.
            If L1Include_ <> Value Then
                Me.MarkDirty = True
                L1Include_ = Value
                If Not Me.ParentBO_.Manager.LoadingData Then
                    CalculateBorrowerAmt()
                End If
            End If
        End Set
    End Property

    Private WithEvents Line2_ As DescPayorNetBorroSeller
    Private L2Months_ As Integer = 0

    Public ReadOnly Property Line2() As DescPayorNetBorroSeller
        Get
            Return Line2_
        End Get
    End Property

    ''' <summary>
    ''' The GFE refresh for L902 is raised before L2MonthChanged. Neither is raised during load.
    ''' </summary>
    Public Property Line2Months() As Integer
        Get
            Return L2Months_
        End Get
        Set(ByVal Value As Integer)
            If L2Months_ <> Value Then
                Me.MarkDirty = True
                L2Months_ = Value
                If Not Me.ParentBO_.Manager.LoadingData Then
                    RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L902)
                    RaiseEvent L2MonthChanged()
                End If
            End If
        End Set
    End Property

    Private WithEvents Line3_ As DescPayorNetBorroSeller
    Private L3Months_ As Integer = 0

    Public ReadOnly Property Line3() As DescPayorNetBorroSeller
        Get
            Return Line3_
        End Get
    End Property

    ''' <summary>
    ''' Unlike Line2Months, this requests no GFE refresh.
    ''' </summary>
    Public Property Line3Months() As Integer
        Get
            Return L3Months_
        End Get
        Set(ByVal Value As Integer)
            If L3Months_ <> Value Then
                Me.MarkDirty = True
                L3Months_ = Value
                If Not Me.ParentBO_.Manager.LoadingData Then RaiseEvent L3MonthChanged()

            End If
        End Set
    End Property

    Private WithEvents Line4_ As DescPayorNetBorroSeller
    Private WithEvents Line5_ As DescPayorNetBorroSeller
    Private WithEvents grp900More_ As grp900More

    Public ReadOnly Property Line4() As DescPayorNetBorroSeller
        Get
            Return Line4_
        End Get
    End Property

    Public ReadOnly Property Line5() As DescPayorNetBorroSeller
        Get
            Return Line5_
        End Get
    End Property

    ''' <summary>
    ''' Always Line5_, which pairs with LastRowTag L905.
    ''' </summary>
    Friend ReadOnly Property LastLine() As DescPayorNetBorroSeller
        Get
            Return Line5_
        End Get
    End Property

    ''' <summary>
    ''' Fixed at L905. GetFieldData compares against it to decide when More takes over the GFE text.
    ''' </summary>
    Public ReadOnly Property LastRowTag() As grpGFE.FixedRowTag
        Get
            Return grpGFE.FixedRowTag.L905
        End Get
    End Property

    Public ReadOnly Property More() As grp900More
        Get
            Return Me.grp900More_
        End Get
    End Property


    Friend Function GetGroupBorrowerTotal() As Double
        Dim GroupBorrowerTotal As Double
        With Me
            GroupBorrowerTotal = .Line1BorrowerPayor.BorrowerAmt + _
            .Line2.BorrowerAmt + _
            .Line3.BorrowerAmt + _
            .Line4.BorrowerAmt + _
            .Line5.BorrowerAmt
        End With
        Return GroupBorrowerTotal
    End Function

    ''' <summary>
    ''' Same five-line sum as the borrower total, over the seller amounts.
    ''' </summary>
    Friend Function GetGroupSellerTotal() As Double
        Dim GroupSelllerTotal As Double
        With Me
            GroupSelllerTotal = .Line1BorrowerPayor.SellerAmt + _
            .Line2.SellerAmt + _
            .Line3.SellerAmt + _
            .Line4.SellerAmt + _
            .Line5.SellerAmt
        End With
        Return GroupSelllerTotal
    End Function

    Friend Sub OnFundDateChange(ByVal NewDate As Date)
        'set the new fund date
        Me.L1Dates_.FromDate = NewDate.ToShortDateString

        Dim _SettlementDate As Date
        Dim objDefaultSettings As DefaultSettings

        ' AddMonths clamps to the month's end, so 1/31 becomes 2/28 before the day is set to 01.
        _SettlementDate = NewDate.AddMonths(1)
        _SettlementDate = New Date(_SettlementDate.Year, _SettlementDate.Month, 1)

        ' A new DefaultSettings is created on every call, so the current proration setting is read
        ' each time.
        objDefaultSettings = New DefaultSettings
        If objDefaultSettings.Proration901 = Constants.Proration901.LastDayOfSettlementMonth Then
            ' Stepping back one day from the first of the next month gives the last day of the
            ' fund date's month. The date then passes through a short date string in the current
            ' culture and is parsed back.
            _SettlementDate = CDate(_SettlementDate.AddDays(-1).ToShortDateString)
        End If
        'set the new end date
        Me.L1Dates_.ToDate = _SettlementDate.ToShortDateString
        'override the include fund date value with the default setting
        Me.IncludeBothDates = (objDefaultSettings.Proration901 = Constants.Proration901.LastDayOfSettlementMonth)
    End Sub

    ''' <summary>
    ''' If either date is missing, the borrower amount is reset to 0 rather than kept. Nothing
    ''' happens while loading, so the loaded amount stays.
    ''' </summary>
    Private Sub CalculateBorrowerAmt()
        ' Stays 0 when a date is missing, and that 0 overwrites the stored borrower amount.
        Dim Line1Borrower_ As Double = 0

        If Not Me.ParentBO_.Manager.LoadingData Then
            If (Me.L1Dates_.FromDateExists = True And Me.L1Dates_.ToDateExists = True) Then
                Dim Days As Integer

                Days = Get901Days()
                ' Rounded to cents before it is stored. For example, 17 days at 12.3456 gives
                ' 209.8752, which is stored as 209.88.
                Line1Borrower_ = Format(Days * Me.L1Dates_.Amount, "0.00")
            End If

            ' Assigning to the child lets its BorrowerAmountChanged handler below forward the
            ' change and refresh GFE row L901.
            Me.L1BorrowPayor_.BorrowerAmt = Line1Borrower_
            ' Raised after every recalculation outside load, even when the amount came out the
            ' same.
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    ''' <summary>
    ''' DateDiff counts day boundaries, so 3/15 to 3/31 is 16, or 17 with both dates included.
    ''' Returns 0 when either date is missing. If the end date is before the start date the count is
    ''' negative.
    ''' </summary>
    Private Function Get901Days() As Integer
        ' Zero is returned when either date is missing.
        Dim Days As Integer = 0

        If (Me.L1Dates_.FromDateExists = True And Me.L1Dates_.ToDateExists = True) Then
            Dim BorrowerStartDate As Date
            BorrowerStartDate = CDate(Me.L1Dates_.FromDate)

            Dim BorrowerEndDate As Date
            BorrowerEndDate = CDate(Me.L1Dates_.ToDate)

            ' DateDiff returns Long, which is narrowed to Integer here.
            Days = DateDiff(DateInterval.Day, BorrowerStartDate, BorrowerEndDate)
            If Me.IncludeBothDates Then Days += 1
        End If

        Return Days
    End Function

    ''' <summary>
    ''' Amount, from date and to date changes all go through the same recalculation.
    ''' </summary>
    Private Sub L1Dates__AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles L1Dates_.AmountChanged
        CalculateBorrowerAmt()
    End Sub

    Private Sub L1Dates__FromDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles L1Dates_.FromDateChanged
        CalculateBorrowerAmt()
    End Sub

    Private Sub L1Dates__ToDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles L1Dates_.ToDateChanged
        CalculateBorrowerAmt()
    End Sub

    Private Sub GrpLine4__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line4_.DescriptionChanged
        If Not Me.ParentBO_.Manager.LoadingData Then RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L904)
    End Sub

    Private Sub GrpLine5__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line5_.DescriptionChanged
        If Not Me.ParentBO_.Manager.LoadingData Then RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L905)    'refresh description on GFE
    End Sub

    Private Sub GrpLine2__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line2_.PayorChanged
        If Not Me.ParentBO_.Manager.LoadingData Then RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L902)    'refresh payor on GFE
    End Sub

    Private Sub GrpLine4__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line4_.PayorChanged
        If Not Me.ParentBO_.Manager.LoadingData Then RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L904)    'refresh payor on GFE
    End Sub

    Private Sub GrpLine5__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line5_.PayorChanged
        If Not Me.ParentBO_.Manager.LoadingData Then RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L905)    'refresh payor on GFE
    End Sub

    Private Sub L1BorrowPayor__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles L1BorrowPayor_.BorrowerAmountChanged
        If Not Me.ParentBO_.Manager.LoadingData Then
            RaiseEvent BorrowerAmountChanged()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L901)
        End If
    End Sub

    Private Sub Line2__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line2_.BorrowerAmountChanged
        If Not Me.ParentBO_.Manager.LoadingData Then
            RaiseEvent BorrowerAmountChanged()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L902)
            RaiseEvent Line2BorroAmtChanged()
        End If
    End Sub

    Private Sub Line3__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line3_.BorrowerAmountChanged
        If Not Me.ParentBO_.Manager.LoadingData Then
            RaiseEvent BorrowerAmountChanged()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L903)
            RaiseEvent Line3BorroAmtChanged()
        End If
    End Sub

    Private Sub Line4__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line4_.BorrowerAmountChanged
        If Not Me.ParentBO_.Manager.LoadingData Then
            RaiseEvent BorrowerAmountChanged()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L904)
        End If
    End Sub

    Private Sub Line5__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line5_.BorrowerAmountChanged
        If Not Me.ParentBO_.Manager.LoadingData Then
            RaiseEvent BorrowerAmountChanged()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L905)
        End If
    End Sub

    ''' <summary>
    ''' A single handler covers all five lines. Seller amounts never trigger a GFE refresh.
    ''' </summary>
    Private Sub GrpLine_SellerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles L1BorrowPayor_.SellerAmountChanged, Line2_.SellerAmountChanged, Line3_.SellerAmountChanged, Line4_.SellerAmountChanged, Line5_.SellerAmountChanged
        If Not Me.ParentBO_.Manager.LoadingData Then RaiseEvent SellerAmountChanged()

    End Sub

    ''' <summary>
    ''' The GFE group is refreshed before the user view so the view shows the new GFE text.
    ''' </summary>
    Private Sub grp900More__UserNeedRefresh() Handles grp900More_.UserNeedRefresh
        If Not Me.ParentBO_.Manager.LoadingData Then
            RaiseEvent GFEGroupNeedRefresh(grpGFE.GroupTag.g900, grp900More_)
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Default indexer used to fill fields by line and field tag. It throws when the result is
    ''' Nothing, so every supported tag must return a string, even an empty one.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            ' Data stays Nothing for any line name other than L1 to L5, so the check at the end
            ' throws.
            Dim Data As String = Nothing
            If FieldName.Equals("GFE") Then
                ' GetRowTag maps only L4 and L5. Any other line name gets the enum's zero value.
                Dim RowTag_ As grpGFE.FixedRowTag = GetRowTag(LineName)
                ' When More has rows, the last fixed line returns no GFE text.
                If RowTag_ = Me.LastRowTag And More.DataTable.Rows.Count > 0 Then
                    Data = ""
                Else
                    ' L1 to L3 reach this with the enum's zero value from GetRowTag.
                    Data = Me.ParentBO_.GroupGFE.GetLineGfeText(RowTag_)
                End If
            Else
                Select Case LineName
                    Case "L1"
                        If FieldName = "Days" Then
                            ' The Integer becomes a string through implicit conversion, so 17 days
                            ' gives "17". Missing dates give "0".
                            Data = Get901Days()
                        ElseIf FieldName = "Amt" Then
                            Data = ""
                            With Me.Line1DatesRate
                                ' A daily amount of zero or less is shown as blank.
                                If (.Amount > 0) Then Data = GetFormatCurrencyString(.Amount, 5, 2)
                            End With
                        ElseIf FieldName = "FrDt" Or FieldName = "ToDt" Then
                            ' The two date tags are passed to the dates object's own indexer.
                            Data = Me.Line1DatesRate(FieldName)
                        Else
                            Data = Me.Line1BorrowerPayor(FieldName, LoadType)
                        End If
                    Case "L2"
                        If FieldName = "Mo" Then
                            ' The month count becomes a string, so 0 is returned as "0", not
                            ' blank.
                            Data = Me.Line2Months
                        Else
                            Data = Me.Line2(FieldName, LoadType)
                        End If
                    Case "L3"
                        If FieldName = "Mo" Then
                            Data = Me.Line3Months
                        Else
                            Data = Me.Line3(FieldName, LoadType)
                        End If
                    Case "L4"
                        Data = Me.Line4(FieldName, LoadType)
                    Case "L5"
                        Data = Me.Line5(FieldName, LoadType)
                End Select
            End If
            ' For example, line "L6" with field "Desc" matches no case and throws "L6.Desc Not an
            ' valid field tag.".
            If Data Is Nothing Then Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            Return Data
        End Get
    End Property

    Private ReadOnly Property GetRowTag(ByVal LineName As String) As grpGFE.FixedRowTag
        Get
            ' Nothing on an enum is its zero value. That is what L1, L2 and L3 return here.
            Dim RowTag_ As grpGFE.FixedRowTag = Nothing
            Select Case LineName
                Case "L4" : RowTag_ = grpGFE.FixedRowTag.L904
                Case "L5" : RowTag_ = grpGFE.FixedRowTag.L905
            End Select
            Return RowTag_
        End Get
    End Property

    ''' <summary>
    ''' Adds only lines whose Net flag is set and whose borrower plus seller amount is not zero, as
    ''' one net amount. The description is left unset when there is no daily amount or month count.
    ''' </summary>
    Public Sub AppendNettedLines(ByRef dt As DataTable)

        Dim NetAmt As Double
        Dim DescToAdd As String = ""
        Dim dr As DataRow
        Dim DateDesc As String

        'Line1
        DescToAdd = ""
        ' Borrower and seller amounts are added into one signed amount. For example, 120.50 and
        ' -120.50 give 0, and no row is added.
        NetAmt = Me.L1BorrowPayor_.BorrowerAmt + Me.L1BorrowPayor_.SellerAmt
        If Me.L1BorrowPayor_.Net And NetAmt <> 0 Then
            dr = dt.NewRow
            DescToAdd = ""
            DateDesc = ""
            If Me.L1Dates_.Amount <> 0 Then
                ' The text shows the stored date strings and the daily amount as plain ToString
                ' output, with "per day" at the end.
                DateDesc = L1Dates_.FromDate.ToString & "-" & L1Dates_.ToDate.ToString & "  @ $" & L1Dates_.Amount.ToString & " per day"
                dr("Description") = "Interest from " & DateDesc
            End If
            ' The amount is written even when the description is left unset.
            dr("colAmount") = NetAmt
            dt.Rows.Add(dr)
        End If

        'Line2
        NetAmt = Me.Line2.BorrowerAmt + Me.Line2.SellerAmt
        If (Me.Line2.Net And NetAmt <> 0) Then
            dr = dt.NewRow
            DescToAdd = ""
            DateDesc = ""
            If Me.L2Months_ > 0 Then DescToAdd = Me.L2Months_.ToString & " month(s) to " & GetCleanPayeeValue(Me.Line2.Payor)
            If Not DescToAdd.Length = 0 Then dr("Description") = "Mortgage Insurance Premium " + DescToAdd
            dr("colAmount") = NetAmt
            dt.Rows.Add(dr)
        End If

        'Line3
        NetAmt = Me.Line3.BorrowerAmt + Me.Line3.SellerAmt
        If (Me.Line3.Net And NetAmt <> 0) Then
            dr = dt.NewRow
            DescToAdd = ""
            DateDesc = ""
            If Me.L3Months_ > 0 Then DescToAdd = Me.L3Months_.ToString & " year(s) to " & GetCleanPayeeValue(Me.Line3.Payor)
            If Not DescToAdd.Length = 0 Then dr("Description") = "Hazard Insurance Premium " + DescToAdd
            dr("colAmount") = NetAmt
            dt.Rows.Add(dr)
        End If

        'Line4 and 5
        Me.Line4.AppendNettedLines(dt)
        Me.Line5.AppendNettedLines(dt)
        Me.grp900More_.AppendNettedLines(dt)
    End Sub

    ''' <summary>
    ''' Writes n900 with its attribute first, then child elements n901 to n903, then n904 and n905
    ''' through the children, then More. The group closes last. Numbers and booleans become strings
    ''' through implicit conversion.
    ''' </summary>
    Public Sub Save()
        Dim xw As XmlTextWriter = Me.ParentBO_.Manager.TextWriter
        xw.WriteStartElement("n900")

        ' XmlWriter needs attributes written before any child element. Moving this below n901
        ' would throw.
        xw.WriteAttributeString("n901IncludeBothDates", Me.L1Include_)

        'Line1
        xw.WriteStartElement("n901")
        ' Each attribute is written from its property's string form, so dates are saved exactly as
        ' the dates object stores them.
        xw.WriteAttributeString("at", Me.L1Dates_.Amount)
        xw.WriteAttributeString("from", Me.L1Dates_.FromDate)
        xw.WriteAttributeString("to", Me.L1Dates_.ToDate)
        xw.WriteAttributeString("description", Me.L1BorrowPayor_.Description)
        xw.WriteAttributeString("payor", Me.L1BorrowPayor_.Payor)
        xw.WriteAttributeString("net", Me.L1BorrowPayor_.Net)
        xw.WriteAttributeString("borrowerFund", Me.L1BorrowPayor_.BorrowerAmt)
        xw.WriteAttributeString("sellerFund", Me.L1BorrowPayor_.SellerAmt)
        xw.WriteEndElement()

        'Line2
        xw.WriteStartElement("n902")
        xw.WriteAttributeString("months", Me.L2Months_)
        xw.WriteAttributeString("description", Me.Line2_.Description)
        xw.WriteAttributeString("payor", Me.Line2_.Payor)
        xw.WriteAttributeString("net", Me.Line2_.Net)
        xw.WriteAttributeString("borrowerFund", Me.Line2_.BorrowerAmt)
        xw.WriteAttributeString("sellerFund", Me.Line2_.SellerAmt)
        xw.WriteEndElement()

        'Line3
        xw.WriteStartElement("n903")
        xw.WriteAttributeString("months", Me.L3Months_)
        xw.WriteAttributeString("description", Me.Line3_.Description)
        xw.WriteAttributeString("payor", Me.Line3_.Payor)
        xw.WriteAttributeString("net", Me.Line3_.Net)
        xw.WriteAttributeString("borrowerFund", Me.Line3_.BorrowerAmt)
        xw.WriteAttributeString("sellerFund", Me.Line3_.SellerAmt)
        xw.WriteEndElement()
        ' This only drops the local reference. The writer stays open, and the closing call below
        ' goes through the manager.
        xw = Nothing

        'Line4 and 5
        Me.Line4_.SaveCompElement("n904")
        Me.Line5_.SaveCompElement("n905")
        Me.grp900More_.Save()

        ' Closes n900. It must be the last write, after More.
        Me.ParentBO_.Manager.TextWriter.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Unlike AppendNettedLines, this ignores the Net flag and keeps the buyer and seller amounts
    ''' in separate columns.
    ''' </summary>
    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable)
        Dim NetAmt As Double
        Dim DescToAdd As String = ""
        Dim dr As DataRow
        Dim DateDesc As String

        'Line1
        DescToAdd = ""
        ' The net is only the test for whether to add a row. It is not written, and the two
        ' amounts go to separate columns.
        NetAmt = Me.L1BorrowPayor_.BorrowerAmt + Me.L1BorrowPayor_.SellerAmt
        If NetAmt <> 0 Then
            dr = dt.NewRow
            DescToAdd = ""
            DateDesc = ""
            If Me.L1Dates_.Amount <> 0 Then
                DateDesc = L1Dates_.FromDate.ToString & "-" & L1Dates_.ToDate.ToString & "  @ $" & L1Dates_.Amount.ToString & " per day"
                dr("description") = "Interest from " & DateDesc
            End If
            ' For example, borrower 150.25 and seller 0 give a row with BuyerCharge 150.25 and
            ' SellerCharge 0.
            dr("BuyerCharge") = Me.L1BorrowPayor_.BorrowerAmt
            dr("SellerCharge") = Me.L1BorrowPayor_.SellerAmt
            dt.Rows.Add(dr)
        End If

        'Line2
        NetAmt = Me.Line2.BorrowerAmt + Me.Line2.SellerAmt
        If (NetAmt <> 0) Then
            dr = dt.NewRow
            DescToAdd = ""
            DateDesc = ""
            If Me.L2Months_ > 0 Then DescToAdd = Me.L2Months_.ToString & " month(s) to " & GetCleanPayeeValue(Me.Line2.Payor)
            If Not DescToAdd.Length = 0 Then dr("Description") = "Mortgage Insurance Premium " + DescToAdd
            dr("BuyerCharge") = Me.Line2.BorrowerAmt
            dr("SellerCharge") = Me.Line2.SellerAmt
            dt.Rows.Add(dr)
        End If

        'Line3
        NetAmt = Me.Line3.BorrowerAmt + Me.Line3.SellerAmt
        If (NetAmt <> 0) Then
            dr = dt.NewRow
            DescToAdd = ""
            DateDesc = ""
            If Me.L3Months_ > 0 Then DescToAdd = Me.L3Months_.ToString & " year(s) to " & GetCleanPayeeValue(Me.Line3.Payor)
            If Not DescToAdd.Length = 0 Then dr("Description") = "Hazard Insurance Premium " + DescToAdd
            dr("BuyerCharge") = Me.Line3.BorrowerAmt
            dr("SellerCharge") = Me.Line3.SellerAmt
            dt.Rows.Add(dr)
        End If

        'Line4 and 5
        Me.Line4.AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.Buyer)

        If grp900More_.DataTable.Rows.Count > 0 Then
            Me.grp900More_.AppendMoreSummaryItems(dt, Constants.SummaryItemType.Buyer)
        Else
            Me.Line5.AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.Buyer)
        End If

    End Sub

End Class
