' Builds a printable, read-only document of grouped miscellaneous line items for a purchase, and
' plugs it into the print host through IucTxControl. On Load, LoadData runs a fixed sequence: it
' creates a fresh TextControl, appends the RTF template, fills body fields, fills header and
' footer fields, then locks editing. Body fields named after a group are filled only when
' PrintGrpDT_ marks that group as selected and it has non-blank items. Otherwise the table holding
' the field is queued in TablesToBeRemoved_ and deleted after the field loop. The license status
' gates the e-mail, PDF and RTF flags and adds a DEMO watermark when printing.
#Region " Imports "

Imports TXTextControl
Imports ElbeZa.HUD.Print.Main

Imports ElbeZa.HUD.BO.MiscItems

Imports HUDKey.clsMain
Imports DataView = System.Data.DataView

#End Region

Public Class ucCombMiscItems
    Implements IucTxControl

#Region " Class Member Declarations "

    ''' <summary>
    ''' Column names used in the IsGroupForPrint row filter, so PrintGrpDT_ must carry a LineID
    ''' column and a Boolean Select column.
    ''' </summary>
    Private Const colSelect As String = "Select"
    Private Const colLineID As String = "LineID"

    ''' <summary>
    ''' Recreated by each InitControl call, so it is Nothing until the Load event has run.
    ''' </summary>
    Private txTextControl_ As TextControl

    ''' <summary>
    ''' Supplies everything merged into the document: group items, totals and header text through
    ''' GroupMiscItems, and every other field through PrintBO.GetFieldData.
    ''' </summary>
    Private PurchaseBO_ As BO.Purchase
    ''' <summary>
    ''' One row per printable group; IsGroupForPrint looks for a row whose LineID matches the group
    ''' and whose Select is True.
    ''' </summary>
    Private PrintGrpDT_ As DataTable = Nothing

    ''' <summary>
    ''' ID counter for tables queued for deletion. It is incremented before use, so the first queued
    ''' table gets 1001 and the next 1002. It is never reset, so IDs keep rising if the document is
    ''' rebuilt.
    ''' </summary>
    Private FldSignedID_ As Integer = 1000

    ''' <summary>
    ''' Filled while MergeData walks the fields and emptied after the tables are deleted. Deferring
    ''' the deletions keeps whole tables, and the fields inside them, from being removed while
    ''' ApplicationFields is still being enumerated.
    ''' </summary>
    Private TablesToBeRemoved_ As New List(Of Table)

    ''' <summary>
    ''' Only HUDModStatus.ExpiredTrial changes behaviour here: it turns off the three Show flags and
    ''' turns on the printed DEMO watermark.
    ''' </summary>
    Private LicStatus_ As HUDKey.clsMain.HUDModStatus

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Only stores the inputs; the document itself is built later by the Load handler, so TxControl
    ''' stays Nothing until then.
    ''' </summary>
    Public Sub New(ByVal PurchaseBO As BO.Purchase, _
                    ByVal PrintGrpDT As DataTable, _
                    ByVal LicStatus As HUDKey.clsMain.HUDModStatus)

        Me.InitializeComponent()

        PurchaseBO_ = PurchaseBO
        PrintGrpDT_ = PrintGrpDT
        LicStatus_ = LicStatus

    End Sub

#End Region

#Region " Class Property Declarations "

    ''' <summary>
    ''' The host reads this after Load. Before that it returns Nothing, and after a rebuild it
    ''' returns the new instance.
    ''' </summary>
    Public ReadOnly Property TxControl() As TextControl Implements IucTxControl.TxControl
        Get
            Return txTextControl_
        End Get
    End Property

    ''' <summary>
    ''' False only for an expired trial; any other status allows it. ShowPDF and ShowRTF below use
    ''' the same test.
    ''' </summary>
    Public ReadOnly Property ShowEmail() As Boolean Implements IucTxControl.ShowEmail
        Get
            Return Me.LicStatus_ <> HUDModStatus.ExpiredTrial
        End Get
    End Property

    Public ReadOnly Property ShowPDF() As Boolean Implements IucTxControl.ShowPDF
        Get
            Return Me.LicStatus_ <> HUDModStatus.ExpiredTrial
        End Get
    End Property

    Public ReadOnly Property ShowRTF() As Boolean Implements IucTxControl.ShowRTF
        Get
            Return Me.LicStatus_ <> HUDModStatus.ExpiredTrial
        End Get
    End Property

#End Region

#Region " Class Method Declarations "

    ''' <summary>
    ''' Called for each printed page; it draws nothing unless the trial has expired. The origin is
    ''' moved to (75, 675) in the page's current units, the axes are rotated, and "DEMO" in
    ''' 175-point bold Arial is drawn at the new origin.
    ''' </summary>
    Public Sub OnPrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Implements IucTxControl.OnPrintPage

        Dim GraphicsObj As Graphics = e.Graphics

        If LicStatus_ = HUDModStatus.ExpiredTrial Then

            GraphicsObj.TranslateTransform(75, 675)

            Dim angle As Single

            ' RotateTransform turns clockwise with y pointing down. 320 equals a 40-degree
            ' counter-clockwise turn, so the word climbs toward the upper right; landscape uses
            ' 290, a steeper 70-degree climb.
            If e.PageSettings.Landscape = True Then
                angle = 290
            Else
                angle = 320
            End If

            GraphicsObj.RotateTransform(angle)
            ' The Using block disposes the font as soon as the string is drawn.
            Using DemoFont As New Font("Arial", 175, FontStyle.Bold)
                GraphicsObj.DrawString("DEMO", DemoFont, Brushes.Black, 0, 0)
            End Using

        End If

    End Sub

