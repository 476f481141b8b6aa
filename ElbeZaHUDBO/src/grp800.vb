Public Class grp800
    ''' <summary>
    ''' The owning Purchase. Its Manager supplies the loading flag, the dirty flag and the XML
    ''' writer, and the Purchase also gives the loaded file type and the GFE group used for GFE
    ''' text.
    ''' </summary>
    Private ParentBO_ As Purchase

    ''' <summary>
    ''' Raised by UpdateLine3Amt, OnLenderNameChange and the extra-line handler so the screen can
    ''' redraw; UpdateLine3Amt raises it even when auto calculation is off.
    ''' </summary>
    Public Event UserNeedRefresh()

    'Grp800 events
    Friend Event GFENeedRefresh(ByVal RowTag As grpGFE.FixedRowTag)
    ''' <summary>
    ''' Passes the group object itself rather than a fixed row tag, because the extra lines have no
    ''' fixed row of their own.
    ''' </summary>
    Friend Event GFEGroupNeedRefresh(ByVal GrpTag As grpGFE.GroupTag, ByVal Grp As BaseMore)

    Friend Event BorrowerAmountChanged()
    Friend Event SellerAmountChanged()

#Region "Lazy instantiate line objects"

#Region "Line 3"
    Private WithEvents Line3_ As DescPayorNetBorroSeller


    ' LINE3_BORROWER_AMOUNT_CHANGED
    Private Sub GrpLine3_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line3_.BorrowerAmountChanged
        ' Refresh events are suppressed while data loads, so reading a file does not fire GFE or
        ' screen updates for every field set.
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 803 event
        RaiseEvent BorrowerAmountChanged()
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L803)
    End Sub

    ' LINES_SELLER_AMOUNT_CHANGED
    Private Sub GrpLine_SellerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line3_.SellerAmountChanged, _
    Line8_.SellerAmountChanged, Line9_.SellerAmountChanged, Line10_.SellerAmountChanged, Line11_.SellerAmountChanged, Line7_.SellerAmountChanged, _
    Line6_.SellerAmountChanged, Line5_.SellerAmountChanged, Line4_.SellerAmountChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        RaiseEvent SellerAmountChanged()
    End Sub

    ' LINE3_SELLER_AMOUNT_CHANGED
    Private Sub Line3__SellerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line3_.SellerAmountChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'recalculate line 3 amount
        UpdateLine3Amt()
        RaiseEvent SellerAmountChanged()
    End Sub

#End Region

#Region "Line 4"
    Private WithEvents Line4_ As DescPayorNetBorroSeller

    ' LINE4_PAYOR_CHANGED
    Private Sub GrpLine4__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line4_.PayorChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 804 event
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L804)
    End Sub
    ' LINE4_BORROWER_AMOUNT_CHANGED
    Private Sub GrpLine4_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line4_.BorrowerAmountChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 804 event
        RaiseEvent BorrowerAmountChanged()
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L804)
    End Sub

#End Region

#Region "Line 5"
    Private WithEvents Line5_ As DescPayorNetBorroSeller

    ' LINE5_PAYOR_CHANGED
    Private Sub GrpLine5__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line5_.PayorChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 805 event
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L805)
    End Sub
    ' LINE5_BORROWER_AMOUNT_CHANGED
    Private Sub GrpLine5_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line5_.BorrowerAmountChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 805 event
        RaiseEvent BorrowerAmountChanged()
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L805)
    End Sub

#End Region

#Region "Line 6"
    Private WithEvents Line6_ As DescPayorNetBorroSeller

    ' LINE6_PAYOR_CHANGED
    Private Sub GrpLine6__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line6_.PayorChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 806 event
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L806)
    End Sub
    ' LINE6_BORROWER_AMOUNT_CHANGED
    Private Sub GrpLine6_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line6_.BorrowerAmountChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 806 event
        RaiseEvent BorrowerAmountChanged()
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L806)
    End Sub

#End Region

#Region "Line 7"
    Private WithEvents Line7_ As DescPayorNetBorroSeller

    ' LINE7_PAYOR_CHANGED
    Private Sub GrpLine7__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line7_.PayorChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 807 event
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L807)
    End Sub

    ' LINE7_BORROWER_AMOUNT_CHANGED
    Private Sub GrpLine7_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line7_.BorrowerAmountChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 807 event
        RaiseEvent BorrowerAmountChanged()
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L807)
    End Sub
#End Region

#Region "Line 8"
    Private WithEvents Line8_ As DescPayorNetBorroSeller

    ' LINE8_PAYOR_CHANGED
    Private Sub GrpLine8__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line8_.PayorChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 808 event
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L808)
    End Sub

    ' LINE8_DESCRIPTION_CHANGED 
    Private Sub GrpLine8__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line8_.DescriptionChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 808 event
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L808)
    End Sub

    ' LINE8_BORROWER_AMOUNT_CHANGED
    Private Sub GrpLine8_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line8_.BorrowerAmountChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 808 event
        RaiseEvent BorrowerAmountChanged()
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L808)
    End Sub
#End Region

#Region "Line 9"
    Private WithEvents Line9_ As DescPayorNetBorroSeller

    ' LINE9_PAYOR_CHANGED
    Private Sub GrpLine9__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line9_.PayorChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 809 event
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L809)
    End Sub

    ' LINE9_DESCRIPTION_CHANGED 
    Private Sub GrpLine9__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line9_.DescriptionChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 809 event
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L809)
    End Sub

    ' LINE9_BORROWER_AMOUNT_CHANGED
    Private Sub GrpLine9_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line9_.BorrowerAmountChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 809 event
        RaiseEvent BorrowerAmountChanged()
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L809)
    End Sub
#End Region

#Region "Line 10"
    Private WithEvents Line10_ As DescPayorNetBorroSeller

    ' LINE10_PAYOR_CHANGED
    Private Sub GrpLine10__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line10_.PayorChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 810 event
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L810)
    End Sub

    ' LINE10_DESCRIPTION_CHANGED 
    Private Sub GrpLine10__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line10_.DescriptionChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 810 event
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L810)
    End Sub

    ' LINE10_BORROWER_AMOUNT_CHANGED
    Private Sub GrpLine10_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line10_.BorrowerAmountChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 810 event
        RaiseEvent BorrowerAmountChanged()
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L810)
    End Sub
#End Region

#Region "Line 11"
    Private WithEvents Line11_ As DescPayorNetBorroSeller

    ' LINE11_PAYOR_CHANGED
    Private Sub GrpLine11__PayorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line11_.PayorChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 811 event
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L811)
    End Sub

    ' LINE11_DESCRIPTION_CHANGED 
    Private Sub GrpLine11__DescriptionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line11_.DescriptionChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 811 event
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L811)
    End Sub

    ' LINE11_BORROWER_AMOUNT_CHANGED
    Private Sub GrpLine11_BorrowerAmountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line11_.BorrowerAmountChanged
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        'trigger GFE refresh 811 event
        RaiseEvent BorrowerAmountChanged()
        RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L811)
    End Sub
#End Region

#Region "800 More"
    Private WithEvents grp800More_ As grp800More

    ' MORE_USER_NEED_REFRESH
    Private Sub grp800More__UserNeedRefresh() Handles grp800More_.UserNeedRefresh
        ' One UserNeedRefresh from the extra lines leads to a group GFE refresh for g800 and then
        ' a screen refresh, in that order.
        If ParentBO_.Manager.LoadingData = True Then
            Exit Sub
        End If
        ' trigger GFE refresh 800 EVENT
        RaiseEvent GFEGroupNeedRefresh(grpGFE.GroupTag.g800, grp800More_)
        'trigger UI refresh
        RaiseEvent UserNeedRefresh()
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' All ten children get this group's Purchase. The defaults below are set through the line
    ''' objects' properties after the WithEvents fields hold them, so any events those setters raise
    ''' reach the handlers above.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        ' ParentBO_ must be set before the lines are created. Every handler reads
        ' ParentBO_.Manager.LoadingData, so it must not be Nothing when a line raises an event.
        ParentBO_ = Parent
        Line3_ = New DescPayorNetBorroSeller(ParentBO_)
        Line4_ = New DescPayorNetBorroSeller(ParentBO_)
        Line5_ = New DescPayorNetBorroSeller(ParentBO_)
        Line6_ = New DescPayorNetBorroSeller(ParentBO_)
        Line7_ = New DescPayorNetBorroSeller(ParentBO_)
        Line8_ = New DescPayorNetBorroSeller(ParentBO_)
        Line9_ = New DescPayorNetBorroSeller(ParentBO_)
        Line10_ = New DescPayorNetBorroSeller(ParentBO_)
        Line11_ = New DescPayorNetBorroSeller(ParentBO_)
        grp800More_ = New grp800More(ParentBO_)

        'set some default desctiption and payor for line 3,4,5,6,7
        Line3_.Description = "Your adjusted origination charges"
        Line4_.Description = "Appraisal Fee to"
        Line5_.Description = "Credit Report to"
        Line6_.Description = "Tax Service to"
        Line7_.Description = "Flood Certification"
        Line7_.Payor = "to "
        Line8_.Payor = "to "
        Line9_.Payor = "to "
        Line10_.Payor = "to "
        Line11_.Payor = "to "
        Line3_.Net = True
    End Sub


    ''' <summary>
    ''' This is write-only and forwards straight to the manager. Dirty state is tracked per file,
    ''' not per section.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property


