Imports System.Xml

Public Class grp100

    Private ParentBO_ As Purchase

    Public Event UserNeedRefresh()
    Public Event ContractPriceChanged()
    ''' <summary>
    ''' Raised only from the Line1Amount setter, and it carries the new value.
    ''' </summary>
    Friend Event SalesPriceChanged(ByVal SalePrice As Double) 'Group600 Line1,Line7,Line15
    ''' <summary>
    ''' Raised with the current Line2Amount, and only while Line102To402 is True.
    ''' </summary>
    Friend Event PersonalPropertyAmtChanged(ByVal PropertyAmt As Double) '102,402 Line4


    'the price for real estate
    Private L1Amt_ As Double = 0

    'the price for Personal Property
    Private L2Amt_ As Double = 0

    'should Line 1.02 amount include on 402
    Private L102To402_ As Boolean = True

    'Line1.06,1.07,1.08 price for Real estate taxes for City/Town,County Taxes, Assessment Taxes
    'Line1.04, Line1.05 price for Prepaid items, Added (Association) assessments
    'Line 1.09,1.10,1.11,1.12 price for three other 
    'each line contain description and amount
    Private WithEvents Line4_ As DescAmt
    Private WithEvents Line5_ As DescAmt
    Private WithEvents Line9_ As DescAmt
    Private WithEvents Line10_ As DescAmt
    Private WithEvents Line11_ As DescAmt
    Private WithEvents Line12_ As DescAmt
    Private WithEvents Line6_ As DateRangeDescAmt
    Private WithEvents Line7_ As DateRangeDescAmt
    Private WithEvents Line8_ As DateRangeDescAmt

    ''' <summary>
    ''' Every line object gets the same parent, and all of them exist before any handler can run.
    ''' Because the fields are declared WithEvents, assigning them here also attaches the Handles
    ''' methods below.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        Line4_ = New DescAmt(ParentBO_)
        Line5_ = New DescAmt(ParentBO_)
        Line9_ = New DescAmt(ParentBO_)
        Line10_ = New DescAmt(ParentBO_)
        Line11_ = New DescAmt(ParentBO_)
        Line12_ = New DescAmt(ParentBO_)
        Line6_ = New DateRangeDescAmt(ParentBO_)
        Line7_ = New DateRangeDescAmt(ParentBO_)
        Line8_ = New DateRangeDescAmt(ParentBO_)

    End Sub

    ''' <summary>
    ''' Write-only pass-through, so every change in this section sets the dirty flag on the parent's
    ''' shared manager rather than keeping a flag of its own.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)

            ParentBO_.Manager.MarkDirty = Value

        End Set
    End Property

    ''' <summary>
    ''' Builds the prompt shown after a sales price change. The state index comes from Group1200 and
    ''' is mapped to a code through the parent's state cache. Only the six listed codes switch the
    ''' text to the transfer-fee notice; any other code keeps the default text.
    ''' </summary>
    Public ReadOnly Property GetMessage() As String

        Get
            Dim msg As String = "Sales price has changed." & vbCrLf + _
            "Please re-calculate govt recording and transfer charges (1201-1205)."
            Dim li_stateindex As Integer = ParentBO_.Group1200.CurrentState
            Dim StateCode As String = ParentBO_.StateChargesMainCache.GetStateCode(li_stateindex)
            If StateCode = "NJSR" Or StateCode = "NJSC" Or StateCode = "NJSCR" Or StateCode = "NJSCC" Or StateCode = "NJNCR" Or StateCode = "NJNCC" Then
                msg = "Transfer tax (Realty transfer fee) has been updated. Check line 1205."
            End If
            Return msg
        End Get
    End Property

    ''' <summary>
    ''' The equality check means that assigning the same value marks nothing dirty and raises no
    ''' events.
    ''' </summary>
    Public Property Line1Amount() As Double
        Get
            Return L1Amt_
        End Get
        Set(ByVal Value As Double)

            If L1Amt_ <> Value Then

                ' The value is marked dirty and stored even during a data load; only the events
                ' are held back, so loading a file does not cascade recalculations.
                MarkDirty = True
                L1Amt_ = Value

                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent UserNeedRefresh()
                    RaiseEvent SalesPriceChanged(Value)
                    ' The three events fire in this order, so UserNeedRefresh handlers run before
                    ' SalesPriceChanged listeners have updated other sections.
                    RaiseEvent ContractPriceChanged()
                End If

            End If

        End Set
    End Property

    Public Property Line2Amount() As Double
        Get
            Return L2Amt_
        End Get
        Set(ByVal Value As Double)

            If L2Amt_ <> Value Then

                MarkDirty = True
                L2Amt_ = Value

                If ParentBO_.Manager.LoadingData = False Then
                    RaiseEvent UserNeedRefresh()

                    If Line102To402 = True Then
                        RaiseEvent PersonalPropertyAmtChanged(Value)
                    End If
                End If

            End If

        End Set
    End Property

    ''' <summary>
    ''' Turning this flag on pushes the current Line2Amount out at once so listeners catch up.
    ''' Turning it off raises nothing, so any amount already passed on stays where it is.
    ''' </summary>
    Public Property Line102To402() As Boolean
        Get
            Return L102To402_
        End Get
        Set(ByVal Value As Boolean)

            If L102To402_ <> Value Then

                MarkDirty = True
                L102To402_ = Value

                If ParentBO_.Manager.LoadingData = False Then
                    If L102To402_ = True Then
                        RaiseEvent PersonalPropertyAmtChanged(Line2Amount)
                    End If
                End If

            End If

        End Set
    End Property

    Public ReadOnly Property Line20Amount() As Double
        Get
            Return L1Amt_ + L2Amt_ + Line4_.Amount + Line5_.Amount + _
                Line6_.Amount + Line7_.Amount + Line8_.Amount + _
                Line9_.Amount + Line10_.Amount + Line11_.Amount + _
                Line12_.Amount + ParentBO_.Group1400.BorrowerAmt
        End Get
    End Property

    ''' <summary>
    ''' Called from outside when the borrower amount changes, because Line20Amount depends on it but
    ''' this class has no event to watch it through.
    ''' </summary>
    Friend Sub OnBorrowerAmountChange()
        If ParentBO_.Manager.LoadingData = False Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Public ReadOnly Property Line4() As DescAmt
        Get
            Return Line4_
        End Get
    End Property

    Public ReadOnly Property Line5() As DescAmt
        Get
            Return Line5_
        End Get
    End Property

    Public ReadOnly Property Line9() As DescAmt
        Get
            Return Line9_
        End Get
    End Property

    Public ReadOnly Property Line10() As DescAmt
        Get
            Return Line10_
        End Get
    End Property

    Public ReadOnly Property Line11() As DescAmt
        Get
            Return Line11_
        End Get
    End Property

    Public ReadOnly Property Line12() As DescAmt
        Get
            Return Line12_
        End Get
    End Property