#Region " Event Methods "

    ''' <summary>
    ''' Despite its name, this handles this control's own Load event and triggers the whole document
    ''' build.
    ''' </summary>
    Private Sub ucLedgerStatement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        LoadData()

    End Sub

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' The order is required. The control must exist before the template is appended, and the
    ''' template must be loaded before its fields can be merged. Header and footer fields are filled
    ''' in a separate pass. Last, the caret goes to the start and ReadAndSelect lets the user select
    ''' and copy text but not change it.
    ''' </summary>
    Private Sub LoadData()

        InitControl()

        LoadTemplate()
        MergeData()
        MergeHeaderFooterFields()

        With txTextControl_
            .Selection.Start = 0
            .Selection.Length = 0
            .EditMode = EditMode.ReadAndSelect
        End With

    End Sub

    ''' <summary>
    ''' Discards any earlier TextControl and builds a new one, so a second load starts from an empty
    ''' document instead of appending the template onto old content. The control is hidden with
    ''' layout suspended during the swap. Finally resumes layout and shows it again even when an
    ''' exception is rethrown.
    ''' </summary>
    Private Sub InitControl()

        Try

            Me.SuspendLayout()

            Me.Visible = False

            If Me.Controls.Contains(txTextControl_) Then
                Me.Controls.Remove(txTextControl_)
            End If

            txTextControl_ = New TextControl

            ' These handlers implement the blank-placeholder behaviour of text fields (see
            ' TextFieldEntered and TextFieldLeft below).
            AddHandler Me.txTextControl_.TextFieldEntered, AddressOf txTextControl__TextFieldEntered
            AddHandler Me.txTextControl_.TextFieldLeft, AddressOf txTextControl__TextFieldLeft

            'txTextControl_
            '
            Me.txTextControl_.Dock = System.Windows.Forms.DockStyle.Fill
            Me.txTextControl_.Font = New System.Drawing.Font("Arial", 10.0!)
            Me.txTextControl_.Name = "txTextControl_"
            Me.txTextControl_.TabIndex = 0
            ' PageBreaks view shows the text as separate pages, matching the printed layout.
            Me.txTextControl_.ViewMode = TXTextControl.ViewMode.PageBreaks

            Me.Controls.Add(txTextControl_)

        Catch ex As Exception
            Throw
        Finally
            Me.ResumeLayout(True)
            Me.Visible = True
        End Try

    End Sub

    ''' <summary>
    ''' Appends the template into the freshly created, empty control. The folder name is joined to
    ''' the file name with no separator added here. Load settings come from Main so every print
    ''' control reads templates the same way.
    ''' </summary>
    Private Sub LoadTemplate()

        Dim LoadSettings As LoadSettings = Main.GetTxLoadSettings

        Dim TemplateFileName As String = Common.GetAppTemplateFolderName & "CombinedMiscItems.rtf"

        txTextControl_.Append(TemplateFileName, StreamType.RichTextFormat, LoadSettings, AppendSettings.MergeParagraph)

    End Sub

    ''' <summary>
    ''' Visits every application field in the body and dispatches on its name, taken from the first
    ''' parameter. Each group has three field kinds. LineNum gets the group header text and needs
    ''' only the group to be selected. LineTot gets the formatted group total, and LineItems gets
    ''' the merged items table; both also need at least one non-blank item. When a condition fails,
    ''' the table containing the field is queued for deletion. Names that match no case are filled
    ''' from PrintBO.
    ''' </summary>
    Private Sub MergeData()

        With txTextControl_.ApplicationFields

            Dim AppFld As ApplicationField
            Dim FieldName As String
            Dim GrpNum As GroupID
            Dim MiscItemsDV As DataView = Nothing
            ' Never changed, so every group lookup, total and item list uses the Buyer side of the
            ' items.
            Dim LineFor As ItemPartyID = ItemPartyID.Buyer

            For Each AppFld In .GetEnumerator

                FieldName = AppFld.Parameters(0)

                Select Case FieldName

                    ' Each group block below follows the same LineNum / LineTot / LineItems
                    ' pattern; only the field prefix and the GroupID differ.
                    Case "801LineNum"

                        GrpNum = GroupID.Misc
                        If IsGroupForPrint(GrpNum) Then
                            AppFld.Text = PurchaseBO_.GroupMiscItems.GetHeaderDescription(GrpNum)
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "801LineTot"

                        GrpNum = GroupID.Misc
                        If IsGroupForPrint(GrpNum) Then
                            ' Builds the filtered item view only to count it. Count counts only
                            ' non-blank rows, so a selected group whose rows are all blank loses
                            ' its total table.
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                ' The two-part pattern prints positives with grouping and two
                                ' decimals and negatives in parentheses. For example, 1234.5 gives
                                ' "1,234.50" and -1234.5 gives "(1,234.50)".
                                AppFld.Text = Format(PurchaseBO_.GroupMiscItems.GroupTotal(GrpNum, LineFor), "#,##0.00;(#,##0.00)")
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "801LineItems"

                        GrpNum = GroupID.Misc
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                ' The same view built here is handed to MergeTableData, so the
                                ' table shows only the renumbered, non-blank rows.
                                MergeTableData(txTextControl_, AppFld, MiscItemsDV)
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "802LineNum"

                        GrpNum = GroupID.MiscTwo
                        If IsGroupForPrint(GrpNum) Then
                            AppFld.Text = PurchaseBO_.GroupMiscItems.GetHeaderDescription(GrpNum)
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "802LineTot"

                        GrpNum = GroupID.MiscTwo
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                AppFld.Text = Format(PurchaseBO_.GroupMiscItems.GroupTotal(GrpNum, LineFor), "#,##0.00;(#,##0.00)")
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "802LineItems"

                        GrpNum = GroupID.MiscTwo
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                MergeTableData(txTextControl_, AppFld, MiscItemsDV)
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    ' Field prefixes and groups do not share numbers: 1100oc maps to OCLine1, 1102
                    ' to OCLine3, 1103 to OCLine4, 1104 to OCLine5, 1107 to OCLine8, and 1108 and
                    ' 1109 to NewHomeWarranty1 and NewHomeWarranty2.
                    Case "1100ocLineNum"

                        GrpNum = GroupID.OCLine1
                        If IsGroupForPrint(GrpNum) Then
                            AppFld.Text = PurchaseBO_.GroupMiscItems.GetHeaderDescription(GrpNum)
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1100ocLineTot"

                        GrpNum = GroupID.OCLine1
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                AppFld.Text = Format(PurchaseBO_.GroupMiscItems.GroupTotal(GrpNum, LineFor), "#,##0.00;(#,##0.00)")
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1100ocLineItems"

                        GrpNum = GroupID.OCLine1
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                MergeTableData(txTextControl_, AppFld, MiscItemsDV)
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1102LineNum"

                        GrpNum = GroupID.OCLine3
                        If IsGroupForPrint(GrpNum) Then
                            AppFld.Text = PurchaseBO_.GroupMiscItems.GetHeaderDescription(GrpNum)
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1102LineTot"

                        GrpNum = GroupID.OCLine3
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                AppFld.Text = Format(PurchaseBO_.GroupMiscItems.GroupTotal(GrpNum, LineFor), "#,##0.00;(#,##0.00)")
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1102LineItems"

                        GrpNum = GroupID.OCLine3
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                MergeTableData(txTextControl_, AppFld, MiscItemsDV)
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1103LineNum"

                        GrpNum = GroupID.OCLine4
                        If IsGroupForPrint(GrpNum) Then
                            AppFld.Text = PurchaseBO_.GroupMiscItems.GetHeaderDescription(GrpNum)
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1103LineTot"

                        GrpNum = GroupID.OCLine4
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                AppFld.Text = Format(PurchaseBO_.GroupMiscItems.GroupTotal(GrpNum, LineFor), "#,##0.00;(#,##0.00)")
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1103LineItems"

                        GrpNum = GroupID.OCLine4
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                MergeTableData(txTextControl_, AppFld, MiscItemsDV)
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1104LineNum"

                        GrpNum = GroupID.OCLine5
                        If IsGroupForPrint(GrpNum) Then
                            AppFld.Text = PurchaseBO_.GroupMiscItems.GetHeaderDescription(GrpNum)
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1104LineTot"

                        GrpNum = GroupID.OCLine5
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                AppFld.Text = Format(PurchaseBO_.GroupMiscItems.GroupTotal(GrpNum, LineFor), "#,##0.00;(#,##0.00)")
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1104LineItems"

                        GrpNum = GroupID.OCLine5
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                MergeTableData(txTextControl_, AppFld, MiscItemsDV)
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1107LineNum"

                        GrpNum = GroupID.OCLine8
                        If IsGroupForPrint(GrpNum) Then
                            AppFld.Text = PurchaseBO_.GroupMiscItems.GetHeaderDescription(GrpNum)
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1107LineTot"

                        GrpNum = GroupID.OCLine8
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                AppFld.Text = Format(PurchaseBO_.GroupMiscItems.GroupTotal(GrpNum, LineFor), "#,##0.00;(#,##0.00)")
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1107LineItems"

                        GrpNum = GroupID.OCLine8
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                MergeTableData(txTextControl_, AppFld, MiscItemsDV)
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1108LineNum"

                        GrpNum = GroupID.NewHomeWarranty1
                        If IsGroupForPrint(GrpNum) Then
                            AppFld.Text = PurchaseBO_.GroupMiscItems.GetHeaderDescription(GrpNum)
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1108LineTot"

                        GrpNum = GroupID.NewHomeWarranty1
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                AppFld.Text = Format(PurchaseBO_.GroupMiscItems.GroupTotal(GrpNum, LineFor), "#,##0.00;(#,##0.00)")
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1108LineItems"

                        GrpNum = GroupID.NewHomeWarranty1
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                MergeTableData(txTextControl_, AppFld, MiscItemsDV)
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1109LineNum"

                        GrpNum = GroupID.NewHomeWarranty2
                        If IsGroupForPrint(GrpNum) Then
                            AppFld.Text = PurchaseBO_.GroupMiscItems.GetHeaderDescription(GrpNum)
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1109LineTot"

                        GrpNum = GroupID.NewHomeWarranty2
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                AppFld.Text = Format(PurchaseBO_.GroupMiscItems.GroupTotal(GrpNum, LineFor), "#,##0.00;(#,##0.00)")
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    Case "1109LineItems"

                        GrpNum = GroupID.NewHomeWarranty2
                        If IsGroupForPrint(GrpNum) Then
                            MiscItemsDV = GetItemsDataView(GrpNum, LineFor)
                            If MiscItemsDV.Count > 0 Then
                                MergeTableData(txTextControl_, AppFld, MiscItemsDV)
                            Else
                                SetFieldTableToBeRemoved(txTextControl_, AppFld)
                            End If
                        Else
                            SetFieldTableToBeRemoved(txTextControl_, AppFld)
                        End If

                    ' Every non-group field, such as names or dates, is looked up by its field
                    ' name in the print business object.
                    Case Else

                        AppFld.Text = PurchaseBO_.PrintBO.GetFieldData(FieldName)

                End Select

            Next

            ' The deletion runs only after the enumeration has finished. It removes each queued
            ' table by the ID given to it in SetFieldTableToBeRemoved.
            For Each TxTbl As Table In TablesToBeRemoved_
                txTextControl_.Tables.Remove(TxTbl.ID)
            Next

            ' Emptying the list keeps a later MergeData run from trying to remove tables that no
            ' longer exist.
            ClearTableToBeRemoved()

        End With

    End Sub

    ''' <summary>
    ''' Builds a filter such as "LineID = 7 AND Select = True" when GrpNum converts to 7.
    ''' True.ToString yields "True", which DataView filter expressions read as a Boolean literal.
    ''' The result is true when any row matches and false when none does.
    ''' </summary>
    Private Function IsGroupForPrint(ByVal GrpNum As GroupID) As Boolean

        Dim CriteriaStr As String = ""
        Dim PrintGrpDV As New DataView(PrintGrpDT_)

        CriteriaStr = colLineID & " = " & CType(GrpNum, Integer).ToString & " AND " & _
                        colSelect & " = " & True.ToString

        PrintGrpDV.RowFilter = CriteriaStr

        Return (PrintGrpDV.Count > 0)

    End Function

    ''' <summary>
    ''' Walks every section and each of its headers and footers, and fills their application fields
    ''' by name from PrintBO. These fields are held in the per-header and per-footer collections
    ''' rather than in the body collection MergeData walks. No group rules apply here, so a group
    ''' field name placed in a header just goes to GetFieldData.
    ''' </summary>
    Private Sub MergeHeaderFooterFields()

        With txTextControl_.Sections

            Dim Sec As Section
            Dim HdrFtr As HeaderFooter
            Dim AppFld As ApplicationField
            Dim FieldName As String

            For Each Sec In .GetEnumerator

                For Each HdrFtr In Sec.HeadersAndFooters.GetEnumerator

                    For Each AppFld In HdrFtr.ApplicationFields.GetEnumerator

                        FieldName = AppFld.Parameters(0)
                        AppFld.Text = PurchaseBO_.PrintBO.GetFieldData(FieldName)

                    Next

                Next

            Next

        End With

    End Sub

    ''' <summary>
    ''' Copies the business object's view into a new three-column string table for display. Rows for
    ''' which IsRowBlank is true are skipped, and the rest are numbered consecutively. For example,
    ''' source rows A, blank, C become RowNum 1 and 2. The table's DefaultView is returned, so its
    ''' Count equals the number of kept rows, which callers test against zero.
    ''' </summary>
    Private Function GetItemsDataView(ByVal GrpNum As GroupID, _
                                        ByVal LineFor As ItemPartyID) As DataView

        Dim MiscItemsDT As DataTable
        Dim dr As DataRow = Nothing

        Dim DefView As DataView
        Dim i As Integer
        Dim RowCount As Integer = 0

        DefView = PurchaseBO_.GroupMiscItems.GetDataView(GrpNum, LineFor)

        MiscItemsDT = New DataTable
        With MiscItemsDT
            .Columns.Add("RowNum", System.Type.GetType("System.String"))
            .Columns.Add("Description", System.Type.GetType("System.String"))
            .Columns.Add("Amount", System.Type.GetType("System.String"))
        End With

        For i = 0 To DefView.Count - 1

            If PurchaseBO_.GroupMiscItems.IsRowBlank(DefView(i).Row) = False Then

                dr = MiscItemsDT.NewRow

                RowCount = RowCount + 1
                ' The integer counter is stored in a string column, so rows read "1", "2" and so
                ' on.
                dr("RowNum") = RowCount
                dr("Description") = DefView(i)("Description").ToString

                ' An empty or null amount makes ToString yield blank text, so formatting is
                ' skipped and the Amount cell stays null and prints empty.
                If DefView(i)("Amount").ToString.Trim.Length > 0 Then
                    dr("Amount") = Format(DefView(i)("Amount"), "#,##0.00;(#,##0.00)")
                End If

                MiscItemsDT.Rows.Add(dr)

            End If

        Next

        Return MiscItemsDT.DefaultView

    End Function

    ''' <summary>
    ''' Moves the input position onto the field and asks for the table at that position. A field
    ''' outside any table is left in place untouched. A found table gets the next counter value as
    ''' its ID, because MergeData later removes tables by ID.
    ''' </summary>
    Private Sub SetFieldTableToBeRemoved(ByVal TxCtrl As TextControl, ByVal AppFld As ApplicationField)

        Dim Tbl As Table = Nothing

        MoveToField(TxCtrl, AppFld)

        Tbl = TxCtrl.Tables.GetItem

        If Not Tbl Is Nothing Then
            FldSignedID_ = FldSignedID_ + 1
            Tbl.ID = FldSignedID_
            TablesToBeRemoved_.Add(Tbl)
        End If

    End Sub

    ''' <summary>
    ''' Called after the queued tables are deleted, so the list only ever covers one merge pass.
    ''' </summary>
    Private Sub ClearTableToBeRemoved()
        TablesToBeRemoved_.Clear()
    End Sub

    ''' <summary>
    ''' Entering a field that holds only spaces clears it, so typing starts in an empty field
    ''' instead of after the padding.
    ''' </summary>
    Private Sub txTextControl__TextFieldEntered(ByVal sender As System.Object, ByVal e As TextFieldEventArgs)

        If e.TextField.Text.Trim.Length = 0 Then
            e.TextField.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Leaving a field blank puts five spaces back. An emptied field therefore keeps some text to
    ''' show and click on, and the entered handler clears it again next time.
    ''' </summary>
    Private Sub txTextControl__TextFieldLeft(ByVal sender As System.Object, ByVal e As TextFieldEventArgs)

        If e.TextField.Text.Trim.Length = 0 Then
            e.TextField.Text = "     "
        End If

    End Sub

#End Region

#End Region

End Class
