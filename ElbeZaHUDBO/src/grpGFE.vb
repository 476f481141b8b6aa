' Keeps a comparison grid of GFE figures against HUD figures for a Purchase. A DataSet holds two
' tables: a lookup of tolerance categories, and a GFE line table whose rows are pulled from the
' parent's 800, 900, 1000, 1100, 1200 and 1300 groups, or edited by hand while ManualCompare is
' on. Fixed lines are built by AddRow and RefreshRowData through per-tag lookups for description,
' amount, tolerance, reference and sort order, and RefreshGroupData mirrors the 800 and 900 "more"
' rows; these routines do nothing while ManualCompare is set. Rows must enter through AddNew and
' leave through Delete, because the table event handlers check the mbNewRec and Deleting flags and
' refuse any other path. The ColumnChanged handler keeps the category, the 904/900 reference and
' the OrderBy column in step, and the print members and Save turn the rows and ten-percent totals
' into text and XML.
Imports System.Xml

Public Class grpGFE
    Implements iGfePrint

#Region " Constants "

    ''' <summary>
    ''' Not a column of either table: GetFieldDataToPrint accepts this name and answers it with the
    ''' row's LineNum text.
    ''' </summary>
    Public Const HudReference As String = "HudRef"

    Public Const tbTolCat As String = "TolCat"

    Public Const RelateID As String = "RelateID"

    Public Const colTolCatID As String = "TolCatID"
    Public Const ColLineID As String = "LineID"
    Public Const ColRowTag As String = "RowTag"
    Public Const ColGrpTag As String = "GrpTag"
    Public Const colToleranceID As String = "ToleranceID"
    Public Const colDescription As String = "Description"
    Public Const colReference As String = "Reference"
    Public Const colLineNum As String = "LineNum"
    Public Const colGFEAmount As String = "GFEAmount"
    Public Const colPOCAmount As String = "POCAmount"
    Public Const colHUDAmount As String = "HUDAmount"
    Public Const colSortID As String = "SortID"
    ''' <summary>
    ''' Column that the whole-grid view sorts by. Only the ColumnChanged handler fills it, from the
    ''' Reference text through GetSimplifiedOrderID, so it follows Reference automatically.
    ''' </summary>
    Private Const colSimplifiedOrderID As String = "OrderBy"
    Public Const colTotal As String = "Total"

    ''' <summary>
    ''' Reference prefix. GetReference and GetGroupReference append a number to it, giving text such
    ''' as "GFE #3", and GetSimplifiedOrderID strips it off again to rank rows.
    ''' </summary>
    Private Const PRE_GFE_REF As String = "GFE #"
    Private Const GFE_A_REF As String = "GFE A"
    ''' <summary>
    ''' LineNum prefix. Extracted rows store it followed by the line's number, so an 801 row gets
    ''' "#801".
    ''' </summary>
    Private Const PRE_LINE_TAG As String = "#"
    ''' <summary>
    ''' Sort id for rows added by hand. Extracted rows have sort ids no higher than 1307, so a view
    ''' sorted by SortID puts hand-added rows last; the value fits the Int16 SortID column.
    ''' </summary>
    Private Const DEFAULT_SORTID As Integer = 9999
    ''' <summary>
    ''' These two wrap a non-blank reference for GetLineGfeText, giving text such as "(from GFE
    ''' #3)".
    ''' </summary>
    Private Const GFE_REF_PRE_TEXT As String = "(from "
    Private Const GFE_REF_POST_TEXT As String = ")"

#End Region

#Region " Public Shared Enums "

    ''' <summary>
    ''' Signature of BeforeManualCompareChanged; a handler can set Cancel on the args to stop the
    ''' change before any state is touched.
    ''' </summary>
    Public Delegate Sub BeforePropertyChangedEventHandler(ByVal sender As Object, ByVal e As BeforePropertyChangedEventArgs)

    ''' <summary>
    ''' Stored in ToleranceID. All (-1) is never stored; it is only a GetDataView request for every
    ''' row. GetTolCategory folds the 2/4/5 and 3/6/7 families into one category each.
    ''' </summary>
    Public Enum ToleranceType
        All = -1
        None = 0
        ZeroPercent = 1
        TenPercent = 2
        NoTolerance = 3
        TenGFE3Percent = 4
        TenGFE6Percent = 5
        NoTolGFE6 = 6
        NoTolGFE11 = 7
        ' names the print screens use
        NotSet = None
        ZeroPct = ZeroPercent
        ZeroTolerance = ZeroPercent
        Control1 = ZeroPercent
        TenPct = TenPercent
        Transfer = TenGFE3Percent
        NoCtrl = NoTolGFE6
        NoLimit = NoTolerance
        ToleranceTotal = All
        ToleranceNone = NoTolerance
        Tolerance10Perc = TenPercent
        HUD800 = ZeroPercent
        POC = TenPercent
        HUD900 = NoTolerance
        HUD1000 = NoTolGFE11
    End Enum

    ''' <summary>
    ''' Stored in TolCatID and matched through the RelateID relation to the TolCat rows that
    ''' FillCategoryTable seeds for values 0 to 3.
    ''' </summary>
    Public Enum GfeTolCategoryType
        None = 0
        ZeroPctTol = 1
        TenPctTol = 2
        NoTol = 3
        a = ZeroPctTol	' names the GFE screen uses
        b = TenPctTol
        c = NoTol
        d = 4
        LenderCreditInGFE = 5
    End Enum

    ''' <summary>
    ''' The numeric value is the HUD line number, printed in LineNum as "#" plus the number. The
    ''' enum name text is stored in RowTag and is how GetDataRow finds the row again.
    ''' </summary>
    Public Enum FixedRowTag
        L221 = 221
        L521 = 521
        L801 = 801
        L802 = 802
        L803 = 803
        L804 = 804
        L805 = 805
        L806 = 806
        L807 = 807
        L808 = 808
        L809 = 809
        L810 = 810
        L811 = 811
        L901 = 901
        L902 = 902
        L903 = 903
        L904 = 904
        L905 = 905
        L1001 = 1001
        L1101 = 1101
        L1103 = 1103
        L1111 = 1111
        L1112 = 1112
        L1201 = 1201
        L1203 = 1203
        L1207 = 1207
        L1302 = 1302
        L1303 = 1303
        L1304 = 1304
        L1305 = 1305
        L1306 = 1306
        L1307 = 1307
        L1308 = 1308
        L1516 = 1516
        ' names the GFE screen uses; no row of this grid carries the 800 ones, so 801-803 keep their fixed tolerance
        DiscountPoints_800_01 = -1
        OriginationFee_800_02 = -2
        BrokerCommission_800_03 = -3
        WarehouseLenderCredit_800_03 = -4
        UnderwriterCommission_800_04 = -5
        ProcessingFee_800_05 = -6
        AdjustmentDescription1_901 = L901
        Adjustment2_902 = L902
        R904 = L904
        R905 = L905
        R1101 = L1101
        R1103 = L1103
        R1302 = L1302
        R1303 = L1303
        R1304 = L1304
        R1305 = L1305
        R1306 = L1306
        R1307 = L1307
        BorrowerCredit_108 = 108
        SellerCredit_1_200 = 200
    End Enum

    ''' <summary>
    ''' The enum name text of a group is written into both GrpTag and RowTag of the rows mirrored
    ''' from that group.
    ''' </summary>
    Public Enum GroupTag
        g800 = 800
        g900 = 900
        T800 = g800	' names the GFE screen uses
        T900G = g900
        AdjustmentsAndOtherCredits_900 = g900
        TransactionCharges_1100 = 1100
    End Enum

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Owner object: it supplies the group lines read by the lookups, the LoadingData flag, the
    ''' dirty flag and the XML writer used by Save.
    ''' </summary>
    Private ParentBO_ As Purchase
    Dim GfeDS_ As DataSet = Nothing

    ''' <summary>
    ''' Declared WithEvents so the ColumnChanged, TableNewRow and RowDeleting handlers further down
    ''' are bound to DataDT_.
    ''' </summary>
    Private WithEvents TolDT_ As DataTable
    Protected WithEvents DataDT_ As DataTable

    Private mbNewRec As Boolean = False 'Set to true only when a new record is being added.
    Private Deleting As Boolean 'Set to true only when Delete function called.

    ''' <summary>
    ''' While true, every refresh routine returns without touching the grid, so hand edits are kept.
    ''' </summary>
    Private ManualCompare_ As Boolean = False
    Private AutoGFEPrint_ As Boolean = True
    ''' <summary>
    ''' Read by GetFieldData only when the ten-percent difference is negative, and written by Save
    ''' as GfeNegPrintOpt.
    ''' </summary>
    Private GfeHudNegPrintOption_ As Integer = Constants.GfeHudNegativeDiffPrintOption.DonotPrint

#End Region

#Region " Properties "

    Public Event BeforeManualCompareChanged As BeforePropertyChangedEventHandler
    Public Event ManualCompareChanged As EventHandler

    ''' <summary>
    ''' Forwards to the parent's manager; this class only ever sets it to True.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Public Property GfeHudNegPrintOption() As Integer
        Get
            Return GfeHudNegPrintOption_
        End Get
        Set(ByVal Value As Integer)
            ' A repeated value exits early so it does not mark the parent dirty.
            If GfeHudNegPrintOption_ = Value Then Exit Property
            MarkDirty = True
            GfeHudNegPrintOption_ = Value
        End Set
    End Property

    Public Property ManualCompare() As Boolean
        Get
            Return ManualCompare_
        End Get
        Set(ByVal Value As Boolean)
            If ManualCompare_ = Value Then Exit Property

            ' The Before event is raised only when not loading, so restoring saved data never
            ' prompts. A cancel from any handler leaves both the value and the dirty flag
            ' untouched.
            Dim evArgs As New BeforePropertyChangedEventArgs(Value)
            If Not ParentBO_.Manager.LoadingData Then
                RaiseEvent BeforeManualCompareChanged(Me, evArgs)
            End If
            If evArgs.Cancel Then Exit Property

            MarkDirty = True
            ManualCompare_ = Value
            If Not ParentBO_.Manager.LoadingData Then
                ' Switching back to automatic clears the grid and rebuilds every row from the
                ' parent, so hand edits made while manual are discarded. The changed event is then
                ' raised with Nothing for both sender and args.
                If Not ManualCompare_ Then RefreshAll()
                RaiseEvent ManualCompareChanged(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property AutoGFEPrint() As Boolean
        Get
            Return AutoGFEPrint_
        End Get
        Set(ByVal Value As Boolean)
            If AutoGFEPrint_ = Value Then Exit Property
            MarkDirty = True
            AutoGFEPrint_ = Value
        End Set
    End Property

    Public ReadOnly Property GFEDS() As DataSet
        Get
            Return GfeDS_
        End Get
    End Property

    ''' <summary>
    ''' Private alias for DataDT_ used by most members.
    ''' </summary>
    Private ReadOnly Property DataTable() As DataTable
        Get
            Return DataDT_
        End Get
    End Property

