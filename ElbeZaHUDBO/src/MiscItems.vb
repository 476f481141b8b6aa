' Holds itemized charge lines in one DataTable under a Guid LineID, each tagged with a group
' number and a party. Callers read a group and party through GetDataView, pad it with
' AddEmptyRows, total it with GroupTotal, and copy the total into the matching Purchase field with
' UpdateMainData. Table events guard the entry points: rows may only be created through AddNew and
' deleted through Delete or ClearDataTable. Column edits mark the manager dirty except while
' AddNew runs or data is loading. SaveToCache deletes blank rows and commits, and Save writes what
' remains as XML.
Option Explicit On

Imports Microsoft.VisualBasic
Imports System
Imports System.Data

''' <summary>
''' This is a helper class for the itemized charge line records.
''' </summary>
Public Class MiscItems
    Public Const ColLineID As String = "LineID"
    Public Const colGrpLineNum As String = "GrpLineNum"
    Public Const colItemForID As String = "ItemForID"
    Public Const colDescription As String = "Description"
    Public Const colAmount As String = "Amount"

    Private Const LineTotal As String = "LineTot"
    ''' <summary>
    ''' AddEmptyRows pads each group and party view up to this many rows.
    ''' </summary>
    Private Const DefaultBlankRowCnt As Integer = 5

    ''' <summary>
    ''' Borrower and BuySide share Buyer's value, so all three filter to the same rows.
    ''' </summary>
    Public Enum ItemPartyID
        Buyer = 1
        Seller = 2
        Borrower = Buyer
        BuySide = Buyer
    End Enum

    ''' <summary>
    ''' The alias names share the numeric values of the L members, so Select Case on the L members
    ''' also covers every alias.
    ''' </summary>
    Public Enum GroupID
        L801 = 801
        L802 = 802
        L1100oc = 1100
        L1102 = 1102
        L1103 = 1103
        L1104 = 1104
        L1107 = 1107
        L1108 = 1108
        L1109 = 1109
        ' names the screens and reports use
        Misc = L801
        MiscTwo = L802
        rbkprice = L802
        OCLine1 = L1100oc
        OCLine3 = L1102
        OCLine4 = L1103
        OCLine5 = L1104
        OCLine8 = L1107
        NewHomeWarranty1 = L1108
        NewHomeWarranty2 = L1109
        Group1100 = L1100oc
        Group1102 = L1102
        Group1104 = L1104
        Group1109 = L1109
        Group801 = L801
        Grp801 = L801
        Line801 = L801
        Group802 = L802
        Grp802 = L802
        Line802 = L802
        Grp1100 = L1100oc
        Line1100 = L1100oc
        Grp1102 = L1102
        Line1102 = L1102
        Group1103 = L1103
        Grp1103 = L1103
        Line1103 = L1103
        Grp1104 = L1104
        Line1104 = L1104
        Group1107 = L1107
        Grp1107 = L1107
        Line1107 = L1107
        Group1108 = L1108
        Grp1108 = L1108
        Line1108 = L1108
        Grp1109 = L1109
        Line1109 = L1109
        Grp801at = L801
        Grp802rm = L802
        Grp1100oc = L1100oc
        Grp1102at = L1102
        Grp1103p = L1103
        Grp1104p = L1104
        Grp1107e = L1107
        Grp1108tr = L1108
        Grp1109lp = L1109
    End Enum

#Region " - Private vars. - "
    Private ParentBO_ As Purchase
    Protected WithEvents table_ As DataTable
#End Region

#Region " - Private vars for AFTER and BEFORE save. - "
    ''' <summary>
    ''' True only while AddNew runs. It lets TableNewRow accept the row and stops ColumnChanged from
    ''' marking the data dirty.
    ''' </summary>
    Private mbNewRec As Boolean = False
    ''' <summary>
    ''' A one-time permission: Delete or ClearDataTable sets it, and RowDeleting clears it after
    ''' allowing one deletion.
    ''' </summary>
    Private Deleting As Boolean

#End Region

#Region " - Private Properties - "
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Private ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property
#End Region

#Region " - Constructors - "
    ''' <summary>
    ''' When this object is created it passes
    ''' a reference to the purchase object.
    ''' </summary>
    ''' <param name="Parent">The BO Parent</param>
    Friend Sub New(ByVal Parent As Purchase)

        ParentBO_ = Parent
        Dim PK(0) As DataColumn

        table_ = New DataTable("MiscItems")
        With table_.Columns
            PK(0) = .Add(ColLineID, System.Type.GetType("System.Guid"))
            .Add(colGrpLineNum, System.Type.GetType("System.Int16"))
            .Add(colItemForID, System.Type.GetType("System.Int16"))
            .Add(colDescription, System.Type.GetType("System.String"))
            .Add(colAmount, System.Type.GetType("System.Double"))
        End With
        table_.PrimaryKey = PK
    End Sub