#Region "Date Range Descriptions"
    Public ReadOnly Property Line6() As DateRangeDescAmt
        Get
            Return Line6_
        End Get
    End Property

    Public ReadOnly Property Line7() As DateRangeDescAmt
        Get
            Return Line7_
        End Get
    End Property

    Public ReadOnly Property Line8() As DateRangeDescAmt
        Get
            Return Line8_
        End Get
    End Property
#End Region

    Private Sub GrpLine_AmountChange(ByVal sender As Object, ByVal e As EventArgs) Handles Line4_.AmountChanged, Line5_.AmountChanged, Line4_.DescriptionChanged, Line5_.DescriptionChanged

        If ParentBO_.Manager.LoadingData = False Then
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line6__AmountChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line6_.AmountChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line6.Amount = Line6.Amount

            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line6__DescriptionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line6_.DescriptionChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line6.Description = Line6.Description
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line6__FromDateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line6_.FromDateChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line6.FromDate = Line6.FromDate
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line6__ToDateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line6_.ToDateChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line6.ToDate = Line6.ToDate
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line7__AmountChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line7_.AmountChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line7.Amount = Line7.Amount
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line7__DescriptionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line7_.DescriptionChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line7.Description = Line7.Description
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line7__FromDateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line7_.FromDateChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line7.FromDate = Line7.FromDate
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line7__ToDateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line7_.ToDateChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line7.ToDate = Line7.ToDate
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line8__AmountChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line8_.AmountChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line8.Amount = Line8.Amount
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line8__DescriptionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line8_.DescriptionChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line8.Description = Line8.Description
        End If

    End Sub

    Private Sub Line8__FromDateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line8_.FromDateChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line8.FromDate = Line8.FromDate
        End If

    End Sub

    Private Sub Line8__ToDateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line8_.ToDateChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line8.ToDate = Line8.ToDate
        End If

    End Sub

    Private Sub Line9__AmountChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line9_.AmountChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line9.Amount = Line9.Amount
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line9__DescriptionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line9_.DescriptionChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line9.Description = Line9.Description
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line10__AmountChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line10_.AmountChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line10.Amount = Line10.Amount
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line10__DescriptionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line10_.DescriptionChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line10.Description = Line10.Description
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line11__AmountChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line11_.AmountChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line11.Amount = Line11.Amount
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line11__DescriptionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line11_.DescriptionChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line11.Description = Line11.Description
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line12__AmountChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line12_.AmountChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line12.Amount = Line12.Amount
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Private Sub Line12__DescriptionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Line12_.DescriptionChanged

        If ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Group400.Line12.Description = Line12.Description
        End If

    End Sub

    ''' <summary>
    ''' Default indexer that maps a line tag such as "L1" and a field tag such as "Amt" to a print
    ''' string. The result starts as Nothing so that any tag pair not handled below ends in the
    ''' exception at the end.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal LineName As String, _
        ByVal FieldName As String, ByVal LoadType As DataType) As String
        Get
            Dim ReturnValue As String = Nothing

            ' When the load type is Amt, an empty string is returned for every tag pair, so no tag
            ' is checked and nothing is thrown.
            If LoadType = DataType.Amt Then
                ReturnValue = ""
            Else

                Select Case LineName
                    Case "L1"
                        If FieldName = "Amt" Then
                            'the price for real estate
                            ReturnValue = ""
                            ' Zero prints as blank. Non-zero values are grouped with two decimals,
                            ' for example 1234.5 becomes "1,234.50".
                            If Line1Amount <> 0 Then ReturnValue = Format(Line1Amount, "#,##0.00")
                        End If
                    Case "L2"
                        ' A field other than "Amt" leaves the result as Nothing, so a tag such as
                        ' "L2.Desc" throws.
                        If FieldName = "Amt" Then
                            'the price for Personal Property
                            ReturnValue = ""
                            If Line2Amount <> 0 Then ReturnValue = Format(Line2Amount, "#,##0.00")
                        End If
                    Case "L3"
                        If FieldName = "Amt" Then
                            ReturnValue = ""
                            If ParentBO_.Group1400.BorrowerAmt <> 0 Then ReturnValue = Format(ParentBO_.Group1400.BorrowerAmt, "#,##0.00")
                            ' The borrower amount is formatted first, but a TextValue load then
                            ' blanks it again.
                            If LoadType = DataType.TextValue Then ReturnValue = ""
                        End If
                    Case "L4"
                        'Line1.04 price for Prepaid items,
                        ReturnValue = Line4(FieldName)
                    Case "L5"
                        'Line1.05, Price for Added (Association) assessments
                        ReturnValue = Line5(FieldName)
                    Case "L6"
                        'Line1.06,1.07,1.08 price for Real estate taxes for City/Town,County Taxes, Assessment Taxes
                        'each line contain description and amount
                        'get the dates range for these lines
                        With Line6
                            Select Case FieldName
                                Case "Desc"
                                    ' For the date-range lines, the printed description is built
                                    ' from the date range, not from the stored description text.
                                    ReturnValue = .GetDatesString
                                    'is from 1.06 to 1.08 doesn't have PayTo field, 
                                    'be putting the same value of the Desc into Payto 
                                    'when people print this field as a mapping to HUD-1A
                                Case "PayTo"
                                    ' "PayTo" returns the stored description, because these lines
                                    ' have no PayTo field of their own.
                                    ReturnValue = .GetFieldData("Desc")
                                Case Else
                                    ReturnValue = .GetFieldData(FieldName)
                            End Select
                        End With
                    Case "L7"
                        With Line7
                            Select Case FieldName
                                Case "Desc"
                                    ReturnValue = .GetDatesString
                                Case "PayTo"
                                    ReturnValue = .GetFieldData("Desc")
                                Case Else
                                    ReturnValue = .GetFieldData(FieldName)
                            End Select
                        End With

                    Case "L8"
                        With Line8
                            Select Case FieldName
                                Case "Desc"
                                    ReturnValue = .GetDatesString
                                Case "PayTo"
                                    ReturnValue = .GetFieldData("Desc")
                                Case Else
                                    ReturnValue = .GetFieldData(FieldName)
                            End Select
                        End With
                    Case "L9"
                        'Line 1.09, 1.10,1.11,1.12 price for three other 
                        'each line contain description and amount
                        ReturnValue = Line9(FieldName)
                    Case "L10"
                        ReturnValue = Line10(FieldName)
                    Case "L11"
                        ReturnValue = Line11(FieldName)
                    Case "L12"
                        ReturnValue = Line12(FieldName)
                    Case "L20"
                        If FieldName = "Amt" Then
                            ReturnValue = ""
                            If Line20Amount <> 0 Then ReturnValue = Format(Line20Amount, "#,##0.00")
                            ' As with L3, a TextValue load returns a blank string for the total.
                            If LoadType = DataType.TextValue Then ReturnValue = ""
                        End If
                    ' An unknown line tag falls through here, keeps Nothing, and is reported by
                    ' the exception below.
                    Case Else

                End Select

            End If


            If ReturnValue Is Nothing Then
                ' The message joins the two tags, for example "L1.Desc Not an valid field tag."
                Throw New Exception(LineName + "." + FieldName + " Not an valid field tag.")
            End If

            Return ReturnValue

        End Get

    End Property

    ''' <summary>
    ''' Writes this section as an n100 element on the manager's shared writer. The element is opened
    ''' here and closed by the last line of this method.
    ''' </summary>
    Friend Sub Save()

        Dim xmlwt As XmlTextWriter = ParentBO_.Manager.TextWriter

        xmlwt.WriteStartElement("n100")
        ' Attributes have to be written before any child content on an XmlTextWriter, so the three
        ' values go out first. CStr writes the flag as "True" or "False".
        xmlwt.WriteAttributeString("n101", CStr(L1Amt_))
        xmlwt.WriteAttributeString("n102", CStr(L2Amt_))
        xmlwt.WriteAttributeString("n102Option", CStr(L102To402_))
        ' Clearing the local variable only drops this reference; the manager's writer stays open
        ' for the calls that follow.
        xmlwt = Nothing

        ' The lines are saved in a fixed order under the tags n104 to n112.
        Line4_.SaveCompElement("n104")
        Line5_.SaveCompElement("n105")
        Line6_.SaveCompElement("n106")
        Line7_.SaveCompElement("n107")
        Line8_.SaveCompElement("n108")
        Line9_.SaveCompElement("n109")
        Line10_.SaveCompElement("n110")
        Line11_.SaveCompElement("n111")
        Line12_.SaveCompElement("n112")

        ' Ends the n100 element opened above, so each SaveCompElement call has to leave the writer
        ' at the same nesting depth it found.
        ParentBO_.Manager.TextWriter.WriteEndElement()
    End Sub
    ''' <summary>
    ''' Adds a "Purchase Price" row only when Line1Amount is non-zero. The table must already have
    ''' "description" and "BuyerCharge" columns.
    ''' </summary>
    Public Sub AppendSummaryHeaderItems(ByRef dt As DataTable)

        Dim dr As DataRow
        If Line1Amount <> 0 Then

            dr = dt.NewRow
            dr("description") = "Purchase Price"
            dr("BuyerCharge") = Line1Amount
            dt.Rows.Add(dr)

        End If


    End Sub

    ''' <summary>
    ''' Adds a "Personal Property" row when Line2Amount is non-zero, then lets each line add its own
    ''' rows as buyer charges in line order.
    ''' </summary>
    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable)
        Dim dr As DataRow
        If Line2Amount <> 0 Then

            dr = dt.NewRow
            dr("description") = "Personal Property"
            dr("BuyerCharge") = Line2Amount
            dt.Rows.Add(dr)

        End If

        Line4.AppendSummaryProrationItems(dt, Constants.SummaryItemType.BuyerCharge)
        Line5.AppendSummaryProrationItems(dt, Constants.SummaryItemType.BuyerCharge)
        Line6.AppendSummaryProrationItems(dt, "City/Town Taxes", Constants.SummaryItemType.BuyerCharge)
        Line7.AppendSummaryProrationItems(dt, "County Taxes", Constants.SummaryItemType.BuyerCharge)
        Line8.AppendSummaryProrationItems(dt, "Assessment Taxes", Constants.SummaryItemType.BuyerCharge)
        Line9.AppendSummaryProrationItems(dt, Constants.SummaryItemType.BuyerCharge)
        Line10.AppendSummaryProrationItems(dt, Constants.SummaryItemType.BuyerCharge)
        Line11.AppendSummaryProrationItems(dt, Constants.SummaryItemType.BuyerCharge)
        Line12.AppendSummaryProrationItems(dt, Constants.SummaryItemType.BuyerCharge)
    End Sub

End Class