#End Region

#Region " Constructor "

    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New()
        ParentBO_ = Parent

        ' Order matters. InitDS builds the tables and the RelateID relation, and FillCategoryTable
        ' must seed the category keys before GFE rows carry TolCatID values. ManualCompare_ is
        ' still False at this point, so the eight always-extracted rows are always created.
        InitDS()
        FillCategoryTable()
        If Not ManualCompare Then CreateAlwaysExtractRows()

    End Sub

#End Region

#Region " DS & Tables Definitions "

    Private Sub InitDS()
        ' One-element array reused to set the single-column primary key of each table in turn.
        Dim a(0) As DataColumn
        Dim tmpCol As DataColumn

        GfeDS_ = New DataSet

        'Category tolerance table
        TolDT_ = New DataTable(tbTolCat)
        With TolDT_.Columns
            a(0) = .Add(colTolCatID, Type.GetType("System.Int16"))
            .Add(colDescription, Type.GetType("System.String"))
        End With
        TolDT_.PrimaryKey = a

        DataDT_ = New DataTable("GFE")
        With DataDT_.Columns
            a(0) = .Add(ColLineID, Type.GetType("System.Guid"))
            .Add(ColRowTag, Type.GetType("System.String"))
            .Add(ColGrpTag, Type.GetType("System.String"))
            .Add(colToleranceID, Type.GetType("System.Int16"))
            .Add(colTolCatID, Type.GetType("System.Int16"))
            .Add(colDescription, Type.GetType("System.String"))
            .Add(colReference, Type.GetType("System.String"))
            .Add(colLineNum, Type.GetType("System.String"))
            .Add(colGFEAmount, Type.GetType("System.Double"))
            .Add(colPOCAmount, Type.GetType("System.Double"))
            .Add(colHUDAmount, Type.GetType("System.Double"))
            ' Computed column equal to POCAmount plus HUDAmount; the GFE amount is not part of it.
            ' AddNew and Save never write it.
            tmpCol = New DataColumn
            With tmpCol
                .DataType = Type.GetType("System.Double")
                .ColumnName = colTotal
                .Expression = "POCAmount + HUDAmount"
            End With
            .Add(tmpCol)
            .Add(colSortID, Type.GetType("System.Int16"))
            .Add(colSimplifiedOrderID, Type.GetType("System.Int16"))
        End With
        DataDT_.PrimaryKey = a

        With GfeDS_
            .Tables.Add(TolDT_)
            .Tables.Add(DataDT_)

            ' By default Relations.Add also adds a foreign-key constraint, so any TolCatID set on
            ' a GFE row must be a key already present in TolCat.
            .Relations.Add(RelateID, TolDT_.Columns(colTolCatID), DataDT_.Columns(colTolCatID))
        End With

    End Sub

#End Region

