Public Class grp1100

#Region " Events "

    Public Event UserNeedRefresh()

    ''' <summary>
    ''' Carries the fixed row tag of the line that changed, so a listener can refresh just that row;
    ''' only Line1 (L1101) and Line3 (L1103) raise it here.
    ''' </summary>
    Friend Event GFENeedRefresh(ByVal RowTag As grpGFE.FixedRowTag)
    ''' <summary>
    ''' Raised when a borrower-side figure may have moved outside the Line1 recalculation, or when
    ''' auto-calculation is off and Line1 is left alone.
    ''' </summary>
    Friend Event BorrowerAmountChanged()
    Friend Event SellerAmountChanged()

#End Region  ' Events

#Region " Variables "

    Private ParentBO_ As Purchase
    ''' <summary>
    ''' Starts True, so Line1's borrower amount is rebuilt from OtherCharges and the included lines
    ''' until the user turns it off.
    ''' </summary>
    Private AutoCalcL1BAmt_ As Boolean = True
    Private L5Amt_ As Double = 0
    Private L6Amt_ As Double = 0
    Private L7Amt_ As Double = 0
    Private L8Amt_ As Double = 0
    ''' <summary>
    ''' Seeds the Line1 total in CalculateLine1BorrowerAmount before any included line amounts are
    ''' added.
    ''' </summary>
    Private OtherCharges_ As Double = 0

#End Region  ' Variables

#Region " Child Properties "

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below are wired as soon as each field is assigned
    ''' in the constructor.
    ''' </summary>
    WithEvents Line1_ As DescPayorNetBorroSeller
    WithEvents Line2_ As DescPayorNetBorroSeller
    WithEvents Line3_ As DescPayorNetBorroSeller
    WithEvents Line4_ As DescPayorNetBorroSeller
    WithEvents Line9_ As DescPayorNetBorroSeller
    WithEvents Line10_ As DescPayorNetBorroSeller
    WithEvents Line11_ As DescPayorNetBorroSeller
    WithEvents Line12_ As DescPayorNetBorroSeller
    WithEvents grp1100More_ As grp1100More

#End Region  ' Child Properties

#Region " Constructor "

    ''' <summary>
    ''' All child lines share the parent Purchase, which gives them access to the same manager as
    ''' this group.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent

        Line1_ = New DescPayorNetBorroSeller(ParentBO_)
        Line2_ = New DescPayorNetBorroSeller(ParentBO_)
        Line3_ = New DescPayorNetBorroSeller(ParentBO_)
        Line4_ = New DescPayorNetBorroSeller(ParentBO_)
        Line9_ = New DescPayorNetBorroSeller(ParentBO_)
        Line10_ = New DescPayorNetBorroSeller(ParentBO_)
        Line11_ = New DescPayorNetBorroSeller(ParentBO_)
        Line12_ = New DescPayorNetBorroSeller(ParentBO_)
        grp1100More_ = New grp1100More(ParentBO_)

        Line9_.Payor = "to "
        Line10_.Payor = "to "
        Line11_.Payor = "to "
        Line12_.Payor = "to "

        ' Line2 and Line4 start out included, so their borrower amounts are counted in Line1 from
        ' the start.
        Line2_.Include = True
        Line4_.Include = True

    End Sub

#End Region  ' Constructor

#Region " Options "

    ''' <summary>
    ''' Write-only pass-through to the manager's dirty flag; each setter below sets it only when the
    ''' stored value actually changes.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

#End Region  ' Options

