' Keeps set-off line items in a DataTable keyed by a Guid line ID, each holding a description, an
' amount, a paying party and a responsible party. Rows are meant to enter through AddNew and leave
' through Delete or ClearDataTable, and the table event handlers throw on other paths, guarded by
' the mbNewRec and Deleting flags. GroupTotal nets the amounts between two parties through
' filtered DataViews, and the default property formats those nets for three tag names. SaveToCache
' drops blank rows and commits; Save writes the rows that are not deleted to the manager's XML
' writer.
Imports System
Imports ElbeZa.HUD.Common

Public Class SetOffs
    Enum PartyID
        None
        Buyer
        Seller
        Lender
    End Enum
    ''' <summary>
    ''' The last three names alias the first three values, so BuyerToSeller equals BuyerSeller (1)
    ''' and lands in the same Select Case branch.
    ''' </summary>
    Enum CombGrpID
        BuyerSeller = 1
        LenderBuyer = 2
        SellerLender = 3
        BuyerToSeller = BuyerSeller	' names the set-off screen uses
        BuyerToLender = LenderBuyer
        SellerToLender = SellerLender
    End Enum

    Event SummaryNeedRefresh()
    Public Const ColLineID As String = "LineID"
    Public Const colDescription As String = "Description"
    Public Const colAmount As String = "Amount"
    Public Const colPayPartyID As String = "PayPartyID"
    Public Const colResponsiblePartyID As String = "ResponsiblePartyID"
    ''' <summary>
    ''' The only tag names GetFieldData accepts; any other name makes it throw.
    ''' </summary>
    Private BuyerSellerTot As String = "BSTot"
    Private LenderBuyerTot As String = "LBTot"
    Private SellerLenderTot As String = "SLTot"
    ''' <summary>
    ''' AddEmptyRows pads the table up to this many rows.
    ''' </summary>
    Const DefaultBlankRowCnt As Integer = 5

    Private ParentBO_ As Purchase
    Protected WithEvents table_ As DataTable
    ''' <summary>
    ''' True only while AddNew runs: TableNewRow throws when it is False, and ColumnChanged does not
    ''' mark dirty while it is True.
    ''' </summary>
    Private mbNewRec As Boolean = False '***** 09/12/05 *****

    ''' <summary>
    ''' Set just before a delete so RowDeleting lets it through; RowDeleting resets it, so each set
    ''' permits one delete.
    ''' </summary>
    Private Deleting As Boolean
    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        Dim key(0) As DataColumn
        table_ = New DataTable("OffSet")
        With table_.Columns
            ' The key column is Guid typed, so Delete can look rows up by Guid.
            key(0) = .Add(ColLineID, System.Type.GetType("System.Guid"))
            .Add(colDescription, System.Type.GetType("System.String"))
            .Add(colAmount, System.Type.GetType("System.Double"))
            .Add(colPayPartyID, System.Type.GetType("System.String"))
            .Add(colResponsiblePartyID, System.Type.GetType("System.String"))
        End With
        table_.PrimaryKey = key
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

    Public Sub AddEmptyRows()
        Dim rc As Integer = DataTable.Rows.Count

        ' The loop runs from the current count up to 4, so with 2 rows three blanks are added and
        ' with 5 or more none are.
        For ndx As Integer = rc To DefaultBlankRowCnt - 1
            AddNew()
        Next
    End Sub

    Public Function AddNew() As DataRow
        ' A blank line gets a new Guid in string form, an empty description, a zero amount and no
        ' parties.
        Return AddNew(Guid.NewGuid().ToString(), "", 0, PartyID.None, PartyID.None)
    End Function

    Friend Function AddNew(ByVal LineID As String, _
                           ByVal Description As String, _
                           ByVal Amount As Double, _
                           ByVal PayParty As PartyID, _
                           ByVal ResponsibleParty As PartyID) As DataRow

        Dim row As DataRow = Nothing
        Dim PartyValueID As Integer = 0
        Try
            mbNewRec = True '***** 09/12/05 *****
            ' NewRow fires TableNewRow, which sets a Guid that the LineID below overwrites; the
            ' row joins the table before its fields are set, so each set raises ColumnChanged and
            ' RowChanged.
            row = DataTable.NewRow
            DataTable.Rows.Add(row)

            With row
                .Item(ColLineID) = LineID
                .Item(colDescription) = Description
                .Item(colAmount) = Amount
                ' PartyID.None leaves the column DBNull, which IsRowBlank reads as empty; any
                ' other party is stored by number, e.g. Seller as 2.
                If PayParty <> PartyID.None Then
                    PartyValueID = PayParty
                    .Item(colPayPartyID) = PartyValueID
                End If

                If ResponsibleParty <> PartyID.None Then
                    PartyValueID = ResponsibleParty
                    .Item(colResponsiblePartyID) = PartyValueID
                End If
            End With
        Catch ex As Exception
            Throw
        Finally
            ' Runs even when an exception is rethrown, so direct row creation is refused again
            ' afterwards.
            mbNewRec = False '***** 09/12/05 *****
        End Try

        Return row
    End Function

    Public Sub Delete(ByVal ID As System.Guid)
        ' An unknown ID is ignored and raises no refresh.
        Dim row As DataRow = DataTable.Rows.Find(ID)
        If Not (row Is Nothing) Then
            Deleting = True
            row.Delete()
            RaiseEvent SummaryNeedRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Nets one direction against the other: for BuyerSeller, the amounts Buyer is responsible for
    ''' and Seller pays, minus those Seller is responsible for and Buyer pays. With 100.00 and 40.25
    ''' the result is 59.75. A value outside the three groups gives 0.
    ''' </summary>
    Public Function GroupTotal(ByVal PairValue As CombGrpID) As Double
        Dim Total As Double = 0
        Dim ItemsDV As System.Data.DataView = Nothing
        Dim GrpAmt1 As Double = 0
        Dim GrpAmt2 As Double = 0

        Select Case PairValue
            Case CombGrpID.BuyerSeller
                ItemsDV = GetDataView(PartyID.Buyer, PartyID.Seller)
                GrpAmt1 = GroupAmount(ItemsDV)
                ItemsDV = GetDataView(PartyID.Seller, PartyID.Buyer)
                GrpAmt2 = GroupAmount(ItemsDV)
            Case CombGrpID.LenderBuyer
                ItemsDV = GetDataView(PartyID.Buyer, PartyID.Lender)
                GrpAmt1 = GroupAmount(ItemsDV)
                ItemsDV = GetDataView(PartyID.Lender, PartyID.Buyer)
                GrpAmt2 = GroupAmount(ItemsDV)
            Case CombGrpID.SellerLender
                ItemsDV = GetDataView(PartyID.Seller, PartyID.Lender)
                GrpAmt1 = GroupAmount(ItemsDV)
                ItemsDV = GetDataView(PartyID.Lender, PartyID.Seller)
                GrpAmt2 = GroupAmount(ItemsDV)
        End Select

        ' Rounds to two decimals through a formatted string, e.g. 59.754 becomes 59.75.
        Total = CDbl(Format(GrpAmt1 - GrpAmt2, "0.00"))

        Return Total
    End Function

    Private Function GroupAmount(ByVal ItemsDV As System.Data.DataView) As Double
        Dim GrpAmt As Double = 0
        For ndx As Integer = 0 To ItemsDV.Count - 1
            ' DBNull amounts give an empty string and are skipped; the view's default row filter
            ' already leaves out deleted rows.
            If ItemsDV.Item(ndx).Item(colAmount).ToString.Trim.Length > 0 Then
                GrpAmt += ItemsDV.Item(ndx).Item(colAmount)
            End If
        Next
        Return GrpAmt
    End Function

    Public Sub SaveToCache()

        ' Blank rows go through Delete so RowDeleting allows them; AcceptChanges then drops
        ' deleted rows and commits the rest, which becomes the state CancelChanges returns to.
        ClearBlankRows()
        DataTable.AcceptChanges()
    End Sub

    Public Sub CancelChanges()
        DataTable.RejectChanges()
    End Sub

    Friend Sub ClearDataTable()
        ' The count is fixed when the loop starts and index 0 is removed each pass; Deleting is
        ' set each time because every removal passes through RowDeleting, which resets it.
        For ndx As Integer = 0 To DataTable.Rows.Count - 1
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    Private Sub ClearBlankRows()
        ' IDs are gathered into a side table first so the Rows collection is not changed while the
        ' For Each walks it.
        Dim DelItemTable As New DataTable("DelItems")
        DelItemTable.Columns.Add(ColLineID, System.Type.GetType("System.Guid"))
        Dim row As DataRow
        For Each row In DataTable.Rows
            If (row.RowState <> DataRowState.Deleted) Then
                If (IsRowBlank(row) = True) Then
                    DelItemTable.Rows.Add(New Object(0) {row.Item(ColLineID)})
                End If
            End If
        Next

        For Each row In DelItemTable.Rows
            Delete(CType(row.Item(ColLineID), Guid))
        Next
    End Sub

    ' 01/31/06
    Public Function IsRowBlank(ByVal row As DataRow) As Boolean
        ' A row is blank only with no description, neither party set and an amount that is DBNull
        ' or 0; a row with description "x" and amount 0 is kept.
        Dim rowIsBlank As Boolean = False
        If String.IsNullOrEmpty(row.Item(colDescription).ToString) AndAlso _
           String.IsNullOrEmpty(row.Item(colPayPartyID).ToString) AndAlso _
           String.IsNullOrEmpty(row.Item(colResponsiblePartyID).ToString) Then
            If row.IsNull(colAmount) Then
                rowIsBlank = True
            Else
                If row.Item(colAmount) = 0 Then
                    rowIsBlank = True
                End If
            End If
        End If
        Return rowIsBlank
    End Function

    ''' <summary>
    ''' Matches rows where both parties are in the pair, in either direction and including a party
    ''' paying for itself; LenderBuyer gives "ResponsiblePartyID in (1, 3) AND PayPartyID in (1,
    ''' 3)". A value outside the three groups filters on (0, 0).
    ''' </summary>
    Public Function GetDataView(ByVal PairValue As CombGrpID) As System.Data.DataView

        Dim fltr As String = ""
        Dim Resp1 As PartyID = PartyID.None
        Dim Resp2 As PartyID = PartyID.None
        Select Case PairValue

            Case CombGrpID.BuyerSeller
                Resp1 = PartyID.Buyer
                Resp2 = PartyID.Seller
            Case CombGrpID.LenderBuyer
                Resp1 = PartyID.Buyer
                Resp2 = PartyID.Lender
            Case CombGrpID.SellerLender
                Resp1 = PartyID.Seller
                Resp2 = PartyID.Lender
        End Select

        fltr = "ResponsiblePartyID in (" & CInt(Resp1) & ", " & CInt(Resp2) & ") AND PayPartyID in (" & CInt(Resp1) & ", " & CInt(Resp2) & ")"
        Dim dv = New System.Data.DataView(DataTable)
        dv.RowFilter = fltr
        Return dv
    End Function

    Private Function GetDataView(ByVal Responsible As PartyID, ByVal Payor As PartyID) As System.Data.DataView
        Dim fltr As String = ""
        Dim dv = New System.Data.DataView(DataTable)
        ' A single direction, e.g. Seller responsible and Lender paying gives "ResponsiblePartyID
        ' = 2 AND PayPartyID = 3".
        fltr = "ResponsiblePartyID = " & CInt(Responsible) & " AND PayPartyID = " & CInt(Payor)
        dv.RowFilter = fltr
        Return dv
    End Function


    ''' <summary>
    ''' Negative totals are shown in parentheses, e.g. -59.75 becomes "(59.75)"; a tag outside the
    ''' three names leaves retV Nothing and throws.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim tot As Double
            Dim retV As String = Nothing
            tot = 0
            Select Case FieldName
                Case BuyerSellerTot
                    tot = GroupTotal(CombGrpID.BuyerSeller)
                    retV = Format(tot, "#,##0.00;(#,##0.00)")
                Case LenderBuyerTot
                    tot = GroupTotal(CombGrpID.LenderBuyer)
                    retV = Format(tot, "#,##0.00;(#,##0.00)")
                Case SellerLenderTot
                    tot = GroupTotal(CombGrpID.SellerLender)
                    retV = Format(tot, "#,##0.00;(#,##0.00)")
            End Select
            If retV Is Nothing Then
                Throw New Exception("so." & FieldName & " Not an valid field tag.")
            End If
            Return retV
        End Get
    End Property

    ''' <summary>
    ''' Only edits made outside AddNew and outside the manager's data loading mark the manager
    ''' dirty.
    ''' </summary>
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        '***** 09/12/05 *****
        If mbNewRec = False And ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Manager.MarkDirty = True
        End If
        '***** 09/12/05 *****
    End Sub

    Private Sub table__RowChanged(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowChanged
        ' Every row change, additions included, asks listeners to refresh their summaries.
        RaiseEvent SummaryNeedRefresh()
    End Sub

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        ' A delete not preceded by setting Deleting is cancelled and rejected with an exception; a
        ' permitted one consumes the flag.
        If Deleting = False Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a line item call Delete method.")
        Else
            Deleting = False
        End If
    End Sub

    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        ' Blocks rows created through NewRow anywhere but inside AddNew.
        If mbNewRec = False Then
            Throw New Exception("Call Add New Function")
        End If
        With e.Row
            ' Gives every new row a key at once, so the primary key is never null.
            .Item(ColLineID) = Guid.NewGuid()
        End With
    End Sub

    Friend Sub Save()
        Dim row As DataRow
        Dim cnt As Integer
        Dim DMY As String
        Dim tw As System.Xml.XmlTextWriter
        ' An empty table writes no SetOffs element. Rows still marked deleted are skipped.
        If table_.Rows.Count > 0 Then
            tw = ParentBO_.Manager.TextWriter
            tw.WriteStartElement("SetOffs")
            cnt = 0
            For Each row In table_.Rows
                If row.RowState = DataRowState.Deleted Then Continue For
                cnt = cnt + 1
                ' Element names count only the rows written, GFE1, GFE2 and on, so skipped rows
                ' leave no gaps.
                DMY = "GFE" & cnt.ToString
                tw.WriteStartElement(DMY)
                ' DBNull values such as unset parties are written as empty attributes.
                tw.WriteAttributeString(ColLineID, row.Item(ColLineID).ToString)
                tw.WriteAttributeString(colDescription, row.Item(colDescription).ToString)
                tw.WriteAttributeString(colAmount, row.Item(colAmount).ToString)
                tw.WriteAttributeString(colPayPartyID, row.Item(colPayPartyID).ToString)
                tw.WriteAttributeString(colResponsiblePartyID, row.Item(colResponsiblePartyID).ToString)
                tw.WriteEndElement()
            Next
            tw.WriteEndElement()
            tw = Nothing
        End If
    End Sub
End Class
