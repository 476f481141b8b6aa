''' <summary>
''' Holds the seven fixed lines of the 1200 block, each a DescPayorNetBorroSeller, plus the extra
''' rows of grp1200More. It keeps the Line1 and Line3 borrower amounts derived from three inputs:
''' the deed, mortgage and release fields of 1202, 1204 and 1205; the Line6 and Line7 borrower
''' amounts routed by L6IncludeTo and L7IncludeTo; and the seller amounts of Line2, Line4 and Line5.
''' Property setters and line event handlers recompute those two amounts and raise refresh and
''' change events for the owner. This is skipped while the parent's manager reports LoadingData, so
''' values set during loading are stored as given. Every real change marks the manager dirty. The
''' class also gives field text through its default property, writes the n1200 XML element through
''' the manager's TextWriter, and appends netted and summary rows to DataTables supplied by the
''' caller.
''' </summary>
Public Class grp1200
    'HUD: GRP1200
    Private ParentBO_ As Purchase

    ''' <summary>
    ''' Raised by both borrower recalculations, by a real CurrentState change, by a payor change on
    ''' Line1 or Line3, and when grp1200More asks for a refresh.
    ''' </summary>
    Public Event UserNeedRefresh()

    ''' <summary>
    ''' Carries the fixed row tag to refresh: L1201 when Line1's borrower amount changes and L1203
    ''' when Line3's does.
    ''' </summary>
    Friend Event GFENeedRefresh(ByVal RowTag As grpGFE.FixedRowTag)

    Friend Event BorrowerAmountChanged()
    Friend Event SellerAmountChanged()

    'Constructor
    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent

        Line1_ = New DescPayorNetBorroSeller(ParentBO_)
        Line2_ = New DescPayorNetBorroSeller(ParentBO_)

        Line3_ = New DescPayorNetBorroSeller(ParentBO_)
        Line4_ = New DescPayorNetBorroSeller(ParentBO_)
        Line5_ = New DescPayorNetBorroSeller(ParentBO_)
        Line6_ = New DescPayorNetBorroSeller(ParentBO_)
        Line7_ = New DescPayorNetBorroSeller(ParentBO_)

        grp1200More_ = New grp1200More(ParentBO_)

        Line6_.Include = True
        Line7_.Include = True
    End Sub

    ''' <summary>
    ''' Forwards to the parent's manager, so every change in this group marks the manager dirty.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

#Region "Properties"
    ''' <summary>
    ''' Save writes these numeric values as the IncludeTo attribute, so changing them changes the
    ''' saved format.
    ''' </summary>
    Public Enum IncludeToLine
        L1 = 1
        L3 = 3
        ''' <summary>
        ''' Line1 and Line3 are aliases with the same values as L1 and L3, so either name compares
        ''' equal and saves the same number.
        ''' </summary>
        Line1 = L1
        Line3 = L3
    End Enum