#Region "Add/Delete"

    ''' <summary>
    ''' Adds a blank row for hand entry. Its category comes from the tolerance, and its empty RowTag
    ''' marks it as a user row, which IsRowOkToPrint always prints and GetFieldDataToPrint formats
    ''' by its own rules.
    ''' </summary>
    Public Function AddNew(ByVal Tolerance As ToleranceType) As DataRow
        Dim TolCategory As GfeTolCategoryType
        TolCategory = GetTolCategory(Tolerance)
        Return AddNew(Guid.NewGuid.ToString, "", Tolerance, TolCategory, _
                    "", "", "", 0, 0, 0, DEFAULT_SORTID)
    End Function

    ''' <summary>
    ''' Single entry point for new rows. mbNewRec must be true around NewRow because the TableNewRow
    ''' handler throws otherwise. The same flag stops ColumnChanged from recomputing references
    ''' during the fill. The row is added before its values are set because TableNewRow already gave
    ''' it a fresh Guid key; LineID is then replaced with the caller's text, which the Guid column
    ''' converts. Each assignment fires ColumnChanged, so ToleranceID sets TolCatID and Reference
    ''' sets OrderBy. The Finally clears the flag even when an assignment throws.
    ''' </summary>
    Friend Function AddNew(ByVal LineID As String, ByVal RowTag As String, _
                            ByVal Tolerance As ToleranceType, _
                            ByVal TolCategory As GfeTolCategoryType, _
                            ByVal Description As String, _
                            ByVal Reference As String, ByVal LineNum As String, _
                            ByVal GFEAmount As Double, ByVal POCAmount As Double, _
                            ByVal HUDAmount As Double, ByVal SortID As Integer) As DataRow
        Dim NewRow As DataRow = Nothing

        Try
            mbNewRec = True
            NewRow = DataTable.NewRow
            DataTable.Rows.Add(NewRow)
            With NewRow
                .Item(ColLineID) = LineID
                .Item(ColRowTag) = RowTag
                .Item(colToleranceID) = Tolerance
                .Item(colTolCatID) = TolCategory
                .Item(colDescription) = Description
                .Item(colReference) = Reference
                .Item(colLineNum) = LineNum
                .Item(colGFEAmount) = GFEAmount
                .Item(colPOCAmount) = POCAmount
                .Item(colHUDAmount) = HUDAmount
                .Item(colSortID) = SortID
            End With
        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try

        Return NewRow

    End Function

    ''' <summary>
    ''' Looks the row up by primary key. The Deleting flag is what lets the RowDeleting handler
    ''' accept the removal. An unknown ID does nothing and does not mark the parent dirty.
    ''' </summary>
    Public Sub Delete(ByVal ID As Guid)
        Dim tmpRow As DataRow

        tmpRow = DataTable.Rows.Find(ID)
        If tmpRow IsNot Nothing Then
            Deleting = True
            DataTable.Rows.Remove(tmpRow)
            MarkDirty = True
        End If

    End Sub

#End Region
#Region "DataView"

    ''' <summary>
    ''' Builds a fresh view over the whole table. For example, a request for TenGFE3Percent (4)
    ''' gives the filter "ToleranceID in (2, 4, 5)", so all ten-percent variants print together
    ''' sorted by SortID. -1 returns every row sorted by OrderBy, and any other value matches
    ''' exactly, so None gives "ToleranceID = 0".
    ''' </summary>
    Public Function GetDataView(ByVal Tolerance As Integer) As System.Data.DataView Implements iGfePrint.GetDataView
        Dim filter As String = ""
        Dim sort As String = "SortID"
        Dim dv As System.Data.DataView = New System.Data.DataView(DataTable)
        With dv
            Select Case Tolerance
                Case -1 'All
                    filter = ""
                    sort = colSimplifiedOrderID
                Case ToleranceType.TenPercent, ToleranceType.TenGFE3Percent, ToleranceType.TenGFE6Percent
                    filter = "ToleranceID in (" & ToleranceType.TenPercent & ", " & ToleranceType.TenGFE3Percent & ", " & ToleranceType.TenGFE6Percent & ")"
                Case ToleranceType.NoTolerance, ToleranceType.NoTolGFE6, ToleranceType.NoTolGFE11
                    filter = "ToleranceID in (" & ToleranceType.NoTolerance & ", " & ToleranceType.NoTolGFE6 & ", " & ToleranceType.NoTolGFE11 & ")"
                Case Else
                    filter = "ToleranceID = " & Tolerance
            End Select

            .RowFilter = filter
            .Sort = sort
        End With
        Return dv
    End Function

#End Region

#Region "Print Methods"

    Public ReadOnly Property GetFieldDataToPrint(ByVal RowView As DataRowView, ByVal ColName As String) As String Implements iGfePrint.GetFieldDataToPrint
        Get
            Dim ColData As String = Nothing
            Dim tag As String
            Select Case ColName
                Case colLineNum
                    ' In manual mode the 901 row prints a per-day interest text built from the
                    ' parent's rate instead of its stored LineNum.
                    If ManualCompare AndAlso RowView.Item(ColRowTag) = FixedRowTag.L901.ToString Then
                        ColData = Get901HudLineNumDescription()
                    Else
                        ColData = RowView(ColName) & ""
                    End If
                Case HudReference
                    ColData = RowView(colLineNum).ToString
                Case colDescription, colReference
                    ColData = RowView.Item(ColName) & ""
                ' For amount columns a blank result means nothing prints. A row with any RowTag
                ' (fixed or group) shows zero as "0.00". A hand-added row shows "0.00" only when
                ' at least one of its amounts is non-zero. A non-zero value is formatted, so
                ' 1234.5 prints "1,234.50".
                Case colPOCAmount, colGFEAmount, colHUDAmount, colTotal
                    ColData = ""
                    tag = RowView(ColRowTag).ToString
                    If RowView(ColRowTag).ToString.Trim.Length > 0 Then
                        ColData = "0.00"
                    Else
                        If Not RowView.Row.IsNull(colPOCAmount) AndAlso RowView(colPOCAmount) <> 0 Then
                            ColData = "0.00"
                        End If
                        If Not RowView.Row.IsNull(colGFEAmount) AndAlso RowView(colGFEAmount) <> 0 Then
                            ColData = "0.00"
                        End If
                        If Not RowView.Row.IsNull(colHUDAmount) AndAlso RowView(colHUDAmount) <> 0 Then
                            ColData = "0.00"
                        End If
                        If Not RowView.Row.IsNull(colTotal) AndAlso RowView(colTotal) <> 0 Then
                            ColData = "0.00"
                        End If
                    End If
                    If Not RowView.Row.IsNull(ColName) AndAlso RowView(ColName) <> 0 Then
                        ColData = Format(RowView(ColName), "#,##0.00")
                    End If
            End Select
            ' ColData stays Nothing only for a column name none of the cases accept, and that is
            ' reported as an error rather than printed.
            If ColData Is Nothing Then
                Throw New Exception(ColName & " Not an valid GFE field tag.")
            End If
            GetFieldDataToPrint = ColData
        End Get
    End Property

    ''' <summary>
    ''' Manual mode prints everything. Otherwise the eight always-extracted rows and every
    ''' hand-added row (blank RowTag) print, and any other row prints only if one of its amounts is
    ''' non-zero.
    ''' </summary>
    Public Function IsRowOkToPrint(ByVal row As DataRowView) As Boolean Implements iGfePrint.IsRowOkToPrint
        Dim RowTag As String = row(ColRowTag).ToString
        If ManualCompare Then Return True

        Select Case RowTag
            Case FixedRowTag.L801.ToString, FixedRowTag.L802.ToString, FixedRowTag.L803.ToString, _
                FixedRowTag.L901.ToString, FixedRowTag.L903.ToString, FixedRowTag.L1001.ToString, _
                FixedRowTag.L1201.ToString, FixedRowTag.L1203.ToString
                Return True

        End Select

        If row.Row(ColRowTag).ToString.Trim.Length = 0 Then
            Return True
        End If

        If Not row.Row.IsNull(colPOCAmount) AndAlso row(colPOCAmount) <> 0 Then
            Return True
        End If
        If Not row.Row.IsNull(colGFEAmount) AndAlso row(colGFEAmount) <> 0 Then
            Return True
        End If
        If Not row.Row.IsNull(colHUDAmount) AndAlso row(colHUDAmount) <> 0 Then
            Return True
        End If
        If Not row.Row.IsNull(colTotal) AndAlso row(colTotal) <> 0 Then
            Return True
        End If

        Return False

    End Function

#End Region

#Region " Fill Tolerance Ref Tables "

    ''' <summary>
    ''' Seeds the four lookup rows. Their keys must equal the values GetTolCategory returns (0 to 3)
    ''' so the RelateID constraint accepts every category a GFE row is given.
    ''' </summary>
    Private Sub FillCategoryTable()
        Dim row As DataRow = Nothing

        row = TolDT_.NewRow
        With row
            .Item(colTolCatID) = GfeTolCategoryType.None
            .Item(colDescription) = "Bucket 0: Select Tolerance Requirement"
        End With
        TolDT_.Rows.Add(row)

        row = TolDT_.NewRow
        With row
            .Item(colTolCatID) = GfeTolCategoryType.ZeroPctTol
            .Item(colDescription) = "Bucket 1: Charges That Cannot Increase"
        End With
        TolDT_.Rows.Add(row)

        row = TolDT_.NewRow
        With row
            .Item(colTolCatID) = GfeTolCategoryType.TenPctTol
            .Item(colDescription) = "Bucket 2: Charges That in Total Cannot Increase More Than 10%"
        End With
        TolDT_.Rows.Add(row)

        row = TolDT_.NewRow
        With row
            .Item(colTolCatID) = GfeTolCategoryType.NoTol
            .Item(colDescription) = "Bucket 3: Charges That Can Change"
        End With
        TolDT_.Rows.Add(row)

    End Sub

#End Region

