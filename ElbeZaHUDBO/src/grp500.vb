Imports System.Xml

Public Class grp500

#Region " Module Level Definitions "

    Private ParentBO_ As Purchase

#End Region

#Region " Constructor "

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        Line4_ = New DescAmt(ParentBO_)
        Line5_ = New DescAmt(ParentBO_)
        Line6_ = New DescAmt(ParentBO_)
        Line7_ = New DescAmt(ParentBO_)
        Line8_ = New DescAmt(ParentBO_)
        Line9_ = New DescAmt(ParentBO_)
        grp500More_ = New grp500More(ParentBO_)
        Line10_ = New DateRangeDescAmt(ParentBO_)
        Line11_ = New DateRangeDescAmt(ParentBO_)
        Line12_ = New DateRangeDescAmt(ParentBO_)
        Line13_ = New DescAmt(ParentBO_)
        Line14_ = New DescAmt(ParentBO_)
        Line15_ = New DescAmt(ParentBO_)
        Line16_ = New DescAmt(ParentBO_)
        Line17_ = New DescAmt(ParentBO_)
        Line18_ = New DescAmt(ParentBO_)
        Line19_ = New DescAmt(ParentBO_)
    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' The event carries no arguments, so listeners must re-read whatever values they show.
    ''' </summary>
    Public Event UserNeedRefresh()
    ''' <summary>
    ''' A single handler covers every line from 4 to 19. The LoadingData check keeps a bulk load
    ''' from firing one refresh per field as values are filled in.
    ''' </summary>
    Private Sub GrpLine_AmountChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line4_.AmountChanged, Line5_.AmountChanged, Line6_.AmountChanged, Line7_.AmountChanged, Line8_.AmountChanged, Line9_.AmountChanged, Line10_.AmountChanged, Line11_.AmountChanged, Line12_.AmountChanged, Line13_.AmountChanged, Line14_.AmountChanged, Line15_.AmountChanged, Line16_.AmountChanged, Line17_.AmountChanged, Line18_.AmountChanged, Line19_.AmountChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Lines__FromDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line10_.FromDateChanged, Line11_.FromDateChanged, Line12_.FromDateChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Lines__ToDateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line10_.ToDateChanged, Line11_.ToDateChanged, Line12_.ToDateChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub
        RaiseEvent UserNeedRefresh()
    End Sub
    Private Sub Line__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line6_.DescriptionChanged, Line7_.DescriptionChanged, Line8_.DescriptionChanged, Line9_.DescriptionChanged, Line10_.DescriptionChanged, Line11_.DescriptionChanged, Line12_.DescriptionChanged, Line13_.DescriptionChanged, Line14_.DescriptionChanged, Line15_.DescriptionChanged, Line16_.DescriptionChanged, Line17_.DescriptionChanged, Line18_.DescriptionChanged, Line19_.DescriptionChanged
        If ParentBO_.Manager.LoadingData Then Exit Sub
        RaiseEvent UserNeedRefresh()
    End Sub

#End Region

#Region " Delegates "
#End Region

#Region " Properties "

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new object to one moves the event handlers
    ''' to that new object automatically.
    ''' </summary>
    Private WithEvents Line4_ As DescAmt
    Private WithEvents Line5_ As DescAmt
    Private WithEvents Line6_ As DescAmt
    Private WithEvents Line7_ As DescAmt
    Private WithEvents Line8_ As DescAmt
    Private WithEvents Line9_ As DescAmt
    Private WithEvents Line10_ As DateRangeDescAmt
    Private WithEvents Line11_ As DateRangeDescAmt
    Private WithEvents Line12_ As DateRangeDescAmt
    Private WithEvents Line13_ As DescAmt
    Private WithEvents Line14_ As DescAmt
    Private WithEvents Line15_ As DescAmt
    Private WithEvents Line16_ As DescAmt
    Private WithEvents Line17_ As DescAmt
    Private WithEvents Line18_ As DescAmt
    Private WithEvents Line19_ As DescAmt
    Private WithEvents grp500More_ As grp500More


    Public ReadOnly Property More() As grp500More
        Get
            Return grp500More_
        End Get
    End Property


    ''' <summary>
    ''' Setting the same value returns early, with no dirty mark and no refresh. Otherwise the
    ''' manager is marked dirty even while loading, and only the refresh is skipped during a load.
    ''' </summary>
    Public Property Line1Amount() As Double
        Get
            Return L1Amt_
        End Get
        Set(ByVal Value As Double)
            If L1Amt_ = Value Then Exit Property
            MarkDirty = True
            L1Amt_ = Value
            If ParentBO_.Manager.LoadingData Then Exit Property
            RaiseEvent UserNeedRefresh()
        End Set
    End Property
    Private L1Amt_ As Double = 0
    Public Property Line3Amount() As Double
        Get
            Return L3Amt_
        End Get
        Set(ByVal Value As Double)
            If L3Amt_ = Value Then Exit Property
            MarkDirty = True
            L3Amt_ = Value
            If ParentBO_.Manager.LoadingData Then Exit Property
            RaiseEvent UserNeedRefresh()
        End Set
    End Property
    Private L3Amt_ As Double = 0
    ''' <summary>
    ''' Write-only pass-through, so dirty state lives only on the parent's manager and this group
    ''' keeps no flag of its own.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property
    Public ReadOnly Property Line20Amount() As Double
        Get
            Return L1Amt_ + L3Amt_ + Line4_.Amount + Line5_.Amount + Line6_.Amount + _
            Line7_.Amount + Line8_.Amount + Line9_.Amount + Line10_.Amount + _
            Line11_.Amount + Line12_.Amount + _
            Line13_.Amount + Line14_.Amount + Line15_.Amount + Line16_.Amount + _
            Line17_.Amount + Line18_.Amount + Line19_.Amount + ParentBO_.Group1400.SellerAmt
        End Get
    End Property

    Public ReadOnly Property Line4() As DescAmt
        Get
            Return Line4_
        End Get
    End Property

    ''' <summary>
    ''' Changing the payee marks the group dirty but raises no refresh. The "to " default keeps its
    ''' trailing space, so with the default payee the summary text becomes "First mortgage payoff to
    ''' ".
    ''' </summary>
    Public Property Line4Payee() As String
        Get
            Return L4Payee_
        End Get
        Set(ByVal Value As String)
            If L4Payee_ = Value Then Exit Property
            MarkDirty = True
            L4Payee_ = Value
        End Set
    End Property
    Private L4Payee_ As String = "to "
    Public ReadOnly Property Line5() As DescAmt
        Get
            Return Line5_
        End Get
    End Property

    Public Property Line5Payee() As String
        Get
            Return L5Payee_
        End Get
        Set(ByVal Value As String)
            If L5Payee_ = Value Then Exit Property
            MarkDirty = True
            L5Payee_ = Value
        End Set
    End Property
    Private L5Payee_ As String = "to "
    Public ReadOnly Property Line6() As DescAmt
        Get
            Return Line6_
        End Get
    End Property
    Public ReadOnly Property Line7() As DescAmt
        Get
            Return Line7_
        End Get
    End Property
    Public ReadOnly Property Line8() As DescAmt
        Get
            Return Line8_
        End Get
    End Property
    Public ReadOnly Property Line9() As DescAmt
        Get
            Return Line9_
        End Get
    End Property
    Public ReadOnly Property Line10() As DateRangeDescAmt
        Get
            Return Line10_
        End Get
    End Property
    Public ReadOnly Property Line11() As DateRangeDescAmt
        Get
            Return Line11_
        End Get
    End Property
    Public ReadOnly Property Line12() As DateRangeDescAmt
        Get
            Return Line12_
        End Get
    End Property
    Public ReadOnly Property Line13() As DescAmt
        Get
            Return Line13_
        End Get
    End Property
    Public ReadOnly Property Line14() As DescAmt
        Get
            Return Line14_
        End Get
    End Property
    Public ReadOnly Property Line15() As DescAmt
        Get
            Return Line15_
        End Get
    End Property
    Public ReadOnly Property Line16() As DescAmt
        Get
            Return Line16_
        End Get
    End Property
    Public ReadOnly Property Line17() As DescAmt
        Get
            Return Line17_
        End Get
    End Property
    Public ReadOnly Property Line18() As DescAmt
        Get
            Return Line18_
        End Get
    End Property
    Public ReadOnly Property Line19() As DescAmt
        Get
            Return Line19_
        End Get
    End Property
    Friend ReadOnly Property LastLine() As BO.DescAmt
        Get
            Return Line9_
        End Get
    End Property
    Public ReadOnly Property LastRowTag() As grpGFE.FixedRowTag
        Get
            Return grpGFE.FixedRowTag.L521
        End Get
    End Property
    ''' <summary>
    ''' The getter always returns False, and the setter discards whatever value it is given.
    ''' </summary>
    Friend Property LastLineNetValue() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim result As String = Nothing
            If LoadType <> Constants.DataType.BlankForm Then
                Select Case LineName
                    Case "L1"
                        If FieldName = "Amt" Then
                            result = ""
                            ' A zero amount prints as blank, and other amounts use "#,##0.00" with
                            ' the current culture's separators. For example, 1234.5 becomes
                            ' "1,234.50".
                            If Line1Amount <> 0 Then result = Format(Line1Amount, "#,##0.00")
                        End If
                    Case "L2"
                        If FieldName = "Amt" Then
                            result = ""
                            If ParentBO_.Group1400.SellerAmt <> 0 Then result = Format(ParentBO_.Group1400.SellerAmt, "#,##0.00")
                        End If
                    Case "L3"
                        If FieldName = "Amt" Then
                            result = ""
                            If Line3Amount <> 0 Then result = Format(Line3Amount, "#,##0.00")
                        End If
                    Case "L4"
                        If FieldName = "PayTo" Then
                            result = L4Payee_
                        Else
                            result = Line4(FieldName)
                        End If
                    Case "L5"
                        If FieldName = "PayTo" Then
                            result = L5Payee_
                        Else
                            result = Line5(FieldName)
                        End If
                    Case "L6"
                        result = Line6(FieldName)
                    Case "L7"
                        result = Line7(FieldName)
                    Case "L8"
                        result = Line8(FieldName)
                    Case "L9"
                        result = Line9(FieldName)
                    ' On the date-range lines the Desc column shows the dates, and PayTo shows the
                    ' line's own description text.
                    Case "L10"
                        Select Case FieldName
                            Case "Desc"
                                result = Line10.GetDatesString
                            Case "PayTo"
                                result = Line10("Desc")
                            Case Else
                                result = Line10(FieldName)
                        End Select
                    Case "L11"
                        Select Case FieldName
                            Case "Desc"
                                result = Line11.GetDatesString
                            Case "PayTo"
                                result = Line11("Desc")
                            Case Else
                                result = Line11(FieldName)
                        End Select
                    Case "L12"
                        Select Case FieldName
                            Case "Desc"
                                result = Line12.GetDatesString
                            Case "PayTo"
                                result = Line12("Desc")
                            Case Else
                                result = Line12(FieldName)
                        End Select
                    Case "L13"
                        result = Line13(FieldName)
                    Case "L14"
                        result = Line14(FieldName)
                    Case "L15"
                        result = Line15(FieldName)
                    Case "L16"
                        result = Line16(FieldName)
                    Case "L17"
                        result = Line17(FieldName)
                    Case "L18"
                        result = Line18(FieldName)
                    Case "L19"
                        result = Line19(FieldName)
                    Case "L20"
                        If FieldName = "Amt" Then
                            result = ""
                            If Line20Amount <> 0 Then result = Format(Line20Amount, "#,##0.00")
                            If LoadType = Constants.DataType.NoTotals Then result = ""
                        End If
                End Select
            Else
                result = ""
            End If
            ' Nothing means the tag matched no case, such as an unknown line or a non-Amt field on
            ' L1, L2, L3 or L20. An empty string is a valid answer and does not throw.
            If result Is Nothing Then Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            Return result
        End Get
    End Property