#Region "Current State"
    ''' <summary>
    ''' Starts at 1; the setter accepts any integer without a range check.
    ''' </summary>
    Private currentState_ As Integer = 1
    Public Property CurrentState() As Integer
        Get
            Return currentState_
        End Get
        Set(ByVal Value As Integer)
            ' The dirty mark and the refresh happen only when the value really changes.
            If currentState_ <> Value Then
                MarkDirty = True
                currentState_ = Value
                RaiseEvent UserNeedRefresh()
            End If
        End Set
    End Property
#End Region
#Region "Fixed Field Variables, 1202, 1204, 1205"
    ''' <summary>
    ''' Raw amounts for 1202, 1204 and 1205 are kept here rather than in the line objects.
    ''' CalculateLine1BorrowerAmt sums the 1202 fields and CalculateLine3BorrowerAmt sums the 1204
    ''' and 1205 fields.
    ''' </summary>
    Private D1202_ As Double = 0
    Private M1202_ As Double = 0
    Private R1202_ As Double = 0
    Private D1204_ As Double = 0
    Private M1204_ As Double = 0
    Private D1205_ As Double = 0
    Private M1205_ As Double = 0

    ''' <summary>
    ''' Both default to L1, so a new group adds the Line6 and Line7 borrower amounts into Line1.
    ''' </summary>
    Private L6IncludeTo_ As IncludeToLine = IncludeToLine.L1
    Private L7IncludeTo_ As IncludeToLine = IncludeToLine.L1
#End Region
#Region "L1202"
    Public Property Deed1202() As Double
        Get
            Return D1202_
        End Get
        Set(ByVal Value As Double)
            ' As in every setter here, a new value marks the manager dirty even during loading,
            ' but the recalculation runs only once loading is off.
            If D1202_ <> Value Then
                MarkDirty = True
                D1202_ = Value

                If Not (ParentBO_.Manager.LoadingData) Then
                    CalculateLine1BorrowerAmt()
                End If
            End If
        End Set
    End Property
    Public Property Mortgage1202() As Double
        Get
            Return M1202_
        End Get
        Set(ByVal Value As Double)
            If M1202_ <> Value Then
                MarkDirty = True
                M1202_ = Value

                ' The mortgage gets no seller copy; only Line1 is recalculated.
                If Not (ParentBO_.Manager.LoadingData) Then
                    CalculateLine1BorrowerAmt()
                End If
            End If
        End Set
    End Property
    Public Property Release1202() As Double
        Get
            Return R1202_
        End Get
        Set(ByVal Value As Double)
            If R1202_ <> Value Then
                MarkDirty = True
                R1202_ = Value

                ' On a refinance the release amount is copied to Line2's seller amount, which
                ' CalculateLine1BorrowerAmt then subtracts. With deed 100, mortgage 50 and release
                ' 30, and no Line6 or Line7 share, Line1 becomes 100 + 50 + 30 - 30 = 150 on a
                ' refinance. For any other file type Line2's seller amount is zeroed and Line1
                ' becomes 180.
                If Not (ParentBO_.Manager.LoadingData) Then
                    If ParentBO_.Manager.LoadedFileType = Constants.FileType.Refinance Then
                        Me.Line2.SellerAmt = Value
                    Else
                        'If refinance flag is reset(set to purchase, then this value will also be reset)
                        Me.Line2.SellerAmt = 0
                    End If
                    CalculateLine1BorrowerAmt()
                End If
            End If
        End Set
    End Property
#End Region
#Region "L1204"
    Public Property Deed1204() As Double
        Get
            Return D1204_
        End Get
        Set(ByVal Value As Double)
            If D1204_ <> Value Then
                MarkDirty = True
                D1204_ = Value

                ' Follows the Release1202 pattern, except that the deed goes to Line4's seller
                ' amount and Line3 is recalculated. Mortgage1204 makes no seller copy.
                If Not ParentBO_.Manager.LoadingData Then

                    If ParentBO_.Manager.LoadedFileType = Constants.FileType.Refinance Then
                        Me.Line4.SellerAmt = Value
                    Else
                        'If refinance flag is reset(set to purchase, then this value will also be reset)
                        Me.Line4.SellerAmt = 0
                    End If
                    CalculateLine3BorrowerAmt()
                End If
            End If
        End Set
    End Property
    Public Property Mortgage1204() As Double
        Get
            Return M1204_
        End Get
        Set(ByVal Value As Double)
            If M1204_ <> Value Then
                MarkDirty = True
                M1204_ = Value

                If Not (ParentBO_.Manager.LoadingData) Then
                    CalculateLine3BorrowerAmt()
                End If
            End If
        End Set
    End Property
#End Region
#Region "L1205"
    Public Property Deed1205() As Double
        Get
            Return D1205_
        End Get
        Set(ByVal Value As Double)
            If D1205_ <> Value Then
                MarkDirty = True
                D1205_ = Value

                ' On a refinance the 1205 deed becomes Line5's seller amount. If both deeds were
                ' set on a refinance, say 200 and 80 with zero mortgages, Line3 = 200 + 80 - (200
                ' + 80) = 0. For other file types it is 280.
                If Not ParentBO_.Manager.LoadingData Then
                    If ParentBO_.Manager.LoadedFileType = Constants.FileType.Refinance Then
                        Me.Line5.SellerAmt = Value
                    Else
                        'If refinance flag is reset(set to purchase, then this value will also be reset)
                        Me.Line5.SellerAmt = 0
                    End If
                    CalculateLine3BorrowerAmt()
                End If
            End If
        End Set
    End Property
    Public Property Mortgage1205() As Double
        Get
            Return M1205_
        End Get
        Set(ByVal Value As Double)
            If M1205_ <> Value Then
                MarkDirty = True
                M1205_ = Value

                If Not ParentBO_.Manager.LoadingData Then
                    CalculateLine3BorrowerAmt()
                End If
            End If
        End Set
    End Property
#End Region
#Region "L6, L7 Include"
    Public Property L6IncludeTo() As IncludeToLine
        Get
            Return L6IncludeTo_
        End Get
        Set(ByVal Value As IncludeToLine)
            ' Both lines are recalculated because the Line6 amount leaves one target and joins the
            ' other. With a Line6 borrower amount of 40, moving from L1 to L3 lowers Line1 by 40
            ' and raises Line3 by 40. A value that is neither L1 nor L3 is added to neither line.
            If L6IncludeTo_ <> Value Then
                MarkDirty = True
                L6IncludeTo_ = Value
                If Not ParentBO_.Manager.LoadingData Then
                    CalculateLine1BorrowerAmt()
                    CalculateLine3BorrowerAmt()
                End If
            End If
        End Set
    End Property
    Public Property L7IncludeTo() As IncludeToLine
        Get
            Return L7IncludeTo_
        End Get
        Set(ByVal Value As IncludeToLine)
            ' Same rule as L6IncludeTo, applied to Line7.
            If L7IncludeTo_ <> Value Then
                MarkDirty = True
                L7IncludeTo_ = Value
                If Not ParentBO_.Manager.LoadingData Then
                    CalculateLine1BorrowerAmt()
                    CalculateLine3BorrowerAmt()
                End If
            End If
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Declared WithEvents so the handlers below react to each line's borrower, seller and payor
    ''' events.
    ''' </summary>
    Private WithEvents Line1_ As DescPayorNetBorroSeller
    Private WithEvents Line2_ As DescPayorNetBorroSeller
    Private WithEvents Line3_ As DescPayorNetBorroSeller
    Private WithEvents Line4_ As DescPayorNetBorroSeller
    Private WithEvents Line5_ As DescPayorNetBorroSeller
    Private WithEvents Line6_ As DescPayorNetBorroSeller
    Private WithEvents Line7_ As DescPayorNetBorroSeller

    ''' <summary>
    ''' Only its UserNeedRefresh event is handled here. Its rows are read directly through its
    ''' DataTable for the netted and summary rows.
    ''' </summary>
    Private WithEvents grp1200More_ As grp1200More

    Public ReadOnly Property Line1() As DescPayorNetBorroSeller
        Get
            Return Me.Line1_
        End Get
    End Property
    Public ReadOnly Property Line2() As DescPayorNetBorroSeller
        Get
            Return Me.Line2_
        End Get
    End Property
    Public ReadOnly Property Line3() As DescPayorNetBorroSeller
        Get
            Return Me.Line3_
        End Get
    End Property
    Public ReadOnly Property Line4() As DescPayorNetBorroSeller
        Get
            Return Me.Line4_
        End Get
    End Property
    Public ReadOnly Property Line5() As DescPayorNetBorroSeller
        Get
            Return Me.Line5_
        End Get
    End Property
    Public ReadOnly Property Line6() As DescPayorNetBorroSeller
        Get
            Return Me.Line6_
        End Get
    End Property
    Public ReadOnly Property Line7() As DescPayorNetBorroSeller
        Get
            Return Me.Line7_
        End Get
    End Property
    ''' <summary>
    ''' Line7 is the last fixed line and L1207 its row tag, even though extra rows from grp1200More
    ''' follow it.
    ''' </summary>
    Friend ReadOnly Property LastLine() As DescPayorNetBorroSeller
        Get
            Return Me.Line7_
        End Get
    End Property
    Public ReadOnly Property LastRowTag() As grpGFE.FixedRowTag
        Get
            Return grpGFE.FixedRowTag.L1207
        End Get
    End Property
    Public ReadOnly Property More() As grp1200More
        Get
            Return grp1200More_
        End Get
    End Property
#End Region
#Region "Methods"
    ''' <summary>
    ''' Sum of borrower amounts over the lines whose Include flag is False.
    ''' </summary>
    Friend Function GetGroupBorrowerTotal() As Double
        Dim ldblTotal As Double = 0

        If Me.Line1.Include = False Then

            ldblTotal += Me.Line1.BorrowerAmt

        End If

        If Me.Line2.Include = False Then
            ldblTotal += Me.Line2.BorrowerAmt
        End If


        If Me.Line3.Include = False Then
            ldblTotal += Me.Line3.BorrowerAmt

        End If

        If Me.Line4.Include = False Then
            ldblTotal += Me.Line4.BorrowerAmt
        End If


        If Me.Line5.Include = False Then
            ldblTotal += Me.Line5.BorrowerAmt
        End If

        If Me.Line6.Include = False Then

            ldblTotal += Me.Line6.BorrowerAmt

        End If

        If Me.Line7.Include = False Then

            ldblTotal += Me.Line7.BorrowerAmt

        End If
        Return ldblTotal

    End Function

    ''' <summary>
    ''' Unlike the borrower total, every line's seller amount is added regardless of its Include
    ''' flag.
    ''' </summary>
    Friend Function GetGroupSellerTotal() As Double
        'callled by varification sheet
        'Cannot access from grp1200 BO
        Dim ldblTotal As Double = Me.Line1.SellerAmt + Me.Line2.SellerAmt _
        + Me.Line3.SellerAmt + Me.Line4.SellerAmt + Me.Line5.SellerAmt _
        + Me.Line6.SellerAmt + Me.Line7.SellerAmt

        Return ldblTotal
    End Function

    Private Sub Line1__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line1_.BorrowerAmountChanged
        ' Outside loading, a Line1 borrower change reaches listeners both as a group change and as
        ' a GFE row refresh.
        If Not ParentBO_.Manager.LoadingData Then

            RaiseEvent BorrowerAmountChanged()

            'Refresh 1201 if it is sleceted
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1201)

        End If
    End Sub

    Private Sub Line3__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line3_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then

            RaiseEvent BorrowerAmountChanged()

            'Refresh 1203 if it is sleceted
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1203)

        End If
    End Sub

    ''' <summary>
    ''' Line6 is listed both here and in Line6_BorrowerAmountChanged, so one Line6 change raises
    ''' BorrowerAmountChanged and also recalculates its target line. Line7 is not listed here.
    ''' </summary>
    Private Sub GrpLine_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line2_.BorrowerAmountChanged, Line4_.BorrowerAmountChanged, _
        Line5_.BorrowerAmountChanged, Line6_.BorrowerAmountChanged

        If Not ParentBO_.Manager.LoadingData Then

            RaiseEvent BorrowerAmountChanged()

        End If
    End Sub


    ''' <summary>
    ''' Any IncludeTo value other than L1 takes the Line3 branch here, while the Calculate methods
    ''' add the amount only on an exact match.
    ''' </summary>
    Private Sub Line6_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line6_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            If Me.L6IncludeTo = IncludeToLine.L1 Then
                CalculateLine1BorrowerAmt()
            Else
                CalculateLine3BorrowerAmt()
            End If
        End If
    End Sub

    Private Sub Line7_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line7_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            If Me.L7IncludeTo = IncludeToLine.L1 Then
                CalculateLine1BorrowerAmt()
            Else
                CalculateLine3BorrowerAmt()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only payor changes on Line1 and Line3 are handled; they trigger a refresh but no
    ''' recalculation.
    ''' </summary>
    Private Sub GrpLine_PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line1_.PayorChanged, _
        Line3_.PayorChanged


        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    ''' <summary>
    ''' The seller amounts of these four lines feed no borrower calculation, so the handler only
    ''' passes the change on.
    ''' </summary>
    Private Sub GrpLine_SellerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line1_.SellerAmountChanged, _
        Line3_.SellerAmountChanged, Line6_.SellerAmountChanged, Line7_.SellerAmountChanged

        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent SellerAmountChanged()
        End If
    End Sub
    ''' <summary>
    ''' Line2's seller amount is subtracted in Line1, so Line1 is recomputed before listeners hear
    ''' of the seller change.
    ''' </summary>
    Private Sub Line2__SellerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line2_.SellerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            CalculateLine1BorrowerAmt()

            RaiseEvent SellerAmountChanged()
        End If
    End Sub
    Private Sub Line4AndOr5__SellerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line4_.SellerAmountChanged, Line5_.SellerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            CalculateLine3BorrowerAmt()

            RaiseEvent SellerAmountChanged()
        End If
    End Sub

    ''' <summary>
    ''' Line1 borrower = 1202 deed + mortgage + release, plus the Line6 and Line7 borrower amounts
    ''' routed to L1, minus Line2's seller amount. For example, 100 + 50 + 30 + Line6 40 - 0 = 220.
    ''' UserNeedRefresh is raised even when the result is unchanged.
    ''' </summary>
    Private Sub CalculateLine1BorrowerAmt()
        ' Checked here as well as at the callers, so no path recomputes a borrower amount while
        ' data is loading.
        If Not ParentBO_.Manager.LoadingData Then
            Dim mdblAmount As Double

            mdblAmount = Me.Deed1202 + Mortgage1202 + Release1202

            If Me.L6IncludeTo = IncludeToLine.L1 Then
                mdblAmount += Me.Line6.BorrowerAmt
            End If

            If Me.L7IncludeTo = IncludeToLine.L1 Then
                mdblAmount += Me.Line7.BorrowerAmt
            End If

            mdblAmount -= Me.Line2.SellerAmt

            Me.Line1.BorrowerAmt = mdblAmount

            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Line3 borrower = the 1204 and 1205 deeds and mortgages, plus the Line6 and Line7 borrower
    ''' amounts routed to L3, minus the Line4 and Line5 seller amounts. For example, 200 + 10 + 80 +
    ''' 5 = 295 when both seller amounts are zero.
    ''' </summary>
    Private Sub CalculateLine3BorrowerAmt()
        If Not ParentBO_.Manager.LoadingData Then
            Dim mdblAmount As Double

            mdblAmount = Me.Deed1204 + Me.Mortgage1204 + Me.Deed1205 + Mortgage1205

            If Me.L6IncludeTo = IncludeToLine.L3 Then
                mdblAmount += Me.Line6.BorrowerAmt
            End If

            If Me.L7IncludeTo = IncludeToLine.L3 Then
                mdblAmount += Me.Line7.BorrowerAmt
            End If

            ' The compound assignment subtracts the sum: a - (b + c), so both seller amounts are
            ' removed.
            mdblAmount -= Me.Line4.SellerAmt + Me.Line5.SellerAmt

            Me.Line3.BorrowerAmt = mdblAmount

            RaiseEvent UserNeedRefresh()
        End If
    End Sub
    Private Sub grp1200More__UserNeedRefresh() Handles grp1200More_.UserNeedRefresh
        ' Forwarded only outside loading, like the line events.
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub
    ''' <summary>
    ''' Default property giving the display text of one field of a line. Amounts of zero come back
    ''' as an empty string. An unknown line or field leaves the value Nothing and raises an
    ''' exception.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            ' Starts as Nothing, so an unmatched LineName, or a line's own lookup returning
            ' Nothing, reaches the exception below.
            Dim strValue As String = Nothing
            Select Case LineName
                ' L1 and L3 have no fixed fields in this class, so every field name goes to the
                ' line's own default property.
                Case "L1" : strValue = Me.Line1(FieldName, LoadType)
                Case "L2"
                    If FieldName = "Deed" Then
                        strValue = ""
                        If Me.Deed1202 <> 0 Then
                            ' Amounts are shown with two decimals and group separators, so 1234.5
                            ' gives 1,234.50 under a culture that uses commas.
                            strValue = Format(Me.Deed1202, "#,##0.00")
                        End If
                    ElseIf FieldName = "Mort" Then
                        strValue = ""
                        If Me.Mortgage1202 <> 0 Then
                            strValue = Format(Me.Mortgage1202, "#,##0.00")
                        End If
                    ElseIf FieldName = "Release" Then
                        strValue = ""
                        If Me.Release1202 <> 0 Then
                            strValue = Format(Me.Release1202, "#,##0.00")
                        End If
                    Else
                        ' Field names other than Deed, Mort and Release go to Line2's own default
                        ' property.
                        strValue = Me.Line2(FieldName, LoadType)
                    End If
                Case "L3" : strValue = Me.Line3(FieldName, LoadType)
                Case "L4"
                    If FieldName = "Deed" Then
                        strValue = ""
                        ' For a Stream load the 1204 and 1205 deed and mortgage text is always
                        ' empty. The 1202 amounts have no such check.
                        If LoadType <> Constants.DataType.Stream Then
                            If Me.Deed1204 <> 0 Then
                                strValue = Format(Me.Deed1204, "#,##0.00")
                            End If
                        End If
                    ElseIf FieldName = "Mort" Then
                        strValue = ""
                        If LoadType <> Constants.DataType.Stream Then
                            If Me.Mortgage1204 <> 0 Then
                                strValue = Format(Me.Mortgage1204, "#,##0.00")
                            End If
                        End If
                    Else
                        strValue = Me.Line4(FieldName, LoadType)
                    End If
                Case "L5"
                    If FieldName = "Deed" Then
                        strValue = ""
                        If LoadType <> Constants.DataType.Stream Then
                            If Me.Deed1205 <> 0 Then
                                strValue = Format(Me.Deed1205, "#,##0.00")
                            End If
                        End If
                    ElseIf FieldName = "Mort" Then
                        strValue = ""
                        If LoadType <> Constants.DataType.Stream Then
                            If Me.Mortgage1205 <> 0 Then
                                strValue = Format(Me.Mortgage1205, "#,##0.00")
                            End If
                        End If
                    Else
                        strValue = Me.Line5(FieldName, LoadType)
                    End If
                ' For L6 and L7 the field "Amt" maps to the borrower amount field "BAmt". The next
                ' line runs whatever the field name is.
                Case "L6" : If FieldName = "Amt" Then FieldName = "BAmt"
                    strValue = Me.Line6(FieldName, LoadType)
                Case "L7" : If FieldName = "Amt" Then FieldName = "BAmt"
                    strValue = Me.Line7(FieldName, LoadType)
            End Select

            ' Also reached for a LineName that matches no case, such as "L8", since the Select has
            ' no Case Else.
            If strValue Is Nothing Then
                Throw New Exception(LineName + "." + FieldName + " Not an valid field tag.")
            End If
            Return strValue
        End Get
    End Property
    ''' <summary>
    ''' Adds one row per netted line to dt, which needs Description and colAmount columns. The extra
    ''' rows of grp1200More are appended last.
    ''' </summary>
    Public Sub AppendNettedLines(ByRef dt As DataTable)

        Dim dr As DataRow
        Dim dblAmount As Double = 0
        Dim strPayee As String = ""
        dblAmount = Me.Line1.BorrowerAmt + Me.Line1.SellerAmt
        ' A line is netted only when its Net flag is set and borrower plus seller is not zero. For
        ' example, 160 borrower + 25 seller gives one row of 185.
        If Line1.Net And dblAmount <> 0 Then
            dr = dt.NewRow
            dr("Description") = "Government recording charges " _
            + Common.GetCleanPayeeValue(Me.Line1.Payor)

            dr("colAmount") = dblAmount
            dt.Rows.Add(dr)
        End If

        dblAmount = Me.Line2.BorrowerAmt + Me.Line2.SellerAmt
        If Line2.Net And dblAmount <> 0 Then
            dr = dt.NewRow
            ' The description is built from the raw 1202 fields, so zero amounts still show, as in
            ' "Deed $ 100.00 Mortgage $ 0.00 Release $ 30.00".
            dr("Description") = "Deed $ " + Format(Me.D1202_, "#,##0.00") _
            + " Mortgage $ " + Format(Me.M1202_, "#,##0.00") _
            + " Release $ " + Format(Me.R1202_, "#,##0.00")

            dr("colAmount") = dblAmount
            dt.Rows.Add(dr)
        End If
        dblAmount = Me.Line3.BorrowerAmt + Me.Line3.SellerAmt
        If Line3.Net And dblAmount <> 0 Then
            dr = dt.NewRow
            dr("Description") = "Transfer taxes " + Common.GetCleanPayeeValue(Me.Line3.Payor)
            dr("colAmount") = dblAmount
            dt.Rows.Add(dr)
        End If

        dblAmount = Me.Line4.BorrowerAmt + Me.Line4.SellerAmt
        If Line4.Net And dblAmount <> 0 Then
            dr = dt.NewRow

            dr("Description") = "City/county tax/stamps Deed $ " + Format(Me.D1204_, "#,##0.00") _
            + " Mortgage $ " + Format(Me.M1204_, "#,##0.00")

            dr("colAmount") = dblAmount
            dt.Rows.Add(dr)
        End If

        dblAmount = Me.Line5.BorrowerAmt + Me.Line5.SellerAmt
        If Line5.Net And dblAmount <> 0 Then
            dr = dt.NewRow

            dr("Description") = "State tax/stamps Deed $ " + Format(Me.D1205_, "#,##0.00") _
             + " Mortgage $ " + Format(Me.M1205_, "#,##0.00")

            dr("colAmount") = dblAmount
            dt.Rows.Add(dr)
        End If


        If Line6.Net And Me.Line6.SellerAmt <> 0 Then
            dr = dt.NewRow
            dr("Description") = Line6.Description
            strPayee = Common.GetCleanPayeeValue(Me.Line6.Payor)
            ' The payee and its separating space are added only when the cleaned payee is not
            ' empty.
            If strPayee.Length > 0 Then
                dr("Description") = Line6.Description + " " + strPayee
            End If
            dr("colAmount") = Me.Line6.SellerAmt
            dt.Rows.Add(dr)
        End If

        If Line7.Net And Me.Line7.SellerAmt <> 0 Then
            dr = dt.NewRow
            dr("Description") = Line7.Description
            strPayee = Common.GetCleanPayeeValue(Me.Line7.Payor)
            If strPayee.Length > 0 Then
                dr("Description") = Line7.Description + " " + strPayee
            End If
            dr("colAmount") = Me.Line7.SellerAmt
            dt.Rows.Add(dr)
        End If

        Append1200MoreNettedLines(dt)

    End Sub
    ''' <summary>
    ''' Reads AmountB, AmountS, NetFlag and Description from each row by column name, so those
    ''' columns must exist in the grp1200More table.
    ''' </summary>
    Public Sub Append1200MoreNettedLines(ByRef dt As DataTable)

        Dim dblAmount As Double
        Dim dr1200More As DataRow
        Dim dr As DataRow
        ' Rows come from the grp1200More table; each adds at most one netted row.
        For Each dr1200More In Me.grp1200More_.DataTable.Rows
            ' Each extra row is netted on AmountB plus AmountS, and only when its NetFlag is set
            ' and the sum is not zero.
            dblAmount = dr1200More("AmountB") + dr1200More("AmountS")

            If dr1200More("NetFlag") And dblAmount <> 0 Then
                dr = dt.NewRow
                ' The extra row's description is copied as is, with no payee added.
                dr("Description") = dr1200More("Description")
                dr("colAmount") = dblAmount
                dt.Rows.Add(dr)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Values are written from the backing fields, not the properties, so saving triggers no
    ''' setter, recalculation or event.
    ''' </summary>
    Public Sub Save()

        ' Elements n1201 to n1207 are written in order, then the extra rows, all inside n1200. The
        ' last WriteEndElement closes n1200.
        ParentBO_.Manager.TextWriter.WriteStartElement("n1200")

        ParentBO_.Manager.TextWriter.WriteAttributeString("state", Me.CurrentState)

        Line1.SaveCompElement("n1201")

        With ParentBO_.Manager.TextWriter
            .WriteStartElement("n1202")
            .WriteAttributeString("deed", D1202_)
            .WriteAttributeString("mortgage", M1202_)
            .WriteAttributeString("release", R1202_)
            .WriteAttributeString("net", Line2.Net)
            .WriteAttributeString("borrowerFund", Line2.BorrowerAmt)
            .WriteAttributeString("sellerFund", Line2.SellerAmt)
            .WriteEndElement()

            Line3.SaveCompElement("n1203")

            .WriteStartElement("n1204")
            .WriteAttributeString("deed", D1204_)
            .WriteAttributeString("mortgage", M1204_)
            .WriteAttributeString("net", Line4.Net)
            .WriteAttributeString("borrowerFund", Line4.BorrowerAmt)
            .WriteAttributeString("sellerFund", Line4.SellerAmt)
            .WriteEndElement()

            .WriteStartElement("n1205")
            .WriteAttributeString("deed", D1205_)
            .WriteAttributeString("mortgage", M1205_)
            .WriteAttributeString("net", Line5.Net)
            .WriteAttributeString("borrowerFund", Line5.BorrowerAmt)
            .WriteAttributeString("sellerFund", Line5.SellerAmt)
            .WriteEndElement()

            .WriteStartElement("n1206")
            .WriteAttributeString("description", Line6.Description)
            .WriteAttributeString("net", Line6.Net)
            .WriteAttributeString("borrowerFund", Line6.BorrowerAmt)
            .WriteAttributeString("sellerFund", Line6.SellerAmt)
            ' The target line is stored by its number, 1 or 3.
            .WriteAttributeString("IncludeTo", CInt(L6IncludeTo_))
            .WriteEndElement()

            .WriteStartElement("n1207")
            .WriteAttributeString("description", Line7.Description)
            .WriteAttributeString("net", Line7.Net)
            .WriteAttributeString("borrowerFund", Line7.BorrowerAmt)
            .WriteAttributeString("sellerFund", Line7.SellerAmt)
            .WriteAttributeString("IncludeTo", CInt(L7IncludeTo_))
            .WriteEndElement()

            grp1200More_.Save()

            .WriteEndElement()
        End With

    End Sub
    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable)
        Dim dr As DataRow
        If Line1.BorrowerAmt <> 0 Then
            dr = dt.NewRow
            dr("description") = "Govt recording charges"
            dr("BuyerCharge") = Line1.BorrowerAmt
            dt.Rows.Add(dr)
        End If

        ' Line2 uses the same label as Line1 but on the seller side; on a refinance this is the
        ' release amount copied in by Release1202.
        If Line2.SellerAmt <> 0 Then
            dr = dt.NewRow
            dr("description") = "Govt recording charges"
            dr("SellerCharge") = Line2.SellerAmt
            dt.Rows.Add(dr)
        End If

        If Line3.BorrowerAmt <> 0 Then
            dr = dt.NewRow
            dr("description") = "Transfer Taxes"
            dr("BuyerCharge") = Line3.BorrowerAmt
            dt.Rows.Add(dr)
        End If


        If Line4.SellerAmt <> 0 Then
            dr = dt.NewRow
            dr("description") = "City/county tax/stamps"
            dr("SellerCharge") = Line4.SellerAmt
            dt.Rows.Add(dr)
        End If


        If Line5.SellerAmt <> 0 Then
            dr = dt.NewRow
            dr("description") = "State tax/stamps"
            dr("SellerCharge") = Line5.SellerAmt
            dt.Rows.Add(dr)
        End If

        ' Line6 always adds its own items. Line7 does so only when grp1200More has no rows;
        ' otherwise the seller amounts of the extra rows take its place.
        Line6.AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.Normal)

        If grp1200More_.DataTable.Rows.Count > 0 Then
            Append1200MoreSummaryItems(dt)
        Else
            Line7.AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.Normal)

        End If

    End Sub
    Public Sub Append1200MoreSummaryItems(ByRef dt As DataTable)
        Dim dblAmount As Double
        Dim dr1200More As DataRow
        Dim dr As DataRow
        For Each dr1200More In Me.grp1200More_.DataTable.Rows
            ' Only the seller amount of each extra row goes into the summary; zero rows are
            ' skipped.
            dblAmount = dr1200More("AmountS")
            If dblAmount <> 0 Then
                dr = dt.NewRow

                dr("description") = dr1200More("Description")
                dr("SellerCharge") = dblAmount
                dt.Rows.Add(dr)
            End If
        Next
    End Sub


#End Region

End Class