#Region " Refresh Data Table "

    ''' <summary>
    ''' These eight tags are the same ones IsTagRowNeededInGFE always includes and IsRowOkToPrint
    ''' always prints, so they appear even when their amounts are zero.
    ''' </summary>
    Private Sub CreateAlwaysExtractRows()
        AddRow(FixedRowTag.L801)
        AddRow(FixedRowTag.L802)
        AddRow(FixedRowTag.L803)
        AddRow(FixedRowTag.L901)
        AddRow(FixedRowTag.L903)
        AddRow(FixedRowTag.L1001)
        AddRow(FixedRowTag.L1201)
        AddRow(FixedRowTag.L1203)
    End Sub

    ''' <summary>
    ''' The table is emptied first, so every RefreshRowData call below takes its add branch. Rows
    ''' are added in call order, but the print views sort by SortID or OrderBy, so this order does
    ''' not decide display order.
    ''' </summary>
    Private Sub RefreshAll()
        ClearDataTable()
        Refresh800Group()
        Refresh900Group()
        RefreshRowData(FixedRowTag.L1001)
        RefreshRowData(FixedRowTag.L1101)
        RefreshRowData(FixedRowTag.L1103)
        RefreshRowData(FixedRowTag.L1201)
        RefreshRowData(FixedRowTag.L1203)
        Refresh1300Group()
    End Sub

    Private Sub Refresh800Group()
        RefreshRowData(FixedRowTag.L801)
        RefreshRowData(FixedRowTag.L802)
        RefreshRowData(FixedRowTag.L803)
        RefreshRowData(FixedRowTag.L804)
        RefreshRowData(FixedRowTag.L805)
        RefreshRowData(FixedRowTag.L806)
        RefreshRowData(FixedRowTag.L807)
        RefreshRowData(FixedRowTag.L808)
        RefreshRowData(FixedRowTag.L809)
        RefreshRowData(FixedRowTag.L810)

        ' When the group's "more" table has rows they are mirrored as group rows. Otherwise the
        ' parent's last fixed line is refreshed as an ordinary tagged line.
        With ParentBO_.Group800
            If .More.DataTable.Rows.Count > 0 Then
                RefreshGroupData(GroupTag.g800, .More)
            Else
                RefreshRowData(.More.GetParentLastRowTag)
            End If
        End With
    End Sub

    Private Sub Refresh900Group()
        RefreshRowData(FixedRowTag.L901)
        RefreshRowData(FixedRowTag.L902)
        RefreshRowData(FixedRowTag.L903)
        RefreshRowData(FixedRowTag.L904)

        With ParentBO_.Group900
            If .More.DataTable.Rows.Count > 0 Then
                RefreshGroupData(GroupTag.g900, .More)
            Else
                RefreshRowData(.More.GetParentLastRowTag)
            End If
        End With
    End Sub

    Private Sub Refresh1300Group()
        RefreshRowData(FixedRowTag.L1302)
        RefreshRowData(FixedRowTag.L1303)
        RefreshRowData(FixedRowTag.L1304)
        RefreshRowData(FixedRowTag.L1305)
        RefreshRowData(FixedRowTag.L1306)
        RefreshRowData(FixedRowTag.L1307)
    End Sub

    Private Function Get901HudLineNumDescription() As String
        Dim HudLineNumDescription As String = ""

        ' For a rate of 45.5 this gives "#901 $45.50/day".
        HudLineNumDescription = PRE_LINE_TAG & "901" & " $" & Format(ParentBO_.Group900.Line1DatesRate.Amount, "#,##0.00") & "/day"

        Return HudLineNumDescription
    End Function

    ''' <summary>
    ''' Standard lines get fixed text. Lines whose wording is user-entered take the parent line's
    ''' trimmed description. Any other tag, such as L1111, throws.
    ''' </summary>
    Private Function GetLineDescription(ByVal RowTag As FixedRowTag) As String
        Dim Dscr As String = ""
        Dim tmpLine As DescPayorNetBorroSeller

        Select Case RowTag
            Case FixedRowTag.L801
                Dscr = "Our origination charge"
            Case FixedRowTag.L802
                Dscr = "Your credit or charge (points) for the specific rate chosen"
            Case FixedRowTag.L803
                Dscr = "Your adjusted origination charges"
            Case FixedRowTag.L804
                Dscr = "Appraisal fee"
            Case FixedRowTag.L805
                Dscr = "Credit report"
            Case FixedRowTag.L806
                Dscr = "Tax service"
            Case FixedRowTag.L807
                Dscr = "Flood certification"
            Case FixedRowTag.L808, FixedRowTag.L809, FixedRowTag.L810, FixedRowTag.L811, FixedRowTag.L904, FixedRowTag.L905, _
                FixedRowTag.L1302, FixedRowTag.L1303, FixedRowTag.L1304, FixedRowTag.L1305, FixedRowTag.L1306, FixedRowTag.L1307
                tmpLine = GetLine(RowTag)
                Dscr = tmpLine.Description.Trim

            Case FixedRowTag.L901
                Dscr = "Daily interest charges"
            Case FixedRowTag.L902
                Dscr = "Mortgage insurance premium"
            Case FixedRowTag.L903
                Dscr = "Homeowner’s insurance"
            Case FixedRowTag.L1001
                Dscr = "Initial deposit for your escrow account"
            Case FixedRowTag.L1101
                Dscr = "Title services and lender’s title insurance"
            Case FixedRowTag.L1103
                Dscr = "Owner’s title insurance"
            Case FixedRowTag.L1201
                Dscr = "Government recording charges"
            Case FixedRowTag.L1203
                Dscr = "Transfer taxes"

            Case Else
                Throw New Exception("Invalid Row Tag to get Tag Description.")
        End Select

        GetLineDescription = Dscr
    End Function

    ''' <summary>
    ''' The first rows of each GFE block get small ids so they sort ahead within their tolerance
    ''' view. For example, L801 gives 1, L901 gives 2 and L1203 gives 4. Any other tag sorts by its
    ''' own line number, so L804 gives 804.
    ''' </summary>
    Private Function GetSortOrderID(ByVal RowTag As FixedRowTag) As Integer
        Dim SortOrderID As Integer = 0

        Select Case RowTag
            Case FixedRowTag.L801, FixedRowTag.L1001, FixedRowTag.L1201
                SortOrderID = 1
            Case FixedRowTag.L802, FixedRowTag.L901
                SortOrderID = 2
            Case FixedRowTag.L803, FixedRowTag.L903
                SortOrderID = 3
            Case FixedRowTag.L1203
                SortOrderID = 4
            Case Else
                SortOrderID = RowTag
        End Select

        Return SortOrderID

    End Function

    ''' <summary>
    ''' Maps a tag to the parent's line object. L801, L802, L901 and L1001 have no entry and throw,
    ''' so callers read those amounts through other parent members.
    ''' </summary>
    Private Function GetLine(ByVal RowTag As FixedRowTag) As DescPayorNetBorroSeller
        Dim tmpLine As DescPayorNetBorroSeller = Nothing

        With ParentBO_
            Select Case RowTag
                Case FixedRowTag.L803
                    tmpLine = .Group800.Line3
                Case FixedRowTag.L804
                    tmpLine = .Group800.Line4
                Case FixedRowTag.L805
                    tmpLine = .Group800.Line5
                Case FixedRowTag.L806
                    tmpLine = .Group800.Line6
                Case FixedRowTag.L807
                    tmpLine = .Group800.Line7
                Case FixedRowTag.L808
                    tmpLine = .Group800.Line8
                Case FixedRowTag.L809
                    tmpLine = .Group800.Line9
                Case FixedRowTag.L810
                    tmpLine = .Group800.Line10
                Case FixedRowTag.L811
                    tmpLine = .Group800.Line11
                Case FixedRowTag.L902
                    tmpLine = .Group900.Line2
                Case FixedRowTag.L903
                    tmpLine = .Group900.Line3
                Case FixedRowTag.L904
                    tmpLine = .Group900.Line4
                Case FixedRowTag.L905
                    tmpLine = .Group900.Line5
                Case FixedRowTag.L1101
                    tmpLine = .Group1100.Line1
                Case FixedRowTag.L1103
                    tmpLine = .Group1100.Line3
                Case FixedRowTag.L1201
                    tmpLine = .Group1200.Line1
                Case FixedRowTag.L1203
                    tmpLine = .Group1200.Line3
                Case FixedRowTag.L1302
                    tmpLine = .Group1300.Line2
                Case FixedRowTag.L1303
                    tmpLine = .Group1300.Line3
                Case FixedRowTag.L1304
                    tmpLine = .Group1300.Line4
                Case FixedRowTag.L1305
                    tmpLine = .Group1300.Line5
                Case FixedRowTag.L1306
                    tmpLine = .Group1300.Line6
                Case FixedRowTag.L1307
                    tmpLine = .Group1300.Line7

                Case Else
                    Throw New Exception("Invalid Row Tag to get group line.")
            End Select
        End With

        GetLine = tmpLine
    End Function

    ''' <summary>
    ''' The HUD amount is the borrower's share of the line. A tag not listed here returns 0 instead
    ''' of throwing.
    ''' </summary>
    Private Function GetLineAmount(ByVal RowTag As FixedRowTag) As Double
        Dim Amount As Double = 0

        With ParentBO_
            Select Case RowTag
                Case FixedRowTag.L801
                    Amount = .Group800.Line1Amount
                Case FixedRowTag.L802
                    Amount = .Group800.Line2Amount
                Case FixedRowTag.L803, FixedRowTag.L804, FixedRowTag.L805, FixedRowTag.L806, FixedRowTag.L807, _
                    FixedRowTag.L808, FixedRowTag.L809, FixedRowTag.L810, FixedRowTag.L811, FixedRowTag.L902, _
                    FixedRowTag.L903, FixedRowTag.L904, FixedRowTag.L905, FixedRowTag.L1101, FixedRowTag.L1103, _
                    FixedRowTag.L1201, FixedRowTag.L1203, _
                    FixedRowTag.L1302, FixedRowTag.L1303, FixedRowTag.L1304, FixedRowTag.L1305, FixedRowTag.L1306, _
                    FixedRowTag.L1307
                    Amount = GetLine(RowTag).BorrowerAmt

                Case FixedRowTag.L901
                    Amount = .Group900.Line1BorrowerPayor.BorrowerAmt

                Case FixedRowTag.L1001
                    Amount = .Group1000.Line1BorrowerAmount

            End Select
        End With

        GetLineAmount = Amount
    End Function

    ''' <summary>
    ''' Only the starting tolerance of a fixed row. RefreshRowData keeps whatever ToleranceID the
    ''' row already has, so a user's change survives later refreshes.
    ''' </summary>
    Private Function GetToleranceType(ByVal RowTag As FixedRowTag) As ToleranceType
        Dim T As ToleranceType = ToleranceType.None

        Select Case RowTag
            Case FixedRowTag.L801, FixedRowTag.L802, FixedRowTag.L803, FixedRowTag.L1203
                T = ToleranceType.ZeroPercent
            Case FixedRowTag.L804, FixedRowTag.L805, FixedRowTag.L806, FixedRowTag.L807, _
                    FixedRowTag.L808, FixedRowTag.L809, FixedRowTag.L810, FixedRowTag.L811, FixedRowTag.L902, _
                    FixedRowTag.L1201
                T = ToleranceType.TenPercent
            Case FixedRowTag.L901, FixedRowTag.L903, FixedRowTag.L1001
                T = ToleranceType.NoTolerance
            Case FixedRowTag.L904, FixedRowTag.L905, FixedRowTag.L1101, FixedRowTag.L1103, _
                 FixedRowTag.L1302, FixedRowTag.L1303, FixedRowTag.L1304, FixedRowTag.L1305, FixedRowTag.L1306, _
                 FixedRowTag.L1307
                T = ToleranceType.None
            Case Else
                Throw New Exception("Invalid Row Tag to get Tolerance Type.")
        End Select

        GetToleranceType = T
    End Function

    ''' <summary>
    ''' 800 group rows always refer to GFE #3. 900 group rows depend on the tolerance, and a new
    ''' one, added with None, gets an empty reference.
    ''' </summary>
    Private Function GetGroupReference(ByVal GrpTag As GroupTag, ByVal Tolerance As ToleranceType) As String
        Dim Ref As String = ""

        Select Case GrpTag
            Case GroupTag.g800
                Ref = PRE_GFE_REF & "3"
            Case GroupTag.g900
                Ref = GetReferenceByTolerance(Tolerance)
            Case Else
                Throw New Exception("Invalid Group Tag to get Reference.")
        End Select

        GetGroupReference = Ref
    End Function

    ''' <summary>
    ''' Each fixed line points at one GFE block; for example, L1101 gives "GFE #4". L904 and L905
    ''' instead follow their current tolerance through GetReferenceByTolerance.
    ''' </summary>
    Private Function GetReference(ByVal RowTag As FixedRowTag, ByVal Tolerance As ToleranceType) As String
        Dim Ref As String = ""

        Select Case RowTag
            Case FixedRowTag.L801
                Ref = PRE_GFE_REF & "1"
            Case FixedRowTag.L802
                Ref = PRE_GFE_REF & "2"
            Case FixedRowTag.L803
                Ref = GFE_A_REF
            Case FixedRowTag.L804, FixedRowTag.L805, FixedRowTag.L806, FixedRowTag.L807, _
                FixedRowTag.L808, FixedRowTag.L809, FixedRowTag.L810, FixedRowTag.L811, FixedRowTag.L902
                Ref = PRE_GFE_REF & "3"
            Case FixedRowTag.L901 'GFE #10
                Ref = PRE_GFE_REF & "10"
            Case FixedRowTag.L903 'GFE #11
                Ref = PRE_GFE_REF & "11"
            Case FixedRowTag.L904, FixedRowTag.L905
                Ref = GetReferenceByTolerance(Tolerance)
            Case FixedRowTag.L1001
                Ref = PRE_GFE_REF & "9"
            Case FixedRowTag.L1101
                Ref = PRE_GFE_REF & "4"
            Case FixedRowTag.L1103
                Ref = PRE_GFE_REF & "5"
            Case FixedRowTag.L1201
                Ref = PRE_GFE_REF & "7"
            Case FixedRowTag.L1203
                Ref = PRE_GFE_REF & "8"
            Case FixedRowTag.L1302, FixedRowTag.L1303, FixedRowTag.L1304, FixedRowTag.L1305, FixedRowTag.L1306, _
                 FixedRowTag.L1307
                Ref = PRE_GFE_REF & "6"
            Case Else
                Throw New Exception("Invalid Row Tag to get Reference.")
        End Select

        GetReference = Ref
    End Function

    Private Function GetReferenceByTolerance(ByVal Tolerance As ToleranceType) As String
        Dim Ref As String = ""

        ' None gives an empty reference, TenGFE3Percent gives "GFE #3", the two GFE-6 variants
        ' give "GFE #6" and NoTolGFE11 gives "GFE #11". Any other tolerance throws in automatic
        ' mode and returns "" in manual mode.
        Select Case Tolerance
            Case ToleranceType.None
                Ref = ""
            Case ToleranceType.TenGFE3Percent
                Ref = PRE_GFE_REF & "3"
            Case ToleranceType.TenGFE6Percent, ToleranceType.NoTolGFE6
                Ref = PRE_GFE_REF & "6"
            Case ToleranceType.NoTolGFE11
                Ref = PRE_GFE_REF & "11"
            Case Else
                If Not ManualCompare Then
                    Throw New Exception("Invalid Tolerance ID to get Reference.")
                End If

        End Select

        GetReferenceByTolerance = Ref
    End Function


    ''' <summary>
    ''' Returns Guid.Empty when no row carries the tag.
    ''' </summary>
    Friend Function GetRowID(ByVal RowTag As FixedRowTag) As Guid
        Dim RowID As Guid = Guid.Empty
        Dim RowView As DataRowView = Nothing

        RowView = GetDataRow(RowTag)
        If RowView IsNot Nothing Then
            RowID = RowView(ColLineID)
        End If

        Return RowID
    End Function

    ''' <summary>
    ''' Matches the stored RowTag against the tag's enum name text, built the same way as when the
    ''' row was written, and returns the first match or Nothing.
    ''' </summary>
    Private Function GetDataRow(ByVal RowTage As FixedRowTag) As DataRowView
        Dim dv As System.Data.DataView
        Dim filter As String = ""

        dv = New System.Data.DataView(DataDT_)
        filter = ColRowTag & " = '" & RowTage.ToString & "'"
        dv.RowFilter = filter
        If dv.Count > 0 Then Return dv(0)
        Return Nothing
    End Function

    Private Function GetDataRow(ByVal RowID As Guid) As DataRowView
        Dim dv As System.Data.DataView
        Dim filter As String = ""

        dv = New System.Data.DataView(DataDT_)
        filter = ColLineID & " = '" & RowID.ToString & "'"
        dv.RowFilter = filter
        If dv.Count > 0 Then Return dv(0)
        Return Nothing
    End Function

    ''' <summary>
    ''' Live view of the rows mirrored from one group, matched on the GrpTag text.
    ''' </summary>
    Private Function GetGroupDataView(ByVal GrpTag As GroupTag) As System.Data.DataView
        Dim filter As String = ""
        Dim dv As System.Data.DataView

        dv = New System.Data.DataView(DataTable)
        filter = ColGrpTag & " = '" & GrpTag.ToString & "'"
        dv.RowFilter = filter
        Return dv
    End Function

    ''' <summary>
    ''' Copies the GFE and POC amounts from the GFE row whose key is GrpMoreRecID onto the fixed row
    ''' for RowTag. It does nothing in manual mode or when either row is missing.
    ''' </summary>
    Friend Sub OnGroupLastRowUpdate(ByVal RowTag As FixedRowTag, ByVal GrpMoreRecID As Guid)
        Dim dr As DataRowView
        Dim gdr As DataRow
        If Not ManualCompare Then
            dr = GetDataRow(RowTag)
            If dr IsNot Nothing Then
                gdr = DataTable.Rows.Find(GrpMoreRecID)
                If gdr IsNot Nothing Then
                    dr(colGFEAmount) = gdr(colGFEAmount)
                    dr(colPOCAmount) = gdr(colPOCAmount)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Brings the mirrored rows of one group in line with its "more" table. Mirrored rows use the
    ''' child rows' own LineIDs, so the two tables are matched by key. Stale mirrors are removed
    ''' first, then the parent's last fixed line is swapped for the group rows, and finally each
    ''' child is added, updated or dropped according to IsRowNeededInGFE.
    ''' </summary>
    Friend Sub RefreshGroupData(ByVal GrpTag As GroupTag, ByVal Grp As BaseMore)
        Dim dv As System.Data.DataView = Nothing
        Dim GrpDR As DataRow
        Dim tmpDR As DataRow
        Dim GrpLineNum As Integer
        Dim GFELineID As Guid
        Dim GrpGfeAmount As Double
        Dim GrpPOCAmount As Double
        Dim GrpTolerance As ToleranceType
        Dim ChildDr As DataRow
        Dim i As Integer
        Dim gRowView As DataRowView
        Dim gDR As DataRow
        Dim tmpTolSum As ToleranceType
        Dim GrpID As Guid
        Dim list As List(Of Guid)

        If Not ManualCompare Then
            dv = GetGroupDataView(GrpTag)
            list = New List(Of Guid)
            'remove rows this group no longer needs
            For i = 0 To dv.Count - 1
                ' A mirrored row whose ID no longer exists among the group's child rows is marked
                ' for removal.
                tmpDR = Grp.DataTable.Rows.Find(dv(i).Item(ColLineID))
                If tmpDR Is Nothing Then
                    list.Add(dv(i).Item(ColLineID))
                End If
            Next

            'now delete
            For Each GrpID In list
                Delete(GrpID)
            Next

            'get the last row amount and tolerance to use to init data.
            GFELineID = Guid.Empty
            GrpGfeAmount = 0
            GrpPOCAmount = 0
            GrpTolerance = ToleranceType.None
            ' With child rows present, the fixed row for the parent's last line is removed. Its
            ' GFE amount, POC amount and tolerance are saved first so a new group row with the
            ' same LineID can take them over.
            If Grp.DataTable.Rows.Count > 0 Then
                gRowView = GetDataRow(Grp.GetParentLastRowTag)
                If gRowView IsNot Nothing Then
                    GFELineID = gRowView(ColLineID)
                    GrpGfeAmount = gRowView(colGFEAmount)
                    GrpPOCAmount = gRowView(colPOCAmount)
                    GrpTolerance = CType(gRowView(colToleranceID), ToleranceType)
                    Delete(gRowView(ColLineID))
                End If
            End If


            GrpDR = Nothing
            ' Numbering continues from the parent's last line and counts every child, even skipped
            ' ones. If that line were 810, the children would be numbered #811, #812 and so on.
            GrpLineNum = Grp.GetParentLastRowTag
            For Each ChildDr In Grp.DataTable.Rows
                GrpLineNum += 1
                ' dv.Table is the whole GFE table, so Find searches every row by primary key, not
                ' only this group's view.
                GrpDR = dv.Table.Rows.Find(ChildDr.Item(ColLineID))
                If GrpDR Is Nothing Then
                    If IsRowNeededInGFE(ChildDr) Then
                        gDR = AddRow(ChildDr, GrpTag, GrpLineNum)
                        If CType(gDR(ColLineID), Guid) = GFELineID Then
                            gDR(colGFEAmount) = GrpGfeAmount
                            gDR(colPOCAmount) = GrpPOCAmount
                            gDR(colToleranceID) = GrpTolerance
                        End If
                    End If
                Else
                    If IsRowNeededInGFE(ChildDr) Then
                        ' An existing mirror keeps its own tolerance, which may have been edited,
                        ' and its reference is recomputed from it. Description, HUD amount, tags
                        ' and line number are always refreshed from the child row.
                        tmpTolSum = CType(GrpDR(colToleranceID), ToleranceType)
                        GrpDR(colDescription) = ChildDr(colDescription).ToString.Trim
                        GrpDR(colHUDAmount) = ChildDr.Item("AmountB")
                        GrpDR(colReference) = GetGroupReference(GrpTag, tmpTolSum)
                        GrpDR(ColGrpTag) = GrpTag.ToString
                        GrpDR(colLineNum) = PRE_LINE_TAG & GrpLineNum
                        GrpDR(ColRowTag) = GrpTag.ToString
                    Else
                        Delete(GrpDR(ColLineID))
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' A child row is wanted when its AmountB is non-zero or its Payor is neither empty nor
    ''' rejected by Common.IsOnlyFromToTrimText. The Or operators evaluate every operand.
    ''' </summary>
    Private Function IsRowNeededInGFE(ByVal Row As DataRow) As Boolean
        Dim Include As Boolean = False

        If Row.Item("AmountB") <> 0 Or _
            Not (String.IsNullOrEmpty(Row.Item("Payor").ToString) _
            Or Common.IsOnlyFromToTrimText(Row.Item("Payor").ToString)) Then
            Include = True
        End If

        Return Include

    End Function

    ''' <summary>
    ''' Adds, updates or removes the row for one fixed tag depending on IsTagRowNeededInGFE. On
    ''' update the stored tolerance is kept and the reference is recomputed from it, so for L904 a
    ''' chosen NoTolGFE11 keeps giving "GFE #11".
    ''' </summary>
    Friend Sub RefreshRowData(ByVal RowTag As FixedRowTag)
        Dim dr As DataRowView = Nothing
        Dim Tol As ToleranceType

        If Not ManualCompare Then
            dr = GetDataRow(RowTag)
            If dr Is Nothing Then
                'Add
                If IsTagRowNeededInGFE(RowTag) Then
                    AddRow(RowTag)
                End If
            Else
                If IsTagRowNeededInGFE(RowTag) Then
                    Tol = CType(dr(colToleranceID), ToleranceType)
                    dr(colDescription) = GetLineDescription(RowTag)
                    dr(colHUDAmount) = GetLineAmount(RowTag)
                    dr(colReference) = GetReference(RowTag, Tol)
                    dr(ColRowTag) = RowTag.ToString
                    ' DBNull.Value.ToString returns an empty string, so fixed rows carry a blank
                    ' GrpTag and GetGroupDataView never picks them up.
                    dr(ColGrpTag) = DBNull.Value.ToString
                    dr(colLineNum) = PRE_LINE_TAG & RowTag
                Else
                    Delete(dr(ColLineID))
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds a mirror of a group child row under the child's own LineID. 800 rows start at
    ''' TenPercent and 900 rows at None. HUD comes from AmountB, GFE and POC start at 0, and the
    ''' line number doubles as SortID.
    ''' </summary>
    Private Function AddRow(ByVal Row As DataRow, ByVal GrpTag As GroupTag, ByVal LineNum As Integer) As DataRow
        Dim RowID As Guid = Guid.Empty
        Dim Dscr As String = ""
        Dim Ref As String = ""
        Dim Num As String = ""
        Dim Amount As Double = 0.0
        Dim Tol As ToleranceType = ToleranceType.None
        Dim RowView As DataRow
        Dim TolCategory As GfeTolCategoryType

        Select Case GrpTag
            Case GroupTag.g800
                Tol = ToleranceType.TenPercent
            Case GroupTag.g900
                Tol = ToleranceType.None
            Case Else
                Throw New Exception("Invalid group tag.")
        End Select
        RowID = CType(Row(ColLineID), Guid)
        Dscr = Row(colDescription).ToString.Trim
        Ref = GetGroupReference(GrpTag, Tol)
        Amount = Row.Item("AmountB")
        Num = PRE_LINE_TAG & LineNum
        TolCategory = GetTolCategory(Tol)
        RowView = AddNew(RowID.ToString, GrpTag.ToString, Tol, TolCategory, _
                            Dscr, Ref, Num, _
                            0, 0, Amount, LineNum)

        ' AddNew takes no group argument, so GrpTag is filled afterwards.
        RowView(ColGrpTag) = GrpTag.ToString
        Return RowView

    End Function

    ''' <summary>
    ''' All (-1) and any value not listed fall through to the None category.
    ''' </summary>
    Friend Shared Function GetTolCategory(ByVal Tolerance As ToleranceType) As GfeTolCategoryType
        Dim CatType As GfeTolCategoryType = GfeTolCategoryType.None
        Select Case Tolerance
            Case ToleranceType.None
                CatType = GfeTolCategoryType.None
            Case ToleranceType.NoTolerance, ToleranceType.NoTolGFE11, ToleranceType.NoTolGFE6
                CatType = GfeTolCategoryType.NoTol
            Case ToleranceType.TenPercent, ToleranceType.TenGFE3Percent, ToleranceType.TenGFE6Percent
                CatType = GfeTolCategoryType.TenPctTol
            Case ToleranceType.ZeroPercent
                CatType = GfeTolCategoryType.ZeroPctTol
        End Select
        Return CatType
    End Function

    ''' <summary>
    ''' New fixed rows get a fresh Guid and all their defaults from the per-tag lookups. Only the
    ''' HUD amount is filled; GFE and POC start at 0.
    ''' </summary>
    Private Sub AddRow(ByVal RowTag As FixedRowTag)
        Dim RowID As Guid = Guid.Empty
        Dim Dscr As String = ""
        Dim Ref As String = ""
        Dim Num As String = ""
        Dim Amount As Double = 0.0
        Dim SotID As Integer = 0
        Dim Tol As ToleranceType
        Dim TolCategory As GfeTolCategoryType

        Tol = GetToleranceType(RowTag)
        RowID = Guid.NewGuid
        Dscr = GetLineDescription(RowTag)
        Ref = GetReference(RowTag, Tol)
        Num = PRE_LINE_TAG & RowTag
        Amount = GetLineAmount(RowTag)
        SotID = GetSortOrderID(RowTag)
        TolCategory = GetTolCategory(Tol)
        AddNew(RowID.ToString, RowTag.ToString, Tol, TolCategory, Dscr, Ref, Num, _
                0, 0, Amount, SotID)
    End Sub

    ''' <summary>
    ''' Decides whether a fixed tag belongs in the grid. The eight always-extracted lines are always
    ''' in. Ordinary lines need a non-zero borrower amount or a Payor that is non-empty and not
    ''' rejected by Common.IsOnlyFromToTrimText. Unknown tags throw.
    ''' </summary>
    Private Function IsTagRowNeededInGFE(ByVal RowTag As FixedRowTag) As Boolean
        Dim Include As Boolean = False
        Dim Line As DescPayorNetBorroSeller = Nothing
        Select Case RowTag
            Case FixedRowTag.L801, FixedRowTag.L802, FixedRowTag.L803, FixedRowTag.L901, FixedRowTag.L903, _
                 FixedRowTag.L1001, FixedRowTag.L1201, FixedRowTag.L1203
                Include = True

            Case FixedRowTag.L804, FixedRowTag.L805, FixedRowTag.L806, FixedRowTag.L807, _
                    FixedRowTag.L808, FixedRowTag.L809, FixedRowTag.L810, FixedRowTag.L811, FixedRowTag.L902, _
                    FixedRowTag.L904, FixedRowTag.L905, FixedRowTag.L1101, FixedRowTag.L1103

                Line = GetLine(RowTag)
                If (Line.BorrowerAmt <> 0 Or Not (String.IsNullOrEmpty(Line.Payor) Or Common.IsOnlyFromToTrimText(Line.Payor))) Then
                    Include = True
                End If

                ' The mortgage insurance line is also kept when the parent records a non-zero
                ' month count for it, even with no amount or payor.
                If RowTag = FixedRowTag.L902 And Not Include Then
                    If ParentBO_.Group900.Line2Months <> 0 Then
                        Include = True
                    End If
                End If

            Case FixedRowTag.L1302, FixedRowTag.L1303, FixedRowTag.L1304, FixedRowTag.L1305, FixedRowTag.L1306, _
                    FixedRowTag.L1307
                Line = GetLine(RowTag)
                ' 1300 lines must first be flagged Include on the parent before the amount/payor
                ' test is applied.
                If Line.Include Then
                    If (Line.BorrowerAmt <> 0 Or Not (String.IsNullOrEmpty(Line.Payor) Or Common.IsOnlyFromToTrimText(Line.Payor))) Then
                        Include = True

                    End If
                End If

            Case Else
                Throw New Exception("Invalid Row Tag to get extract record.")
        End Select

        Return Include

    End Function