#End Region

#Region " Methods "


    Friend Sub OnSellerAmountChange()
        If ParentBO_.Manager.LoadingData Then Exit Sub
        RaiseEvent UserNeedRefresh()
    End Sub
    ''' <summary>
    ''' Goes through the Line3Amount setter, so the same-value check, the dirty marking and the
    ''' refresh all still apply.
    ''' </summary>
    Friend Sub OnExistingLoanAmtChange(ByVal LoanAmt As Double)
        Line3Amount = LoanAmt
    End Sub

    Private Sub grp500More__UserNeedRefresh() Handles grp500More_.UserNeedRefresh
        If ParentBO_.Manager.LoadingData Then Exit Sub
        RaiseEvent UserNeedRefresh()
    End Sub
    Friend Sub CopyCityDescription(ByVal SourceSewer As TaxProGrp)
        Try
            Line16.Description = "Sewer Current Year $" & SourceSewer.DueTaxAmount
            Line17.Description = "Per Diem $" & SourceSewer.PerDiemAmount
            Line18.Description = "Seller Paid $" & SourceSewer.SellerAmt
            Line19.Description = "Seller Owes " & SourceSewer.SellerResponsibleDays & " days"
        Catch ex As Exception
            Throw
        Finally
            If Not ParentBO_.Manager.LoadingData Then RaiseEvent UserNeedRefresh()
        End Try
    End Sub


