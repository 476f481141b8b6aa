Public Class grp400

    Private ParentBO_ As Purchase

    Public Delegate Sub UserNeedRefreshEventHandler()
    Public Event UserNeedRefresh As UserNeedRefreshEventHandler

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        ' All ten line objects must exist before use, because Line20Amount, GetFieldData, Save and
        ' the summaries dereference them without checks. Assigning them to WithEvents fields also
        ' connects the Handles clauses below.
        Line3_ = New DescAmt(ParentBO_)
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
    ''' Setting this flags the whole Purchase dirty through the shared manager, not just this group.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            ParentBO_.Manager.MarkDirty = value
        End Set
    End Property

#Region "Unkonw for now"

#Region "Line 1 Sales Price"
    Friend Sub OnSalesPriceChange(ByVal NewPrice As Double)
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub
#End Region

#Region "Line 2 Personal Property"
    Friend Sub OnPersonalPropertyAmtChange(ByVal PropertyAmt As Double)
        ' Goes through the property setter, so the dirty flag and refresh logic apply exactly as
        ' for a user edit.
        Me.Line2Amount = PropertyAmt
    End Sub
#End Region

#End Region

#Region "Line Data"

#Region "Line 2"
    ''' <summary>
    ''' Save writes this field directly, and Line20Amount reads it without going through the
    ''' property.
    ''' </summary>
    Dim L2Amt_ As Double = 0
    'Line 2 Amount property. When set to different value, flags the object dirty and raise refresh
    Public Property Line2Amount() As Double
        Get
            Return L2Amt_
        End Get
        Set(ByVal value As Double)
            ' Setting an equal value does nothing, so there is no dirty flag and no refresh. A
            ' changed value is always marked dirty, even while loading; only the event is
            ' suppressed then.
            If L2Amt_ <> value Then
                MarkDirty = True
                L2Amt_ = value
                If Not ParentBO_.Manager.LoadingData Then
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property
#End Region

#Region "LINE 20"
    'Line20Amount = line1Amt + line2Amt + line3toLine12Amt
    Public ReadOnly Property Line20Amount() As Double
        Get
            Return ParentBO_.Group100.Line1Amount + L2Amt_ + Line3_.Amount + Line4_.Amount + Line5_.Amount + _
                   Line6_.Amount + Line7_.Amount + Line8_.Amount + Line9_.Amount + Line10_.Amount + Line11_.Amount + Line12_.Amount
        End Get
    End Property
#End Region

#Region "Lines 3 through 5 and 9 through 12"

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses follow whichever object these fields hold;
    ''' putting a new object in a field moves the event wiring to it.
    ''' </summary>
    Private WithEvents Line3_ As DescAmt
    Private WithEvents Line4_ As DescAmt
    Private WithEvents Line5_ As DescAmt
    Private WithEvents Line9_ As DescAmt
    Private WithEvents Line10_ As DescAmt
    Private WithEvents Line11_ As DescAmt
    Private WithEvents Line12_ As DescAmt

    ''' <summary>
    ''' These accessors expose the line objects themselves; callers edit lines through them, and the
    ''' changes come back here as events.
    ''' </summary>
    Public ReadOnly Property Line3() As DescAmt
        Get
            Return Line3_
        End Get
    End Property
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

#End Region

#Region "Lines 6 - 8"
    Private WithEvents Line6_ As DateRangeDescAmt
    Private WithEvents Line7_ As DateRangeDescAmt
    Private WithEvents Line8_ As DateRangeDescAmt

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

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' A single handler serves AmountChanged for all ten lines; sender is ignored, so every line
    ''' change causes the same refresh.
    ''' </summary>
    Private Sub GrpLine_AmountChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line3_.AmountChanged, Line4_.AmountChanged, Line5_.AmountChanged, Line6_.AmountChanged, Line7_.AmountChanged, Line8_.AmountChanged, Line9_.AmountChanged, Line10_.AmountChanged, Line11_.AmountChanged, Line12_.AmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Private Sub Lines__FromDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line6_.FromDateChanged, Line7_.FromDateChanged, Line8_.FromDateChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Private Sub Lines__ToDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line6_.ToDateChanged, Line7_.ToDateChanged, Line8_.ToDateChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Private Sub Line__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line3_.DescriptionChanged, Line4_.DescriptionChanged, Line5_.DescriptionChanged, Line6_.DescriptionChanged, Line7_.DescriptionChanged, Line8_.DescriptionChanged, Line9_.DescriptionChanged, Line10_.DescriptionChanged, Line11_.DescriptionChanged, Line12_.DescriptionChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

#End Region

#Region "GetFieldData"
    Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim result As String = Nothing
            ' Only BitType returns early, and then every tag returns an empty string without
            ' validation; W2FixedWidth is handled for L20 below.
            If LoadType = Constants.DataType.BitType Then
                Return ""
            End If
            Select Case LineName
                Case "L1"
                    'Line1ClosingCost
                    If FieldName = "Amt" Then
                        result = ""
                        ' A zero amount gives an empty string; e.g. 1234.5 becomes "1,234.50".
                        If ParentBO_.Group100.Line1Amount <> 0 Then
                            result = Format(ParentBO_.Group100.Line1Amount, "#,##0.00")
                        End If
                    End If
                Case "L2"
                    'Line2ClosingCost
                    If FieldName = "Amt" Then
                        result = ""
                        If Me.Line2Amount <> 0 Then
                            result = Format(Me.Line2Amount, "#,##0.00")
                        End If
                    End If
                Case "L3"
                    ' Field names pass to the line object unchanged; if it returns Nothing, the
                    ' check at the end throws.
                    result = Line3.GetFieldData(FieldName)
                Case "L4"
                    'Line4ClosingCost
                    result = Line4.GetFieldData(FieldName)
                Case "L5"
                    'Line5ClosingCost
                    result = Line5.GetFieldData(FieldName)
                Case "L6"
                    'Line6ClosingCost
                    With Line6
                        Select Case FieldName
                            Case "Desc"
                                result = .GetDatesString
                            Case "PayTo"
                                result = .GetFieldData("Desc")
                            Case Else
                                result = .GetFieldData(FieldName)
                        End Select
                    End With
                Case "L7"
                    'Line7ClosingCost
                    With Line7
                        Select Case FieldName
                            Case "Desc"
                                result = .GetDatesString
                            Case "PayTo"
                                result = .GetFieldData("Desc")
                            Case Else
                                result = .GetFieldData(FieldName)
                        End Select
                    End With
                Case "L8"
                    'Line8ClosingCost
                    With Line8
                        Select Case FieldName
                            Case "Desc"
                                result = .GetDatesString
                            Case "PayTo"
                                result = .GetFieldData("Desc")
                            Case Else
                                result = .GetFieldData(FieldName)
                        End Select
                    End With
                Case "L9"
                    'Line9ClosingCost
                    result = Line9.GetFieldData(FieldName)
                Case "L10"
                    'Line10ClosingCost
                    result = Line10.GetFieldData(FieldName)
                Case "L11"
                    'Line11ClosingCost
                    result = Line11.GetFieldData(FieldName)
                Case "L12"
                    'Line12ClosingCost
                    result = Line12.GetFieldData(FieldName)
                Case "L20"
                    'line20
                    If FieldName = "Amt" Then
                        result = ""
                        If Line20Amount <> 0 Then
                            result = Format(Line20Amount, "#,##0.00")
                        End If
                        'As a work a round if the data type is WFW clean the Line20Amt
                        If LoadType = Constants.DataType.W2FixedWidth Then
                            result = ""
                        End If
                    End If
            End Select
            ' Unknown tags throw, e.g. "L13", "L1"/"Desc", or "L20" with any field other than
            ' "Amt".
            If result Is Nothing Then
                Throw New System.Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If
            Return result
        End Get
    End Property
#End Region

#Region "XML Methods"
    Public Sub Save()
        ' Produces an n400 element with attribute n402, then child elements n403–n412 in line
        ' order. The attribute has to be written before the SaveCompElement calls, because an XML
        ' writer cannot add attributes once child content has started.
        With ParentBO_.Manager.TextWriter
            .WriteStartElement("n400")
            ' CStr formats the Double using the current culture.
            .WriteAttributeString("n402", CStr(L2Amt_))
        End With

        Line3_.SaveCompElement("n403")
        Line4_.SaveCompElement("n404")
        Line5_.SaveCompElement("n405")
        Line6_.SaveCompElement("n406")
        Line7_.SaveCompElement("n407")
        Line8_.SaveCompElement("n408")
        Line9_.SaveCompElement("n409")
        Line10_.SaveCompElement("n410")
        Line11_.SaveCompElement("n411")
        Line12_.SaveCompElement("n412")

        ParentBO_.Manager.TextWriter.WriteEndElement()

    End Sub

#End Region

#Region "Summary Methods"
    ''' <summary>Add variables describing the Purchase's Group 400 Values to the current table object datatype DataTable.</summary>
    ''' <param name="dt">a system.data.datatable object. Caller must add a reference to system.data.</param>
    Public Sub AppendSummaryHeaderItems(ByRef dt As DataTable)

        ' The purchase price row is added only when it is nonzero. dt must already have
        ' "description" and "SellerCredit" columns, because DataRow throws when indexed by a
        ' missing column name.
        If ParentBO_.Group100.Line1Amount <> 0 Then
            Dim PPRow As DataRow = dt.NewRow()
            PPRow("description") = "Purchase Price"
            PPRow("SellerCredit") = ParentBO_.Group100.Line1Amount
            dt.Rows.Add(PPRow)
        End If


    End Sub
    ''' <summary>Add variables describing the Purchase's Group 400 Values to the current table object datatype DataTable.</summary>
    ''' <param name="dt">a system.data.datatable object. Caller must add a reference to system.data.</param>
    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable)
        'personal Property
        Dim row As DataRow
        Dim desc As String
        ' A zero personal-property amount adds no row.
        If Me.Line2Amount <> 0 Then
            row = dt.NewRow()
            row("description") = "Personal Property"
            row("SellerCredit") = Line2Amount
            dt.Rows.Add(row)
        End If


        Line3.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerPaidItem)
        Line4.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerPaidItem)
        Line5.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerPaidItem)
        Line9.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerPaidItem)
        'line6
        desc = "City/Town Taxes"
        Line6.AppendSummaryProrationItems(dt, desc, Constants.SummaryItemType.SellerPaidItem)

        'line7
        desc = "County Taxes"
        Line7.AppendSummaryProrationItems(dt, desc, Constants.SummaryItemType.SellerPaidItem)

        'line8
        desc = "Assessment Taxes"
        Line8.AppendSummaryProrationItems(dt, desc, Constants.SummaryItemType.SellerPaidItem)

        Line10.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerPaidItem)
        Line11.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerPaidItem)
        Line12.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerPaidItem)
    End Sub

#End Region


End Class