#Region " Column 3 Properties "

    ''' <summary>
    ''' Turning auto-calculation on or off recalculates at once, unless data is loading; when it is
    ''' off, CalculateLine1BorrowerAmount leaves Line1 alone and only raises BorrowerAmountChanged.
    ''' </summary>
    Public Property AutoCalcLine1BorroAmount() As Boolean
        Get
            Return AutoCalcL1BAmt_
        End Get
        Set(ByVal Value As Boolean)
            If AutoCalcL1BAmt_ <> Value Then
                MarkDirty = True
                AutoCalcL1BAmt_ = Value
                If Not ParentBO_.Manager.LoadingData Then
                    CalculateLine1BorrowerAmount()
                End If
            End If
        End Set
    End Property

    Public Property Line5Amount() As Double
        Get
            Return L5Amt_
        End Get
        Set(ByVal Value As Double)
            If L5Amt_ <> Value Then
                MarkDirty = True
                L5Amt_ = Value
            End If
        End Set
    End Property

    Public Property Line6Amount() As Double
        Get
            Return L6Amt_
        End Get
        Set(ByVal Value As Double)
            If L6Amt_ <> Value Then
                MarkDirty = True
                L6Amt_ = Value
            End If
        End Set
    End Property

    Public Property Line7Amount() As Double
        Get
            Return L7Amt_
        End Get
        Set(ByVal Value As Double)
            If L7Amt_ <> Value Then
                MarkDirty = True
                L7Amt_ = Value
                RaiseEvent UserNeedRefresh()
            End If
        End Set
    End Property

    Public Property Line8Amount() As Double
        Get
            Return L8Amt_
        End Get
        Set(ByVal Value As Double)
            If L8Amt_ <> Value Then
                MarkDirty = True
                L8Amt_ = Value
                RaiseEvent UserNeedRefresh()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Other charges are the starting value of the Line1 total, so a change recalculates Line1
    ''' unless data is loading; e.g. raising it from 0 to 100 adds 100 to Line1's borrower amount.
    ''' </summary>
    Public Property OtherCharges() As Double
        Get
            Return OtherCharges_
        End Get
        Set(ByVal Value As Double)
            If OtherCharges_ <> Value Then
                MarkDirty = True
                OtherCharges_ = Value
                If Not ParentBO_.Manager.LoadingData Then
                    CalculateLine1BorrowerAmount()
                End If
            End If
        End Set
    End Property

#End Region  ' Column 3 Properties

#Region " Fixed Line Properties "

    Public ReadOnly Property Line1() As DescPayorNetBorroSeller
        Get
            Return Line1_
        End Get
    End Property

    Public ReadOnly Property Line2() As DescPayorNetBorroSeller
        Get
            Return Line2_
        End Get
    End Property

    Public ReadOnly Property Line3() As DescPayorNetBorroSeller
        Get
            Return Line3_
        End Get
    End Property

    Public ReadOnly Property Line4() As DescPayorNetBorroSeller
        Get
            Return Line4_
        End Get
    End Property

    Public ReadOnly Property Line9() As DescPayorNetBorroSeller
        Get
            Return Line9_
        End Get
    End Property

    Public ReadOnly Property Line10() As DescPayorNetBorroSeller
        Get
            Return Line10_
        End Get
    End Property

    Public ReadOnly Property Line11() As DescPayorNetBorroSeller
        Get
            Return Line11_
        End Get
    End Property

    Public ReadOnly Property Line12() As DescPayorNetBorroSeller
        Get
            Return Line12_
        End Get
    End Property

    ''' <summary>
    ''' Picks the final fixed line by file type: Line11 for 2020 GFE files and Line12 for 2010 GFE
    ''' files; any other type throws.
    ''' </summary>
    Friend ReadOnly Property LastLine() As DescPayorNetBorroSeller
        Get
            Select Case ParentBO_.Manager.LoadedFileType
                Case Constants.FileType.e2020_GFE
                    Return Line11_
                Case Constants.FileType.e2010_GFE
                    Return Line12_
                Case Else
                    Throw New Exception("Invalid file type.")
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Uses the same file-type mapping as LastLine and returns the matching row tag, L1111 or
    ''' L1112.
    ''' </summary>
    Public ReadOnly Property LastRowTag() As grpGFE.FixedRowTag
        Get
            Select Case ParentBO_.Manager.LoadedFileType
                Case Constants.FileType.e2020_GFE
                    Return grpGFE.FixedRowTag.L1111
                Case Constants.FileType.e2010_GFE
                    Return grpGFE.FixedRowTag.L1112
                Case Else
                    Throw New Exception("Invalid file type.")
            End Select
        End Get
    End Property

    Public ReadOnly Property More() As grp1100More
        Get
            Return grp1100More_
        End Get
    End Property

    Friend Function GetGroupBorrowerTotal() As Double
        ' --------------------------------------------------------------
        ' Return the group total of the borrwer column after applicable
        ' line include flags. This total is used by the Calculation 
        ' Worksheet( GFE Group by Group Comparison - Section B)
        ' --------------------------------------------------------------
        GetGroupBorrowerTotal = 0

        If Not Line1.Include Then GetGroupBorrowerTotal += Line1.BorrowerAmt
        If Not Line2.Include Then GetGroupBorrowerTotal += Line2.BorrowerAmt
        If Not Line3.Include Then GetGroupBorrowerTotal += Line3.BorrowerAmt
        If Not Line4.Include Then GetGroupBorrowerTotal += Line4.BorrowerAmt
        If Not Line9.Include Then GetGroupBorrowerTotal += Line9.BorrowerAmt
        If Not Line10.Include Then GetGroupBorrowerTotal += Line10.BorrowerAmt
        If Not Line11.Include Then GetGroupBorrowerTotal += Line11.BorrowerAmt
        If Not Line12.Include Then GetGroupBorrowerTotal += Line12.BorrowerAmt

    End Function

    ''' <summary>
    ''' Include flags are ignored here because seller amounts are never rolled into Line1, so each
    ''' seller amount is counted once.
    ''' </summary>
    Friend Function GetGroupSellerTotal() As Double
        ' --------------------------------------------------------------
        ' Return the group total of the seler column.
        ' This total is used by the Calculation 
        ' Worksheet( GFE Group by Group Comparison - Section A)
        ' --------------------------------------------------------------
        GetGroupSellerTotal = Line1.SellerAmt + Line2.SellerAmt + Line3.SellerAmt + Line4.SellerAmt + _
            Line9.SellerAmt + Line10.SellerAmt + Line11.SellerAmt + Line12.SellerAmt

    End Function
