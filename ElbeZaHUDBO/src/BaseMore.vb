''' <summary>
''' Keeps an editable table of extra charge lines, each with a description, a payor, a net flag and
''' borrower and seller amounts under a Guid key, and folds them back into one line of the parent
''' Purchase. Derived classes supply that parent line, say whether every row must stay, and handle
''' the refresh and merge hooks. LoadParentLastRow seeds the table from the parent line once, and
''' callers then edit through SaveToCache and Delete. Update commits the edits, drops blank rows and
''' rewrites the parent line as cleared, as the single row, or as a total. Save writes the remaining
''' rows as XML through the manager's writer.
''' </summary>
Public MustInherit Class BaseMore
    Protected ParentBO_ As Purchase

    ''' <summary>
    ''' Declared WithEvents so the TableNewRow handler below can give every new row a fresh Guid and
    ''' default values.
    ''' </summary>
    Protected WithEvents MoreDT_ As DataTable
    Private MyView_ As System.Data.DataView

    Protected MustOverride Sub RaiseNeedRefresh()
    ''' <summary>
    ''' Called by UpdateParentLastRow with the LineID of the single row, just before that row is
    ''' deleted.
    ''' </summary>
    Protected MustOverride Sub OnParentLastRowUpdate(ByVal MoreRecID As Guid)

#Region "Abstract Methods and Properties"
    Public MustOverride Sub LoadParentLastRow()

    Protected MustOverride ReadOnly Property GetParentLastRow() As DescPayorNetBorroSeller
    Friend MustOverride ReadOnly Property GetParentLastRowTag() As grpGFE.FixedRowTag
    ''' <summary>
    ''' When true, a single remaining row is still summed into a total and is not merged into the
    ''' parent line.
    ''' </summary>
    Protected MustOverride ReadOnly Property KeepAllMoreRows() As Boolean
#End Region

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        InitDataSet()
    End Sub

#Region " - Init Methods - "
    Private Sub InitDataSet()
        MoreDT_ = New DataTable("More")
        InitColumns()

        ' The default view belongs to the table, so the DataView property always returns this same
        ' object.
        MyView_ = MoreDT_.DefaultView()
        ' Only edits made through the view are blocked; code in this class changes the table
        ' directly.
        With MyView_
            .AllowNew = False
            .AllowEdit = False
            .AllowDelete = False
        End With
    End Sub

    Private Sub InitColumns()
        Dim PK(0) As DataColumn
        With MoreDT_.Columns
            ' LineID is the primary key, which lets Rows.Find in SaveToCache and Delete look rows
            ' up by Guid.
            PK(0) = .Add("LineID", System.Type.GetType("System.Guid"))
            .Add("Description", System.Type.GetType("System.String"))
            .Add("Payor", System.Type.GetType("System.String"))
            .Add("NetFlag", System.Type.GetType("System.Boolean"))
            .Add("AmountB", System.Type.GetType("System.Double"))
            .Add("AmountS", System.Type.GetType("System.Double"))
        End With
        MoreDT_.PrimaryKey = PK
    End Sub
#End Region

    ''' <summary>
    ''' By default no existing ID is reported, so a seeded row keeps the Guid given by TableNewRow.
    ''' </summary>
    Protected Overridable Function DoesGFEHasParentLastRow(ByRef GFELineID As Guid) As Boolean
        GFELineID = Guid.Empty
        Return False
    End Function

    Protected Sub LoadParentLastRow(ByVal LastParentRow As DescPayorNetBorroSeller)

        Dim row As DataRow = Nothing

        ' Seeds only an empty table. Rows.Count also counts rows marked deleted but not yet
        ' accepted, so any such row also makes this a no-op.
        If MoreDT_.Rows.Count >= 1 Then Exit Sub

        row = MoreDT_.NewRow()
        MoreDT_.Rows.Add(row)

        With row
            Dim ID As Guid = Guid.Empty
            ' When the derived class reports an existing line ID, it replaces the generated Guid
            ' so the seeded row keeps that identity.
            If DoesGFEHasParentLastRow(ID) Then
                .Item("LineID") = ID
            End If
            .Item("Description") = LastParentRow.Description
            .Item("Payor") = LastParentRow.Payor
            .Item("NetFlag") = LastParentRow.Net
            .Item("AmountB") = LastParentRow.BorrowerAmt
            .Item("AmountS") = LastParentRow.SellerAmt
        End With
    End Sub

    'Functions for accessing the datatable object
    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return MoreDT_
        End Get
    End Property

    Public ReadOnly Property DataView() As System.Data.DataView
        Get
            Return MyView_
        End Get
    End Property

    Public Sub CancelChanges()
        ' Reverts to the last AcceptChanges: rows added since then are removed and rows deleted
        ' since then come back.
        MoreDT_.RejectChanges()
    End Sub

    ''' <summary>
    ''' Updates the row found by RowID, or adds a new one when none matches. In that case the
    ''' generated Guid is written back to the caller through ByRef, so the next call updates the
    ''' same row.
    ''' </summary>
    Public Sub SaveToCache(ByRef DataLine As MoreLine)

        Dim row As DataRow

        row = MoreDT_.Rows.Find(DataLine.RowID)

        If row Is Nothing Then
            row = MoreDT_.NewRow
            MoreDT_.Rows.Add(row)
            DataLine.RowID = CType(row.Item("LineID"), System.Guid)
        End If

        With DataLine
            row.Item("Description") = .Description
            row.Item("Payor") = .Payor
            row.Item("NetFlag") = .Net
            row.Item("AmountB") = .BorrowerAmt
            row.Item("AmountS") = .SellerAmt
        End With
    End Sub

    Public Sub Delete(ByVal RowID As Guid)

        Dim row As DataRow
        row = MoreDT_.Rows.Find(RowID)
        ' An unknown ID is ignored.
        If Not row Is Nothing Then row.Delete()
    End Sub

    Public Sub Update()

        Dim pRow As DescPayorNetBorroSeller

        ' The parent line is read once and then changed in place by whichever helper runs below.
        pRow = GetParentLastRow

        Try
            ' Committing first removes rows already marked deleted, so the counts and loops below
            ' see only live rows.
            MoreDT_.AcceptChanges()
            DeleteEmptyRows()

            ' Zero rows reset the parent line. One row is copied into it unless KeepAllMoreRows is
            ' set. Otherwise it becomes a total: rows with AmountB 100 and 50 and AmountS 0 and 25
            ' give 150 and 25.
            If MoreDT_.Rows.Count = 0 Then
                ClearParentLastRow(pRow)
            ElseIf MoreDT_.Rows.Count = 1 Then
                If KeepAllMoreRows Then
                    SetDummyParentLastRow(pRow)
                Else
                    UpdateParentLastRow(pRow)
                End If
            Else
                SetDummyParentLastRow(pRow)
            End If

            ' This second commit makes final the deletion done by UpdateParentLastRow, which
            ' leaves the table empty in that case.
            MoreDT_.AcceptChanges()

        Catch ex As Exception
            Throw
        Finally

            ' Runs whether Update succeeds or the exception is rethrown.
            RaiseNeedRefresh()
        End Try

    End Sub

    Private Sub DeleteEmptyRows()
        Dim row As DataRow
        'Remove all Blank Rows
        For Each row In MoreDT_.Rows
            ' The rows were just accepted, so Delete only marks them during the loop, and the
            ' AcceptChanges after the loop removes them.
            If CanDeleteRow(row) Then row.Delete()
        Next
        MoreDT_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' A row counts as blank when its description is empty, its payor is empty or passes
    ''' Common.IsOnlyFromToText, and both amounts are zero.
    ''' </summary>
    Private Function CanDeleteRow(ByVal row As DataRow) As Boolean
        CanDeleteRow = False

        If Len(CStr(row.Item("Description"))) = 0 Then
            'if description is empty then determine if the rest of the data should be pull out
            'the reason fot this check it to avoid to delete the last record that was empty in order to prevent the creation of 
            'more unneeded data on the more grid of the GFE form and the more item on the settlement charges. 
            Dim PP As String = CStr(row.Item("Payor") & "")
            If Common.IsOnlyFromToText(PP) Or Len(PP) = 0 Then
                'First check that the payor is only the from to text
                If row.Item("AmountB") = 0 AndAlso row.Item("AmountS") = 0 Then
                    'Now check the price.
                    CanDeleteRow = True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Resets the parent line to the same defaults that TableNewRow gives a new row.
    ''' </summary>
    Private Sub ClearParentLastRow(ByVal LastParentRow As DescPayorNetBorroSeller)

        With LastParentRow
            .Description = ""
            .Payor = "to "
            .Net = False
            .BorrowerAmt = 0
            .SellerAmt = 0
        End With
    End Sub

    ''' <summary>
    ''' Copies the only row into the parent line, passes its LineID to the derived class, and marks
    ''' it deleted. The second AcceptChanges in Update then removes it.
    ''' </summary>
    Private Sub UpdateParentLastRow(ByVal LastParentRow As DescPayorNetBorroSeller)

        With LastParentRow
            .Description = CStr(MoreDT_.Rows(0).Item("Description"))
            .Payor = CStr(MoreDT_.Rows(0).Item("Payor"))
            .Net = CBool(MoreDT_.Rows(0).Item("NetFlag"))

            .BorrowerAmt = CDbl(MoreDT_.Rows(0).Item("AmountB"))
            .SellerAmt = CDbl(MoreDT_.Rows(0).Item("AmountS"))
        End With

        OnParentLastRowUpdate(CType(MoreDT_.Rows(0).Item("LineID"), System.Guid))
        MoreDT_.Rows(0).Delete()

    End Sub

    Private Sub SetDummyParentLastRow(ByVal LastParentRow As DescPayorNetBorroSeller)

        Dim row As DataRow
        Dim BorrowerTot As Double = 0
        Dim SellerTot As Double = 0

        ' Only rows not marked deleted are added to the borrower and seller totals.
        For Each row In MoreDT_.Rows
            If row.RowState <> System.Data.DataRowState.Deleted Then
                BorrowerTot += row.Item("AmountB")
                SellerTot += row.Item("AmountS")
            End If
        Next

        With LastParentRow
            .Description = "Total from addendum"
            .Payor = ""
            .Net = False
            .BorrowerAmt = BorrowerTot
            .SellerAmt = SellerTot
        End With

    End Sub

    Private Sub MoreDT__TableNewRow(ByVal sender As Object, _
        ByVal e As DataTableNewRowEventArgs) _
        Handles MoreDT_.TableNewRow

        With e.Row
            ' Every NewRow gets a new Guid here, and SaveToCache reads this value back as the
            ' caller's RowID.
            .Item("LineID") = Guid.NewGuid()
            .Item("Description") = ""
            .Item("Payor") = "to "
            .Item("NetFlag") = False
            .Item("AmountB") = 0
            .Item("AmountS") = 0
        End With
    End Sub

    ''' <summary>
    ''' Adds one line to dt for each row whose NetFlag is set and whose AmountB plus AmountS is not
    ''' zero. For example, 40 and -40 sum to zero and are skipped. dt needs Description and
    ''' colAmount columns.
    ''' </summary>
    Public Sub AppendNettedLines(ByRef dt As DataTable)
        Dim NetVal As Double
        Dim Line As DataRow
        Dim item As DataRow
        Dim cleanPayor As String

        For Each item In MoreDT_.Rows
            NetVal = item.Item("AmountB") + item.Item("AmountS")
            If item.Item("NetFlag") And NetVal <> 0 Then

                Line = dt.NewRow()

                Line.Item("Description") = item.Item("Description")
                ' A non-empty cleaned payor is appended to the description after a space.
                cleanPayor = Common.GetCleanPayeeValue(CStr(item.Item("Payor")))
                If cleanPayor.Length > 0 Then
                    Line.Item("Description") = item.Item("Description") & " " & cleanPayor
                End If
                Line.Item("colAmount") = NetVal
                dt.Rows.Add(Line)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds one line for each row whose two amounts do not sum to zero. BuyerChanges fills both
    ''' charge columns, SellerChanges fills only SellerCharge, and any other type leaves both unset.
    ''' </summary>
    Public Sub AppendMoreSummaryItems(ByRef dt As DataTable, ByVal type As Constants.SummaryItemType)
        Dim NetVal As Double
        Dim Line As DataRow
        Dim item As DataRow
        Dim cleanPayor As String

        For Each item In MoreDT_.Rows

            NetVal = item.Item("AmountB") + item.Item("AmountS")

            If NetVal <> 0 Then
                Line = dt.NewRow()

                Line.Item("description") = item.Item("Description")

                cleanPayor = Common.GetCleanPayeeValue(CStr(item.Item("Payor")))
                If cleanPayor.Length > 0 Then
                    Line.Item("description") = item.Item("Description") & " " & cleanPayor
                End If

                Select Case type
                    Case Constants.SummaryItemType.BuyerChanges
                        Line.Item("BuyerCharge") = item.Item("AmountB")
                        Line.Item("SellerCharge") = item.Item("AmountS")

                    Case Constants.SummaryItemType.SellerChanges
                        Line.Item("SellerCharge") = item.Item("AmountS")
                End Select

                dt.Rows.Add(Line)
            End If
        Next
    End Sub

    Public Sub Save()

        Dim Item As DataRow
        Dim count As Integer
        Dim dataID As String

        ' Rows.Count includes rows marked deleted, so a table holding only deleted rows still
        ' writes an empty More element.
        If MoreDT_.Rows.Count = 0 Then
            Exit Sub 'Nothing to save
        End If

        With ParentBO_.Manager.TextWriter
            .WriteStartElement("More")
            count = 0
            For Each Item In MoreDT_.Rows
                ' Deleted rows are skipped without advancing count, so the element names More1,
                ' More2 and so on stay consecutive.
                If Item.RowState = DataRowState.Deleted Then Continue For
                count = count + 1
                dataID = "More" & count.ToString
                .WriteStartElement(dataID)
                .WriteAttributeString("LineID", Item.Item("LineID").ToString)
                .WriteAttributeString("Description", Item.Item("Description"))
                .WriteAttributeString("Payor", Item.Item("Payor"))
                .WriteAttributeString("NetFlag", Item.Item("NetFlag"))
                .WriteAttributeString("AmountB", Item.Item("AmountB"))
                .WriteAttributeString("AmountS", Item.Item("AmountS"))
                .WriteEndElement()
            Next
            .WriteEndElement()
        End With
    End Sub

End Class