#End Region

#Region " Totals "

    ''' <summary>
    ''' Sums one column over the ten-percent view (tolerances 2, 4 and 5), skipping null cells,
    ''' whose text is empty. The running total is rounded to two decimals after each row; GFE
    ''' amounts 300, null and 450.25 give 750.25.
    ''' </summary>
    Public ReadOnly Property TenToleranceTotal(ByVal FieldName As String) As Double
        Get
            Dim Total As Double = 0
            Dim DV As System.Data.DataView

            DV = GetDataView(ToleranceType.TenPercent)
            For i As Integer = 0 To DV.Count - 1
                If DV(i).Item(FieldName).ToString.Trim.Length > 0 Then
                    Total = Format(Total + DV(i).Item(FieldName), "0.00")
                End If
            Next

            TenToleranceTotal = Total
        End Get
    End Property

    ''' <summary>
    ''' Text of the HUD total minus the GFE total within the ten-percent bucket. The format puts
    ''' negatives in parentheses, so a shortfall of 50 gives "(50.00)".
    ''' </summary>
    Public ReadOnly Property TenToleranceDifferenceAmt() As String
        Get
            Dim Amt As String = ""
            Dim Total10GFE As Double = TenToleranceTotal(colGFEAmount)
            Dim Total10 As Double = TenToleranceTotal(colTotal)

            Amt = Format(Total10 - Total10GFE, "#,##0.00;(#,##0.00)")

            TenToleranceDifferenceAmt = Amt

        End Get
    End Property

    ''' <summary>
    ''' Left empty when the GFE total is zero, so nothing is divided by it. A GFE total of 1,000.00
    ''' against a HUD total of 1,150.00 gives "15.00%".
    ''' </summary>
    Public ReadOnly Property TenToleranceDifferencePercent() As String
        Get
            Dim Percent As String = ""
            Dim Total10GFE As Double = TenToleranceTotal(colGFEAmount)
            Dim Diff As String
            Dim Amt As Double

            If Total10GFE <> 0 Then
                Diff = TenToleranceDifferenceAmt
                If Diff.Trim.Length > 0 Then
                    Amt = CType(Diff, Double)
                    Percent = Format(Amt / Total10GFE * 100, "0.00") & "%"
                End If
            End If

            TenToleranceDifferencePercent = Percent
        End Get
    End Property

    ''' <summary>
    ''' The percentage is rounded to two places before the comparison, so only values above 10.00
    ''' count. A GFE total of 1,000 against 1,100.01 gives 10.00 and is not over, while 1,100.50
    ''' gives 10.05 and is over.
    ''' </summary>
    Public Function IsTenTolerancePercentOver() As Boolean
        Dim Diff As String
        Dim Over As Boolean = False
        Dim LimitA, Amt As Double

        LimitA = TenToleranceTotal(colGFEAmount)
        Diff = TenToleranceDifferenceAmt
        If Diff.Trim.Length > 0 Then
            Amt = CType(Diff, Double)
            Over = (CType(Format(Amt / LimitA * 100, "0.00"), Double) > 10)
        End If

        Return Over
    End Function