#End Region  ' Fixed Line Properties

#Region " Fixed Lines Events "

    ''' <summary>
    ''' Payor edits on Line1 and Line3 request a refresh of their own GFE row; payor edits on the
    ''' other lines are not handled here.
    ''' </summary>
    Private Sub Line1__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line1_.PayorChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1101)
        End If
    End Sub

    Private Sub Line3__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line3_.PayorChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1103)
        End If
    End Sub

    ''' <summary>
    ''' A Line1 borrower change is passed up as a borrower change plus a GFE refresh of row L1101;
    ''' this also runs when CalculateLine1BorrowerAmount sets Line1, if that setter raises the
    ''' event.
    ''' </summary>
    Private Sub Line1__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line1_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent BorrowerAmountChanged()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1101)
        End If
    End Sub

    Private Sub Line2__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line2_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            If Line2.Include Then
                CalculateLine1BorrowerAmount()
            Else
                RaiseEvent BorrowerAmountChanged()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Line3 has no Include handling here and is never added into Line1, so every change is
    ''' reported directly, together with a user refresh and a GFE refresh of row L1103.
    ''' </summary>
    Private Sub Line3__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line3_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent BorrowerAmountChanged()
            RaiseEvent UserNeedRefresh()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1103)
        End If
    End Sub

    Private Sub Line4__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line4_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            If Line4.Include Then
                CalculateLine1BorrowerAmount()
            Else
                RaiseEvent BorrowerAmountChanged()
            End If
        End If
    End Sub

    ''' <summary>
    ''' An excluded Line9 also asks for a user refresh, which the similar handlers for the other
    ''' lines do not do.
    ''' </summary>
    Private Sub Line9__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line9_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            If Line9.Include Then
                CalculateLine1BorrowerAmount()
            Else
                RaiseEvent BorrowerAmountChanged()
                RaiseEvent UserNeedRefresh()
            End If
        End If
    End Sub

    Private Sub Line10__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line10_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            If Line10.Include Then
                CalculateLine1BorrowerAmount()
            Else
                RaiseEvent BorrowerAmountChanged()
            End If
        End If
    End Sub

    Private Sub Line11__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line11_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            If Line11.Include Then
                CalculateLine1BorrowerAmount()
            Else
                RaiseEvent BorrowerAmountChanged()
            End If
        End If
    End Sub
    Private Sub Line12__BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line12_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            If Line12.Include Then
                CalculateLine1BorrowerAmount()
            Else
                RaiseEvent BorrowerAmountChanged()
            End If
        End If
    End Sub


    ''' <summary>
    ''' One handler covers the seller side of all eight fixed lines because seller amounts never
    ''' feed Line1 and need no recalculation.
    ''' </summary>
    Private Sub GrpLine_SellerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line1_.SellerAmountChanged, Line2_.SellerAmountChanged, _
        Line3_.SellerAmountChanged, Line4_.SellerAmountChanged, Line9_.SellerAmountChanged, _
            Line10_.SellerAmountChanged, Line11_.SellerAmountChanged, Line12_.SellerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent SellerAmountChanged()
        End If
    End Sub

    Private Sub Line2__IncludeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line2_.IncludeChanged
        If Not ParentBO_.Manager.LoadingData Then

            CalculateLine1BorrowerAmount()
            If Line2_.Include Then Line2_.Net = False
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Private Sub Line4__IncludeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line4_.IncludeChanged
        If Not ParentBO_.Manager.LoadingData Then

            CalculateLine1BorrowerAmount()
            If Line4_.Include Then Line4_.Net = False
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Private Sub Line9__IncludeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line9_.IncludeChanged
        If Not ParentBO_.Manager.LoadingData Then

            CalculateLine1BorrowerAmount()
            If Line9_.Include Then Line9_.Net = False
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Private Sub Line10__IncludeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line10_.IncludeChanged
        If Not ParentBO_.Manager.LoadingData Then

            CalculateLine1BorrowerAmount()
            If Line10_.Include Then Line10_.Net = False
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Private Sub Line11__IncludeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line11_.IncludeChanged
        If Not ParentBO_.Manager.LoadingData Then

            CalculateLine1BorrowerAmount()
            If Line11_.Include Then Line11_.Net = False
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Private Sub Line12__IncludeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line12_.IncludeChanged
        If Not ParentBO_.Manager.LoadingData Then

            CalculateLine1BorrowerAmount()
            If Line12_.Include Then Line12_.Net = False
            RaiseEvent UserNeedRefresh()
        End If
    End Sub


    Private Sub CalculateLine1BorrowerAmount()
        If Not ParentBO_.Manager.LoadingData Then
            If AutoCalcLine1BorroAmount Then
                Dim Total As Double = OtherCharges

                Line1.BorrowerAmt = 0

                If Line2.Include Then Total += Line2.BorrowerAmt
                If Line4.Include Then Total += Line4.BorrowerAmt
                If Line9.Include Then Total += Line9.BorrowerAmt
                If Line10.Include Then Total += Line10.BorrowerAmt
                If Line11.Include Then Total += Line11.BorrowerAmt
                If Line12.Include Then Total += Line12.BorrowerAmt

                Line1.BorrowerAmt = Total
                RaiseEvent UserNeedRefresh()
            Else
                RaiseEvent BorrowerAmountChanged()
            End If
        End If
    End Sub

#End Region  ' Fixed Lines Events

#Region " User Lines Events "

    ''' <summary>
    ''' Refresh requests from the user lines are passed up, except while data is loading.
    ''' </summary>
    Private Sub grp1100More__UserNeedRefresh() Handles grp1100More_.UserNeedRefresh
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