#Region "Simple line"
    Dim L1Note_ As String = ""
    Public Property Line1Note() As String
        Get
            Return L1Note_
        End Get
        Set(ByVal Value As String)
            ' An equal value returns before MarkDirty, so entering the same text again leaves the
            ' dirty flag as it was.
            If L1Note_ = Value Then Exit Property
            MarkDirty = True
            L1Note_ = Value
        End Set
    End Property

    Dim L1Amt_ As Double = 0
    Public Property Line1Amount() As Double
        Get
            Return L1Amt_
        End Get
        Set(ByVal Value As Double)
            ' An equal value exits early. Otherwise the dirty flag is set before the loading test,
            ' so it is set while loading as well.
            If L1Amt_ = Value Then Exit Property
            MarkDirty = True
            L1Amt_ = Value
            UpdateLine3Amt()
            If ParentBO_.Manager.LoadingData = False Then
                RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L801)
            End If
        End Set
    End Property

    Dim L2Amt_ As Double = 0
    Public Property Line2Amount() As Double
        Get
            Return L2Amt_
        End Get
        Set(ByVal Value As Double)
            If L2Amt_ = Value Then Exit Property
            MarkDirty = True
            L2Amt_ = Value
            UpdateLine3Amt()
            If ParentBO_.Manager.LoadingData = False Then
                RaiseEvent GFENeedRefresh(grpGFE.FixedRowTag.L802)
            End If
        End Set
    End Property

    Dim L3AutoCalc_ As Boolean = True
    Public Property AutoCalcLine3() As Boolean
        Get
            Return L3AutoCalc_
        End Get
        Set(ByVal Value As Boolean)
            If L3AutoCalc_ = Value Then Exit Property
            MarkDirty = True
            L3AutoCalc_ = Value
            UpdateLine3Amt()
        End Set
    End Property

    Private Sub UpdateLine3Amt()
        If ParentBO_.Manager.LoadingData = True Then Exit Sub
        If AutoCalcLine3 = True Then
            Line3.BorrowerAmt = Line1Amount + Line2Amount - Line3.SellerAmt
        End If
        RaiseEvent UserNeedRefresh()
    End Sub

