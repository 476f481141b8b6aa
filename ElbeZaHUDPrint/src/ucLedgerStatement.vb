' Shows a printable ledger statement in a TX Text Control editor that is rebuilt from scratch each
' time the user control loads. Loading runs in a fixed order: create the editor, load the
' Ledger.rtf template, fill its merge fields from the purchase business object, then fill header
' and footer fields. Deposit and payment fields become tables of formatted transactions. The
' extra-signatures field is either filled with a grid of buyer and seller signature blocks or its
' table is removed, depending on a default setting. In demo license mode, e-mail, PDF and RTF
' export are reported as off and each printed page gets a "DEMO" watermark.
Imports TXTextControl
Imports ElbeZa.HUD.BO
Imports DataView = System.Data.DataView


Public Class ucLedgerStatement
    Implements IucTxControl

#Region "  Global Variables  "

    ''' <summary>
    ''' Recreated by InitControl on every load, so any reference to it taken before Load goes stale
    ''' after a reload.
    ''' </summary>
    Private txTextControl_ As TextControl
    ''' <summary>
    ''' Source of every merged value: general field text comes through PrintBO, transactions through
    ''' LedgerBO, and signature names through Borrower and Seller.
    ''' </summary>
    Private PurchaseBO_ As ElbeZa.HUD.BO.Purchase
    ''' <summary>
    ''' Column names for the signature DataTable; FillTable writes columns by position, so the order
    ''' they are added in PopulateSignNames decides which template table column each lands in.
    ''' </summary>
    Private Const colBuyer As String = "Buyer"
    Private Const colSeller As String = "Seller"
    Private Const colBuyer1 As String = "Buyer1"
    Private Const colBuyer2 As String = "Buyer2"
    Private Const colBuyerStaticText As String = "BuyerStaticText"
    Private Const colSellerStaticText As String = "SellerStaticText"
    Private Const colEmpty As String = "colEmpty"
    ''' <summary>
    ''' Captions written under each signature line, as opposed to the column names above.
    ''' </summary>
    Private Const BuyerStaticText As String = "Buyer"
    Private Const SellerStaticText As String = "Seller"
    ''' <summary>
    ''' Template field name that marks where the additional signatures table sits.
    ''' </summary>
    Private Const MoreBuyerSellerSignatures As String = "MoreBuyerSellerSignatures"
    ''' <summary>
    ''' Only DemoMode is checked; it switches off the three export flags and turns on the print
    ''' watermark.
    ''' </summary>
    Private LicStatus_ As HUDKey.clsMain.HUDModStatus

#End Region

#Region "  Constructors  "

    ''' <summary>
    ''' Only stores its arguments; nothing is merged until the Load event, so the business object
    ''' must be fully populated by then.
    ''' </summary>
    Public Sub New(ByVal PurchaseBO As ElbeZa.HUD.BO.Purchase, ByVal LicStatus As HUDKey.clsMain.HUDModStatus)
        InitializeComponent()

        PurchaseBO_ = PurchaseBO
        LicStatus_ = LicStatus
    End Sub

#End Region

#Region "  Properties  "

    Public ReadOnly Property TxControl() As TXTextControl.TextControl Implements IucTxControl.TxControl
        Get
            Return txTextControl_
        End Get
    End Property

    ''' <summary>
    ''' ShowEmail, ShowPDF and ShowRTF all give the same answer: true for any license status other
    ''' than DemoMode.
    ''' </summary>
    Public ReadOnly Property ShowEmail() As Boolean Implements IucTxControl.ShowEmail
        Get
            Return LicStatus_ <> HUDKey.clsMain.HUDModStatus.DemoMode
        End Get
    End Property

#End Region