#End Region

#Region " Line Methods "

    ''' <summary>
    ''' The row count is read once, and index 0 is removed each pass until the table is empty. The
    ''' flag is set again before each removal because the RowDeleting handler clears it after every
    ''' row.
    ''' </summary>
    Friend Sub ClearDataTable()

        For k As Integer = 0 To DataTable.Rows.Count - 1
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next

    End Sub

    ''' <summary>
    ''' "GFE A" gives 3, "GFE #1" gives 1 and "GFE #2" gives 2. Numbers from 3 up move one higher,
    ''' so "GFE #3" gives 4 and "GFE #11" gives 12, which places GFE A between #2 and #3. A blank or
    ''' non-numeric reference gives 0.
    ''' </summary>
    Private Function GetSimplifiedOrderID(ByVal GFERef As String) As Integer
        Dim OrderID As Integer = 0
        Dim tmpNum As String

        If GFERef = GFE_A_REF Then
            OrderID = 3
        ElseIf GFERef.StartsWith(PRE_GFE_REF) Then
            tmpNum = GFERef.Substring(PRE_GFE_REF.Length)
            If IsNumeric(tmpNum) Then
                OrderID = CInt(tmpNum)
                If OrderID >= 3 Then
                    OrderID += 1
                End If
            End If
        End If

        Return OrderID

    End Function

    Private Sub DataDT__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles DataDT_.ColumnChanged
        If Not ParentBO_.Manager.LoadingData Then
            ' Writing OrderBy is excluded because it is derived from Reference and happens as a
            ' side effect of that handler.
            If e.Column.ColumnName <> colSimplifiedOrderID Then
                MarkDirty = True
            End If

            If e.Column.ColumnName = colToleranceID Then
                ' The category always follows the tolerance. For L904 and 900 group rows, outside
                ' AddNew and outside manual mode, the reference also follows it. Moving such a row
                ' to a tolerance GetReferenceByTolerance does not handle throws from here.
                e.Row(colTolCatID) = GetTolCategory(CType(e.ProposedValue, ToleranceType))
                If Not ManualCompare And Not mbNewRec Then
                    Select Case e.Row(ColRowTag).ToString
                        Case FixedRowTag.L904.ToString, GroupTag.g900.ToString
                            e.Row(colReference) = GetGroupReference(GroupTag.g900, CType(e.ProposedValue, ToleranceType))
                    End Select
                End If
            End If

        End If
        ' This step sits outside the LoadingData check, so OrderBy is recomputed from Reference
        ' even while data is being loaded.
        If e.Column.ColumnName = colReference Then
            e.Row(colSimplifiedOrderID) = GetSimplifiedOrderID(e.Row(colReference).ToString)
        End If

    End Sub

    Private Sub DataDT__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles DataDT_.TableNewRow
        ' Any NewRow call that does not come through AddNew is refused. The key is filled with a
        ' fresh Guid so the row can join the table before AddNew sets the real ID.
        If Not mbNewRec Then Throw New Exception("Call Add New Function")

        With e.Row
            .Item(ColLineID) = Guid.NewGuid()
            .Item(colToleranceID) = ToleranceType.None
        End With

    End Sub

    Private Sub DataDT__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles DataDT_.RowDeleting
        ' Removals not made through Delete or ClearDataTable are undone and reported. Resetting
        ' the flag means each Delete authorises exactly one row.
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a Asset/Liability call Delete method.")
        End If
        Deleting = False
    End Sub