#End Region

    ''' <summary>
    ''' Returns "" for any value not listed. The L1109 header is built from the current description
    ''' of Group1100 Line9.
    ''' </summary>
    Public Function GetHeaderDescription(ByVal GrpNum As GroupID) As String

        GetHeaderDescription = ""

        Select Case GrpNum
            Case GroupID.L801
                GetHeaderDescription = "Lender’s Origination Charge Itemization (Line 801)"
            Case GroupID.L802
                GetHeaderDescription = "Itemization of Loan Related Credit or Points (Line 802)"
            Case GroupID.L1100oc
                GetHeaderDescription = "Misc Title Charges Added (Included in Line 1101)"
            Case GroupID.L1102
                GetHeaderDescription = "Settlement or Closing Fee Itemization (Line 1102)"
            Case GroupID.L1103
                GetHeaderDescription = "Owner’s Title Insurance Itemization (Line 1103)"
            Case GroupID.L1104
                GetHeaderDescription = "Lender’s Title Insurance Itemization (Line 1104)"
            Case GroupID.L1107
                GetHeaderDescription = "Agent’s Portion of Title Insurance Itemization (Line 1107)"
            Case GroupID.L1108
                GetHeaderDescription = "Underwriter’s Portion of Title Insurance Itemization (Line 1108)"
            Case GroupID.L1109
                GetHeaderDescription = ParentBO_.Group1100.Line9.Description & " Itemization (Line 1109)"
        End Select

    End Function

    ''' <summary>
    ''' Sums the amounts in the filtered view and rounds the running total to two decimals after
    ''' each step, so 10.1 plus 2.25 gives 12.35. Amounts whose text is blank are skipped.
    ''' </summary>
    Public Function GroupTotal(ByVal GrpNum As GroupID, ByVal LineFor As ItemPartyID) As Double
        Dim dv As System.Data.DataView
        Dim i As Integer
        GroupTotal = 0
        dv = GetDataView(GrpNum, LineFor)

        For i = 0 To dv.Count - 1
            If dv(i).Item(colAmount).ToString.Trim.Length > 0 Then
                GroupTotal = CDbl(Format(GroupTotal + dv(i).Item(colAmount), "0.00"))
            End If
        Next
    End Function

    ''' <summary>
    ''' Counts every row in the view, not only blank ones. With 2 rows, i runs from 2 to 4 and adds
    ''' 3 rows, and with 5 or more rows none are added.
    ''' </summary>
    Public Sub AddEmptyRows(ByVal GrpNum As GroupID, ByVal LineFor As ItemPartyID)
        Dim emptyRows As Integer
        emptyRows = GetDataView(GrpNum, LineFor).Count

        For i As Integer = emptyRows To DefaultBlankRowCnt - 1
            AddNew(GrpNum, LineFor)
        Next
    End Sub

    Public Function AddNew(ByVal GrpNum As GroupID, ByVal LineFor As ItemPartyID) As DataRow
        ' The Guid is passed as a string and converted when it is stored in the Guid column.
        Return AddNew(Guid.NewGuid.ToString, GrpNum, LineFor, "", 0)
    End Function

    Friend Function AddNew(ByVal LineID As String, ByVal GrpNum As GroupID, ByVal LineFor As ItemPartyID, _
                            ByVal Description As String, ByVal Amount As Double) As DataRow

        Dim row As DataRow = Nothing

        Try
            ' Set before NewRow because TableNewRow throws otherwise. Finally clears it even when
            ' adding fails.
            mbNewRec = True
            row = DataTable.NewRow
            ' The row is added before it is filled, so each Item set raises ColumnChanged, and
            ' mbNewRec keeps those changes from marking the data dirty. The LineID given here
            ' replaces the Guid set by TableNewRow.
            DataTable.Rows.Add(row)
            With row
                .Item(ColLineID) = LineID
                .Item(colGrpLineNum) = GrpNum
                .Item(colItemForID) = LineFor
                .Item(colDescription) = Description
                .Item(colAmount) = Amount
            End With
        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try
        Return row
    End Function

    Public Sub Delete(ByVal ID As Guid)

        Dim row As DataRow
        row = DataTable.Rows.Find(ID)
        If Not row Is Nothing Then
            ' The flag is set only when a row is found, so an unknown ID leaves it untouched.
            Deleting = True
            row.Delete()
        End If
    End Sub

    ''' <summary>
    ''' Builds a new view over the whole table on each call, using the numeric enum values. For
    ''' example, L1102 and Seller give "GrpLineNum = 1102 AND ItemForID = 2".
    ''' </summary>
    Public Function GetDataView(ByVal GrpNum As GroupID, ByVal LineFor As ItemPartyID) As System.Data.DataView
        Dim sFilter As String = ""
        Dim dv As System.Data.DataView

        dv = New System.Data.DataView(DataTable)

        sFilter = colGrpLineNum & " = " & CInt(GrpNum)
        sFilter &= " AND " & colItemForID & " = " & CInt(LineFor)

        dv.RowFilter = sFilter
        Return dv
    End Function

    ''' <summary>
    ''' The target field depends only on GrpNum. LineFor only selects which rows are summed.
    ''' </summary>
    Public Sub UpdateMainData(ByVal GrpNum As GroupID, ByVal LineFor As ItemPartyID)
        Dim Total As Double
        With ParentBO_
            Total = GroupTotal(GrpNum, LineFor)

            Select Case GrpNum
                Case GroupID.L801
                    .Group800.Line1Amount = Total

                Case GroupID.L802
                    .Group800.Line2Amount = Total

                Case GroupID.L1100oc
                    .Group1100.OtherCharges = Total

                Case GroupID.L1102
                    .Group1100.Line2.BorrowerAmt = Total

                Case GroupID.L1103
                    .Group1100.Line3.BorrowerAmt = Total

                Case GroupID.L1104
                    .Group1100.Line4.BorrowerAmt = Total

                Case GroupID.L1107
                    .Group1100.Line7Amount = Total

                Case GroupID.L1108
                    .Group1100.Line8Amount = Total

                Case GroupID.L1109
                    .Group1100.Line9.BorrowerAmt = Total
            End Select

        End With
    End Sub

#Region " - Public Methods - "
    Public Sub SaveToCache()
        ' Blank rows are deleted first, so the AcceptChanges that follows removes them for good,
        ' and a later CancelChanges cannot bring them back.
        ClearBlankRows()
        DataTable.AcceptChanges()
    End Sub

    Public Sub CancelChanges()
        DataTable.RejectChanges()
    End Sub

    Friend Sub ClearDataTable()
        Dim i As Integer

        ' Removes the first row as many times as the table had rows, setting Deleting before each
        ' removal so the RowDeleting guard lets it through.
        For i = 0 To DataTable.Rows.Count - 1
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    ''' <summary>
    ''' IDs are gathered into a separate table first, so the rows are not deleted while they are
    ''' being enumerated and each deletion goes through Delete and its guard.
    ''' </summary>
    Private Sub ClearBlankRows()
        Dim row As DataRow
        Dim DelItems As DataTable = New DataTable("DelItems")

        DelItems.Columns.Add(ColLineID, System.Type.GetType("System.Guid"))

        For Each row In DataTable.Rows
            If row.RowState <> DataRowState.Deleted Then
                If IsRowBlank(row) Then
                    DelItems.Rows.Add(New Object() {(row.Item(ColLineID))})
                End If
            End If
        Next

        For Each row In DelItems.Rows
            Me.Delete(CType(row.Item(ColLineID), System.Guid))
        Next

    End Sub

    ''' <summary>
    ''' A row is blank when its description is empty and its amount is null or zero.
    ''' </summary>
    Public Function IsRowBlank(ByVal row As DataRow) As Boolean
        IsRowBlank = False
        If Len(row.Item(colDescription).ToString) = 0 Then
            'Then check value
            If row.IsNull(colAmount) Then
                IsRowBlank = True
            ElseIf row.Item(colAmount) = 0 Then
                IsRowBlank = True
            End If
        End If
    End Function

