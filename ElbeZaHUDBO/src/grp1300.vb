Public Class grp1300
    ''' <summary>
    ''' The owning purchase; its Manager supplies the loading flag, dirty flag, loaded file type and
    ''' text writer that the members here read.
    ''' </summary>
    Private ParentBO_ As Purchase
    Public Event UserNeedRefresh()
    ''' <summary>
    ''' The row tag names the comparison row to refresh. Line N always maps to L130N; keep the
    ''' handlers below in step with that mapping.
    ''' </summary>
    Friend Event GFENeedRefresh(ByVal RowTag As grpGFE.FixedRowTag)
    Friend Event BorrowerAmountChanged()
    Friend Event SellerAmountChanged()
    Private L1BorroAmt_ As Double = 0
    ''' <summary>
    ''' Each line field is WithEvents, so the Handles clauses below attach to whatever instance the
    ''' field holds; the constructor creates every one of them, so the handlers are attached from
    ''' the first assignment.
    ''' </summary>
    Private WithEvents Line2_ As DescPayorNetBorroSeller
    Private WithEvents Line3_ As DescPayorNetBorroSeller
    Private WithEvents Line4_ As DescPayorNetBorroSeller
    Private WithEvents Line5_ As DescPayorNetBorroSeller
    Private WithEvents Line6_ As DescPayorNetBorroSeller
    Private WithEvents Line7_ As DescPayorNetBorroSeller
    Private WithEvents Line8_ As DescPayorNetBorroSeller
    Private WithEvents grp1300More_ As grp1300More

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        Line2_ = New DescPayorNetBorroSeller(ParentBO_)
        Line3_ = New DescPayorNetBorroSeller(ParentBO_)
        Line4_ = New DescPayorNetBorroSeller(ParentBO_)
        Line5_ = New DescPayorNetBorroSeller(ParentBO_)
        Line6_ = New DescPayorNetBorroSeller(ParentBO_)
        Line7_ = New DescPayorNetBorroSeller(ParentBO_)
        Line8_ = New DescPayorNetBorroSeller(ParentBO_)
        grp1300More_ = New grp1300More(ParentBO_)
        Line2_.Payor = "to "
        Line3_.Payor = "to "
        Line4_.Payor = "to "
        Line5_.Payor = "to "
        Line6_.Payor = "to "
        Line7_.Payor = "to "
        Line8_.Payor = "to "


        Line2_.Include = True
        Line3_.Include = True


    End Sub
    ''' <summary>
    ''' Forwards to the manager, so any change in this section marks the whole file as changed.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            ParentBO_.Manager.MarkDirty = value
        End Set
    End Property
    ''' <summary>
    ''' A value set from outside stays only until the next CalculateLine1BorrowerAmount, which
    ''' overwrites it with the sum of the included lines.
    ''' </summary>
    Public Property Line1BorrowerAmount() As Double
        Get
            Return L1BorroAmt_
        End Get
        Set(ByVal Amount As Double)
            ' The dirty flag is set even while data is loading. Only the event is held back during
            ' a load.
            If L1BorroAmt_ <> Amount Then
                ' Reached only on a real change; setting 150 over 150 leaves both the dirty flag
                ' and the event untouched.
                MarkDirty = True
                L1BorroAmt_ = Amount
                If Not ParentBO_.Manager.LoadingData Then
                    RaiseEvent BorrowerAmountChanged()
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Each line property returns the same instance every time; callers edit the line directly, and
    ''' its events come back through the handlers in this class.
    ''' </summary>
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
    Public ReadOnly Property Line5() As DescPayorNetBorroSeller
        Get
            Return Line5_
        End Get
    End Property
    Public ReadOnly Property Line6() As DescPayorNetBorroSeller
        Get
            Return Line6_
        End Get
    End Property
    Public ReadOnly Property Line7() As DescPayorNetBorroSeller
        Get
            Return Line7_
        End Get
    End Property
    Public ReadOnly Property Line8() As DescPayorNetBorroSeller
        Get
            Return Line8_
        End Get
    End Property
    Friend ReadOnly Property LastLine() As DescPayorNetBorroSeller
        Get
            Select Case ParentBO_.Manager.LoadedFileType
                Case Constants.FileType.HUD_1
                    Return Line8_
                Case Constants.FileType.HUD_1A
                    Return Line6_
                Case Else
                    Throw New System.Exception("Invalid file type.")
            End Select

        End Get
    End Property
    ''' <summary>
    ''' Comparison row tag that matches LastLine for the same file type.
    ''' </summary>
    Public ReadOnly Property LastRowTag() As grpGFE.FixedRowTag
        Get
            Select Case ParentBO_.Manager.LoadedFileType
                Case Constants.FileType.HUD_1
                    Return grpGFE.FixedRowTag.L1308
                Case Constants.FileType.HUD_1A
                    Return grpGFE.FixedRowTag.L1306
                Case Else
                    Throw New System.Exception("Invalid file type.")
            End Select

        End Get
    End Property
    Public ReadOnly Property More() As grp1300More
        Get
            Return grp1300More_
        End Get
    End Property
    Friend Function GetGroupBorrowerTotal() As Double
        Dim ReturnValue As Double = Line1BorrowerAmount
        If Line2.Include = False Then
            ReturnValue = ReturnValue + Line2.BorrowerAmt
        End If
        If Line3.Include = False Then
            ReturnValue = ReturnValue + Line3.BorrowerAmt
        End If
        If Line4.Include = False Then
            ReturnValue = ReturnValue + Line4.BorrowerAmt
        End If
        If Line5.Include = False Then
            ReturnValue = ReturnValue + Line5.BorrowerAmt
        End If
        If Line6.Include = False Then
            ReturnValue = ReturnValue + Line6.BorrowerAmt
        End If
        If Line7.Include = False Then
            ReturnValue = ReturnValue + Line7.BorrowerAmt
        End If
        If Line8.Include = False Then
            ReturnValue = ReturnValue + Line8.BorrowerAmt
        End If
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Seller amounts ignore Include and always count all seven lines.
    ''' </summary>
    Friend Function GetGroupSellerTotal() As Double
        Dim ReturnValue As Double = Line2.SellerAmt + Line3.SellerAmt + Line4.SellerAmt + _
               Line5.SellerAmt + Line6.SellerAmt + Line7.SellerAmt + Line8.SellerAmt
        Return ReturnValue
    End Function
    Private Sub Line2__DescriptionChanged(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) Handles Line2_.DescriptionChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1302)
        End If
    End Sub
    Private Sub Line3__DescriptionChanged(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) Handles Line3_.DescriptionChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1303)
        End If
    End Sub
    Private Sub Line4__DescriptionChanged(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) Handles Line4_.DescriptionChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1304)
        End If
    End Sub
    Private Sub Line5__DescriptionChanged(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) Handles Line5_.DescriptionChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1305)
        End If
    End Sub
    Private Sub Line6__DescriptionChanged(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) Handles Line6_.DescriptionChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1306)
        End If
    End Sub
    Private Sub Line7__DescriptionChanged(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles Line7_.DescriptionChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1307)
        End If
    End Sub
    ''' <summary>
    ''' Same row mapping as the description handlers above, one handler per line.
    ''' </summary>
    Private Sub Line2__PayorChanged(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles Line2_.PayorChanged

        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1302)
        End If
    End Sub
    Private Sub Line3__PayorChanged(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles Line3_.PayorChanged

        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1303)
        End If
    End Sub
    Private Sub Line4__PayorChanged(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles Line4_.PayorChanged

        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1304)
        End If
    End Sub
    Private Sub Line5__PayorChanged(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles Line5_.PayorChanged

        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1305)
        End If
    End Sub
    Private Sub Line6__PayorChanged(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles Line6_.PayorChanged

        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1306)
        End If
    End Sub
    Private Sub Line7__PayorChanged(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles Line7_.PayorChanged

        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1307)
        End If
    End Sub

    ''' <summary>
    ''' For an included line, BorrowerAmountChanged reaches listeners through the
    ''' Line1BorrowerAmount setter. For a line that is not included, it is raised here directly.
    ''' Only one of the two paths runs.
    ''' </summary>
    Private Sub Line2__BorrowerAmountChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) Handles Line2_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1302)
            If Line2.Include Then
                CalculateLine1BorrowerAmount()
            Else
                RaiseEvent BorrowerAmountChanged()
            End If
        End If
    End Sub
    Private Sub Line3__BorrowerAmountChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) Handles Line3_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1303)
            If Line3.Include Then
                CalculateLine1BorrowerAmount()
            Else
                RaiseEvent BorrowerAmountChanged()
            End If
        End If
    End Sub
    Private Sub Line4__BorrowerAmountChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) Handles Line4_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1304)
            If Line4.Include Then
                CalculateLine1BorrowerAmount()
            Else
                RaiseEvent BorrowerAmountChanged()
            End If
        End If
    End Sub
    Private Sub Line5__BorrowerAmountChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) Handles Line5_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1305)
            If Line5.Include Then
                CalculateLine1BorrowerAmount()
            Else
                RaiseEvent BorrowerAmountChanged()
            End If
        End If
    End Sub
    Private Sub Line6__BorrowerAmountChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) Handles Line6_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1306)
            If Line6.Include Then
                CalculateLine1BorrowerAmount()
            Else
                RaiseEvent BorrowerAmountChanged()
            End If
        End If
    End Sub
    Private Sub Line7__BorrowerAmountChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) Handles Line7_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1307)
            If Line7.Include Then
                CalculateLine1BorrowerAmount()
            Else
                RaiseEvent BorrowerAmountChanged()
            End If
        End If
    End Sub
    Private Sub GrpLine_BorrowerAmountChanged(ByVal sender As Object, _
                                              ByVal e As System.EventArgs) Handles Line8_.BorrowerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent BorrowerAmountChanged()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all seven lines because the seller total does not depend on Include, so
    ''' no line needs special treatment.
    ''' </summary>
    Private Sub GrpLine_SellerAmountChanged(ByVal sender As Object, _
                                            ByVal e As System.EventArgs) Handles Line2_.SellerAmountChanged, _
                                                                                Line3_.SellerAmountChanged, _
                                                                                Line4_.SellerAmountChanged, _
                                                                                Line5_.SellerAmountChanged, _
                                                                                Line6_.SellerAmountChanged, _
                                                                                Line7_.SellerAmountChanged, _
                                                                                Line8_.SellerAmountChanged
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent SellerAmountChanged()
        End If
    End Sub
    Private Sub Line2__IncludeChanged(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles Line2_.IncludeChanged
        If Not ParentBO_.Manager.LoadingData Then
            CalculateLine1BorrowerAmount()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1302)
            RaiseEvent UserNeedRefresh()
        End If
    End Sub
    Private Sub Line3__IncludeChanged(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles Line3_.IncludeChanged
        If Not ParentBO_.Manager.LoadingData Then
            CalculateLine1BorrowerAmount()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1303)
            RaiseEvent UserNeedRefresh()
        End If
    End Sub
    Private Sub Line4__IncludeChanged(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles Line4_.IncludeChanged
        If Not ParentBO_.Manager.LoadingData Then
            CalculateLine1BorrowerAmount()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1304)
            RaiseEvent UserNeedRefresh()
        End If
    End Sub
    Private Sub Line5__IncludeChanged(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles Line5_.IncludeChanged
        If Not ParentBO_.Manager.LoadingData Then
            CalculateLine1BorrowerAmount()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1305)
            RaiseEvent UserNeedRefresh()
        End If
    End Sub
    Private Sub Line6__IncludeChanged(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles Line6_.IncludeChanged
        If Not ParentBO_.Manager.LoadingData Then
            CalculateLine1BorrowerAmount()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1306)
            RaiseEvent UserNeedRefresh()
        End If
    End Sub
    Private Sub Line7__IncludeChanged(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles Line7_.IncludeChanged
        If Not ParentBO_.Manager.LoadingData Then
            CalculateLine1BorrowerAmount()
            RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L1307)
            RaiseEvent UserNeedRefresh()
        End If
    End Sub
    Private Sub CalculateLine1BorrowerAmount()
        If Not ParentBO_.Manager.LoadingData Then
            ' Each assignment goes through the property. BorrowerAmountChanged can therefore fire
            ' for the reset and for each partial sum, and the dirty flag is set whenever the reset
            ' to 0 differs from the old value. Example: included lines of 100 and 50 with an old
            ' total of 150 give events at 0, 100 and 150.
            Line1BorrowerAmount = 0
            If Line2.Include Then
                Line1BorrowerAmount = Line2.BorrowerAmt
            End If
            If Line3.Include Then
                Line1BorrowerAmount = Line1BorrowerAmount + Line3.BorrowerAmt
            End If
            If Line4.Include Then
                Line1BorrowerAmount = Line1BorrowerAmount + Line4.BorrowerAmt
            End If
            If Line5.Include Then
                Line1BorrowerAmount = Line1BorrowerAmount + Line5.BorrowerAmt
            End If
            If Line6.Include Then
                Line1BorrowerAmount = Line1BorrowerAmount + Line6.BorrowerAmt
            End If
            If Line7.Include Then
                Line1BorrowerAmount = Line1BorrowerAmount + Line7.BorrowerAmt
            End If
            ' Raised once the sum is complete, after the partial-sum events from the setter.
            RaiseEvent UserNeedRefresh()
        End If
    End Sub
    ''' <summary>
    ''' Only a display refresh is passed on; nothing in this class is recomputed for the extra
    ''' lines.
    ''' </summary>
    Private Sub grp1300More__UserNeedRefresh() Handles grp1300More_.UserNeedRefresh
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Returns display text for a line and field code. A pair that is not matched leaves
    ''' ReturnValue as Nothing and throws. An empty string is a valid result and is returned.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, _
                                          ByVal FieldName As String, _
                                          ByVal LoadType As Constants.DataType) As String

        Get
            Dim ReturnValue As String = Nothing
            Select Case LineName
                Case "L1"
                    Select Case FieldName
                        Case "BAmt"
                            ' L1 has only BAmt. An Empty load type or a zero amount gives a blank,
                            ' and any other value is formatted with grouping and two decimals, for
                            ' example 1234.5 becomes "1,234.50".
                            ReturnValue = ""
                            If Not LoadType = Constants.DataType.Empty Then
                                If Not Line1BorrowerAmount = 0 Then
                                    ReturnValue = Format(Line1BorrowerAmount, "#,##0.00")
                                End If
                            End If
                    End Select
                Case "L2"
                    Select Case FieldName
                        ' Borrower and include amounts depend on the Include flag, so they go
                        ' through GetBorroIncludeAmt. All other fields use the line's default
                        ' property.
                        Case "BAmt", "IAmt"
                            ' GetBorroIncludeAmt receives the field code, so BAmt and IAmt are
                            ' told apart inside the line.
                            ReturnValue = Line2.GetBorroIncludeAmt(FieldName, LoadType)
                        Case Else
                            ReturnValue = Line2(FieldName, LoadType)
                    End Select
                Case "L3"
                    Select Case FieldName
                        Case "BAmt", "IAmt"
                            ReturnValue = Line3.GetBorroIncludeAmt(FieldName, LoadType)
                        Case Else
                            ReturnValue = Line3(FieldName, LoadType)
                    End Select
                Case "L4"
                    Select Case FieldName
                        Case "BAmt", "IAmt"
                            ReturnValue = Line4.GetBorroIncludeAmt(FieldName, LoadType)
                        Case Else
                            ReturnValue = Line4(FieldName, LoadType)
                    End Select
                Case "L5"
                    Select Case FieldName
                        Case "BAmt", "IAmt"
                            ReturnValue = Line5.GetBorroIncludeAmt(FieldName, LoadType)
                        Case Else
                            ReturnValue = Line5(FieldName, LoadType)
                    End Select
                Case "L6"
                    Select Case FieldName
                        Case "BAmt", "IAmt"
                            ReturnValue = Line6.GetBorroIncludeAmt(FieldName, LoadType)
                        Case Else
                            ReturnValue = Line6(FieldName, LoadType)
                    End Select
                Case "L7"
                    Select Case FieldName
                        Case "BAmt", "IAmt"
                            ReturnValue = Line7.GetBorroIncludeAmt(FieldName, LoadType)
                        Case Else
                            ReturnValue = Line7(FieldName, LoadType)
                    End Select
                Case "L8"
                    ' L8 passes every field, BAmt and IAmt included, to the line's default
                    ' property without using GetBorroIncludeAmt.
                    ReturnValue = Line8(FieldName, LoadType)
            End Select
            ' A line's default property that returns Nothing also ends in this throw, not only an
            ' unknown line name.
            If ReturnValue Is Nothing Then
                Throw New System.Exception(LineName & "." & FieldName & " Not an valid field tag.")
            Else
                Return ReturnValue
            End If
        End Get
    End Property
    ''' <summary>
    ''' Netted items are taken from every line and from the extra lines without condition, unlike
    ''' the summary items below.
    ''' </summary>
    Public Sub AppendNettedLines(ByRef dt As DataTable)
        ' The table is shared: rows are appended in the order 1302 to 1308, then the extra lines
        ' follow.
        Line2.AppendNettedLines(dt)
        Line3.AppendNettedLines(dt)
        Line4.AppendNettedLines(dt)
        Line5.AppendNettedLines(dt)
        Line6.AppendNettedLines(dt)
        Line7.AppendNettedLines(dt)
        Line8.AppendNettedLines(dt)
        grp1300More_.AppendNettedLines(dt)
    End Sub

    ''' <summary>
    ''' Writes n1300 with the n1301 amount first, then n1302 to n1308 and the extra lines nested
    ''' inside it. The closing WriteEndElement must stay after grp1300More_.Save so that all of them
    ''' stay inside n1300.
    ''' </summary>
    Public Sub Save()
        ' CStr formats the double with the current culture and no rounding or grouping, so 1234.5
        ' is written as 1234.5, unlike the display text from GetFieldData.
        With ParentBO_.Manager.TextWriter
            .WriteStartElement("n1300")
            .WriteStartElement("n1301")
            .WriteAttributeString("amount", CStr(L1BorroAmt_))
            .WriteEndElement()

        End With
        ' Each line writes its own element through the same writer while n1300 is still open.
        Line2.SaveCompElement("n1302")
        Line3.SaveCompElement("n1303")
        Line4.SaveCompElement("n1304")
        Line5.SaveCompElement("n1305")
        Line6.SaveCompElement("n1306")
        Line7.SaveCompElement("n1307")
        Line8.SaveCompElement("n1308")
        grp1300More_.Save()
        ParentBO_.Manager.TextWriter.WriteEndElement()
    End Sub

    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable)
        Line2.AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.OtherItemsPaidBySeller)
        Line3.AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.OtherItemsPaidBySeller)
        Line4.AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.OtherItemsPaidBySeller)
        Line5.AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.OtherItemsPaidBySeller)
        Line6.AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.OtherItemsPaidBySeller)
        Line7.AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.OtherItemsPaidBySeller)
        If grp1300More_.DataTable.Rows.Count > 0 Then
            grp1300More_.AppendMoreSummaryItems(dt, Constants.SummaryItemType.OtherItemsPaidBySeller)
        Else
            'No more lines, so send the 1308 fee
            Line8.AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.OtherItemsPaidBySeller)
        End If
    End Sub
End Class
