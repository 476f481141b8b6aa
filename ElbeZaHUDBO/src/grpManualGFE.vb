' Keeps a set of manual GFE lines in an in-memory DataTable keyed by a Guid, where each row
' carries a tolerance group, description, line number text and GFE and HUD amounts. The
' constructor seeds eight fixed lines, and every later row must come through AddNew. Rows may only
' be removed through Delete or ClearDataTable, because the table event handlers reject any other
' new row or deletion. Print callers read rows through filtered views and get formatted text from
' them. The ten-percent properties total that group, compute HUD minus GFE as an amount and a
' percent, and feed GetFieldData, while Save writes every row to the parent manager's XML writer.
Option Explicit On 

Imports System.Xml
Imports ElbeZa.HUD.Common.CalendarDateEntry
Imports DM = ElbeZa.HUD.Common.DataMethods
Public Class grpManualGFE
    Implements iGfePrint
    Public Const ColLineID As String = "LineID"
    Friend Const colToleranceID As String = "ToleranceID"
    Public Const colDescription As String = "Description"
    Public Const colLineNum As String = "LineNum"
    Public Const colGFEAmount As String = "GFEAmount"
    Public Const colHUDAmount As String = "HUDAmount"

    ''' <summary>
    ''' Owner whose Manager receives the dirty flag, reports whether data is loading and provides
    ''' the XML writer used by Save.
    ''' </summary>
    Private ParentBO_ As Purchase
    Private WithEvents table_ As DataTable
    ''' <summary>
    ''' Set only while AddNew runs; the TableNewRow handler throws unless it is True.
    ''' </summary>
    Private mbNewRec As Boolean = False
    ''' <summary>
    ''' One-shot permission for the RowDeleting handler, which clears it again, so it must be set
    ''' before each single removal.
    ''' </summary>
    Private Deleting As Boolean
    ''' <summary>
    ''' Decides how GetFieldData prints a negative ten-percent difference; starts as NoPrint.
    ''' </summary>
    Private GfeHudNegPrintOption_ As Integer = Constants.GfeHudNegativeDiffPrintOption.NoPrint

    ''' <summary>
    ''' The numeric values are what the ToleranceID column stores and what GetDataView filters on;
    ''' the later names are aliases with the same values, so ZeroTol, GFE_NoTolerance and ZeroPctTol
    ''' all select the same rows.
    ''' </summary>
    Public Enum ManualGfeTolType
        ZeroPctTol = 1
        TenPctTol = 2
        NoTol = 3
        ' names the GFE screens use
        ZeroTol = ZeroPctTol
        GFE_NoTolerance = ZeroPctTol
        TenTol = TenPctTol
        GFE_10pct = TenPctTol
        GFE_NoLimit = NoTol
    End Enum

    ''' <summary>
    ''' Each value equals its line number, and AddRow stores it in the LineNum column as text such
    ''' as "801".
    ''' </summary>
    Public Enum DefaultLineNum
        L801 = 801
        L802 = 802
        L803 = 803
        L901 = 901
        L903 = 903
        L1001 = 1001
        L1201 = 1201
        L1203 = 1203
    End Enum

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        Dim ColPrimaryKeys(0) As DataColumn
        table_ = New DataTable("GFE")
        With table_.Columns
            ColPrimaryKeys(0) = .Add(ColLineID, System.Type.GetType("System.Guid"))
            .Add(colToleranceID, System.Type.GetType("System.Int16"))
            .Add(colDescription, System.Type.GetType("System.String"))
            .Add(colLineNum, System.Type.GetType("System.String"))
            .Add(colGFEAmount, System.Type.GetType("System.Double"))
            .Add(colHUDAmount, System.Type.GetType("System.Double"))
        End With
        ' Setting the primary key makes LineID reject nulls, which is why the TableNewRow handler
        ' fills it before a row is added.
        table_.PrimaryKey = ColPrimaryKeys
        Call CreateAlwaysExtractRows()
    End Sub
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

    ''' <summary>
    ''' Public entry for a blank row in a given tolerance group, with a fresh Guid, empty text and
    ''' zero amounts.
    ''' </summary>
    Public Function AddNew(ByVal Tolerance As ManualGfeTolType) As DataRow
        Return AddNew(Guid.NewGuid.ToString, Tolerance, "", "", 0, 0)
    End Function
    Friend Function AddNew(ByVal LineID As String, ByVal Tolerance As ManualGfeTolType, _
            ByVal Description As String, ByVal LineNum As String, ByVal GFEAmount As Double, _
            ByVal HUDAmount As Double) As DataRow
        Dim Row As DataRow = Nothing
        Try
            ' The flag lets NewRow pass the TableNewRow check; Finally resets it even when adding
            ' fails.
            mbNewRec = True
            Row = DataTable.NewRow
            ' The row joins the table before its fields are set, so each assignment below raises
            ' ColumnChanged and marks the parent dirty unless it is loading; the temporary Guid
            ' from TableNewRow is replaced by LineID.
            DataTable.Rows.Add(Row)
            With Row
                .Item(ColLineID) = LineID
                .Item(colToleranceID) = Tolerance
                .Item(colDescription) = Description
                .Item(colLineNum) = LineNum
                .Item(colGFEAmount) = GFEAmount
                .Item(colHUDAmount) = HUDAmount
            End With
        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try
        Return Row
    End Function
    ''' <summary>
    ''' An ID with no matching row is ignored and leaves the dirty flag unchanged.
    ''' </summary>
    Public Sub Delete(ByVal ID As Guid)
        Dim row As DataRow = DataTable.Rows.Find(ID)
        If Not row Is Nothing Then
            Deleting = True
            DataTable.Rows.Remove(row)
            MarkDirty = True
        End If
    End Sub
    Public Function GetDataView(ByVal Tolerance As Integer) As System.Data.DataView Implements iGfePrint.GetDataView
        Dim RowFilterStr As String = ""
        Dim View As New System.Data.DataView(DataTable)
        ' With tolerance 2 the filter is "ToleranceID = 2", so the view shows only the ten-percent
        ' rows while staying live over the table.
        RowFilterStr = "ToleranceID = " & Tolerance
        With View
            .RowFilter = RowFilterStr
        End With
        Return View
    End Function

    ''' <summary>
    ''' Text columns return empty for nulls, and "Total" is printed from the HUD amount.
    ''' </summary>
    Public ReadOnly Property GetFieldDataToPrint(ByVal RowView As DataRowView, ByVal ColName As String) As String Implements iGfePrint.GetFieldDataToPrint
        Get
            Dim Value As String = Nothing
            Select Case ColName
                Case colLineNum, colDescription
                    Value = CStr(RowView.Item(ColName) & "")
                ' Amounts print as empty only when both amounts are zero or null; otherwise a zero
                ' or null amount prints "0.00". For example, GFE 150 and HUD 0 gives "150.00" for
                ' GFEAmount and "0.00" for HUDAmount.
                Case colGFEAmount, colHUDAmount, "Total"
                    Value = ""
                    If ColName = "Total" Then ColName = colHUDAmount
                    If (RowView.Row.IsNull(colGFEAmount) = False AndAlso _
                        RowView.Item(colGFEAmount) <> 0) Then
                        Value = "0.00"
                    End If
                    If (RowView.Row.IsNull(colHUDAmount) = False AndAlso _
                        RowView.Item(colHUDAmount) <> 0) Then
                        Value = "0.00"
                    End If
                    If (RowView.Row.IsNull(ColName) = False AndAlso _
                        RowView.Item(ColName) <> 0) Then
                        Value = Format(RowView.Item(ColName), "#,##0.00")
                    End If
            End Select
            ' Any column name not listed above leaves Value as Nothing and ends up here.
            If Value Is Nothing Then
                Throw New Exception(ColName & " Not an valid GFE field tag.")
            End If
            Return Value
        End Get
    End Property
    ''' <summary>
    ''' A row is printed when it has a non-blank description or at least one non-zero amount, so the
    ''' blank seeded lines are skipped.
    ''' </summary>
    Public Function IsRowOkToPrint(ByVal row As DataRowView) As Boolean Implements iGfePrint.IsRowOkToPrint
        Dim Result As Boolean = False
        If row.Item(colDescription).ToString.Trim.Length > 0 Then
            Result = True
        ElseIf row.Row.IsNull(colGFEAmount) = False AndAlso _
            row.Item(colGFEAmount) <> 0 Then
            Result = True
        ElseIf row.Row.IsNull(colHUDAmount) = False AndAlso _
            row.Item(colHUDAmount) <> 0 Then
            Result = True
        End If
        Return Result
    End Function
    Private Sub CreateAlwaysExtractRows()
        Call AddRow(DefaultLineNum.L801, ManualGfeTolType.ZeroPctTol)
        Call AddRow(DefaultLineNum.L802, ManualGfeTolType.ZeroPctTol)
        Call AddRow(DefaultLineNum.L803, ManualGfeTolType.ZeroPctTol)
        Call AddRow(DefaultLineNum.L1203, ManualGfeTolType.ZeroPctTol)
        Call AddRow(DefaultLineNum.L1201, ManualGfeTolType.TenPctTol)
        Call AddRow(DefaultLineNum.L901, ManualGfeTolType.NoTol)
        Call AddRow(DefaultLineNum.L903, ManualGfeTolType.NoTol)
        Call AddRow(DefaultLineNum.L1001, ManualGfeTolType.NoTol)
    End Sub
    Private Sub AddRow(ByVal LineNum As DefaultLineNum, ByVal Tol As ManualGfeTolType)
        Dim LineID As Guid = Guid.Empty
        Dim Description As String = ""
        Dim Line As String = ""

        LineID = Guid.NewGuid
        Description = GetLineDescription(LineNum)
        ' The enum converts to its number as text, so L1201 becomes "1201".
        Line = LineNum
        Call AddNew(LineID.ToString, Tol, Description, Line, 0, 0)
    End Sub
    ''' <summary>
    ''' Only the eight DefaultLineNum values have a description; any other number throws.
    ''' </summary>
    Private Function GetLineDescription(ByVal LineNum As DefaultLineNum) As String
        Dim Description As String = ""
        Select Case LineNum
            Case DefaultLineNum.L801
                Description = "Our origination charge"
            Case DefaultLineNum.L802
                Description = "Your credit or charge (points) for the specific rate chosen"
            Case DefaultLineNum.L803
                Description = "Your adjusted origination charges"
            Case DefaultLineNum.L901
                Description = "Daily interest charges"
            Case DefaultLineNum.L903
                Description = "Homeowner’s insurance"
            Case DefaultLineNum.L1001
                Description = "Initial deposit for your escrow account"
            Case DefaultLineNum.L1201
                Description = "Government recording charges"
            Case DefaultLineNum.L1203
                Description = "Transfer taxes"
            Case Else
                Throw New Exception("Invalid Line number to get Description.")
        End Select
        Return Description
    End Function
    ''' <summary>
    ''' Sums one column across the ten-percent rows and skips nulls, whose ToString is empty. The
    ''' running total is rounded to two decimals at each step, so 1,250.10 plus 300.20 gives
    ''' 1550.30.
    ''' </summary>
    Public ReadOnly Property TenToleranceTotal(ByVal FieldName As String) As Double
        Get
            Dim Total As Double = 0
            Dim DataView As System.Data.DataView = GetDataView(ManualGfeTolType.TenPctTol)
            For I As Integer = 0 To DataView.Count - 1
                If DataView.Item(I)(FieldName).ToString.Trim.Length > 0 Then
                    Total = CDbl(Format(Total + DataView.Item(I)(FieldName), "0.00"))
                End If
            Next
            Return Total
        End Get
    End Property
    Public ReadOnly Property TenToleranceDifferenceAmt() As String
        Get
            Dim Total As Double
            Dim HUDTotal As Double

            Total = TenToleranceTotal(colGFEAmount)
            HUDTotal = TenToleranceTotal(colHUDAmount)
            ' HUD total minus GFE total, with negatives in parentheses: GFE 1,000 and HUD 1,150
            ' give "150.00", while HUD 900 gives "(100.00)". Callers turn this back into a number
            ' with CDbl, which reads the parentheses as a minus sign.
            Return Format(HUDTotal - Total, "#,##0.00;(#,##0.00)")
        End Get
    End Property
    ''' <summary>
    ''' Returns an empty string when the GFE total is zero, which avoids dividing by it. Otherwise
    ''' it divides the difference by the GFE total: 150 over 1,000 gives "15.00%".
    ''' </summary>
    Public ReadOnly Property TenToleranceDifferencePercent() As String
        Get
            Dim GFE As Double
            Dim Amt As String
            Dim Total As String = ""

            GFE = TenToleranceTotal(colGFEAmount)
            'Let's calculate the perecentage value

            If GFE <> 0 Then
                Amt = TenToleranceDifferenceAmt                'Get the amount first
                If Amt.Trim.Length > 0 Then
                    Total = Format((CDbl(Amt) / GFE) * 100, "0.00") & "%"
                End If
            End If
            Return Total
        End Get
    End Property

    Public Function IsTenTolerancePercentOver() As Boolean
        Dim GFE As Double                       'GFE amount
        Dim Amt As String                       'Difference amount
        Dim bPercent As Boolean = False         'Percent Rate
        GFE = TenToleranceTotal(colGFEAmount)
        'Lets' calculate the percentage value

        Amt = TenToleranceDifferenceAmt
        If Amt.Trim.Length > 0 Then             'We have difference of total GFE charges in the lines that are subject to the 10% Tolerance
            ' The percent is rounded to two decimals before the comparison, so exactly 10.00 gives
            ' False and 10.01 gives True.
            bPercent = CDbl(Format((CDbl(Amt) / GFE) * 100, "0.00")) > 10
        End If

        Return bPercent
    End Function
    ''' <summary>
    ''' The bound is read once, and each pass removes the current first row, so every row goes. The
    ''' delete flag is set again before each removal because the RowDeleting handler clears it.
    ''' </summary>
    Friend Sub ClearDataTable()
        For I As Integer = 0 To DataTable.Rows.Count - 1
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        ' Edits made while the parent manager is loading data do not mark it dirty.
        If ParentBO_.Manager.LoadingData = False Then
            MarkDirty = True
        End If
    End Sub

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        ' Any deletion not started by Delete or ClearDataTable is rolled back and rejected with an
        ' exception.
        If Deleting = False Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a Asset/Liability call Delete method.")
        Else
            Deleting = False
        End If
    End Sub

    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        If Not mbNewRec Then
            Throw New Exception("Call Add New Function")
        Else
            ' Fills the primary key so the new row can be added; AddNew then overwrites it with
            ' its own LineID.
            e.Row.Item(ColLineID) = System.Guid.NewGuid
        End If
    End Sub
    Public Property GfeHudNegPrintOption() As Integer
        Get
            Return GfeHudNegPrintOption_
        End Get
        Set(ByVal Value As Integer)
            ' Assigning the current value again does not mark the parent dirty.
            If GfeHudNegPrintOption_ <> Value Then
                MarkDirty = True
                GfeHudNegPrintOption_ = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Only line "10Per" with fields GTotal, HTotal, GAmt and Perc is recognised; any other pair
    ''' throws below.
    ''' </summary>
    Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String Implements iGfePrint.GetFieldData
        Get
            Dim Value As String = Nothing
            Dim dGFETotal As Double
            Dim dHUDTotal As Double
            Dim dDiff As Double
            Dim dPctTolDiff As Double

            Select Case LineName
                Case "10Per"
                    Select Case FieldName
                        Case "GTotal"
                            Value = ""
                            dGFETotal = TenToleranceTotal(colGFEAmount)
                            Value = Format(dGFETotal, "#,##0.00")

                        Case "HTotal"
                            Value = ""
                            dHUDTotal = TenToleranceTotal(colHUDAmount)
                            Value = Format(dHUDTotal, "#,##0.00")

                        Case "GAmt"
                            Value = TenToleranceDifferenceAmt
                            If Value.Trim.Length > 0 Then
                                dDiff = CDbl(Value)
                                ' A zero or positive difference always prints. A negative one
                                ' follows the print option: blank, "0.00", or the signed amount.
                                ' Any other option value leaves the parenthesised text.
                                If dDiff >= 0 Then
                                    Value = Format(dDiff, "#,##0.00")
                                Else
                                    Select Case GfeHudNegPrintOption_
                                        Case Constants.GfeHudNegativeDiffPrintOption.NoPrint
                                            Value = ""
                                        Case Constants.GfeHudNegativeDiffPrintOption.PrintAsZero
                                            Value = "0.00"
                                        Case Constants.GfeHudNegativeDiffPrintOption.PrintAsNegative
                                            Value = Format(dDiff, "#,##0.00")
                                    End Select
                                End If
                            End If
                        Case "Perc"
                            Value = TenToleranceDifferencePercent
                            If Value.Trim.Length > 0 Then
                                ' Removes the trailing "%" before converting, so "15.00%" is read
                                ' as 15 and printed as "or 15.00%". With PrintAsZero, a negative
                                ' percent prints as "or 0.00%".
                                dPctTolDiff = CDbl(Value.Substring(0, Value.Length - 1))
                                If dPctTolDiff >= 0 Then
                                    Value = "or " & Value
                                Else
                                    Select Case GfeHudNegPrintOption_
                                        Case Constants.GfeHudNegativeDiffPrintOption.NoPrint
                                            Value = ""
                                        Case Constants.GfeHudNegativeDiffPrintOption.PrintAsZero
                                            Value = "or 0.00%"
                                        Case Constants.GfeHudNegativeDiffPrintOption.PrintAsNegative
                                            Value = "or " & Value
                                    End Select
                                End If
                            End If
                    End Select

            End Select

            If Value Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            Else
                Return Value
            End If
        End Get
    End Property

    ''' <summary>
    ''' Writes nothing when the table is empty. Otherwise it writes one ManualGFE element holding
    ''' the print option and one child per row, named GFE1, GFE2 and so on in table order, with each
    ''' column as an attribute.
    ''' </summary>
    Friend Sub Save()
        Dim textWriter As XmlTextWriter = ParentBO_.Manager.TextWriter
        If table_.Rows.Count > 0 Then
            Dim row As DataRow
            Dim tag As String
            Dim iRowCount As Integer
            With ParentBO_.Manager.TextWriter
                .WriteStartElement("ManualGFE")

                .WriteAttributeString("GfeNegPrintOpt", CStr(GfeHudNegPrintOption_))
                iRowCount = 0
                For Each row In table_.Rows
                    iRowCount = iRowCount + 1
                    tag = "GFE" & iRowCount.ToString
                    .WriteStartElement(tag)

                    .WriteAttributeString(ColLineID, row(ColLineID).ToString)
                    ' ToleranceID is written as its number, the same value that GetDataView
                    ' filters on.
                    .WriteAttributeString(colToleranceID, CStr(row(colToleranceID)))
                    .WriteAttributeString(colDescription, row(colDescription).ToString)
                    .WriteAttributeString(colLineNum, row(colLineNum).ToString)
                    .WriteAttributeString(colGFEAmount, row(colGFEAmount).ToString)
                    .WriteAttributeString(colHUDAmount, row(colHUDAmount).ToString)
                    .WriteEndElement()
                Next
                .WriteEndElement()
            End With
        End If
        textWriter = Nothing
    End Sub
End Class
