' Builds a read-only itemization report in a TX Text Control from a purchase business object. On
' Load, the editor is recreated, an RTF template is appended, and each application field is filled
' from the purchase object. Header and footer fields are merged last. MergeData visits the fields
' one by one; a zero amount or an empty item list gets no text and instead queues its table row
' through SetTbl1100RowToBeRemoved. All queued rows are deleted together after the loop, with
' Table1100_ and RowsToBeRemoved_ carrying that shared state. The license status controls both the
' export options exposed through IucTxControl and a watermark on printed pages.
Imports ElbeZa.HUD.BO
Imports HUDKey.clsMain
Imports DataView = System.Data.DataView

Public Class uc1101Report
    Implements IucTxControl

#Region " Declaration "
    Private txTextControl_ As TXTextControl.TextControl
    Private PurchaseBO_ As Purchase
    Private LicStatus_ As HUDModStatus
    ''' <summary>
    ''' Table1100_ is set the first time a row is queued and then reused, so every queued row number
    ''' is applied to this one table. It stays Nothing while the caret has not been inside a table.
    ''' </summary>
    Private Table1100_ As TXTextControl.Table = Nothing
    ''' <summary>
    ''' RowsToBeRemoved_ holds row numbers in Table1100_, appended in the order fields are visited;
    ''' MergeData deletes those rows and then empties the list.
    ''' </summary>
    Private RowsToBeRemoved_ As New List(Of Integer)

#End Region

#Region " New and Properties "
    ''' <summary>
    ''' Only stores the purchase object and license status; nothing is loaded until the control's
    ''' Load event runs LoadData.
    ''' </summary>
    Public Sub New(ByVal PurchaseBO As ElbeZa.HUD.BO.Purchase, ByVal LicStatus As HUDModStatus)
        InitializeComponent()
        PurchaseBO_ = PurchaseBO
        LicStatus_ = LicStatus
    End Sub

    Public ReadOnly Property TxControl() As TXTextControl.TextControl Implements ElbeZa.HUD.Print.IucTxControl.TxControl
        Get
            Return txTextControl_
        End Get
    End Property

    Public ReadOnly Property ShowEmail() As Boolean Implements IucTxControl.ShowEmail
        Get
            ' All three export switches share one rule: false only for hsNotLicensed and true for
            ' every other status.
            Return LicStatus_ <> HUDModStatus.hsNotLicensed
        End Get
    End Property

    Public ReadOnly Property ShowPDF() As Boolean Implements IucTxControl.ShowPDF
        Get
            Return LicStatus_ <> HUDModStatus.hsNotLicensed
        End Get
    End Property

    Public ReadOnly Property ShowRTF() As Boolean Implements IucTxControl.ShowRTF
        Get
            Return LicStatus_ <> HUDModStatus.hsNotLicensed
        End Get
    End Property
#End Region

#Region " On Print Page "
    Public Sub OnPrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Implements IucTxControl.OnPrintPage
        Dim g As System.Drawing.Graphics = e.Graphics
        ' Licensed copies print with no watermark. Unlicensed copies get "DEMO" drawn from the
        ' shifted origin (75, 675) after a clockwise rotation of 320 degrees for portrait or 290
        ' for landscape, so the word slants upward across the page.
        If LicStatus_ = HUDModStatus.hsNotLicensed Then
            g.TranslateTransform(75, 675)
            Dim angle As Single
            If e.PageSettings.Landscape Then
                angle = 290
            Else
                angle = 320
            End If
            g.RotateTransform(angle)
            Using DemoFont As New Font("Arial", 175, FontStyle.Bold)
                g.DrawString("DEMO", DemoFont, Brushes.Black, 0, 0)
            End Using
        End If
    End Sub