#Region "  Public Methods  "
    Public ReadOnly Property ShowPDF() As Boolean Implements IucTxControl.ShowPDF
        Get
            Return LicStatus_ <> HUDKey.clsMain.HUDModStatus.DemoMode
        End Get
    End Property

    Public ReadOnly Property ShowRTF() As Boolean Implements IucTxControl.ShowRTF
        Get
            Return LicStatus_ <> HUDKey.clsMain.HUDModStatus.DemoMode
        End Get
    End Property

    ''' <summary>
    ''' Draws nothing outside demo mode, so licensed printouts are left unchanged.
    ''' </summary>
    Public Sub OnPrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Implements IucTxControl.OnPrintPage
        Dim g As System.Drawing.Graphics = e.Graphics

        If LicStatus_ = HUDKey.clsMain.HUDModStatus.DemoMode Then
            ' Moves the origin to (75, 675) in page units before rotating, so the word is turned
            ' around that point rather than the page corner.
            g.TranslateTransform(75, 675)
            Dim degree As Single

            If e.PageSettings.Landscape Then
                degree = 290
            Else
                degree = 320
            End If

            ' GDI+ rotates clockwise for positive angles, so 320 tilts the text 40 degrees upward
            ' in portrait and 290 tilts it 70 degrees upward in landscape.
            g.RotateTransform(degree)
            Using DemoFont As New System.Drawing.Font("Arial", 175, FontStyle.Bold)
                g.DrawString("DEMO", DemoFont, System.Drawing.Brushes.Black, 0, 0)
            End Using
        End If
    End Sub

#End Region

#Region "Events Handlers"

    ''' <summary>
    ''' The whole document is built here, not in the constructor, because the control must exist as
    ''' a child before the editor can be docked into it.
    ''' </summary>
    Private Sub ucLedgerStatement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
    End Sub
#End Region

#Region "  Private Methods  "

    ''' <summary>
    ''' The order matters: merge fields exist only after the template is appended, and
    ''' MergeTableData and the signature table code move the selection, which is reset at the end.
    ''' </summary>
    Private Sub LoadData()
        InitControl()

        'Load Template        
        LoadTemplate()

        'Merge Data
        MergeData()

        'Merge Header and Footer Fields
        MergeHeaderFooterFields()

        'Send the cursor to the beginning.
        With txTextControl_
            ' Puts the caret at the top and locks the document, because merging leaves the
            ' selection wherever the last table operation put it.
            .Selection.Start = 0
            .Selection.Length = 0
            .EditMode = EditMode.ReadOnly
        End With
    End Sub
    ''' <summary>
    ''' Removes any previous editor before making a new one, so a repeated load replaces the editor
    ''' instead of stacking a second one in Controls.
    ''' </summary>
    Private Sub InitControl()
        Try
            Me.SuspendLayout()
            Me.Visible = False
            If Me.Controls.Contains(txTextControl_) Then Me.Controls.Remove(txTextControl_)
            txTextControl_ = New TextControl
            AddHandler txTextControl_.TextFieldEntered, AddressOf txTextControl__TextFieldEntered
            AddHandler txTextControl_.TextFieldLeft, AddressOf txTextControl__TextFieldLeft
            '
            'Let's be more specific, it was not working when set it to DockStyle.None, 
            'Location to (0,0). It was giving a strage behaviour. Specially with Patterns (Method BufferPattern) and when it is empty.
            'Sets to 209, 128 and the text was not immmediately visible.
            'So even thought the design time for the control is DockStyle.None, 0,0 it is necessary to be set to DockStyle.Fill
            'when initializing control.
            '
            txTextControl_.Dock = DockStyle.Fill

            txTextControl_.Font = New System.Drawing.Font("Arial", 10.0!)
            txTextControl_.Name = "txTextControl_"
            txTextControl_.TabIndex = 0
            txTextControl_.ViewMode = TXTextControl.ViewMode.PageView
            Me.Controls.Add(txTextControl_)
        Catch ex As Exception
            ' Rethrows unchanged; the block exists only so that Finally always resumes layout and
            ' shows the control again.
            Throw
        Finally
            Me.ResumeLayout(True)
            Me.Visible = True
        End Try
    End Sub
    ''' <summary>
    ''' Uses the application's shared load settings so this template is read the same way as the
    ''' other printable templates.
    ''' </summary>
    Private Sub LoadTemplate()
        Dim AppSettings As TXTextControl.LoadSettings
        AppSettings = Main.GetTxLoadSettings()

        Dim sTemplate As String = Common.GetAppTemplateFolderName & "Ledger.rtf"
        ' DeleteAll makes the append replace whatever the editor held, so the template is never
        ' appended twice.
        txTextControl_.Append(sTemplate, TXTextControl.StreamType.RichTextFormat, AppSettings, TXTextControl.AppendSettings.DeleteAll)

    End Sub

    ''' <summary>
    ''' Walks every application field in the main text and chooses by its first parameter, which is
    ''' the field name. Names that are not handled specially fall through to PrintBO.GetFieldData.
    ''' </summary>
    Private Sub MergeData()
        Dim oAppFields As TXTextControl.ApplicationFieldCollection
        oAppFields = txTextControl_.ApplicationFields

        Dim oAppField As TXTextControl.ApplicationField
        Dim enumerator As TXTextControl.TextFieldCollectionBase.TextFieldEnumerator = oAppFields.GetEnumerator

        Dim sFieldName As String
        Dim dtFilePayment As DataView
        Dim dtInterestDraft As DataView
        Dim bShowMoreSign As Boolean
        Dim objDefSetting As ElbeZa.HUD.BO.DefaultSettings

        While enumerator.MoveNext
            oAppField = CType(enumerator.Current, TXTextControl.ApplicationField)
            sFieldName = oAppField.Parameters(0)

            Select Case sFieldName
                Case "LedDeposits"
                    dtFilePayment = GetTransDataView(Constants.TransType.Deposit)
                    ' With no rows the field is left as it is in the template instead of being
                    ' merged with an empty table.
                    If dtFilePayment.Count > 0 Then Main.MergeTableData(Me.txTextControl_, oAppField, dtFilePayment)


                Case "LedPayments"
                    dtInterestDraft = GetTransDataView(Constants.TransType.Payment)
                    If dtInterestDraft.Count > 0 Then Main.MergeTableData(Me.txTextControl_, oAppField, dtInterestDraft)


                Case MoreBuyerSellerSignatures
                    bShowMoreSign = True
                    objDefSetting = New ElbeZa.HUD.BO.DefaultSettings
                    ' Extra signatures are shown unless the setting is a non-blank "No" (the enum
                    ' member's name); a blank or any other value keeps them.
                    If objDefSetting.LedgerAuthSection.Trim.Length > 0 _
                    AndAlso objDefSetting.LedgerAuthSection.Trim = Constants.YesNo.No.ToString Then bShowMoreSign = False


                    If bShowMoreSign = True Then
                        MergeMoreSignatures(oAppField)
                    Else
                        RemoveMoreSignatureTable(oAppField)
                    End If
                Case Else
                    ' Every other field name, including ones PrintBO may not know, gets its text
                    ' from GetFieldData.
                    oAppField.Text = PurchaseBO_.PrintBO.GetFieldData(sFieldName)
            End Select

        End While
    End Sub
    ''' <summary>
    ''' Fields inside headers and footers are reached through each section's HeadersAndFooters
    ''' collection, so they get their own pass here. Every one is filled through GetFieldData, with
    ''' no special names.
    ''' </summary>
    Private Sub MergeHeaderFooterFields()
        Dim section As TXTextControl.Section
        Dim header As TXTextControl.HeaderFooter
        Dim AppField As TXTextControl.ApplicationField
        Dim fieldName As String

        Dim sEnum As TXTextControl.SectionCollection.SectionEnumerator = txTextControl_.Sections.GetEnumerator

        While sEnum.MoveNext
            section = CType(sEnum.Current, TXTextControl.Section)

            ' enumerate the headers and footers
            Dim hEnum As TXTextControl.HeaderFooterCollection.HeaderFooterEnumerator = section.HeadersAndFooters.GetEnumerator

            While hEnum.MoveNext
                header = CType(hEnum.Current, TXTextControl.HeaderFooter)
                Dim fEnum As TXTextControl.TextFieldCollectionBase.TextFieldEnumerator = header.ApplicationFields.GetEnumerator()
                While fEnum.MoveNext
                    AppField = CType(fEnum.Current, TXTextControl.ApplicationField)
                    fieldName = AppField.Parameters(0)
                    AppField.Text = PurchaseBO_.PrintBO.GetFieldData(fieldName)
                End While
            End While
        End While
    End Sub
    ''' <summary>
    ''' Builds a new table with all columns as strings so the merged table shows ready-formatted
    ''' text instead of raw values.
    ''' </summary>
    Private Function GetTransDataView(ByVal Value As Constants.TransType) As DataView
        'Title Deposits
        Dim dtSP_Itens As DataTable = PurchaseBO_.LedgerBO.Transactions.GetTransactionData(Value)
        Dim dt As New DataTable
        Dim drnew As DataRow = Nothing
        With dt
            .Columns.Add("transDate", Type.GetType("System.String"))
            .Columns.Add("payee", Type.GetType("System.String"))
            .Columns.Add("memo", Type.GetType("System.String"))
            .Columns.Add("refNum", Type.GetType("System.String"))
            .Columns.Add("amount", Type.GetType("System.String"))
        End With
        For Each dr As DataRow In dtSP_Itens.Rows
            drnew = dt.NewRow
            ' Values that are not dates become an empty cell instead of raising an error during
            ' formatting.
            If IsDate(dr("transDate")) Then
                drnew("transDate") = Format(dr("transDate"), "MM/dd/yyyy")
            Else
                drnew("transDate") = ""
            End If
            drnew("payee") = dr("payee").ToString
            drnew("memo") = dr("memo").ToString
            drnew("refNum") = dr("refNum").ToString
            ' The second section of the format applies to negatives, so -1234.5 becomes
            ' "(1,234.50)" and 1234.5 becomes "1,234.50".
            drnew("amount") = Format(dr("amount"), "#,##0.00;(#,##0.00)")
            dt.Rows.Add(drnew)
        Next
        ' Returns the DefaultView, so the caller can test Count before merging.
        GetTransDataView = dt.DefaultView
    End Function

    ''' <summary>
    ''' Requires the field to be inside a table in the template; otherwise an exception naming the
    ''' field is thrown. When no signer names exist the table keeps only its template rows and the
    ''' field text is cleared.
    ''' </summary>
    Private Sub MergeMoreSignatures(ByVal AppFld As TXTextControl.ApplicationField)

        'Index into the BuySellMore tables to get rows of more buyers and sellers.
        'Assume there are no additional Buyer Sellers.
        MoveToField(AppFld)
        Dim table As TXTextControl.Table

        ' GetItem with no argument looks up the table at the current input position, which
        ' MoveToField has just placed on the field.
        table = txTextControl_.Tables.GetItem

        If table Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
        End If

        Dim dtSignatures As New DataTable
        ' The main borrower and seller supply names directly, and their More tables supply
        ' additional signers.
        dtSignatures = PopulateSignNames(PurchaseBO_.Borrower.More.DataView.Table, PurchaseBO_.Seller.More.DataView.Table)

        If dtSignatures.Rows.Count > 0 Then
            FillTable(table, dtSignatures)
            SetSignatureBorder(table)
        End If

    End Sub
    ''' <summary>
    ''' Clears the field first so the selection becomes a caret with zero length at the field's
    ''' position instead of covering its old text.
    ''' </summary>
    Private Sub MoveToField(ByVal AppFld As TXTextControl.ApplicationField)
        AppFld.Text = ""
        txTextControl_.Selection.Start = AppFld.Start - 1
        txTextControl_.Selection.Length = AppFld.Text.Length
    End Sub

    ''' <summary>
    ''' Builds a two-column table of name-and-address blocks with a blank spacer row between
    ''' consecutive entries. For 2 buyers and 1 seller: maxSignatures is 2, giving 3 rows; buyers go
    ''' in rows 0 and 2 with row 1 blank.
    ''' </summary>
    Private Function PopulateMoreBuyerSellerTable(ByVal BuyerTable As DataTable, ByVal SellerTable As DataTable) As DataTable
        'Add two rows for each buyerseller and an empty line between the signatures.
        'only valid for Buyer or Seller name not both.
        Dim ColBuyerCount As Integer = BuyerTable.Rows.Count
        Dim row As DataRow
        Dim dt As New DataTable
        dt.Columns.Add(colBuyer)
        dt.Columns.Add(colSeller)

        Dim sellerRowCount As Integer = SellerTable.Rows.Count
        Dim maxSignatures As Integer = ColBuyerCount

        ' Row count follows whichever side has more entries, so the shorter side leaves trailing
        ' cells unset.
        If sellerRowCount > ColBuyerCount Then maxSignatures = sellerRowCount

        ColBuyerCount = 0
        Dim SellerCount As Integer = 0
        '--> New logic as 13 Mar 2014. Because of UI Understanding.
        '       So, for each row for the Buyer 3 row for the Seller
        For i As Integer = 0 To maxSignatures - 1
            row = dt.NewRow
            dt.Rows.Add(row)
            ' Skips the spacer after the last entry, so n entries give 2n - 1 rows.
            If i < maxSignatures - 1 Then
                row = dt.NewRow
                dt.Rows.Add(row)
            End If
        Next

        ColBuyerCount = 0
        SellerCount = 0
        For Each row In BuyerTable.Rows
            dt.Rows(ColBuyerCount).Item("Buyer") = ConcatenateNameAndAddress(row)
            ColBuyerCount = ColBuyerCount + 1

            ' SellerCount acts as the index of the current buyer here; a blank is written after
            ' every buyer except the last.
            If SellerCount < BuyerTable.Rows.Count - 1 Then
                dt.Rows(ColBuyerCount).Item("Buyer") = ""
                ColBuyerCount = ColBuyerCount + 1
            End If

            SellerCount = SellerCount + 1
        Next

        ColBuyerCount = 0
        SellerCount = 0
        For Each row In SellerTable.Rows
            dt.Rows(ColBuyerCount).Item("Seller") = ConcatenateNameAndAddress(row)
            ColBuyerCount = ColBuyerCount + 1

            If SellerCount < BuyerTable.Rows.Count - 1 Then
                dt.Rows(ColBuyerCount).Item("Seller") = ""
                ColBuyerCount = ColBuyerCount + 1
            End If

            SellerCount = SellerCount + 1
        Next

        Return dt

    End Function

    ''' <summary>
    ''' Writes the DataTable into the template table starting at the row holding the caret, one
    ''' table row per data row, with column j going to table column j + 1 because table cells are
    ''' 1-based.
    ''' </summary>
    Private Sub FillTable(ByVal table As TXTextControl.Table, ByVal dt As DataTable)

        ' GetItem with no argument returns the cell at the input position, so the anchor is the
        ' row that held the signature field.
        Dim anchorRow As Integer = table.Cells.GetItem.Row
        Dim bAddRows As Boolean = False

        For i As Integer = 0 To dt.Rows.Count - 1
            If bAddRows = True Then
                ' New rows go to the bottom, so successive anchor rows reach them only when the
                ' field's row is the table's last row.
                table.Rows.Add(TXTextControl.TableAddPosition.Bottom, 1)
            End If
            For j As Integer = 0 To dt.Columns.Count - 1
                ' Unset DataTable cells hold DBNull, whose ToString is an empty string, so the
                ' shorter side's extra rows print blank.
                table.Cells.GetItem(anchorRow, j + 1).Text = dt.Rows(i)(j).ToString
            Next
            bAddRows = True
            anchorRow = anchorRow + 1
        Next

    End Sub

    ''' <summary>
    ''' Gives every odd table row (1, 3, 5, ...) a bottom border in all columns except 3, which is
    ''' the spacer column between buyer and seller. Those rows are the blank rows PopulateSignNames
    ''' puts above each name, so their border acts as the signature line.
    ''' </summary>
    Private Sub SetSignatureBorder(ByVal table As TXTextControl.Table)
        '--> New code on 13 Mar 2014.
        'Every other row sets the bottom border.

        Dim rowCount As Integer = 1

        Dim setBorder As Boolean = True
        ' Derives the column count from totals, e.g. 30 cells over 6 rows gives 5; this assumes
        ' every row has the same number of cells.
        Dim columns As Integer = table.Cells.Count / table.Rows.Count
        Dim cell As TXTextControl.TableCell

        For row As Int32 = 1 To table.Rows.Count
            For col As Int32 = 1 To columns
                cell = table.Cells.GetItem(row, col)
                If setBorder Then
                    If col = 3 Then
                        cell.CellFormat.BottomBorderWidth = 0
                    Else
                        cell.CellFormat.BottomBorderWidth = 5
                    End If
                End If
            Next col
            ' Flips after each row so the even rows, which hold the names and captions, keep their
            ' template borders.
            setBorder = Not setBorder
        Next


    End Sub

    ''' <summary>
    ''' Counts non-blank signer names on each side, then makes two rows per signature of the larger
    ''' side: a blank row for signing, then a row with the name and a caption.
    ''' </summary>
    Private Function PopulateSignNames(ByVal BuyerTable As DataTable, ByVal SellerTable As DataTable) As DataTable
        'Add two rows for each buyerseller and an empty line between the signatures.
        'only valid for Buyer or Seller name not both.
        Dim ColBuyerCount As Int32 = 0
        Dim row As DataRow
        Dim dt As New DataTable
        dt.Columns.Add(colBuyerStaticText)
        dt.Columns.Add(colBuyer)
        dt.Columns.Add(colEmpty)
        dt.Columns.Add(colSellerStaticText)
        dt.Columns.Add(colSeller)

        Dim SellerCount As Int32 = 0
        ' The main borrower and seller can add up to two signatures each, one for each non-blank
        ' Name1 and Name2.
        If PurchaseBO_.Borrower.Name1.ToString.Trim.Length > 0 Then ColBuyerCount += 1
        If PurchaseBO_.Borrower.Name2.ToString.Trim.Length > 0 Then ColBuyerCount += 1

        If PurchaseBO_.Seller.Name1.ToString.Trim.Length > 0 Then SellerCount += 1
        If PurchaseBO_.Seller.Name2.ToString.Trim.Length > 0 Then SellerCount += 1


        For Each row In BuyerTable.Rows
            If row("Name1").ToString.Trim.Length > 0 Then ColBuyerCount += 1
            If row("Name2").ToString.Trim.Length > 0 Then ColBuyerCount += 1
        Next
        For Each row In SellerTable.Rows
            If row("Name1").ToString.Trim.Length > 0 Then SellerCount += 1
            If row("Name2").ToString.Trim.Length > 0 Then SellerCount += 1
        Next

        ' Example: borrower Name1 and Name2 plus one More row with only Name1 gives 3 buyers; one
        ' seller name gives 1 seller; maxSignatures is 3, so 6 rows.
        Dim maxSignatures As Int32 = ColBuyerCount
        If SellerCount > ColBuyerCount Then maxSignatures = SellerCount

        ColBuyerCount = 0
        '--> New logic as 13 Mar 2014. Because of UI Understanding.
        '       So, for each row for the Buyer 3 row for the Seller
        For i As Int32 = 0 To maxSignatures - 1
            row = dt.NewRow
            dt.Rows.Add(row)
            row = dt.NewRow
            dt.Rows.Add(row)
        Next

        ColBuyerCount = 0
        ' With no signer names on either side the table is returned empty, and MergeMoreSignatures
        ' then leaves the template table unfilled.
        If dt.Rows.Count = 0 Then Return dt

        SellerCount = 0
        ' Each signature uses two consecutive rows: the even row stays blank for signing and the
        ' odd row gets the name and the "Buyer" caption.
        If PurchaseBO_.Borrower.Name1.ToString.Trim.Length > 0 Then
            dt.Rows(ColBuyerCount).Item(colBuyer) = ""
            dt.Rows(ColBuyerCount).Item(colBuyerStaticText) = ""
            dt.Rows(ColBuyerCount).Item(colEmpty) = ""
            ColBuyerCount = ColBuyerCount + 1

            dt.Rows(ColBuyerCount).Item(colBuyer) = PurchaseBO_.Borrower.Name1
            dt.Rows(ColBuyerCount).Item(colBuyerStaticText) = BuyerStaticText
            dt.Rows(ColBuyerCount).Item(colEmpty) = ""
            ColBuyerCount = ColBuyerCount + 1

        End If

        If PurchaseBO_.Borrower.Name2.ToString.Trim.Length > 0 Then
            dt.Rows(ColBuyerCount).Item(colBuyer) = ""
            dt.Rows(ColBuyerCount).Item(colBuyerStaticText) = ""
            dt.Rows(ColBuyerCount).Item(colEmpty) = ""
            ColBuyerCount = ColBuyerCount + 1

            dt.Rows(ColBuyerCount).Item(colBuyer) = PurchaseBO_.Borrower.Name2
            dt.Rows(ColBuyerCount).Item(colBuyerStaticText) = BuyerStaticText
            dt.Rows(ColBuyerCount).Item(colEmpty) = ""
            ColBuyerCount = ColBuyerCount + 1
        End If

        ' For More rows, presence is decided by Name1 and Name2, but the text written is Sign1 and
        ' Sign2 from the same row.
        For Each row In BuyerTable.Rows
            If row("Name1").ToString.Trim.Length > 0 Then
                dt.Rows(ColBuyerCount).Item(colBuyer) = ""
                dt.Rows(ColBuyerCount).Item(colBuyerStaticText) = ""
                dt.Rows(ColBuyerCount).Item(colEmpty) = ""
                ColBuyerCount = ColBuyerCount + 1

                ' In the 3-buyer example this lands in row 5, after the main borrower's names in
                ' rows 1 and 3.
                dt.Rows(ColBuyerCount).Item(colBuyer) = row("Sign1")
                dt.Rows(ColBuyerCount).Item(colBuyerStaticText) = BuyerStaticText
                dt.Rows(ColBuyerCount).Item(colEmpty) = ""
                ColBuyerCount = ColBuyerCount + 1

            End If
            If row("Name2").ToString.Trim.Length > 0 Then
                dt.Rows(ColBuyerCount).Item(colBuyer) = ""
                dt.Rows(ColBuyerCount).Item(colBuyerStaticText) = ""
                dt.Rows(ColBuyerCount).Item(colEmpty) = ""
                ColBuyerCount = ColBuyerCount + 1

                dt.Rows(ColBuyerCount).Item(colBuyer) = row("Sign2")
                dt.Rows(ColBuyerCount).Item(colBuyerStaticText) = BuyerStaticText
                dt.Rows(ColBuyerCount).Item(colEmpty) = ""
                ColBuyerCount = ColBuyerCount + 1
            End If

        Next

        ' Sellers restart at row 0, so seller blocks sit beside the buyer blocks in the same rows;
        ' in the example only rows 0 and 1 get seller text.
        ColBuyerCount = 0
        If PurchaseBO_.Seller.Name1.ToString.Trim.Length > 0 Then
            dt.Rows(ColBuyerCount).Item(colSeller) = ""
            dt.Rows(ColBuyerCount).Item(colSellerStaticText) = ""
            dt.Rows(ColBuyerCount).Item(colEmpty) = ""
            ColBuyerCount = ColBuyerCount + 1

            dt.Rows(ColBuyerCount).Item(colSeller) = PurchaseBO_.Seller.Name1
            dt.Rows(ColBuyerCount).Item(colSellerStaticText) = SellerStaticText
            dt.Rows(ColBuyerCount).Item(colEmpty) = ""
            ColBuyerCount = ColBuyerCount + 1

        End If
        If PurchaseBO_.Seller.Name2.ToString.Trim.Length > 0 Then
            dt.Rows(ColBuyerCount).Item(colSeller) = ""
            dt.Rows(ColBuyerCount).Item(colSellerStaticText) = ""
            dt.Rows(ColBuyerCount).Item(colEmpty) = ""
            ColBuyerCount = ColBuyerCount + 1

            dt.Rows(ColBuyerCount).Item(colSeller) = PurchaseBO_.Seller.Name2
            dt.Rows(ColBuyerCount).Item(colSellerStaticText) = SellerStaticText
            dt.Rows(ColBuyerCount).Item(colEmpty) = ""
            ColBuyerCount = ColBuyerCount + 1

        End If

        ' Same two-row pattern as for buyers, using the "Seller" caption and the seller More
        ' table.
        For Each row In SellerTable.Rows
            If row("Name1").ToString.Trim.Length > 0 Then
                dt.Rows(ColBuyerCount).Item(colSeller) = ""
                dt.Rows(ColBuyerCount).Item(colSellerStaticText) = ""
                dt.Rows(ColBuyerCount).Item(colEmpty) = ""
                ColBuyerCount = ColBuyerCount + 1

                dt.Rows(ColBuyerCount).Item(colSeller) = row("Sign1")
                dt.Rows(ColBuyerCount).Item(colSellerStaticText) = SellerStaticText
                dt.Rows(ColBuyerCount).Item(colEmpty) = ""
                ColBuyerCount = ColBuyerCount + 1

            End If
            If row("Name2").ToString.Trim.Length > 0 Then
                dt.Rows(ColBuyerCount).Item(colSeller) = ""
                dt.Rows(ColBuyerCount).Item(colSellerStaticText) = ""
                dt.Rows(ColBuyerCount).Item(colEmpty) = ""
                ColBuyerCount = ColBuyerCount + 1

                dt.Rows(ColBuyerCount).Item(colSeller) = row("Sign2")
                dt.Rows(ColBuyerCount).Item(colSellerStaticText) = SellerStaticText
                dt.Rows(ColBuyerCount).Item(colEmpty) = ""
                ColBuyerCount = ColBuyerCount + 1
            End If

        Next

        Return dt

    End Function

    ''' <summary>
    ''' Joins up to three groups with line breaks, skipping empty ones: the names, the address
    ''' lines, then the city, state and zip line.
    ''' </summary>
    Private Function ConcatenateNameAndAddress(ByVal row As DataRow) As String
        Dim strRay As String = ""
        strRay = row("Name1")
        ' Name2 is appended on its own line, and the line break is added only if Name1 had text.
        If row("Name2").Trim.Length > 0 Then
            If strRay.Trim.Length > 0 Then strRay &= vbCrLf
            strRay &= row("Name2")
        End If

        Dim strRay2 As String = ""
        strRay2 = row("Address1").ToString.Trim
        If row("Address2").ToString.Trim.Length > 0 Then
            If strRay2.Trim.Length > 0 Then strRay2 &= vbCrLf
            strRay2 &= row("Address2").ToString.Trim
        End If

        Dim strRay3 As String = ""
        ' With City "Springfield", State "IL" and Zip "62701" this line becomes "Springfield, IL
        ' 62701".
        strRay3 = row("City").ToString.Trim
        If row("State").ToString.Trim.Length > 0 Then
            If row("City").ToString.Trim.Length > 0 Then strRay3 &= ", "
            strRay3 &= row("State").ToString.Trim
        End If
        If row("Zip").ToString.Trim.Length > 0 Then
            If row("State").ToString.Trim.Length > 0 Then
                strRay3 &= " "
            Else
                If row("State").ToString.Trim.Length > 0 Then strRay3 &= ", "
            End If
            strRay3 &= row("Zip").ToString.Trim
        End If
        ' Address and city groups get a leading line break only when something already precedes
        ' them, so the result never starts with a blank line.
        If strRay2.Trim.Length > 0 Then
            If strRay.Trim.Length > 0 Then strRay &= vbCrLf
            strRay &= strRay2
        End If
        If strRay3.Trim.Length > 0 Then
            If strRay.Trim.Length > 0 Then strRay &= vbCrLf
            strRay &= strRay3
        End If

        Return strRay
    End Function

    ''' <summary>
    ''' Uses the same field and table lookup as MergeMoreSignatures, so the field must also sit
    ''' inside a table here.
    ''' </summary>
    Private Sub RemoveMoreSignatureTable(ByVal AppFld As TXTextControl.ApplicationField)

        'Index into the BuySellMore tables to get rows of more buyers and sellers.
        'Assume there are no additional Buyer Sellers.
        MoveToField(AppFld)
        Dim table As TXTextControl.Table

        table = txTextControl_.Tables.GetItem

        If table Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
        End If

        'delete table, not the cells
        txTextControl_.InputPosition = New TXTextControl.InputPosition(table.Cells.GetItem(1, 1).Start)
        txTextControl_.Tables.Remove()

    End Sub

#End Region

#Region "  Text Control Event Handlers  "
    ''' <summary>
    ''' Pairs with the Left handler: blank or whitespace-only text is cleared on entry, so typing
    ''' starts in an empty field.
    ''' </summary>
    Private Sub txTextControl__TextFieldEntered(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs)
        'When a textfield object gets the focus it's text gets deleted for editing.
        'When there's no data in the field, an empty string is added to make special characters visable.
        'Since an empty spot is an empty string, the field cannot be entered to get the focus.
        'Fixed this by adding 5 spaces in the field.
        If e.TextField.Text.Trim.Length = 0 Then
            e.TextField.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Whitespace-only text is changed to five spaces on leaving, so an empty field still takes up
    ''' width and can be clicked again.
    ''' </summary>
    Private Sub txTextControl__TextFieldLeft(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs)
        'When a textfield object gets the focus it's text gets deleted for editing.
        'When there's no data in the field, an empty string is added to make special characters visable.
        'Since an empty spot is an empty string, the field cannot be entered to get the focus.
        'Fixed this by adding 5 spaces in the field.
        If e.TextField.Text.Trim.Length = 0 Then
            e.TextField.Text = "     "
        End If
    End Sub
#End Region

End Class