#End Region

#Region " Print "

    ''' <summary>
    ''' Reference text for a fixed line, wrapped as "(from GFE #...)". It is empty when the row is
    ''' missing or its reference is blank.
    ''' </summary>
    Friend ReadOnly Property GetLineGfeText(ByVal RowTag As FixedRowTag) As String
        Get
            Dim Text As String = Nothing
            Dim dr As DataRowView = GetDataRow(RowTag)
            If dr Is Nothing Then
                Text = ""
            Else
                Text = GetReference(RowTag, CType(dr(colToleranceID), ToleranceType))
                If Text.Trim.Length > 0 Then
                    Text = GFE_REF_PRE_TEXT & Text & GFE_REF_POST_TEXT

                End If
            End If

            Return Text
        End Get
    End Property

    ''' <summary>
    ''' Same text for a group row found by ID. A row is treated as 800 unless its GrpTag text
    ''' matches the 900 group, so its reference is "GFE #3" or follows its tolerance.
    ''' </summary>
    Public ReadOnly Property GetLineGfeText(ByVal RecID As Guid) As String
        Get
            Dim Text As String = Nothing
            Dim dr As DataRowView = GetDataRow(RecID)
            Dim GrpTag As GroupTag
            If dr Is Nothing Then
                Text = ""
            Else
                GrpTag = GroupTag.g800
                If dr(ColGrpTag) & "" = GroupTag.g900.ToString Then
                    GrpTag = GroupTag.g900
                End If
                Text = GetGroupReference(GrpTag, CType(dr(colToleranceID), ToleranceType))
                If Text.Trim.Length > 0 Then
                    Text = GFE_REF_PRE_TEXT & Text & GFE_REF_POST_TEXT
                End If
            End If

            Return Text
        End Get
    End Property

    ''' <summary>
    ''' Only line "10Per" is supported, with GTotal (GFE total), HTotal (HUD total), GAmt
    ''' (difference) and Perc (percentage). Any other name pair leaves FldData Nothing and throws.
    ''' </summary>
    Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, _
                            ByVal LoadType As Constants.DataType) As String Implements iGfePrint.GetFieldData
        Get
            Dim FldData As String = Nothing
            Dim Total10Scr As Double
            Dim Total10 As Double
            Dim Amt10 As Double
            Dim Per10 As Double
            Select Case LineName
                Case "10Per"
                    Select Case FieldName
                        Case "GTotal"
                            FldData = ""
                            Total10Scr = TenToleranceTotal(colGFEAmount)
                            FldData = Format(Total10Scr, "#,##0.00")
                        Case "HTotal"
                            FldData = ""
                            Total10 = TenToleranceTotal(colTotal)
                            FldData = Format(Total10, "#,##0.00")
                        Case "GAmt"
                            FldData = TenToleranceDifferenceAmt
                            If FldData.Trim.Length > 0 Then
                                Amt10 = CType(FldData, Double)
                                If Amt10 >= 0 Then

                                    FldData = Format(Amt10, "#,##0.00")
                                Else
                                    ' Print option for a negative difference: PrintAsIs prints
                                    ' it, DonotPrint (the default) leaves it blank, PrintZero
                                    ' prints 0.00. Any other value keeps the parenthesised text
                                    ' from TenToleranceDifferenceAmt.
                                    Select Case GfeHudNegPrintOption_
                                        Case Constants.GfeHudNegativeDiffPrintOption.DonotPrint
                                            FldData = ""
                                        Case Constants.GfeHudNegativeDiffPrintOption.PrintZero
                                            FldData = "0.00"
                                        Case Constants.GfeHudNegativeDiffPrintOption.PrintAsIs
                                            FldData = Format(Amt10, "#,##0.00")
                                    End Select
                                End If
                            End If
                        Case "Perc"
                            FldData = TenToleranceDifferencePercent
                            If FldData.Trim.Length > 0 Then
                                ' The trailing "%" is stripped before the text is read back as a
                                ' number to test its sign. A non-negative result prints as, for
                                ' example, "or 15.00%".
                                Per10 = CType(FldData.Substring(0, FldData.Length - 1), Double)
                                If Per10 >= 0 Then
                                    FldData = "or " & FldData
                                Else
                                    Select Case GfeHudNegPrintOption_
                                        Case Constants.GfeHudNegativeDiffPrintOption.DonotPrint
                                            FldData = ""
                                        Case Constants.GfeHudNegativeDiffPrintOption.PrintZero
                                            FldData = "or 0.00%"
                                        Case Constants.GfeHudNegativeDiffPrintOption.PrintAsIs
                                            FldData = "or " & FldData
                                    End Select
                                End If
                            End If
                    End Select
            End Select

            If FldData Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If
            GetFieldData = FldData
        End Get
    End Property