#End Region

#Region "Expose line objects"
    ''' <summary>
    ''' Callers get the same line objects that the WithEvents fields hold, so changes made through
    ''' these properties still run this class's handlers.
    ''' </summary>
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


    ''' <summary>
    ''' LastLine and LastRowTag must name the same line. GetFieldData and the summary items treat it
    ''' as the slot the extra lines replace.
    ''' </summary>
    Friend ReadOnly Property LastLine() As DescPayorNetBorroSeller
        Get
            Return Line11_
        End Get
    End Property
    Public ReadOnly Property LastRowTag() As grpGFE.FixedRowTag
        Get
            Return grpGFE.FixedRowTag.L811
        End Get
    End Property
    Public ReadOnly Property More() As grp800More
        Get
            Return grp800More_
        End Get
    End Property
#End Region

#Region "Total Section"
    Friend Function GetGroupBorrowerTotal() As Double
        Return Line3.BorrowerAmt + Line4.BorrowerAmt + Line5.BorrowerAmt + Line6.BorrowerAmt + Line7.BorrowerAmt + Line8.BorrowerAmt + Line9.BorrowerAmt + Line10.BorrowerAmt + Line11.BorrowerAmt
    End Function
    Friend Function GetGroupSellerTotal() As Double
        Return Line3.SellerAmt + Line4.SellerAmt + Line5.SellerAmt + Line6.SellerAmt + Line7.SellerAmt + Line8.SellerAmt + Line9.SellerAmt + Line10.SellerAmt + Line11.SellerAmt
    End Function