#Region " IGenericBO Interface "

    ''' <summary>
    ''' Writes one "n500" element through the manager's shared writer. The n501 and n503 attributes
    ''' must be written before any child element is started, because XmlTextWriter cannot add
    ''' attributes to an element once child content has begun. The Double values are converted with
    ''' CStr, which follows the current culture.
    ''' </summary>
    Public Sub Save()
        Dim XMLTW As XmlTextWriter = ParentBO_.Manager.TextWriter
        XMLTW.WriteStartElement("n500")
        XMLTW.WriteAttributeString("n501", CStr(L1Amt_))
        XMLTW.WriteAttributeString("n503", CStr(L3Amt_))
        XMLTW.WriteStartElement("n504")
        XMLTW.WriteAttributeString("amount", CStr(Line4_.Amount))
        XMLTW.WriteAttributeString("description", Line4_.Description)
        XMLTW.WriteAttributeString("payor", L4Payee_)
        XMLTW.WriteEndElement()
        XMLTW.WriteStartElement("n505")
        XMLTW.WriteAttributeString("amount", CStr(Line5_.Amount))
        XMLTW.WriteAttributeString("description", Line5_.Description)
        XMLTW.WriteAttributeString("payor", L5Payee_)
        XMLTW.WriteEndElement()
        ' This only clears the local reference. The shared writer stays open for the children, and
        ' the final line closes n500 on it directly.
        XMLTW = Nothing
        Line6_.SaveCompElement("n506")
        Line7_.SaveCompElement("n507")
        Line8_.SaveCompElement("n508")
        Line9_.SaveCompElement("n509")
        Line10_.SaveCompElement("n510")
        Line11_.SaveCompElement("n511")
        Line12_.SaveCompElement("n512")
        Line13_.SaveCompElement("n513")
        Line14_.SaveCompElement("n514")
        Line15_.SaveCompElement("n515")
        Line16_.SaveCompElement("n516")
        Line17_.SaveCompElement("n517")
        Line18_.SaveCompElement("n518")
        Line19_.SaveCompElement("n519")
        grp500More_.Save()
        ParentBO_.Manager.TextWriter.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Appends seller-charge rows in line order, and only for nonzero amounts. dt must already have
    ''' "description" and "SellerCharge" columns. A payee that is blank after trimming is left off
    ''' the text.
    ''' </summary>
    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable)
        Dim desc As String
        Dim dr As DataRow
        If Line1Amount <> 0 Then
            dr = dt.NewRow
            dr("description") = "Excess Amount"
            dr("SellerCharge") = Line1Amount
            dt.Rows.Add(dr)
        End If
        If Line3Amount <> 0 Then
            dr = dt.NewRow
            dr("description") = "Existing Loan(s)"
            dr("SellerCharge") = Line3Amount
            dt.Rows.Add(dr)
        End If
        desc = "First mortgage payoff"
        If L4Payee_.Trim.Length > 0 Then desc &= " " & L4Payee_
        If Line4.Amount <> 0 Then
            dr = dt.NewRow
            dr("description") = desc
            dr("SellerCharge") = Line4.Amount
            dt.Rows.Add(dr)
        End If
        desc = "Second mortgage payoff"
        If L5Payee_.Trim.Length > 0 Then desc &= " " & L5Payee_
        If Line5.Amount <> 0 Then
            dr = dt.NewRow
            dr("description") = desc
            dr("SellerCharge") = Line5.Amount
            dt.Rows.Add(dr)
        End If
        Line6.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerCharge)
        Line7.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerCharge)
        Line8.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerCharge)
        If grp500More_.DataTable.Rows.Count > 0 Then
            Append500MoreSummaryItems(dt)
        Else
            Line9.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerCharge)
        End If
        ' The date-range lines are given fixed captions for their summary rows.
        Line10.AppendSummaryProrationItems(dt, "City/Town Taxes", Constants.SummaryItemType.SellerCharge)
        Line11.AppendSummaryProrationItems(dt, "County Taxes", Constants.SummaryItemType.SellerCharge)
        Line12.AppendSummaryProrationItems(dt, "Assessment Taxes", Constants.SummaryItemType.SellerCharge)
        Line13.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerCharge)
        Line14.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerCharge)
        Line15.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerCharge)
        Line16.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerCharge)
        Line17.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerCharge)
        Line18.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerCharge)
        Line19.AppendSummaryProrationItems(dt, Constants.SummaryItemType.SellerCharge)
    End Sub

#End Region


    ''' <summary>
    ''' Copies each More row whose amount is nonzero. CDbl throws if an "amount" cell holds DBNull
    ''' or text that is not a number.
    ''' </summary>
    Public Sub Append500MoreSummaryItems(ByRef dt As DataTable)
        Dim amt As Double
        Dim dr, row As DataRow
        For Each row In grp500More_.DataTable.Rows
            amt = CDbl(row("amount"))
            If amt = 0 Then Continue For
            dr = dt.NewRow
            dr("description") = row("Description")
            dr("SellerCharge") = amt
            dt.Rows.Add(dr)
        Next
    End Sub

    Public Sub AppendNettedLines(ByRef dt As DataTable)
    End Sub

#End Region

End Class