#End Region

#Region " Save & Load "

    ''' <summary>
    ''' Writes one GFE element with the three settings as attributes, then one child element per row
    ''' named GFE1, GFE2 and so on. Total and OrderBy are not written; Total is computed from the
    ''' other amounts and OrderBy is rebuilt whenever Reference is set.
    ''' </summary>
    Friend Sub Save()
        Dim row As DataRow
        Dim elementName As String
        Dim ColCnt As Integer
        Dim txr As XmlTextWriter = ParentBO_.Manager.TextWriter
        ' With no rows, nothing is written, including the ManualCompare, print-option and
        ' AutoGFEPrint settings.
        If DataDT_.Rows.Count > 0 Then
            With ParentBO_.Manager.TextWriter
                .WriteStartElement("GFE")
                .WriteAttributeString("ManualCompare", ManualCompare_.ToString)
                .WriteAttributeString("GfeNegPrintOpt", CStr(GfeHudNegPrintOption_))
                .WriteAttributeString("AutoGFEPrint", AutoGFEPrint)
                ColCnt = 0
                For Each row In DataDT_.Rows
                    ColCnt += 1
                    elementName = "GFE" & ColCnt.ToString
                    .WriteStartElement(elementName)
                    .WriteAttributeString(ColLineID, row(ColLineID).ToString)
                    .WriteAttributeString(ColRowTag, row(ColRowTag).ToString)
                    .WriteAttributeString(ColGrpTag, row(ColGrpTag).ToString)
                    .WriteAttributeString(colToleranceID, CStr(row(colToleranceID)))
                    .WriteAttributeString(colTolCatID, CStr(row(colTolCatID)))
                    .WriteAttributeString(colDescription, row(colDescription).ToString)
                    .WriteAttributeString(colReference, row(colReference).ToString)
                    .WriteAttributeString(colLineNum, row(colLineNum).ToString)
                    .WriteAttributeString(colGFEAmount, row(colGFEAmount).ToString)
                    .WriteAttributeString(colPOCAmount, row(colPOCAmount).ToString)
                    .WriteAttributeString(colHUDAmount, row(colHUDAmount).ToString)
                    .WriteAttributeString(colSortID, row(colSortID).ToString)
                    .WriteEndElement()
                Next
                .WriteEndElement()
            End With
        End If
        txr = Nothing

    End Sub

#End Region

End Class