#End Region  ' User Lines Events

#Region " Load / Save Data Methods "

    ''' <summary>
    ''' Looks up a field's text by line tag and field tag. L0 and L5–L8 return an empty string for
    ''' the ToStringFormat load type or a zero amount, otherwise "#,##0.00", e.g. 1234.5 becomes
    ''' "1,234.50". The other lines use their own indexer.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim val As String = Nothing

            Select Case LineName
                Case "L0"
                    Select Case FieldName
                        Case "1100oc"
                            val = ""
                            If LoadType <> Constants.DataType.ToStringFormat AndAlso OtherCharges <> 0 Then
                                val = Format(OtherCharges, "#,##0.00")
                            End If
                    End Select
                Case "L1"
                    val = Line1(FieldName, LoadType)
                Case "L2"
                    ' For lines that can be included in Line1, the borrower and include amount
                    ' fields go through GetBorroIncludeAmt, so the text depends on the line's
                    ' Include flag.
                    If FieldName = "BAmt" Or FieldName = "IAmt" Then
                        val = Line2.GetBorroIncludeAmt(FieldName, LoadType)
                    Else
                        val = Line2(FieldName, LoadType)
                    End If
                Case "L3"
                    val = Line3(FieldName, LoadType)
                Case "L4"
                    If FieldName = "BAmt" Or FieldName = "IAmt" Then
                        val = Line4.GetBorroIncludeAmt(FieldName, LoadType)
                    Else
                        val = Line4(FieldName, LoadType)
                    End If
                Case "L5"
                    Select Case FieldName
                        Case "Amt"
                            val = ""
                            If LoadType <> Constants.DataType.ToStringFormat AndAlso Line5Amount <> 0 Then
                                val = Format(Line5Amount, "#,##0.00")
                            End If
                    End Select
                Case "L6"
                    Select Case FieldName
                        Case "Amt"
                            val = ""
                            If LoadType <> Constants.DataType.ToStringFormat AndAlso Line6Amount <> 0 Then
                                val = Format(Line6Amount, "#,##0.00")
                            End If
                    End Select
                Case "L7"
                    Select Case FieldName
                        Case "Amt"
                            val = ""
                            If LoadType <> Constants.DataType.ToStringFormat AndAlso Line7Amount <> 0 Then
                                val = Format(Line7Amount, "#,##0.00")
                            End If
                    End Select
                Case "L8"
                    Select Case FieldName
                        Case "Amt"
                            val = ""
                            If LoadType <> Constants.DataType.ToStringFormat AndAlso Line8Amount <> 0 Then
                                val = Format(Line8Amount, "#,##0.00")
                            End If
                    End Select
                Case "L9"
                    If FieldName = "BAmt" Or FieldName = "IAmt" Then
                        val = Line9.GetBorroIncludeAmt(FieldName, LoadType)
                    Else
                        val = Line9(FieldName, LoadType)
                    End If

                Case "L10"
                    If FieldName = "BAmt" Or FieldName = "IAmt" Then
                        val = Line10.GetBorroIncludeAmt(FieldName, LoadType)
                    Else
                        val = Line10(FieldName, LoadType)
                    End If

                Case "L11"
                    If FieldName = "BAmt" Or FieldName = "IAmt" Then
                        val = Line11.GetBorroIncludeAmt(FieldName, LoadType)
                    Else
                        val = Line11(FieldName, LoadType)
                    End If

                Case "L12"
                    If FieldName = "BAmt" Or FieldName = "IAmt" Then
                        val = Line12.GetBorroIncludeAmt(FieldName, LoadType)
                    Else
                        val = Line12(FieldName, LoadType)
                    End If
            End Select

            ' An unknown line tag, or an unknown field under L0 or L5–L8, leaves val as Nothing
            ' and ends up here as an exception.
            If val Is Nothing Then Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")

            Return val
        End Get
    End Property

    Public Sub AppendNettedLines(ByRef dt As DataTable)
        Dim drNew As DataRow
        Dim Pval As String = ""
        Dim Amount As Double

        Amount = Line1.BorrowerAmt + Line1.SellerAmt
        If Line1.Net And Amount <> 0 Then
            drNew = dt.NewRow
            drNew.Item("Description") = "Title services and lender’s title insurance " & Line1.Payor
            drNew.Item("colAmount") = Amount
            dt.Rows.Add(drNew)
        End If

        Amount = Line2.BorrowerAmt + Line2.SellerAmt
        If Line2.Net And Amount <> 0 Then
            drNew = dt.NewRow
            drNew.Item("Description") = "Settlement or closing fee " & Line2.Payor
            drNew.Item("colAmount") = Amount
            dt.Rows.Add(drNew)
        End If

        Amount = Line3.BorrowerAmt + Line3.SellerAmt
        If Line3.Net And Amount <> 0 Then
            drNew = dt.NewRow
            drNew.Item("Description") = "Owner’s title insurance " & Line3.Payor
            drNew.Item("colAmount") = Amount
            dt.Rows.Add(drNew)
        End If

        Amount = Line4.BorrowerAmt + Line4.SellerAmt
        If Line4.Net And Amount <> 0 Then
            drNew = dt.NewRow
            drNew.Item("Description") = "Lender’s title insurance"
            drNew.Item("colAmount") = Amount
            dt.Rows.Add(drNew)
        End If

        Line9.AppendNettedLines(dt)
        Line10.AppendNettedLines(dt)
        Line11.AppendNettedLines(dt)
        Line12.AppendNettedLines(dt)
        grp1100More_.AppendNettedLines(dt)
    End Sub

    ''' <summary>
    ''' Writes an n1100 element holding the OtherCharges and auto-calc attributes, then children
    ''' n1101 to n1112 in line order, then the user lines. The last WriteEndElement closes n1100
    ''' only if SaveCompElement and grp1100More.Save close every element they open.
    ''' </summary>
    Public Sub Save()
        With ParentBO_.Manager.TextWriter
            .WriteStartElement("n1100")
            .WriteAttributeString("OtherCharges", OtherCharges_)
            .WriteAttributeString("AutoCalcL1BAmt", AutoCalcL1BAmt_.ToString)
        End With

        Line1.SaveCompElement("n1101")
        Line2.SaveCompElement("n1102")
        Line3.SaveCompElement("n1103")
        Line4.SaveCompElement("n1104")

        With ParentBO_.Manager.TextWriter
            .WriteStartElement("n1105")
            ' The Double amounts are turned into attribute text by implicit conversion.
            .WriteAttributeString("amount", L5Amt_)
            .WriteEndElement()
            .WriteStartElement("n1106")
            .WriteAttributeString("amount", L6Amt_)
            .WriteEndElement()
            .WriteStartElement("n1107")
            .WriteAttributeString("amount", L7Amt_)
            .WriteEndElement()
            .WriteStartElement("n1108")
            .WriteAttributeString("amount", L8Amt_)
            .WriteEndElement()
        End With


        Line9.SaveCompElement("n1109")
        Line10.SaveCompElement("n1110")
        Line11.SaveCompElement("n1111")
        Line12.SaveCompElement("n1112")

        grp1100More_.Save()

        ParentBO_.Manager.TextWriter.WriteEndElement()
    End Sub
#End Region  ' Load / Save Data methods

#Region " Summary Proration Items Methods "

    ''' <summary>
    ''' Adds summary proration rows in this order: a Title services row from Line1, the Line2 and
    ''' Line3 rows from their own methods, then Line4, Line9 and Line10 through
    ''' AppendSummaryProrationIncludedItems, and finally either the user lines or Line11.
    ''' </summary>
    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable)
        Dim DestRow As DataRow
        Dim Desc As String = "Title services"
        Dim Payoe As String

        ' " to" is added only when a payor has been typed; the cleaned payee is added after it
        ' only when GetCleanPayeeValue returns text.
        If Line1.Payor.Trim.Length > 0 Then Desc &= " to"

        DestRow = dt.NewRow
        Payoe = Common.GetCleanPayeeValue(Line1.Payor)
        DestRow.Item("description") = Desc
        If Payoe.Length > 0 Then DestRow.Item("description") = Desc & " " & Payoe
        ' When Line2 is included in Line1, the buyer charge is Line1 minus Line2's borrower
        ' amount, because Line2 gets its own closing fee row below.
        ' For example, 850 and 250 show as 600. The row is added when
        ' either Line1 amount is non-zero.
        If Line1.BorrowerAmt <> 0 Then DestRow.Item("BuyerCharge") = Line1.BorrowerAmt - CDbl(IIf(Line2.Include, Line2.BorrowerAmt, 0))
        If Line1.SellerAmt <> 0 Then DestRow.Item("SellerCharge") = Line1.SellerAmt
        If Line1.BorrowerAmt = 0 And Line1.SellerAmt = 0 Then
        Else
            dt.Rows.Add(DestRow)
        End If


        Desc = "Closing fee"
        If Line2.Payor.Trim.Length > 0 Then Desc &= " to"
        Line2.AppendSummaryProrationItems(dt, Desc, Constants.SummaryItemType.StandardItem)

        Desc = "Owner’s title insurance"
        If Line3.Payor.Trim.Length > 0 Then Desc &= " to"
        Line3.AppendSummaryProrationItems(dt, Desc, Constants.SummaryItemType.StandardItem)

        Desc = "Lender’s title insurance"
        If Line4.Payor.Trim.Length > 0 Then Desc &= " to"
        AppendSummaryProrationIncludedItems(dt, Desc, Line4)

        ' An empty description makes the helper use the line's own Description text.
        AppendSummaryProrationIncludedItems(dt, "", Line9)
        AppendSummaryProrationIncludedItems(dt, "", Line10)


        ' When any user lines exist, their rows are added instead of a Line11 row.
        If grp1100More_.DataTable.Rows.Count > 0 Then
            Append1100MoreSummaryItems(dt)
        Else
            AppendSummaryProrationIncludedItems(dt, "", Line11)
        End If
    End Sub

    ''' <summary>
    ''' Skips a line whose borrower and seller amounts are both zero. The description is the one
    ''' passed in, or else the line's own Description, with the payee added. If both are empty, the
    ''' payee alone is the description.
    ''' </summary>
    Private Sub AppendSummaryProrationIncludedItems(ByRef dt As DataTable, ByVal desc As String, ByVal line As DescPayorNetBorroSeller)
        If line.BorrowerAmt = 0 And line.SellerAmt = 0 Then Exit Sub

        Dim DestRow As DataRow
        Dim Payoe As String

        DestRow = dt.NewRow
        Payoe = Common.GetCleanPayeeValue(line.Payor)

        If desc.Trim.Length > 0 Then
            DestRow.Item("description") = desc
        Else
            DestRow.Item("description") = line.Description
        End If

        If DestRow.Item("description").ToString.Length > 0 Then
            If Payoe.Length > 0 Then DestRow.Item("description") = DestRow.Item("description") & " " & Payoe
        Else
            DestRow.Item("description") = Payoe
        End If

        ' An included line's borrower amount is already in Line1's Title services row, so its
        ' buyer charge is left unset to avoid counting it twice; the seller charge is always
        ' written. E.g. included Line4 with borrower 400 and seller 50 gives a row with only a 50
        ' seller charge.
        If Not line.Include Then DestRow.Item("BuyerCharge") = line.BorrowerAmt
        DestRow.Item("SellerCharge") = line.SellerAmt

        dt.Rows.Add(DestRow)
    End Sub

    ''' <summary>
    ''' Adds one row for each user line whose AmountB plus AmountS is not zero, with the payee added
    ''' to the description the same way as for fixed lines.
    ''' </summary>
    Public Sub Append1100MoreSummaryItems(ByRef dt As DataTable)
        ' -------------------------------------------------------------
        ' Append summary proration items for 1100More
        ' -------------------------------------------------------------
        Dim DestRow As DataRow
        Dim Amtx As Double
        Dim SrcRow As DataRow
        Dim Payoe As String

        For Each SrcRow In grp1100More_.DataTable.Rows
            ' The DataRow items are Objects, so this sum and the assignments below rely on
            ' late-bound conversion of the column values.
            Amtx = SrcRow.Item("AmountB") + SrcRow.Item("AmountS")

            If Amtx <> 0 Then

                DestRow = dt.NewRow
                DestRow.Item("description") = SrcRow.Item("Description")

                Payoe = Common.GetCleanPayeeValue(SrcRow.Item("Payor"))
                If Payoe.Length > 0 Then DestRow.Item("description") = SrcRow.Item("Description") & " " & Payoe

                ' User lines follow Line11's Include flag: when Line11 is included, their buyer
                ' charges are left unset, just as for included fixed lines.
                If Not Line11.Include Then DestRow.Item("BuyerCharge") = SrcRow.Item("AmountB")
                DestRow.Item("SellerCharge") = SrcRow.Item("AmountS")

                dt.Rows.Add(DestRow)
            End If
        Next

    End Sub

#End Region  ' Summary Proration Items Methods


End Class