#End Region

#Region " - Table Events - "
    Private Sub table__ColumnChanged(ByVal sender As Object, _
            ByVal e As System.Data.DataColumnChangeEventArgs) _
            Handles table_.ColumnChanged

        ' Edits count as user changes only outside AddNew and outside the manager's loading phase.
        If mbNewRec = False And ParentBO_.Manager.LoadingData = False Then
            ParentBO_.Manager.MarkDirty = True
        End If
    End Sub

    Private Sub table__RowDeleting(ByVal sender As Object, _
        ByVal e As System.Data.DataRowChangeEventArgs) _
        Handles table_.RowDeleting

        ' Refuses any deletion that Delete did not allow in advance, and clears the flag so each
        ' later deletion needs a new call.
        If Deleting = False Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a line item call Delete method.")
        Else
            Deleting = False
        End If
    End Sub

    ''' <summary>
    ''' Generate a Guid for the PK
    ''' </summary>
    Private Sub table__TableNewRow(ByVal sender As Object, _
        ByVal e As DataTableNewRowEventArgs) _
        Handles table_.TableNewRow

        ' Only AddNew may create rows. The Guid set here is then replaced by the LineID that
        ' AddNew passes in.
        If mbNewRec = False Then
            Throw New Exception("Call Add New Function")
        End If

        With e.Row
            .Item(ColLineID) = Guid.NewGuid
        End With
    End Sub
#End Region

    Friend Sub Save()
        Dim Item As DataRow
        Dim count As Integer
        Dim dataID As String

        ' Rows.Count includes rows marked deleted, so an element is still written when only
        ' deleted rows remain.
        If table_.Rows.Count = 0 Then
            Exit Sub 'Nothing to save
        End If

        With ParentBO_.Manager.TextWriter
            .WriteStartElement("MiscItems")
            count = 0
            For Each Item In table_.Rows
                ' Deleted rows are skipped without advancing count, so the child elements are
                ' numbered GFE1, GFE2 and so on without gaps.
                If Item.RowState = DataRowState.Deleted Then Continue For
                count = count + 1
                dataID = "GFE" & count.ToString
                .WriteStartElement(dataID)
                .WriteAttributeString(ColLineID, Item.Item(ColLineID).ToString)
                .WriteAttributeString(colGrpLineNum, Item.Item(colGrpLineNum))
                .WriteAttributeString(colItemForID, Item.Item(colItemForID))
                .WriteAttributeString(colDescription, Item.Item(colDescription).ToString)
                .WriteAttributeString(colAmount, Item.Item(colAmount).ToString)
                .WriteEndElement()
            Next
            .WriteEndElement()
        End With
    End Sub

End Class
