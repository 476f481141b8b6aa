' Models an escrow-deposit section made of five MonthRateAmt sub-lines (Line2_ to Line6_), a Line7
' amount, a Line1 borrower/seller split and an extra grp1000More list. Whenever a sub-line amount,
' the seller amount or Line7 changes, the borrower amount is recomputed as their total minus the
' seller part, and change events go to the owner. All recalculation and events are skipped while
' the parent's Manager reports LoadingData. The section also serves string field values through a
' default property, writes itself to the Manager's shared XmlTextWriter, and appends rows to
' netting and summary DataTables.
Imports System.Data.SqlServerCe
Imports System.Xml

Public Class grp1000

#Region " Declarations "

    ''' <summary>
    ''' Owning Purchase: supplies the Manager (dirty flag, LoadingData, TextWriter), Group900 for
    ''' rate lookups and LoadedFileType for label wording.
    ''' </summary>
    Private ParentBO_ As Purchase

    ''' <summary>
    ''' Defaults to True, so AppendNettedLines emits the deposit row unless this is turned off.
    ''' </summary>
    Private L1Net_ As Boolean = True
    ''' <summary>
    ''' Derived value: CalculateLine1BorroAmount overwrites it whenever an input changes outside
    ''' loading.
    ''' </summary>
    Private L1BorroAmt_ As Double = 0
    Private L1SellerAmt_ As Double = 0
    Private L7Amt_ As Double = 0
    Private L5Desc_ As String = ""
    Private L6Desc_ As String = ""

    ''' <summary>
    ''' Declared WithEvents so GrpLine_AmountChanged can handle AmountChanged from Line2_ through
    ''' Line6_.
    ''' </summary>
    Private WithEvents Line2_ As MonthRateAmt
    Private WithEvents Line3_ As MonthRateAmt
    Private WithEvents Line4_ As MonthRateAmt
    Private WithEvents Line5_ As MonthRateAmt
    Private WithEvents Line6_ As MonthRateAmt
    ''' <summary>
    ''' When its DataTable has rows it takes Line6's place: Line6 month, rate and labels are blanked
    ''' and its summary items replace Line6's row.
    ''' </summary>
    Private WithEvents grp1000More_ As grp1000More

#End Region

#Region " Events "

    ''' <summary>
    ''' Notifies that the user interface needs a refresh.
    ''' </summary>
    Public Event UserNeedRefresh()

    ''' <summary>
    ''' Notifies that Borrower Amount was changed.
    ''' </summary>
    Friend Event BorrowerAmountChanged()

    ''' <summary>
    ''' Notifies that Seller Amount was changed.
    ''' </summary>
    Friend Event SellerAmountChanged()

    ''' <summary>
    ''' Notifies that a GFE row needs a refresh.
    ''' </summary>
    Friend Event GFENeedRefresh(ByVal RowTag As grpGFE.FixedRowTag)

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Every sub-line and the More list receive the same Purchase, so they share its Manager and
    ''' its loading state.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)

        ParentBO_ = Parent
        Line2_ = New MonthRateAmt(ParentBO_)
        Line3_ = New MonthRateAmt(ParentBO_)
        Line4_ = New MonthRateAmt(ParentBO_)
        Line5_ = New MonthRateAmt(ParentBO_)
        Line6_ = New MonthRateAmt(ParentBO_)
        grp1000More_ = New grp1000More(ParentBO_)

    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Write-through to the shared Manager flag; the setters below set it only when a value
    ''' actually changes.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            ParentBO_.Manager.MarkDirty = value
        End Set
    End Property

    Public Property Line1Net() As Boolean
        Get
            Return L1Net_
        End Get
        Set(ByVal value As Boolean)
            If L1Net_ <> value Then
                MarkDirty = True
                L1Net_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Does not recalculate anything itself; outside loading it notifies borrower listeners and
    ''' asks for the L1001 GFE row to be refreshed.
    ''' </summary>
    Public Property Line1BorrowerAmount() As Double
        Get
            Return L1BorroAmt_
        End Get
        Set(ByVal value As Double)
            If L1BorroAmt_ <> value Then
                MarkDirty = True
                L1BorroAmt_ = value

                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent BorrowerAmountChanged()
                    RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1001)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sums Line2_ to Line6_ amounts plus Line7Amount, minus the seller part. Example: 100 + 50 +
    ''' 200 + 0 + 0 + (-30) - 120 = 200. Assigning through Line1BorrowerAmount marks dirty and
    ''' raises events only if the total differs, but UserNeedRefresh is raised every time.
    ''' </summary>
    Private Sub CalculateLine1BorroAmount()

        If ParentBO_.Manager.LoadingData = False Then
            Dim BorroAmt As Double = Line2_.Amount + Line3_.Amount + Line4_.Amount + Line5_.Amount + Line6_.Amount + Line7Amount - Line1SellerAmount
            Line1BorrowerAmount = BorroAmt
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    ''' <summary>
    ''' Recalculates the borrower amount before raising SellerAmountChanged, so listeners already
    ''' see the updated borrower value.
    ''' </summary>
    Public Property Line1SellerAmount() As Double
        Get
            Return L1SellerAmt_
        End Get
        Set(ByVal value As Double)
            If L1SellerAmt_ <> value Then
                MarkDirty = True
                L1SellerAmt_ = value

                If ParentBO_.Manager.LoadingData = False Then
                    CalculateLine1BorroAmount()
                    RaiseEvent SellerAmountChanged()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Line7 is one of the summed inputs, so a change outside loading recomputes the borrower
    ''' amount.
    ''' </summary>
    Public Property Line7Amount() As Double
        Get
            Return L7Amt_
        End Get
        Set(ByVal value As Double)
            If L7Amt_ <> value Then
                MarkDirty = True
                L7Amt_ = value

                If ParentBO_.Manager.LoadingData = False Then
                    CalculateLine1BorroAmount()
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property Line2() As MonthRateAmt
        Get
            Return Line2_
        End Get
    End Property

    Public ReadOnly Property Line3() As MonthRateAmt
        Get
            Return Line3_
        End Get
    End Property

    Public ReadOnly Property Line4() As MonthRateAmt
        Get
            Return Line4_
        End Get
    End Property

    Public ReadOnly Property Line5() As MonthRateAmt
        Get
            Return Line5_
        End Get
    End Property

    Public ReadOnly Property Line6() As MonthRateAmt
        Get
            Return Line6_
        End Get
    End Property

    ''' <summary>
    ''' Returns the same object as Line6.
    ''' </summary>
    Friend ReadOnly Property LastLine() As MonthRateAmt
        Get
            Return Line6_
        End Get
    End Property

    Public ReadOnly Property More() As grp1000More
        Get
            Return grp1000More_
        End Get
    End Property

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' One handler for all five sub-lines; any amount change recomputes the borrower total.
    ''' </summary>
    Private Sub GrpLine_AmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line2_.AmountChanged, Line3_.AmountChanged, Line4_.AmountChanged, Line5_.AmountChanged, Line6_.AmountChanged
        CalculateLine1BorroAmount()
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Both 902 hooks recompute only Line3_'s rate, and they do nothing while data is loading.
    ''' </summary>
    Friend Sub On902BorrowerAmtChange()
        If ParentBO_.Manager.LoadingData = False Then
            SetL3Rate()
        End If
    End Sub

    Friend Sub On902MonthChange()
        If ParentBO_.Manager.LoadingData = False Then
            SetL3Rate()
        End If
    End Sub

    ''' <summary>
    ''' Both 903 hooks recompute only Line2_'s rate, and they do nothing while data is loading.
    ''' </summary>
    Friend Sub On903BorrowerAmtChange()
        If ParentBO_.Manager.LoadingData = False Then
            SetL2Rate()
        End If
    End Sub

    Friend Sub On903MonthChange()
        If ParentBO_.Manager.LoadingData = False Then
            SetL2Rate()
        End If
    End Sub

    ''' <summary>
    ''' Divides Group900 Line3 borrower amount by its months times 12, rounded to two decimals.
    ''' Example: 1200 / (1 * 12) gives "100.00". If either value is zero, the existing rate is kept
    ''' and no division happens.
    ''' </summary>
    Private Sub SetL2Rate()

        Dim gp900 As grp900 = ParentBO_.Group900

        If gp900.Line3.BorrowerAmt <> 0 And gp900.Line3Months <> 0 Then
            Line2_.Rate = Format(gp900.Line3.BorrowerAmt / (gp900.Line3Months * 12), "0.00")
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    ''' <summary>
    ''' Unlike SetL2Rate, the months value is not multiplied by 12. Example: 600 / 6 gives "100.00".
    ''' If either value is zero, the current rate is left as it is.
    ''' </summary>
    Private Sub SetL3Rate()

        Dim gp900 As grp900 = ParentBO_.Group900

        If gp900.Line2.BorrowerAmt <> 0 And gp900.Line2Months <> 0 Then
            Line3_.Rate = Format(gp900.Line2.BorrowerAmt / gp900.Line2Months, "0.00")
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    ''' <summary>
    ''' Default property, so callers can write obj("L2", "Amt", type). Each known line/field pair
    ''' sets RetVal (possibly ""). Any pair left as Nothing, such as an unknown line, L1 with a
    ''' field other than BAmt/SAmt, or L7 with a field other than Amt, throws.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim RetVal As String = Nothing

            Select Case LineName
                Case "L1"
                    ' BAmt stays blank for ToLeft loads and SAmt for ToRight loads. Zero amounts
                    ' also give "", and others are grouped, e.g. 1234.5 becomes "1,234.50".
                    If FieldName = "BAmt" Then
                        RetVal = ""
                        If LoadType <> Constants.DataType.ToLeft Then
                            'send only if there's a value
                            If Line1BorrowerAmount <> 0 Then RetVal = Format(Line1BorrowerAmount, "#,##0.00")
                        End If
                    End If
                    If FieldName = "SAmt" Then
                        RetVal = ""
                        If LoadType <> Constants.DataType.ToRight Then
                            'send only if there's a value 
                            If Line1SellerAmount <> 0 Then RetVal = Format(Line1SellerAmount, "#,##0.00")
                        End If
                    End If
                Case "L2"
                    RetVal = Line2(FieldName)

                Case "L3"
                    RetVal = Line3(FieldName)

                Case "L4"
                    RetVal = Line4(FieldName)

                Case "L5"
                    ' Only Desc is read here; every other L5 field is delegated to the
                    ' MonthRateAmt indexer.
                    If FieldName = "Desc" Then
                        RetVal = Line5.Description
                    Else
                        RetVal = Line5(FieldName)
                    End If
                Case "L6"
                    Select Case FieldName
                        ' Month, rate and both label fields are blanked when More has rows. Labels
                        ' use the spaced GFE wording only for GFE files. Amt and any other field
                        ' always come from Line6.
                        Case "Mo"
                            If More.DataTable.Rows.Count > 0 Then
                                RetVal = ""
                            Else
                                RetVal = Line6(FieldName)
                            End If
                        Case "Rate"
                            If More.DataTable.Rows.Count > 0 Then
                                RetVal = ""
                            Else
                                RetVal = Line6(FieldName)
                            End If
                        Case "MoLbl"
                            If More.DataTable.Rows.Count > 0 Then
                                RetVal = ""
                            Else
                                If ParentBO_.LoadedFileType = Constants.FileType.GFE Then
                                    RetVal = "months @"
                                Else
                                    RetVal = "months@"
                                End If
                            End If
                        Case "PerMoLbl"
                            If More.DataTable.Rows.Count > 0 Then
                                RetVal = ""
                            Else
                                If ParentBO_.LoadedFileType = Constants.FileType.GFE Then
                                    RetVal = "per mo"
                                Else
                                    RetVal = "/mo"
                                End If
                            End If
                        Case "Amt"
                            RetVal = Line6(FieldName)

                        Case Else
                            RetVal = Line6(FieldName)
                    End Select
                Case "L7"
                    If FieldName = "Amt" Then
                        RetVal = ""
                        ' Unlike L1, a zero amount is sent as "0.00" instead of blank.
                        RetVal = Format(Line7Amount, "#,##0.00")
                    End If
            End Select

            ' Reached for any line/field combination the Select above did not assign.
            If RetVal Is Nothing Then Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            Return RetVal

        End Get
    End Property

    ''' <summary>
    ''' Adds borrower and seller funds into one row. Example: 200 + 120 adds a 320 row. Nothing is
    ''' added when Line1Net is False or the sum is zero.
    ''' </summary>
    Public Sub AppendNettedLines(ByRef dt As DataTable)

        Dim dr As DataRow
        Dim Desc As String = ""
        Dim BorrowerSum As Double
        BorrowerSum = L1BorroAmt_ + L1SellerAmt_

        If L1Net_ And BorrowerSum <> 0 Then
            dr = dt.NewRow
            Desc = ""
            dr("Description") = "Initial deposit for your escrow account"
            dr("colAmount") = BorrowerSum
            dt.Rows.Add(dr)
        End If

    End Sub

    ''' <summary>
    ''' Writes an n1000 element with children n1001 to n1007 in fixed order, then the More content.
    ''' Boolean and Double attributes are converted to strings implicitly.
    ''' </summary>
    Public Sub Save()

        Dim TW As XmlTextWriter = ParentBO_.Manager.TextWriter

        TW.WriteStartElement("n1000")

        '1001
        TW.WriteStartElement("n1001")
        TW.WriteAttributeString("net", L1Net_)
        TW.WriteAttributeString("borrowerFund", L1BorroAmt_)
        TW.WriteAttributeString("sellerFund", L1SellerAmt_)
        TW.WriteEndElement()

        '1002
        Line2_.SaveCompElement("n1002")

        '1003
        Line3_.SaveCompElement("n1003")

        '1004
        Line4_.SaveCompElement("n1004")

        '1005
        TW.WriteStartElement("n1005")
        TW.WriteAttributeString("months", Line5.Months)
        TW.WriteAttributeString("at", Line5.Rate)
        TW.WriteAttributeString("amount", Line5.Amount)
        TW.WriteAttributeString("description", Line5.Description)
        TW.WriteEndElement()

        '1006
        TW.WriteStartElement("n1006")
        TW.WriteAttributeString("months", Line6.Months)
        TW.WriteAttributeString("at", Line6.Rate)
        TW.WriteAttributeString("amount", Line6.Amount)
        TW.WriteAttributeString("description", Line6.Description)
        TW.WriteEndElement()

        '1007
        TW.WriteStartElement("n1007")
        TW.WriteAttributeString("amount", L7Amt_)
        TW.WriteEndElement()

        'more
        More.Save()

        ' Closes n1000 after More.Save, so More's output is nested inside this section's element.
        TW.WriteEndElement()

    End Sub

    ''' <summary>
    ''' Adds one row per nonzero component. The seller deposit goes in SellerCharge and the rest in
    ''' BuyerCharge. Line1's borrower total is not added itself, since its components already are.
    ''' </summary>
    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable)

        Dim dr As DataRow

        'seller amount
        If L1SellerAmt_ <> 0 Then
            dr = dt.NewRow
            dr("description") = "Escrow Deposit"
            dr("SellerCharge") = L1SellerAmt_
            dt.Rows.Add(dr)
        End If

        'line2
        If Line2.Amount <> 0 Then
            dr = dt.NewRow
            dr("description") = "Escrow: Homeowner’s insurance"
            dr("BuyerCharge") = Line2.Amount
            dt.Rows.Add(dr)
        End If

        'line3
        If Line3.Amount <> 0 Then
            dr = dt.NewRow
            dr("description") = "Escrow: Mortgage insurance"
            dr("BuyerCharge") = Line3.Amount
            dt.Rows.Add(dr)
        End If

        'line4
        If Line4.Amount <> 0 Then
            dr = dt.NewRow
            dr("description") = "Escrow: Property taxes"
            dr("BuyerCharge") = Line4.Amount
            dt.Rows.Add(dr)
        End If

        'line5
        If Line5.Amount <> 0 Then
            dr = dt.NewRow
            dr("description") = "Escrow: " & Line5.Description
            dr("BuyerCharge") = Line5.Amount
            dt.Rows.Add(dr)
        End If

        'append more items
        If grp1000More_.DataTable.Rows.Count > 0 Then
            grp1000More_.AppendMoreSummaryItems(dt, Constants.SummaryItemType.Escrow)
        Else

            'line6
            If Line6.Amount <> 0 Then
                dr = dt.NewRow
                dr("description") = "Escrow: " & Line6.Description
                dr("BuyerCharge") = Line6.Amount
                dt.Rows.Add(dr)
            End If
        End If

        'line7
        If Line7Amount <> 0 Then
            dr = dt.NewRow
            dr("description") = "Escrow: Aggregate Accounting Adjustment"
            dr("BuyerCharge") = Line7Amount
            dt.Rows.Add(dr)
        End If

    End Sub

    ''' <summary>
    ''' Forwards More's refresh request unless data is loading.
    ''' </summary>
    Private Sub grp1000More__UserNeedRefresh() Handles grp1000More_.UserNeedRefresh
        If ParentBO_.Manager.LoadingData = False Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

#End Region

End Class