#End Region

    Private Sub uc1101Report_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub


    ''' <summary>
    ''' The order is required: InitControl creates the editor that LoadTemplate appends into, and
    ''' MergeData needs the template's fields. Afterwards the caret is put at the start with nothing
    ''' selected and the document is made read-only.
    ''' </summary>
    Private Sub LoadData()
        InitControl()
        LoadTemplate()
        MergeData()
        MergeHeaderFooterFields(txTextControl_, PurchaseBO_)
        With txTextControl_
            .Selection.Start = 0
            .Selection.Length = 0
            .EditMode = TXTextControl.EditMode.ReadOnly
        End With
    End Sub

    ''' <summary>
    ''' Any earlier editor is removed first, so reloading does not stack a second control on the
    ''' form. The form stays hidden with layout suspended while the new one is built, and Finally
    ''' shows it again even if construction throws.
    ''' </summary>
    Private Sub InitControl()
        Try
            Me.SuspendLayout()
            Me.Visible = False

            If Me.Controls.Contains(txTextControl_) Then
                Me.Controls.Remove(txTextControl_)
            End If

            txTextControl_ = New TXTextControl.TextControl
            ' The two handlers work as a pair: a whitespace-only text field is blanked when the
            ' caret enters it and refilled with five spaces when the caret leaves.
            AddHandler txTextControl_.TextFieldEntered, AddressOf txTextControl__TextFieldEntered
            AddHandler txTextControl_.TextFieldLeft, AddressOf txTextControl__TextFieldLeft

            txTextControl_.Dock = System.Windows.Forms.DockStyle.Fill
            txTextControl_.Font = New System.Drawing.Font("Arial", 10.0!)
            txTextControl_.Name = "txTextControl_"
            txTextControl_.TabIndex = 0
            txTextControl_.ViewMode = TXTextControl.ViewMode.PageView

            Me.Controls.Add(txTextControl_)

        Catch ex As Exception
            Throw
        Finally
            Me.ResumeLayout(True)
            Me.Visible = True
        End Try
    End Sub

    Private Sub LoadTemplate()
        Dim LoadSettings As TXTextControl.LoadSettings
        LoadSettings = _
            GetTxLoadSettings()

        Dim TemplateName As String
        TemplateName = GetAppTemplateFolderName() & "L1101-Itemization-Report.rtf"

        ' The editor was just created empty, so appending leaves the template as the whole
        ' document.
        txTextControl_.Append(TemplateName, TXTextControl.StreamType.RichTextFormat, LoadSettings, TXTextControl.AppendSettings.AppendAfter)
    End Sub
    Private Sub MergeData()
        Dim AppFldColl As TXTextControl.ApplicationFieldCollection
        AppFldColl = txTextControl_.ApplicationFields

        Dim AppFld As TXTextControl.ApplicationField
        Dim FldName As String = ""
        Dim TmpStr As String = ""
        Dim TmpAmt As Double = 0
        Dim MoreBO As BaseMore
        Dim MoreDV As DataView

        ' Parameters(0) of each field is its name, which selects a case below and otherwise is
        ' passed unchanged to PrintBO.GetFieldData.
        For Each AppFld In AppFldColl
            FldName = AppFld.Parameters(0)
            TmpStr = ""
            TmpAmt = 0
            Select Case FldName
                ' A blank string counts as 0. A nonzero amount is shown as currency with
                ' parentheses for negatives, so "-1234.5" becomes "($1,234.50)". Zero leaves the
                ' field empty but keeps its row. CType throws on text that is not numeric.
                Case "G1100.L1.BAmt"
                    TmpStr = PurchaseBO_.PrintBO.GetFieldData(FldName)
                    If TmpStr.Trim.Length > 0 Then TmpAmt = CType(TmpStr, Double)
                    If TmpAmt = 0 Then
                        AppFld.Text = ""
                    Else
                        AppFld.Text = Format(TmpAmt, "$#,##0.00;($#,##0.00)")
                    End If
                Case "TitleInsTotal"
                    AppFld.Text = GetTitleInsuranceTotal()
                Case "Sub1101"
                    FillSubRows(AppFld, MiscItems.GroupID.Group1100, MiscItems.ItemPartyID.Borrower)
                Case "G1100.L2.IAmt"
                    TmpStr = PurchaseBO_.PrintBO.GetFieldData(FldName)
                    If TmpStr.Trim.Length > 0 Then TmpAmt = CType(TmpStr, Double)
                    If TmpAmt = 0 Then
                        SetTbl1100RowToBeRemoved(AppFld)
                    Else
                        AppFld.Text = TmpStr
                    End If
                ' The sub-item list is keyed to the L2 amount, so a zero amount removes the list
                ' row even if items exist. Otherwise FillSubRows still removes the row when no
                ' non-blank items remain.
                Case "Sub1102"
                    TmpStr = PurchaseBO_.PrintBO.GetFieldData("G1100.L2.IAmt")
                    If TmpStr.Trim.Length > 0 Then TmpAmt = CType(TmpStr, Double)
                    If TmpAmt = 0 Then
                        SetTbl1100RowToBeRemoved(AppFld)
                    Else
                        FillSubRows(AppFld, MiscItems.GroupID.Group1102, MiscItems.ItemPartyID.Borrower)
                    End If
                Case "G1100.L4.IAmt"
                    TmpStr = PurchaseBO_.PrintBO.GetFieldData(FldName)
                    If TmpStr.Trim.Length > 0 Then TmpAmt = CType(TmpStr, Double)
                    If TmpAmt = 0 Then
                        SetTbl1100RowToBeRemoved(AppFld)
                    Else
                        AppFld.Text = TmpStr
                    End If
                Case "Sub1104"
                    TmpStr = PurchaseBO_.PrintBO.GetFieldData("G1100.L4.IAmt")
                    If TmpStr.Trim.Length > 0 Then TmpAmt = CType(TmpStr, Double)
                    If TmpAmt = 0 Then
                        SetTbl1100RowToBeRemoved(AppFld)
                    Else
                        FillSubRows(AppFld, MiscItems.GroupID.Group1104, MiscItems.ItemPartyID.Borrower)
                    End If
                Case "G1100.L5.Amt"
                    TmpStr = PurchaseBO_.PrintBO.GetFieldData(FldName)
                    If TmpStr.Trim.Length > 0 Then TmpAmt = CType(TmpStr, Double)
                    If TmpAmt = 0 Then
                        AppFld.Text = ""
                    Else
                        AppFld.Text = Format(TmpAmt, "$#,##0.00;($#,##0.00)")
                    End If
                Case "G1100.L9.IAmt"
                    TmpStr = PurchaseBO_.PrintBO.GetFieldData(FldName)
                    If TmpStr.Trim.Length > 0 Then TmpAmt = CType(TmpStr, Double)
                    If TmpAmt = 0 Then
                        SetTbl1100RowToBeRemoved(AppFld)
                    Else
                        AppFld.Text = TmpStr
                    End If
                Case "Sub1109"
                    TmpStr = PurchaseBO_.PrintBO.GetFieldData("G1100.L9.IAmt")
                    If TmpStr.Trim.Length > 0 Then TmpAmt = CType(TmpStr, Double)
                    If TmpAmt = 0 Then
                        SetTbl1100RowToBeRemoved(AppFld)
                    Else
                        FillSubRows(AppFld, MiscItems.GroupID.Group1109, MiscItems.ItemPartyID.Borrower)
                    End If
                Case "G1100.L10.IAmt"
                    TmpStr = PurchaseBO_.PrintBO.GetFieldData(FldName)
                    If TmpStr.Trim.Length > 0 Then TmpAmt = CType(TmpStr, Double)
                    If TmpAmt = 0 Then
                        SetTbl1100RowToBeRemoved(AppFld)
                    Else
                        AppFld.Text = TmpStr
                    End If
                Case "More1100"
                    ' The include flag comes from Line11, except when PrintBO is a PrintRef, where
                    ' Line12 decides. GetTitleInsuranceTotal applies the same rule so that the
                    ' total matches the rows shown.
                    Dim Include1100More As Boolean
                    Include1100More = PurchaseBO_.Group1100.Line11.Include
                    If TypeOf PurchaseBO_.PrintBO Is PrintRef Then
                        Include1100More = PurchaseBO_.Group1100.Line12.Include
                    End If
                    If Include1100More Then
                        MoreBO = PurchaseBO_.Group1100.More
                        ' LoadParentLastRow fills the More object before its DataView is read.
                        ' CancelChanges in Finally runs whether filling succeeds or throws.
                        Try
                            MoreBO.LoadParentLastRow()
                            MoreDV = MoreBO.DataView
                            If MoreDV.Count > 0 Then
                                FillMoreRows(MoreDV, AppFld)
                            Else
                                SetTbl1100RowToBeRemoved(AppFld)
                            End If
                        Catch ex As Exception
                            Throw
                        Finally
                            MoreBO.CancelChanges()
                        End Try
                    Else
                        SetTbl1100RowToBeRemoved(AppFld)
                    End If
                Case Else
                    AppFld.Text = PurchaseBO_.PrintBO.GetFieldData(FldName)
            End Select
        Next
        ' Each Remove shifts later rows up by one, so every index is reduced by the number already
        ' deleted. For example, queued rows 3, 5 and 8 are removed as 3, 4 and 6. The offset
        ' matches only when the queued numbers are in ascending order.
        Dim LastDeleted As Integer = 0
        For Each RowNbr As Integer In RowsToBeRemoved_
            Table1100_.Rows.GetItem(RowNbr - LastDeleted).Select()
            Table1100_.Rows.Remove()
            LastDeleted += 1
        Next
        ' Emptying the list keeps a later MergeData call from deleting rows again.
        RowsToBeRemoved_.Clear()
    End Sub

    ''' <summary>
    ''' The total is the L1 amount minus the L2, L4, L9 and L10 amounts, minus every non-blank
    ''' AmountB in the included More rows. For example, 1000 - 300 - 200 - 50 gives "$450.00", and a
    ''' negative result such as -25 gives "($25.00)". Unlike the amount fields, zero is shown as
    ''' "$0.00".
    ''' </summary>
    Private Function GetTitleInsuranceTotal() As String
        Dim FldName As String
        Dim Include As Boolean
        Dim TmpAmt As Double
        Dim ReturnVal As String = ""

        TmpAmt = 0
        FldName = ""

        Dim MinusAmt As Double = 0
        Dim MinusFldName As String = ""
        FldName = "G1100.L1.BAmt"
        TmpAmt = GetFieldAmt(FldName)

        FldName = "G1100.L2.IAmt"
        MinusAmt = GetFieldAmt(FldName)
        TmpAmt -= MinusAmt

        FldName = "G1100.L4.IAmt"
        MinusAmt = GetFieldAmt(FldName)
        TmpAmt -= MinusAmt

        FldName = "G1100.L9.IAmt"
        MinusAmt = GetFieldAmt(FldName)
        TmpAmt -= MinusAmt

        FldName = "G1100.L10.IAmt"
        MinusAmt = GetFieldAmt(FldName)
        TmpAmt -= MinusAmt

        Include = PurchaseBO_.Group1100.Line11.Include
        If TypeOf PurchaseBO_.PrintBO Is PrintRef Then
            Include = PurchaseBO_.Group1100.Line12.Include
        End If
        If Include Then
            MinusAmt = 0
            Dim MoreBO As BaseMore
            Dim MoreDV As DataView
            MoreBO = PurchaseBO_.Group1100.More
            Try
                MoreBO.LoadParentLastRow()
                MoreDV = MoreBO.DataView
                For idx As Integer = 0 To MoreDV.Count - 1
                    ' Blank AmountB cells are skipped; any other value is added through an
                    ' implicit conversion to Double, which throws on non-numeric text.
                    If MoreDV.Item(idx)("AmountB").ToString.Trim.Length > 0 Then
                        MinusAmt += MoreDV.Item(idx)("AmountB")
                    End If
                Next
                TmpAmt -= MinusAmt
            Catch ex As Exception
                Throw
            Finally
                MoreBO.CancelChanges()
            End Try
        End If

        ReturnVal = Format(TmpAmt, "$#,##0.00;($#,##0.00)")

        Return ReturnVal
    End Function

    ''' <summary>
    ''' Returns 0 for a blank or whitespace-only field, otherwise the converted value, so blank
    ''' lines simply drop out of the total.
    ''' </summary>
    Private Function GetFieldAmt(ByVal FldName As String) As Double
        Dim TmpStr As String = ""
        Dim TmpAmt As Double = 0
        TmpStr = PurchaseBO_.PrintBO.GetFieldData(FldName)
        If TmpStr.Trim.Length > 0 Then TmpAmt = CType(TmpStr, Double)
        Return TmpAmt
    End Function

    ''' <summary>
    ''' The row is removed when the list has no rows left after blank items are filtered out, not
    ''' merely when the source is empty.
    ''' </summary>
    Private Sub FillSubRows(ByVal AppFld As TXTextControl.ApplicationField, ByVal GrpNum As ElbeZa.HUD.BO.MiscItems.GroupID, ByVal LineFor As ElbeZa.HUD.BO.MiscItems.ItemPartyID)
        Dim SourceDV As DataView
        SourceDV = GetItemsDataView(GrpNum, LineFor)
        If SourceDV.Count > 0 Then
            MergeTableData(txTextControl_, AppFld, SourceDV)
        Else
            SetTbl1100RowToBeRemoved(AppFld)
        End If
    End Sub

    ''' <summary>
    ''' Builds a new one-column table of display lines, skipping rows that IsRowBlank reports as
    ''' blank. An item "Courier" with Amount 25 becomes "** Courier $25.00", and with a blank amount
    ''' it becomes "** Courier". The returned DefaultView counts only these rows, which FillSubRows
    ''' relies on.
    ''' </summary>
    Private Function GetItemsDataView(ByVal GrpNum As ElbeZa.HUD.BO.MiscItems.GroupID, ByVal LineFor As ElbeZa.HUD.BO.MiscItems.ItemPartyID) As DataView
        Dim SourceDV As DataView
        SourceDV = PurchaseBO_.GroupMiscItems.GetDataView(GrpNum, LineFor)
        Dim DestinationDT As DataTable
        Dim DestinationDR As DataRow
        Dim TmpStr As String
        DestinationDT = New DataTable
        DestinationDR = Nothing
        TmpStr = ""
        DestinationDT.Columns.Add("Description", Type.GetType("System.String"))
        For idx As Integer = 0 To SourceDV.Count - 1
            If Not PurchaseBO_.GroupMiscItems.IsRowBlank(SourceDV.Item(idx).Row) Then
                DestinationDR = DestinationDT.NewRow()
                TmpStr = "** " & SourceDV.Item(idx)("Description").ToString
                If SourceDV.Item(idx)("Amount").ToString.Trim.Length > 0 Then
                    TmpStr = TmpStr _
                        & " " & Format(SourceDV.Item(idx)("Amount"), "$#,##0.00;($#,##0.00)")
                End If
                DestinationDR("Description") = TmpStr
                DestinationDT.Rows.Add(DestinationDR)
            End If
        Next
        Return DestinationDT.DefaultView

    End Function

    Private Sub FillMoreRows(ByVal SourceDV As DataView, ByVal AppFld As TXTextControl.ApplicationField)
        Dim DestinationDV As DataView
        DestinationDV = GetMoreDVToFill(SourceDV)
        MergeTableData(txTextControl_, AppFld, DestinationDV)
    End Sub

    ''' <summary>
    ''' Every source row is copied, with no blank filtering. Description and Payor are joined with a
    ''' space. AmountB is formatted as currency only when it is non-blank and is otherwise left
    ''' unset in the new row.
    ''' </summary>
    Private Function GetMoreDVToFill(ByVal SourceDV As DataView) As DataView
        Dim DestinationDT As DataTable
        Dim DestinationDR As DataRow
        Dim TmpStr As String
        DestinationDT = New DataTable
        DestinationDR = Nothing
        TmpStr = ""
        DestinationDT.Columns.Add("Description", Type.GetType("System.String"))
        DestinationDT.Columns.Add("AmountB", Type.GetType("System.String"))
        For idx As Integer = 0 To SourceDV.Count - 1
            DestinationDR = DestinationDT.NewRow()
            TmpStr = SourceDV.Item(idx)("Payor").ToString
            DestinationDR("Description") = _
                SourceDV.Item(idx)("Description").ToString & " " & TmpStr
            If SourceDV.Item(idx)("AmountB").ToString.Trim.Length > 0 Then
                DestinationDR("AmountB") = Format(SourceDV.Item(idx)("AmountB"), "$#,##0.00;($#,##0.00)")
            End If
            DestinationDT.Rows.Add(DestinationDR)
        Next
        Return DestinationDT.DefaultView
    End Function

    ''' <summary>
    ''' The caret is moved to the field so that the table and cell lookups read the caret position.
    ''' The table is captured only on the first call, and the row recorded is that of the cell at
    ''' the caret. Outside a table nothing is queued, so the field keeps its template text.
    ''' </summary>
    Private Sub SetTbl1100RowToBeRemoved(ByVal AppFld As TXTextControl.ApplicationField)
        MoveToField(txTextControl_, AppFld)
        If Table1100_ Is Nothing Then
            Table1100_ = txTextControl_.Tables.GetItem()
        End If
        If Not Table1100_ Is Nothing Then
            RowsToBeRemoved_.Add(Table1100_.Cells.GetItem().Row)
        End If
    End Sub

    Private Sub txTextControl__TextFieldEntered(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs)
        If e.TextField.Text.Trim.Length = 0 Then
            e.TextField.Text = ""
        End If
    End Sub

    Private Sub txTextControl__TextFieldLeft(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs)
        If e.TextField.Text.Trim.Length = 0 Then
            ' Five spaces are written rather than an empty string, so a field the user left blank
            ' does not stay completely empty.
            e.TextField.Text = "     "
        End If
    End Sub


End Class