#End Region

    Friend Sub OnLenderNameChange(ByVal NewName As String)
        Select Case ParentBO_.LoadedFileType
            Case Constants.FileType.Refi
                ' Only refinance files cap the payor at 15 characters. The length test uses the
                ' trimmed name, but the cut keeps the first 15 characters of the untrimmed name.
                ' NewName must not be Nothing.
                If NewName.Trim.Length > 15 Then
                    ' For example, on a refinance file the 20-character name ABCDEFGHIJKLMNOPQRST
                    ' becomes ABCDEFGHIJKLMNO.
                    Line3.Payor = NewName.Substring(0, 15)
                Else
                    Line3.Payor = NewName
                End If
            ' Other file types copy the name whole, whatever its length.
            Case Else
                Line3.Payor = NewName
        End Select
        ' trigger UI refresh
        RaiseEvent UserNeedRefresh()

    End Sub

    ''' <summary>
    ''' This is the default property, so callers write obj("L4", field, type). It returns
    ''' report-ready text, not raw values.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim sResult As String = Nothing
            ' The GFE branch gets its text from the Purchase's GFE group by row tag, not from the
            ' line object, so it never reaches the per-line lookups below.
            If FieldName.Equals("GFE") Then
                Dim Tag As grpGFE.FixedRowTag = GetRowTag(LineName)
                If Tag = LastRowTag And More.DataTable.Rows.Count > 0 Then
                    sResult = ""
                Else
                    sResult = ParentBO_.GroupGFE.GetLineGfeText(Tag)
                End If
            Else
                Select Case LineName
                    Case "L1"
                        If FieldName = "Amt" Then
                            ' Zero amounts print as an empty string. Other amounts use thousands
                            ' separators and two decimals, so 1234.5 becomes "1,234.50".
                            sResult = ""
                            If Line1Amount <> 0 Then
                                sResult = Format(Line1Amount, "#,##0.00")
                            End If
                        End If
                        If FieldName = "Note" Then sResult = Line1Note
                    Case "L2"
                        If FieldName = "Amt" Then
                            sResult = ""
                            If Line2Amount <> 0 Then
                                sResult = Format(Line2Amount, "#,##0.00")
                            End If
                        End If
                    Case "L3"
                        sResult = Line3(FieldName, LoadType)
                    Case "L4"
                        sResult = Line4(FieldName, LoadType)
                    Case "L5"
                        sResult = Line5(FieldName, LoadType)
                    Case "L6"
                        sResult = Line6(FieldName, LoadType)
                    Case "L7"
                        sResult = Line7(FieldName, LoadType)
                    Case "L8"
                        sResult = Line8(FieldName, LoadType)
                    Case "L9"
                        sResult = Line9(FieldName, LoadType)
                    Case "L10"
                        sResult = Line10(FieldName, LoadType)
                    Case "L11"
                        sResult = Line11(FieldName, LoadType)
                End Select
            End If
            ' A line or field name with no match leaves sResult as Nothing and throws. An empty
            ' string is a valid result, and callers must allow for it.
            If sResult Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            Else
                Return sResult
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only L8 to L11 are mapped. Any other line name returns the enum's default value, so GFE
    ''' lookups are meant for those four lines.
    ''' </summary>
    Private ReadOnly Property GetRowTag(ByVal LineName As String) As grpGFE.FixedRowTag
        Get
            Dim enuResult As grpGFE.FixedRowTag
            Select Case LineName
                Case "L8"
                    enuResult = grpGFE.FixedRowTag.L808
                Case "L9"
                    enuResult = grpGFE.FixedRowTag.L809
                Case "L10"
                    enuResult = grpGFE.FixedRowTag.L810
                Case "L11"
                    enuResult = grpGFE.FixedRowTag.L811
            End Select
            Return enuResult
        End Get
    End Property

    Public Sub AppendNettedLines(ByRef dt As DataTable)
        Line3.AppendNettedLines(dt)
        Line4.AppendNettedLines(dt)
        Line5.AppendNettedLines(dt)
        Line6.AppendNettedLines(dt)
        Line7.AppendNettedLines(dt)
        Line8.AppendNettedLines(dt)
        Line9.AppendNettedLines(dt)
        Line10.AppendNettedLines(dt)
        Line11.AppendNettedLines(dt)
        grp800More_.AppendNettedLines(dt)
    End Sub

    Public Sub Save()
        ' The n800 element stays open after this block, so the line elements written below nest
        ' inside it.
        With ParentBO_.Manager.TextWriter
            ' Attributes must be written before any child element. XmlWriter rejects
            ' WriteAttributeString once SaveCompElement has opened a child. CStr writes
            ' L3AutoCalc_ as "True" or "False".
            .WriteStartElement("n800")
            .WriteAttributeString("N801Note", L1Note_)
            ' CStr formats the Double with the current culture, so 1234.5 is written with that
            ' culture's decimal separator, and loading has to read it back the same way.
            .WriteAttributeString("n801", CStr(L1Amt_))
            .WriteAttributeString("n802", CStr(L2Amt_))
            .WriteAttributeString("n803Option", CStr(L3AutoCalc_))
        End With
        ' Each line is saved as its own child element, n803 to n811, followed by the extra lines.
        ' Loading code has to expect these names.
        Line3_.SaveCompElement("n803")
        Line4_.SaveCompElement("n804")
        Line5_.SaveCompElement("n805")
        Line6_.SaveCompElement("n806")
        Line7_.SaveCompElement("n807")
        Line8_.SaveCompElement("n808")
        Line9_.SaveCompElement("n809")
        Line10_.SaveCompElement("n810")
        Line11_.SaveCompElement("n811")
        grp800More_.Save()
        ' This closes the n800 element opened above. The extra lines write inside it.
        ParentBO_.Manager.TextWriter.WriteEndElement()
    End Sub

    Public Sub AppendSummaryProrationItems(ByRef dt As DataTable)
        With Line3
            .AppendSummaryProrationItems(dt, "Adjusted Loan origination charges", Constants.SummaryItemType.BorrowerPOC)
        End With

        Dim sDesc As String = "Appraisal fee"
        ' " to" is appended only when a payor is present, so a blank payor leaves no dangling
        ' "to". Payor must not be Nothing here.
        If Line4.Payor.Trim.Length > 0 Then sDesc = sDesc & " to"

        With Line4
            .AppendSummaryProrationItems(dt, sDesc, Constants.SummaryItemType.BorrowerPOC)
        End With

        sDesc = "Credit Report Fee"
        If Line5.Payor.Trim.Length > 0 Then sDesc = sDesc & " to"
        With Line5
            .AppendSummaryProrationItems(dt, sDesc, Constants.SummaryItemType.BorrowerPOC)
        End With

        sDesc = "Tax Service Fee"
        If Line6.Payor.Trim.Length > 0 Then sDesc = sDesc & " to"
        With Line6
            .AppendSummaryProrationItems(dt, sDesc, Constants.SummaryItemType.BorrowerPOC)
        End With

        sDesc = "Flood Certification Fee"
        If Line7.Payor.Trim.Length > 0 Then sDesc = sDesc & " to"
        With Line7
            .AppendSummaryProrationItems(dt, sDesc, Constants.SummaryItemType.BorrowerPOC)
        End With

        With Line8
            .AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.BorrowerPOC)
        End With

        With Line9
            .AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.BorrowerPOC)
        End With

        With Line10
            .AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.BorrowerPOC)
        End With

        If grp800More_.DataTable.Rows.Count > 0 Then
            grp800More_.AppendMoreSummaryItems(dt, Constants.SummaryItemType.BorrowerPOC)
        Else
            With Line11
                .AppendSummaryProrationItems(dt, "", Constants.SummaryItemType.BorrowerPOC)
            End With
        End If
    End Sub
End Class
