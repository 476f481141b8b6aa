' Loads a document template into the TX Text Control editor TextPreview and fills its application
' fields from PurchaseBO_. It then appends an addendum for overflow items, and supports printing
' with a watermark and saving as RTF or PDF. The constructor only stores the purchase, paper type
' and copy type; the work starts in the Load event, which calls LoadTemplate. LoadTemplate fills
' the template fields, then AppendAddendum routes each addendum field to a MergeMore method. That
' method builds a DataTable with a Populate function and writes it into the enclosing template
' table with FillTable. The merge methods share the editor's current selection: MoveToField must
' run first so Tables.GetItem and FillTable find the field's table and row.
Imports TXTextControl
Imports System.Drawing.Printing

Imports HUDKey


Partial Public Class ucPreview
    Inherits System.Windows.Forms.UserControl

#Region "Members"
    ''' <summary>
    ''' Source of every value written into the document: field text, GFE views, the More data views
    ''' and group totals.
    ''' </summary>
    Private PurchaseBO_ As BO.Purchase
    ''' <summary>
    ''' Chooses the template and addendum names, and whether Print applies the saved default printer
    ''' settings (US Letter only).
    ''' </summary>
    Private PaperType_ As BO.PrintBase.PaperType = BO.PrintBase.PaperType.USLetter
    ''' <summary>
    ''' Copied into PrintBO.LoadDataType on load, and picks which license module is checked.
    ''' </summary>
    Private LoadType_ As Constants.DataType = Constants.DataType.BorrowerCopy

    ''' <summary>
    ''' Column name read from the source rows and also used as the first column of every table built
    ''' here, so it must match the data views.
    ''' </summary>
    Private Const Description As String = "Description"
    ''' <summary>
    ''' FillTable writes DataTable columns by position, not by name, so the order in which these
    ''' columns are added decides which template cell each value lands in.
    ''' </summary>
    Private Const colBuyer As String = "Buyer"
    Private Const colSeller As String = "Seller"
    Private Const colBuyer1 As String = "Buyer1"
    Private Const colBuyer2 As String = "Buyer2"
    Private Const colBuyerStaticText As String = "BuyerStaticText"
    Private Const colSellerStaticText As String = "SellerStaticText"
    Private Const colEmpty As String = "colEmpty"

    ''' <summary>
    ''' Printed beside each signature value in the label column of the signature tables.
    ''' </summary>
    Private Const BuyerStaticText As String = "Borrower"
    Private Const SellerStaticText As String = "Seller"
    Private Const BorderLineWidth As Integer = 5


#Region "Template Field Tags"
    ''' <summary>
    ''' Values of a field's first parameter that MergeHUDAddendum and MergeREFAddendum match to
    ''' choose a merge routine.
    ''' </summary>
    Private Const MoreBuyerSellerItems As String = "MoreBuyerSellerItems"
    Private Const More200Items As String = "More200Items"
    Private Const More500Items As String = "More500Items" ' Used for both 500 & Ref 600
    Private Const More800Items As String = "More800Items"
    Private Const More900Items As String = "More900Items" ' Used for both 900 & Ref 1000
    Private Const More1000Items As String = "More1000Items" ' Used for both 1000 & Ref 1100s
    Private Const More1100Items As String = "More1100Items"
    Private Const More1200Items As String = "More1200Items"
    Private Const More1300Items As String = "More1300Items"
    Private Const More1500Items As String = "More1500Items"
    Private Const MoreBuyerSellerSignatures As String = "MoreBuyerSellerSignatures"

    Private Const G1400PCS As String = "G1400.PCS"
#End Region

#Region "Ref"
    ''' <summary>
    ''' Tags matched only by MergeREFAddendum.
    ''' </summary>
    Private Const MoreBuyerItems As String = "MoreBuyerItems"
    Private Const MoreBuyerSignatures As String = "MoreBuyerSignatures"
#End Region

    ''' <summary>
    ''' Selects which purchase group and which Populate function MergeMoreItems uses.
    ''' </summary>
    Public Enum MoreItemsType
        N200
        N500
        N800
        N900
        N1000
        N1100
        N1200
        N1300
        N1500
    End Enum

    Private Const SignatureText As String = "CERTIFICATION: I have carefully reviewed the HUD-1 " + _
        "Settlement Statement and to the best of my knowledge and " + _
        "belief, it is a true and accurate statement of all receipts " + _
        "and disbursements made on my account or by me in this " + _
        "transaction.  I further certify that I received a copy of the " + _
        "HUD-1 Settlement Statement."


    ' 4/19/2010 Dont put down the Oraginator Infomration if the licesne do not cover HUD REF
    Private hudLicense_ As HUDKey.clsMain = Nothing
    ''' <summary>
    ''' Starts as Demo_License and is only replaced in the Load handler for the four copy types it
    ''' lists; any other LoadType_ keeps the demo value, so printing draws the DEMO watermark.
    ''' </summary>
    Private licStatus_ As HUDKey.clsMain.HUDModStatus = HUDKey.clsMain.HUDModStatus.Demo_License


#End Region


#Region "Properties and Methods"
    ''' <summary>
    ''' Declared WithEvents so PrintDoc__PrintPage runs for every page; Print replaces it with a new
    ''' PrintDocument each time.
    ''' </summary>
    Private WithEvents PrintDoc_ As PrintDocument
    ''' <summary>
    ''' Template tables whose More data was empty during the current addendum merge. They are
    ''' removed only after the field loop, so the ApplicationFields collection is not changed while
    ''' it is being enumerated.
    ''' </summary>
    Private deleteTables As New ArrayList
    ''' <summary>
    ''' Temporary control that exists only for the duration of SaveAsRTF; it is disposed in that
    ''' method's Finally block.
    ''' </summary>
    Private WithEvents txTextRTFControl_ As TXTextControl.TextControl


    ''' <summary>
    ''' The template is not loaded here but in the Load event, so the control must be loaded before
    ''' Print or the save methods have a document to work on.
    ''' </summary>
    Public Sub New( _
        ByVal PurchaseBO As BO.Purchase, _
        ByVal PaperType As BO.PrintBase.PaperType, _
        ByVal LoadType As Constants.DataType)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        PurchaseBO_ = PurchaseBO
        PaperType_ = PaperType

        LoadType_ = LoadType

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Order matters: the copy type is assigned before LoadTemplate so it is already in place while
    ''' fields are filled, and the license is queried after the document is built, since it only
    ''' affects printing.
    ''' </summary>
    Private Sub ucPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.PurchaseBO_.PrintBO.LoadDataType = LoadType_

        LoadTemplate(Me.PurchaseBO_.PrintBO.GetTemplateName(PaperType_))

        hudLicense_ = New HUDKey.clsMain

        ' A borrower copy checks the Hud module; seller, state/local estimate and lender copies
        ' check the Ref module.
        Select Case LoadType_
            Case Constants.DataType.BorrowerCopy
                licStatus_ = hudLicense_.GetModuleStatus(HUDKey.clsMain.enumHudModule.Hud, "", "", False)
            Case Constants.DataType.SellerCopy, Constants.DataType.StateLocalEstimateCopy, Constants.DataType.LendorCopy

                licStatus_ = hudLicense_.GetModuleStatus(HUDKey.clsMain.enumHudModule.Ref, "", "", False)
        End Select

    End Sub

    Public ReadOnly Property TxControl() As TextControl
        Get
            Return TextPreview
        End Get
    End Property

    Friend Property EditMode() As EditMode
        Get
            Return Me.TextPreview.EditMode
        End Get
        Set(ByVal value As EditMode)
            Me.TextPreview.EditMode = value
        End Set
    End Property

    Friend ReadOnly Property licenseStatus() As HUDKey.clsMain.HUDModStatus
        Get
            Return licStatus_
        End Get
    End Property

    ''' <summary>
    ''' Shows a print dialog covering pages 1 to TextPreview.Pages and prints only when the user
    ''' confirms with OK.
    ''' </summary>
    Friend Sub Print()

        Dim dr As DialogResult
        Dim prnDlg As New PrintDialog
        PrintDoc_ = New PrintDocument

        With prnDlg
            ' Document must be assigned before SetPrinterSettings, which writes paper size and
            ' source into Document.DefaultPageSettings.
            .Document = PrintDoc_
            .AllowSomePages = True
            .PrinterSettings.FromPage = 1
            .PrinterSettings.ToPage = TextPreview.Pages
        End With

        ' Saved defaults are applied only for US Letter and are preselected when the dialog opens,
        ' so the user can still change them.
        If Me.PaperType_ = BO.PrintBase.PaperType.USLetter Then
            SetPrinterSettings(prnDlg)
        End If

        dr = prnDlg.ShowDialog

        If dr = Windows.Forms.DialogResult.OK Then
            Me.TextPreview.Print(PrintDoc_)
        End If
    End Sub

    ''' <summary>
    ''' The editor is hidden and switched to ReadWriteProtection while fields are filled; the
    ''' Finally block restores the cursor and visibility even when an exception propagates.
    ''' </summary>
    Private Sub LoadTemplate(ByVal TemplateName As String)
        Dim AppFlds As ApplicationFieldCollection
        Dim AppFld As ApplicationField

        ' Choose Court Font if Legal Size.
        Dim FontName As String
        Dim FontSize As Integer

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            TextPreview.Visible = False

            Me.EditMode = TXTextControl.EditMode.ReadWriteProtection

            TextPreview.Load(TemplateName, StreamType.InternalUnicodeFormat)
            AppFlds = TextPreview.ApplicationFields

            ' Only fields present in the template at this point are visited; addendum fields are
            ' appended afterwards and handled by the addendum merge.
            For Each AppFld In AppFlds
                AppFld.Editable = True
                ' The first field parameter is the data tag; the three GFE tags expand into table
                ' rows, and every other tag receives a single text value.
                Select Case AppFld.Parameters(0)

                    Case "GFE.ZeroTolItems"
                        MergeGFEData(AppFld, BO.grpGFE.ToleranceType.ZeroTolerance)
                    Case "GFE.10PerTolItems"
                        MergeGFEData(AppFld, BO.grpGFE.ToleranceType.TenPercent)
                    Case "GFE.NoTolItems"
                        MergeGFEData(AppFld, BO.grpGFE.ToleranceType.NoTolerance)

                    Case Else
                        Dim FieldData As String = ""

                        ' Selection.FontSize is in twips, so 165 is 8.25 pt Courier New; with
                        ' unlimited characters this becomes 155 = 7.75 pt Arial, which fits more
                        ' text in a fixed-width field.
                        FontName = "Courier New"
                        FontSize = 165

                        If PurchaseBO_.UnlimitedCharAllowed Then
                            FontName = "Arial"
                            FontSize = 155
                        End If

                        FieldData = PurchaseBO_.PrintBO.GetFieldData(AppFld.Parameters(0))

                        ' Checkbox controls
                        If PurchaseBO_.PrintBO.IsCheckBoxField(AppFld.Parameters(0)) Then
                            FontName = "wingdings 2"
                            FontSize = 180

                            ' Yes, this is the way we stored the value for checkbox controls
                            ' It is actually an ID, and the Value is simple 0 or 1.
                            FieldData = Common.GetCheckBoxCharacter(FieldData)
                        End If
                        ' The text is set before selecting, so the selection length is that of the
                        ' new text and the font change covers exactly the inserted value.
                        AppFld.Text = FieldData

                        With Me.TextPreview.Selection
                            ' Start - 1 places the selection on the field's first character;
                            ' MoveToField uses the same offset.
                            .Start = AppFld.Start - 1
                            .Length = AppFld.Text.Length

                            ' We need to know if unlimited char printing is
                            ' checked.  This comes as a global-extensed property
                            ' in the print base class, which we get by 
                            ' calling PrintBO_
                            If Not PurchaseBO_.PrintBO.ByPassFontSetting(AppFld.Parameters(0)) Then

                                .FontName = FontName
                                .FontSize = FontSize

                            End If
                        End With
                End Select

            Next

            ' 3/11/2009
            ' Additionally Add an addendum for items that cant fit in the template

            Me.AppendAddendum()

            '3/24/2009 Load all Header and Footer Text fields
            loadHeaderFooterFields()

        Catch ex As Exception
            ' Rethrows the original exception unchanged; the catch only exists so the Finally
            ' cleanup runs.
            Throw
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            TextPreview.Visible = True
        End Try
    End Sub

    ' 3/20/2010 read text for header and footer sections if any
    Private Sub loadHeaderFooterFields()
        Dim secFld As HeaderFooter

        For Each sec As TXTextControl.Section In TextPreview.Sections
            For Each secFld In sec.HeadersAndFooters

                For Each AppFld As TXTextControl.ApplicationField In secFld.ApplicationFields
                    AppFld.Text = PurchaseBO_.PrintBO.GetFieldData(AppFld.Parameters(0))
                Next
            Next

        Next

    End Sub


    ''' <summary>
    ''' Clears the field and positions the selection on it. With no GFE rows the field just gets a
    ''' single space; otherwise the field must sit inside a table, else an exception naming the tag
    ''' is thrown.
    ''' </summary>
    Private Sub MergeGFEData(ByVal AppFld As ApplicationField, ByVal Tolerance As BO.grpGFE.ToleranceType)

        Dim dv As DataView = Nothing
        dv = PurchaseBO_.GFEPrint.GetDataView(Tolerance)


        MoveToField(AppFld)

        ' Make sure there is a table to merge into
        If dv.Count > 0 Then

            Dim GFETable As TXTextControl.Table = Me.TextPreview.Tables.GetItem

            If GFETable Is Nothing Then
                Throw New Exception(AppFld.Parameters(0) + _
                    " field is not in table.")
            End If

            FillToleranceData(GFETable, dv)

        Else
            AppFld.Text = " "
        End If
    End Sub

    ''' <summary>
    ''' Starts at the row of the cell at the input position, which MoveToField left on the field.
    ''' The first printable row fills that existing template row; each later one adds a row below
    ''' first. Rows rejected by IsRowOkToPrint consume no table row: of three rows with the middle
    ''' rejected, two table rows are written and one is added. Column 3 is left as the template has
    ''' it.
    ''' </summary>
    Private Sub FillToleranceData(ByVal GFETable As TXTextControl.Table, _
        ByVal dv As DataView)

        Dim CurrRow As Integer = GFETable.Cells.GetItem.Row
        Dim Add As Boolean = False

        Dim r As Integer
        For r = 0 To dv.Count - 1
            If PurchaseBO_.GFEPrint.IsRowOkToPrint(dv(r)) Then
                If Add Then
                    GFETable.Rows.Add(TableAddPosition.Below, 1)
                End If

                With GFETable.Cells
                    .GetItem(CurrRow, 1).Text = _
                        PurchaseBO_.GFEPrint.GetFieldDataToPrint(dv(r), Description)
                    .GetItem(CurrRow, 2).Text = _
                        PurchaseBO_.GFEPrint.GetFieldDataToPrint(dv(r), "LineNum")
                    .GetItem(CurrRow, 4).Text = _
                        PurchaseBO_.GFEPrint.GetFieldDataToPrint(dv(r), "GFEAmount")
                    .GetItem(CurrRow, 5).Text = _
                        PurchaseBO_.GFEPrint.GetFieldDataToPrint(dv(r), "Total")
                End With

                Add = True
                CurrRow += 1
            End If
        Next r

    End Sub

#Region "MergeMore"
    ''' <summary>
    ''' The addendum template is appended only when at least one of the eleven More data views
    ''' (borrower, seller and nine groups) has rows.
    ''' </summary>
    Private Sub AppendAddendum()
        Dim ShowMorePage As Boolean = False
        If Me.PurchaseBO_.Borrower.More.DataView.Count > 0 Or _
        Me.PurchaseBO_.Seller.More.DataView.Count > 0 Or _
        Me.PurchaseBO_.Group200.More.DataView.Count > 0 Or _
        Me.PurchaseBO_.Group500.More.DataView.Count > 0 Or _
        Me.PurchaseBO_.Group800.More.DataView.Count > 0 Or _
        Me.PurchaseBO_.Group900.More.DataView.Count > 0 Or _
        Me.PurchaseBO_.Group1000.More.DataView.Count > 0 Or _
        Me.PurchaseBO_.Group1100.More.DataView.Count > 0 Or _
        Me.PurchaseBO_.Group1200.More.DataView.Count > 0 Or _
        Me.PurchaseBO_.Group1300.More.DataView.Count > 0 Or _
        Me.PurchaseBO_.Group1500.More.DataView.Count > 0 Then

            ShowMorePage = True
        End If

        If ShowMorePage Then
            ' The addendum's fields join TextPreview.ApplicationFields, so the merge passes below
            ' see both the main template fields and the addendum fields and act only on the tags
            ' they match.
            Me.TextPreview.Append( _
                    Me.PurchaseBO_.PrintBO.GetAddemdumTemplateName(PaperType_), _
                    StreamType.InternalUnicodeFormat, _
                    AppendSettings.AppendAtEnd)
            ' The selection is reset to the document start before and after merging, so neither
            ' the merge nor the user starts from the end of the appended text.
            Me.TextPreview.Selection.Start = 0
            Me.TextPreview.Selection.Length = 0

            ' 3/18/2010 This need to be done differently for each doctype.
            If TypeOf (PurchaseBO_.PrintBO) Is BO.PrintHUD Then
                MergeHUDAddendum()
            End If

            ' 3/18/2010 HUD REF Merge
            If TypeOf (PurchaseBO_.PrintBO) Is BO.PrintRef Then
                MergeREFAddendum()
            End If


            Me.TextPreview.Selection.Start = 0
            Me.TextPreview.Selection.Length = 0

        End If

    End Sub

    ''' <summary>
    ''' HUD pass: buyer/seller items and signatures draw on both the borrower and seller lists.
    ''' More1500Items has no case here, so a field with that tag stays untouched in this pass.
    ''' </summary>
    Private Sub MergeHUDAddendum()

        deleteTables.Clear()
        Dim AppFlds As ApplicationFieldCollection = TextPreview.ApplicationFields
        For Each AppFld As ApplicationField In AppFlds
            Select Case AppFld.Parameters(0)
                Case More200Items
                    MergeMoreItems(AppFld, MoreItemsType.N200)
                Case More500Items
                    MergeMoreItems(AppFld, MoreItemsType.N500)

                Case MoreBuyerSellerItems
                    MergeMoreBuyerSellerData(AppFld)

                Case More800Items
                    MergeMoreItems(AppFld, MoreItemsType.N800)
                Case More900Items
                    MergeMoreItems(AppFld, MoreItemsType.N900)
                Case More1000Items
                    MergeMoreItems(AppFld, MoreItemsType.N1000)
                Case More1100Items
                    MergeMoreItems(AppFld, MoreItemsType.N1100)
                Case More1200Items
                    MergeMoreItems(AppFld, MoreItemsType.N1200)
                Case More1300Items
                    MergeMoreItems(AppFld, MoreItemsType.N1300)

                Case MoreBuyerSellerSignatures
                    MergeMoreSignatures(AppFld)

                Case G1400PCS
                    AppFld.Text = PurchaseBO_.PrintBO.GetFieldData(AppFld.Parameters(0))

                Case Else
                    ' Do Nothing
            End Select

        Next
        ' Deletes the tables queued by MergeMoreItems; this must follow the loop, since it reads
        ' deleteTables filled during the loop.
        RemoveEmptyTables()

    End Sub

    ''' <summary>
    ''' REF pass: it uses buyer-only items and signatures, has no 200, 500 or seller cases, and adds
    ''' the 1500 group.
    ''' </summary>
    Private Sub MergeREFAddendum()

        deleteTables.Clear()
        Dim AppFlds As ApplicationFieldCollection = TextPreview.ApplicationFields
        For Each AppFld As ApplicationField In AppFlds
            Select Case AppFld.Parameters(0)

                ' Smae as seller for now.
                Case MoreBuyerItems
                    MergeMoreBuyerData(AppFld)

                Case More800Items
                    MergeMoreItems(AppFld, MoreItemsType.N800)
                Case More900Items
                    MergeMoreItems(AppFld, MoreItemsType.N900)
                Case More1000Items
                    MergeMoreItems(AppFld, MoreItemsType.N1000)
                Case More1100Items
                    MergeMoreItems(AppFld, MoreItemsType.N1100)
                Case More1200Items
                    MergeMoreItems(AppFld, MoreItemsType.N1200)
                Case More1300Items
                    MergeMoreItems(AppFld, MoreItemsType.N1300)

                ' Shows As 1501 in Ref
                Case More1500Items
                    MergeMoreItems(AppFld, MoreItemsType.N1500)


                Case MoreBuyerSignatures
                    MergeMoreREFSignatures(AppFld)

                Case G1400PCS
                    AppFld.Text = PurchaseBO_.PrintBO.GetFieldData(AppFld.Parameters(0))

                Case Else
                    ' Do Nothing
            End Select

        Next
        RemoveEmptyTables()
    End Sub

    ''' <summary>
    ''' Places the input position at the start of each queued table's cell (1,1), because
    ''' Tables.Remove without arguments removes the table at the input position.
    ''' </summary>
    Private Sub RemoveEmptyTables()

        For Each t As TXTextControl.Table In deleteTables
            TextPreview.InputPosition = _
            New TXTextControl.InputPosition( _
                t.Cells.GetItem(1, 1).Start)
            TextPreview.Tables.Remove()
        Next

    End Sub

    ''' <summary>
    ''' Unlike MergeMoreItems, an empty result here does not queue the table for removal, so the
    ''' template table stays in place with its original row.
    ''' </summary>
    Private Sub MergeMoreBuyerSellerData(ByVal AppFld As ApplicationField)

        MoveToField(AppFld)

        ' Make sure there is a table to merge into
        Dim MoreTable As TXTextControl.Table = Me.TextPreview.Tables.GetItem

        If MoreTable Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) + _
                " field is not in table.")
        End If
        Dim dt As New DataTable
        dt = PopulateMoreBuyerSellerTable( _
            Me.PurchaseBO_.Borrower.More.DataView.Table, _
            Me.PurchaseBO_.Seller.More.DataView.Table)

        If dt.Rows.Count > 0 Then
            FillTable(MoreTable, dt)
        End If
    End Sub

    ' This is for the REF
    Private Sub MergeMoreBuyerData(ByVal AppFld As ApplicationField)

        MoveToField(AppFld)

        ' Make sure there is a table to merge into
        Dim MoreTable As TXTextControl.Table = Me.TextPreview.Tables.GetItem

        If MoreTable Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) + _
                " field is not in table.")
        End If

        Dim dt As New DataTable
        dt = PopulateMoreBuyerTable( _
            Me.PurchaseBO_.Borrower.More.DataView.Table)

        If dt.Rows.Count > 0 Then
            FillTable(MoreTable, dt)
        End If
    End Sub

    ''' <summary>
    ''' Line numbering: the 200 group starts at 221 and the 500 group at 521. Groups 800, 900, 1100,
    ''' 1200 and 1300 continue from LastRowTag + 1 (tag "811" gives 812). Group 1500 starts at
    ''' LastRowTag itself, and group 1000 uses the fixed 1008 inside Populate1000Table. Only the 800
    ''' and 900 groups add the GFE text column.
    ''' </summary>
    Private Sub MergeMoreItems(ByVal AppFld As ApplicationField, ByVal moreType As MoreItemsType)
        MoveToField(AppFld)

        ' Make sure there is a table to merge into
        Dim MoreTable As TXTextControl.Table = Me.TextPreview.Tables.GetItem

        If MoreTable Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) + _
                " field is not in table.")
        End If

        Dim dt As New DataTable
        Select Case moreType
            Case MoreItemsType.N200
                With PurchaseBO_.Group200
                    dt = Populate200Table( _
                    .More.DataView.Table, _
                    221)
                End With

            Case MoreItemsType.N500
                With PurchaseBO_.Group500
                    dt = Populate500Table( _
                    .More.DataView.Table, _
                    521)
                End With

            Case MoreItemsType.N800
                With PurchaseBO_.Group800
                    dt = PopulateMoreTable( _
                    .More.DataView.Table, _
                    CInt(.LastRowTag) + 1, True)
                End With
            Case MoreItemsType.N900
                With PurchaseBO_.Group900
                    dt = PopulateMoreTable( _
                    .More.DataView.Table, _
                    CInt(.LastRowTag) + 1, _
                    True)
                End With

            Case MoreItemsType.N1000
                With PurchaseBO_.Group1000
                    dt = Populate1000Table( _
                    .More.DataView.Table)
                End With
            Case MoreItemsType.N1100
                With PurchaseBO_.Group1100
                    dt = Populate1100Table( _
                    .More.DataView.Table, _
                    CInt(.LastRowTag) + 1)
                End With
            Case MoreItemsType.N1200
                With PurchaseBO_.Group1200
                    dt = Populate1200Table( _
                    .More.DataView.Table, _
                    CInt(.LastRowTag) + 1)
                End With
            Case MoreItemsType.N1300
                With PurchaseBO_.Group1300
                    dt = PopulateMoreTable( _
                    .More.DataView.Table, _
                    CInt(.LastRowTag) + 1, False)
                End With
            Case MoreItemsType.N1500
                With PurchaseBO_.Group1500
                    dt = PopulateMoreTable( _
                    .More.DataView.Table, _
                    CInt(.LastRowTag), False)
                End With
        End Select

        ' Only item tables with no rows are queued for deletion; a non-empty result overwrites the
        ' template row and grows the table.
        If dt.Rows.Count > 0 Then
            FillTable(MoreTable, dt)
        Else
            deleteTables.Add(MoreTable)
        End If

    End Sub

    ''' <summary>
    ''' Builds the borrower and seller signature block and draws signature lines on it; with no
    ''' names on either side the table is left as in the template.
    ''' </summary>
    Private Sub MergeMoreSignatures(ByVal AppFld As ApplicationField)


        MoveToField(AppFld)

        ' Make sure there is a table to merge into
        Dim MoreTable As TXTextControl.Table = Me.TextPreview.Tables.GetItem

        If MoreTable Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) + _
                " field is not in table.")
        End If

        Dim dt As New DataTable
        dt = PopulateSignNames( _
            Me.PurchaseBO_.Borrower.More.DataView.Table, _
            Me.PurchaseBO_.Seller.More.DataView.Table)


        If dt.Rows.Count > 0 Then
            FillTable(MoreTable, dt)
            SetSignatureBorder(MoreTable)
        End If

    End Sub

    ' Only necessary to retrieve the closing date
    Private Sub MergeMoreREFSignatures(ByVal AppFld As ApplicationField)


        MoveToField(AppFld)

        ' Make sure there is a table to merge into
        Dim MoreTable As TXTextControl.Table = Me.TextPreview.Tables.GetItem

        If MoreTable Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) + _
                " field is not in table.")
        End If

        Dim dt As New DataTable
        dt = PopulateREFSignNames( _
            Me.PurchaseBO_.Borrower.More.DataView.Table)

        If dt.Rows.Count > 0 Then
            FillTable(MoreTable, dt)
            SetREFSignatureBorder(MoreTable)
        End If
    End Sub

    ' 3/2/2010 For REF Signature Pages, Special logic needed to adjust the 
    ' Top and Bottom Borders.
    Private Sub SetREFSignatureBorder(ByVal table As TXTextControl.Table)
        Dim startRowNum As Integer = 1
        Dim ignore As Boolean = True


        Dim c As Integer = CInt(table.Cells.Count / table.Rows.Count)
        For rowIndex As Integer = 1 To table.Rows.Count
            Dim CellInfo As TXTextControl.TableCell

            For colIndex As Integer = 1 To c
                CellInfo = table.Cells.GetItem(rowIndex, colIndex)

                If ignore Then
                    If colIndex > 2 Then
                        If (rowIndex = 1 And colIndex <> 3) Or (rowIndex = 3 And colIndex = 4) Then
                            CellInfo.CellFormat.BottomBorderWidth = 5
                        Else
                            CellInfo.CellFormat.BottomBorderWidth = 0
                        End If
                    Else
                        CellInfo.CellFormat.BottomBorderWidth = 5
                    End If

                End If
            Next
            ignore = Not ignore
        Next

    End Sub


    ''' <summary>
    ''' Touches only rows 1, 3, 5 and so on, giving each cell a bottom border of 5 except column 3,
    ''' the colEmpty spacer, which gets 0. When the filled block starts at table row 1, these are
    ''' the blank rows that PopulateSignNames puts above each signature value, so the border forms a
    ''' signature line.
    ''' </summary>
    Private Sub SetSignatureBorder(ByVal table As TXTextControl.Table)
        Dim startRowNum As Integer = 1
        Dim ignore As Boolean = True


        Dim c As Integer = CInt(table.Cells.Count / table.Rows.Count)
        For rowIndex As Integer = 1 To table.Rows.Count
            Dim CellInfo As TXTextControl.TableCell

            For colIndex As Integer = 1 To c

                CellInfo = table.Cells.GetItem(rowIndex, colIndex)

                If ignore Then
                    If colIndex = 3 Then
                        CellInfo.CellFormat.BottomBorderWidth = 0
                    Else
                        CellInfo.CellFormat.BottomBorderWidth = 5
                    End If
                End If
            Next
            ignore = Not ignore
        Next

    End Sub


    ''' <summary>
    ''' Empties the field first so the selection has zero length at the field's position;
    ''' Tables.GetItem and Cells.GetItem in the callers then resolve to the table and cell holding
    ''' the field.
    ''' </summary>
    Private Sub MoveToField(ByVal AppFld As ApplicationField)
        AppFld.Text = ""
        TextPreview.Selection.Start = AppFld.Start - 1
        TextPreview.Selection.Length = AppFld.Text.Length
    End Sub

#Region "PopulateMore"

    ''' <summary>
    ''' Buyers and sellers sit side by side with a blank row between entries, so the table has 2 ×
    ''' max - 1 rows. For 3 buyers and 1 seller that is 5 rows: buyers at rows 0, 2 and 4, the
    ''' seller at row 0, and the seller cells in rows 1 to 4 stay DBNull, which prints as blank.
    ''' With both lists empty there are no rows and the caller skips the fill.
    ''' </summary>
    Private Function PopulateMoreBuyerSellerTable( _
        ByVal BuyerTable As DataTable, _
        ByVal SellerTable As DataTable) _
        As DataTable

        Dim MoreTable As New DataTable
        MoreTable.Columns.Add(colBuyer)
        MoreTable.Columns.Add(colSeller)

        Dim BuyerRows As Integer = BuyerTable.Rows.Count

        ' The MoreTable will be the larger of the buyer and seller tables
        Dim TotalRows As Integer = BuyerRows
        If SellerTable.Rows.Count > BuyerRows Then
            TotalRows = SellerTable.Rows.Count
        End If

        ' Force the MoreTable to be big enough
        Dim MoreTableRow As DataRow
        Dim i As Integer = 0
        Dim j As Integer = 0

        For i = 0 To TotalRows - 1
            MoreTableRow = MoreTable.NewRow
            MoreTable.Rows.Add(MoreTableRow)

            ' Add extra row for blank line
            If i < TotalRows - 1 Then
                MoreTableRow = MoreTable.NewRow
                MoreTable.Rows.Add(MoreTableRow)
            End If

        Next i

        ' Now add the buyer data.
        i = 0
        j = 0
        For Each TableRow As DataRow In BuyerTable.Rows
            MoreTable.Rows(i).Item(colBuyer) = _
                ConcatenateNameAndAddress(TableRow)
            i += 1
            If j < BuyerTable.Rows.Count - 1 Then
                MoreTable.Rows(i).Item(colBuyer) = ""
                i += 1
            End If
            j += 1
        Next

        ' Now add the seller data.
        i = 0
        j = 0
        For Each TableRow As DataRow In SellerTable.Rows
            MoreTable.Rows(i).Item(colSeller) = _
                ConcatenateNameAndAddress(TableRow)
            i += 1
            If j < SellerTable.Rows.Count - 1 Then
                MoreTable.Rows(i).Item(colSeller) = ""
                i += 1
            End If
            j += 1
        Next

        Return MoreTable
    End Function

    ' This is the same as Seller but I wanted to 
    ' Make sure if the sources for Seller change then it will not affect us
    Private Function PopulateMoreBuyerTable( _
        ByVal BuyerTable As DataTable) As DataTable

        Dim MoreTable As New DataTable
        MoreTable.Columns.Add(colBuyer1)
        MoreTable.Columns.Add(colBuyer2)

        Dim MoreTableRow As DataRow
        Dim TotalRow As Integer = -1

        Dim i As Integer = 0


        For Each TableRow As DataRow In BuyerTable.Rows

            If i >= 2 Then
                i = 0
            End If

            If i = 0 Then
                MoreTableRow = MoreTable.NewRow
                MoreTable.Rows.Add(MoreTableRow)
                TotalRow += 1
            End If

            MoreTable.Rows(TotalRow).Item(i) = _
                Me.ConcatenateNameAndAddress(TableRow)

            i += 1
        Next

        Return MoreTable
    End Function

    'Populate More for 1300s
    Private Function PopulateMoreTable(ByVal table As DataTable, ByVal StartNum As Integer, ByVal IncludeGFEColumn As Boolean) As DataTable

        Dim MoreTable As New DataTable
        Dim DoColB As Boolean = True

        If TypeOf (PurchaseBO_.PrintBO) Is BO.PrintRef Then
            DoColB = False
        End If

        With MoreTable.Columns
            .Add(Description)
            If IncludeGFEColumn Then
                .Add("GfeText")
            End If

            .Add("AmountB")
            If DoColB Then
                .Add("AmountS")
            End If
        End With


        Dim MoreTableRow As DataRow
        Dim RowNum As Integer = StartNum
        Dim amtB, amtS As Double
        Dim lineNum As String
        Dim payor As String

        amtB = 0
        amtS = 0
        For Each r As DataRow In table.Rows
            MoreTableRow = MoreTable.NewRow
            lineNum = RowNum.ToString + "."
            MoreTableRow(Description) = lineNum & r(Description)

            payor = Common.GetCleanPayeeValue(CStr(r("Payor")))


            If payor.Length > 0 Then
                MoreTableRow(Description) = lineNum & r(Description) & " " & payor
            End If


            ' [3/22/2009]
            If IncludeGFEColumn Then
                MoreTableRow("GfeText") = _
                PurchaseBO_.GroupGFE.GetLineGfeText(CType(r("LineID"), System.Guid))
            End If

            MoreTableRow("AmountB") = Format(r("AmountB"), "#,##0.00")
            amtB += r("AmountB")

            ' 3/18/2010
            If DoColB Then
                MoreTableRow("AmountS") = Format(r("AmountS"), "#,##0.00")
                amtS += r("AmountS")
            End If

            MoreTable.Rows.Add(MoreTableRow)
            RowNum += 1
        Next

        If table.Rows.Count > 0 Then
            MoreTableRow = MoreTable.NewRow
            MoreTableRow(Description) = "Total"
            MoreTableRow("AmountB") = Format(amtB, "#,##0.00")

            ' 3/18/2010
            If DoColB Then
                MoreTableRow("AmountS") = Format(amtS, "#,##0.00")
            End If
            MoreTable.Rows.Add(MoreTableRow)
        End If

        Return MoreTable
    End Function


    ''' <summary>
    ''' Numbers lines from 1008 and writes "3 months", "@ 150.00 /mo" and "$450.00" style cells,
    ''' followed by two blank columns. The total sums the raw amounts and appears only in the amount
    ''' column.
    ''' </summary>
    Private Function Populate1000Table(ByVal table As DataTable) As DataTable

        Dim StartLineNum As Integer = 1008


        Dim DoColB As Boolean = True

        Dim moreTableRow As DataRow
        Dim table1000 As DataTable
        Dim lineNum As Integer

        table1000 = New DataTable
        table1000.Columns.Add(Description)
        table1000.Columns.Add("Months")
        table1000.Columns.Add("Rate")
        table1000.Columns.Add("amount")
        table1000.Columns.Add("dummy1")
        table1000.Columns.Add("dummy2")

        lineNum = StartLineNum
        Dim amtB As Double = 0

        For Each r As DataRow In table.Rows
            Dim lineText As String

            moreTableRow = table1000.NewRow

            lineText = lineNum.ToString + "."

            moreTableRow(Description) = lineText & r(Description)
            moreTableRow("Months") = r("Months") & " months"
            moreTableRow("Rate") = "@ " + Format(r("Rate"), "#,##0.00") + " /mo"
            moreTableRow("amount") = "$" + Format(r("amount"), "#,##0.00")
            moreTableRow("dummy1") = ""
            moreTableRow("dummy2") = ""

            amtB = amtB + r("amount")

            table1000.Rows.Add(moreTableRow)
            lineNum = lineNum + 1

        Next
        If table.Rows.Count > 0 Then
            moreTableRow = table1000.NewRow
            moreTableRow(Description) = "Total"
            moreTableRow("amount") = "$" + Format(amtB, "#,##0.00")

            table1000.Rows.Add(moreTableRow)

        End If
        Return table1000

    End Function




    Private Function Populate1100Table( _
        ByVal table As DataTable, _
        ByVal StartNum As Integer) As DataTable

        Dim DoColB As Boolean = True
        Dim moreTableRow As DataRow
        Dim table1100 As DataTable
        Dim itemColIorB As Boolean = PurchaseBO_.Group1100.Line11.Include

        If TypeOf (PurchaseBO_.PrintBO) Is BO.PrintRef Then
            DoColB = False
            itemColIorB = PurchaseBO_.Group1100.Line12.Include
        End If

        table1100 = New DataTable
        table1100.Columns.Add(Description)
        table1100.Columns.Add("AmountI")
        table1100.Columns.Add("AmountB")
        If DoColB Then
            table1100.Columns.Add("AmountS")
        End If

        Dim RowNum As Integer = StartNum

        Dim amtB, amtS As Double
        Dim lineNum As String
        Dim payor As Object

        amtB = 0
        amtS = 0
        For Each r As DataRow In table.Rows
            moreTableRow = table1100.NewRow


            lineNum = RowNum.ToString + "."
            moreTableRow(Description) = lineNum & r(Description)

            payor = Common.GetCleanPayeeValue(CStr(r("Payor")))
            If payor.Length > 0 Then
                moreTableRow(Description) = lineNum & r(Description) & " " & payor
            End If


            ' Print I or B
            If itemColIorB Then
                'Next Cmt (27024) The item will print in Column I for Borrower
                'Copies  and the item will print in Column B for Seller Copies. 
                'Do not print the address following the item for the Borrower copy.
                moreTableRow("AmountI") = "$" + Format(r("AmountB"), "#,##0.00")
                moreTableRow("AmountB") = ""
            Else
                moreTableRow("AmountI") = ""
                moreTableRow("AmountB") = Format(r("AmountB"), "#,##0.00")

            End If
            amtB = amtB + r("AmountB")

            If DoColB Then
                moreTableRow("AmountS") = Format(r("AmountS"), "#,##0.00")
                amtS = amtS + r("AmountS")
            End If

            table1100.Rows.Add(moreTableRow)
            RowNum = RowNum + 1
        Next

        ' Place Total in Last Row
        If table.Rows.Count > 0 Then
            moreTableRow = table1100.NewRow
            moreTableRow(Description) = "Total"

            If itemColIorB Then
                moreTableRow("AmountI") = "$" + Format(amtB, "#,##0.00")
                moreTableRow("AmountB") = ""
            Else
                moreTableRow("AmountB") = "$" + Format(amtB, "#,##0.00")
                moreTableRow("AmountI") = ""
            End If

            If DoColB Then
                moreTableRow("AmountS") = Format(amtS, "#,##0.00")
            End If

            table1100.Rows.Add(moreTableRow)
        End If

        Return table1100

    End Function


    ''' <summary>
    ''' Item buyer amounts carry "$" but the total does not; EmptyCol stays DBNull so the second
    ''' template column prints blank.
    ''' </summary>
    Private Function Populate1200Table( _
        ByVal table As DataTable, _
        ByVal StartNum As Integer) As DataTable

        Dim DoColB As Boolean = True
        Dim moreTableRow As DataRow

        If TypeOf (PurchaseBO_.PrintBO) Is BO.PrintRef Then
            DoColB = False
        End If

        Dim table1200 As New DataTable
        With table1200.Columns
            .Add(Description)
            .Add("AmountB")
            .Add("EmptyCol")

            If DoColB Then
                .Add("AmountS")
            End If
        End With

        Dim RowNum As Integer = StartNum

        Dim amtB, amtS As Double
        Dim lineNum As String

        amtB = 0
        amtS = 0
        For Each r As DataRow In table.Rows
            moreTableRow = table1200.NewRow

            lineNum = RowNum.ToString + "."

            moreTableRow(Description) = lineNum & r(Description)
            moreTableRow("AmountB") = "$" + Format(r("AmountB"), "#,##0.00")
            amtB = amtB + r("AmountB")

            If DoColB Then
                moreTableRow("AmountS") = Format(r("AmountS"), "#,##0.00")
                amtS = amtS + r("AmountS")
            End If

            table1200.Rows.Add(moreTableRow)
            RowNum = RowNum + 1
        Next

        If table.Rows.Count > 0 Then
            moreTableRow = table1200.NewRow
            moreTableRow(Description) = "Total"
            moreTableRow("AmountB") = Format(amtB, "#,##0.00")

            If DoColB Then
                moreTableRow("AmountS") = Format(amtS, "#,##0.00")
            End If

            table1200.Rows.Add(moreTableRow)
        End If

        Return table1200

    End Function

    ' For Heading
    ' ProvidingUnit, Orign, Exp Date

    Private Function Populate200Table( _
        ByVal table As DataTable, _
        ByVal StartNum As Integer) As DataTable

        Dim table200 As New DataTable

        Dim moreTableRow As DataRow
        With table200.Columns
            .Add(Description)
            .Add("EmptyCol1")
            .Add("amount")
            .Add("EmptyCol2")
        End With

        Dim RowNum As Integer = StartNum

        Dim amt As Double = 0
        Dim lineNum As String

        For Each r As DataRow In table.Rows
            moreTableRow = table200.NewRow

            lineNum = RowNum.ToString + "."

            moreTableRow(Description) = lineNum & r(Description)

            moreTableRow("amount") = Format(r("amount"), "#,##0.00")
            amt = amt + moreTableRow("amount")

            table200.Rows.Add(moreTableRow)
            RowNum = RowNum + 1

        Next

        If table.Rows.Count > 0 Then
            moreTableRow = table200.NewRow
            moreTableRow(Description) = "Total"
            moreTableRow("amount") = Format(amt, "#,##0.00")

            table200.Rows.Add(moreTableRow)
        End If

        Return table200

    End Function

    ' 500s
    ' Item, Desc, Amount
    Private Function Populate500Table( _
        ByVal table As DataTable, _
        ByVal StartNum As Integer) As DataTable

        Dim table500 As New DataTable

        Dim moreTableRow As DataRow
        With table500.Columns
            .Add(Description)
            .Add("EmptyCol1")
            .Add("EmptyCol2")
            .Add("amount")
        End With

        Dim RowNum As Integer = StartNum

        Dim amt As Double = 0
        Dim lineNum As String

        For Each r As DataRow In table.Rows
            moreTableRow = table500.NewRow

            lineNum = RowNum.ToString + "."
            moreTableRow(Description) = lineNum & r(Description)
            moreTableRow("amount") = Format(r("amount"), "#,##0.00")
            amt = amt + moreTableRow("amount")

            table500.Rows.Add(moreTableRow)
            RowNum = RowNum + 1

        Next

        If table.Rows.Count > 0 Then
            moreTableRow = table500.NewRow
            moreTableRow(Description) = "Total"
            moreTableRow("amount") = Format(amt, "#,##0.00")
            table500.Rows.Add(moreTableRow)
        End If

        Return table500

    End Function

    ''' <summary>
    ''' Joins up to four parts (names, street lines, city/state/zip) with CRLF, adding a break only
    ''' between non-empty parts. The last line reads "City, ST 12345"; with no state it reads "City,
    ''' 12345", and with only a zip it is just the zip.
    ''' </summary>
    Private Function ConcatenateNameAndAddress(ByVal row As DataRow) As String

        Dim Address1 As String
        Dim Address2 As String

        Dim ConcatString As String = ""
        ConcatString = CStr(row("Name1"))
        If row("Name2").Trim.Length > 0 Then
            If ConcatString.Trim.Length > 0 Then
                ConcatString += vbCrLf
            End If
            ConcatString &= row("Name2")
        End If

        ' First concatenate the address and the city row
        Address1 = ""
        Address1 = row("Address1").ToString.Trim
        If row("Address2").ToString.Trim.Length > 0 Then
            If Address1.Trim.Length > 0 Then
                Address1 += vbCrLf
            End If
            Address1 += row("Address2").ToString.Trim
        End If

        ' Next concatenate the City, State, and Zip row
        Address2 = ""
        Address2 = row("City").ToString.Trim
        If row("State").ToString.Trim.Length > 0 Then
            If row("City").ToString.Trim.Length > 0 Then
                Address2 += ", "
            End If
            Address2 += row("State").ToString.Trim
        End If
        If row("Zip").ToString.Trim.Length > 0 Then
            If row("State").ToString.Trim.Length > 0 Then
                Address2 += " "
            ElseIf row("City").ToString.Trim.Length > 0 Then
                Address2 += ", "
            End If
            Address2 += row("Zip").ToString.Trim
        End If

        ' Lastly put it all together
        ' First the address lines
        ' Add a space if needed
        If Address1.Trim.Length > 0 Then
            If ConcatString.Trim.Length > 0 Then
                ConcatString += vbCrLf
            End If
            ConcatString += Address1
        End If

        ' Add a space if needed
        If Address2.Trim.Length > 0 Then
            If ConcatString.Trim.Length > 0 Then
                ConcatString += vbCrLf
            End If
            ConcatString += Address2
        End If

        Return ConcatString

    End Function


    ' Populate Signature Names
    '   Buyer Signature Name
    '   Buyer Product
    '   Text Field
    '   Seller Signature 
    '   Seller Product
    Private Function PopulateSignNames( _
        ByVal BuyerTable As DataTable, _
        ByVal SellerTable As DataTable) _
        As DataTable

        Dim MoreTable As DataTable
        Dim SignatureNum As Integer
        Dim MoreTableRow As DataRow

        MoreTable = New DataTable

        With MoreTable.Columns
            .Add(colBuyer)
            .Add(colBuyerStaticText)
            .Add(colEmpty)
            .Add(colSeller)
            .Add(colSellerStaticText)
        End With

        SignatureNum = 0
        Dim i, j As Integer
        Dim TotalRows As Integer
        Dim SellerSignatureNum As Integer = 0

        For Each TableRow As DataRow In BuyerTable.Rows
            If TableRow("Name1").ToString.Trim.Length > 0 Then
                SignatureNum = SignatureNum + 1
            End If
            If TableRow("Name2").ToString.Trim.Length > 0 Then
                SignatureNum = SignatureNum + 1
            End If
        Next

        For Each TableRow As DataRow In SellerTable.Rows
            If TableRow("Name1").ToString.Trim.Length > 0 Then
                SellerSignatureNum = SellerSignatureNum + 1
            End If
            If TableRow("Name2").ToString.Trim.Length > 0 Then
                SellerSignatureNum = SellerSignatureNum + 1
            End If
        Next

        ' Force the table to be big enough
        TotalRows = SignatureNum
        If SellerSignatureNum > SignatureNum Then
            TotalRows = SellerSignatureNum
        End If

        i = 0
        For i = 0 To TotalRows - 1
            MoreTableRow = MoreTable.NewRow
            MoreTable.Rows.Add(MoreTableRow)

            ' Add extra row for blank line
            MoreTableRow = MoreTable.NewRow
            MoreTable.Rows.Add(MoreTableRow)

        Next i

        ' Now add buyer signatures and products
        i = 0

        ' No names on either side means no rows, so the caller skips both the fill and the
        ' borders.
        If MoreTable.Rows.Count = 0 Then
            Return MoreTable
        End If

        j = 0
        For Each TableRow As DataRow In BuyerTable.Rows
            If TableRow("Name1").ToString.Trim.Length > 0 Then
                MoreTable.Rows(i).Item(colBuyer) = ""
                MoreTable.Rows(i).Item(colBuyerStaticText) = ""
                MoreTable.Rows(i).Item(colEmpty) = ""
                i += 1
                MoreTable.Rows(i).Item(colBuyer) = TableRow("Sign1")
                MoreTable.Rows(i).Item(colBuyerStaticText) = BuyerStaticText
                MoreTable.Rows(i).Item(colEmpty) = ""
                i += 1
            End If
            If TableRow("Name2").ToString.Trim.Length > 0 Then
                MoreTable.Rows(i).Item(colBuyer) = ""
                MoreTable.Rows(i).Item(colBuyerStaticText) = ""
                MoreTable.Rows(i).Item(colEmpty) = ""
                i += 1
                MoreTable.Rows(i).Item(colBuyer) = TableRow("Sign2")
                MoreTable.Rows(i).Item(colBuyerStaticText) = BuyerStaticText
                MoreTable.Rows(i).Item(colEmpty) = ""
                i += 1
            End If
        Next

        ' Now place seller signatures and products
        i = 0
        For Each TableRow As DataRow In SellerTable.Rows
            If TableRow("Name1").ToString.Trim.Length > 0 Then
                MoreTable.Rows(i).Item(colSeller) = ""
                MoreTable.Rows(i).Item(colSellerStaticText) = ""
                MoreTable.Rows(i).Item(colEmpty) = ""
                i += 1
                MoreTable.Rows(i).Item(colSeller) = TableRow("Sign1")
                MoreTable.Rows(i).Item(colSellerStaticText) = SellerStaticText
                MoreTable.Rows(i).Item(colEmpty) = ""
                i += 1
            End If
            If TableRow("Name2").ToString.Trim.Length > 0 Then
                MoreTable.Rows(i).Item(colSeller) = ""
                MoreTable.Rows(i).Item(colSellerStaticText) = ""
                MoreTable.Rows(i).Item(colEmpty) = ""
                i += 1
                MoreTable.Rows(i).Item(colSeller) = TableRow("Sign2")
                MoreTable.Rows(i).Item(colSellerStaticText) = SellerStaticText
                MoreTable.Rows(i).Item(colEmpty) = ""
                i += 1
            End If
        Next

        Return MoreTable
    End Function


    ' This is requested By HUD Ref Specs.  For seller we print Settlement DATE instead of names
    Private Function PopulateREFSignNames( _
    ByVal BuyerTable As DataTable) _
    As DataTable

        Dim MoreTable As DataTable
        Dim SignatureNum As Integer
        Dim MoreTableRow As DataRow

        MoreTable = New DataTable

        With MoreTable.Columns
            .Add(colBuyer)
            .Add(colBuyerStaticText)
            .Add(colEmpty)
            .Add(colSeller)
            .Add(colSellerStaticText)
        End With

        SignatureNum = 0
        Dim i, j As Integer
        Dim TotalRows, MinRows As Integer

        For Each TableRow As DataRow In BuyerTable.Rows
            If TableRow("Name1").ToString.Trim.Length > 0 Then
                SignatureNum = SignatureNum + 1
            End If
            If TableRow("Name2").ToString.Trim.Length > 0 Then
                SignatureNum = SignatureNum + 1
            End If
        Next

        ' Force the table to be big enough
        TotalRows = SignatureNum
        MinRows = 2
        If MinRows > SignatureNum Then
            TotalRows = MinRows
        End If

        i = 0
        For i = 0 To TotalRows - 1
            MoreTableRow = MoreTable.NewRow
            MoreTable.Rows.Add(MoreTableRow)

            ' Add extra row for blank line
            MoreTableRow = MoreTable.NewRow
            MoreTable.Rows.Add(MoreTableRow)

        Next i

        ' Now add buyer signatures and products
        i = 0

        If MoreTable.Rows.Count = 0 Then
            Return MoreTable
        End If

        j = 0
        For Each TableRow As DataRow In BuyerTable.Rows
            If TableRow("Name1").ToString.Trim.Length > 0 Then
                MoreTable.Rows(i).Item(colBuyer) = ""
                MoreTable.Rows(i).Item(colBuyerStaticText) = ""
                MoreTable.Rows(i).Item(colEmpty) = ""
                i += 1
                MoreTable.Rows(i).Item(colBuyer) = TableRow("Sign1")
                MoreTable.Rows(i).Item(colBuyerStaticText) = BuyerStaticText
                MoreTable.Rows(i).Item(colEmpty) = ""
                i += 1
            End If
            If TableRow("Name2").ToString.Trim.Length > 0 Then
                MoreTable.Rows(i).Item(colBuyer) = ""
                MoreTable.Rows(i).Item(colBuyerStaticText) = ""
                MoreTable.Rows(i).Item(colEmpty) = ""
                i += 1
                MoreTable.Rows(i).Item(colBuyer) = TableRow("Sign2")
                MoreTable.Rows(i).Item(colBuyerStaticText) = BuyerStaticText
                MoreTable.Rows(i).Item(colEmpty) = ""
                i += 1
            End If
        Next

        ' Now Settlement Agent & Date
        i = 0
        MoreTable.Rows(i).Item(colSeller) = ""
        MoreTable.Rows(i).Item(colSellerStaticText) = ""
        MoreTable.Rows(i).Item(colEmpty) = ""
        i += 1
        MoreTable.Rows(i).Item(colSeller) = PurchaseBO_.Group1400.SettlementAgent
        MoreTable.Rows(i).Item(colSellerStaticText) = "Settlement Agent"
        MoreTable.Rows(i).Item(colEmpty) = ""
        i += 1

        ' 6/13/2010 Print closing date if any
        If PurchaseBO_.Group1400.ClosingDateExists Then
            MoreTable.Rows(i).Item(colSeller) = PurchaseBO_.Group1400.ClosingDate
        Else
            MoreTable.Rows(i).Item(colSeller) = ""
        End If

        MoreTable.Rows(i).Item(colSellerStaticText) = ""
        MoreTable.Rows(i).Item(colEmpty) = ""
        i += 1
        MoreTable.Rows(i).Item(colSeller) = "Disbursement Date"
        MoreTable.Rows(i).Item(colSellerStaticText) = ""
        MoreTable.Rows(i).Item(colEmpty) = ""

        Return MoreTable
    End Function

    ''' <summary>
    ''' Writes dt column k into table column k+1, starting at the row of the cell at the input
    ''' position that MoveToField left on the field. Every row after the first adds a table row
    ''' below before writing, so the template needs only one row but must have at least as many
    ''' columns as dt. DBNull values print as empty text.
    ''' </summary>
    Private Sub FillTable(ByVal table As TXTextControl.Table, ByVal dt As DataTable)

        Dim CurrRow As Integer = table.Cells.GetItem.Row

        Dim Add As Boolean = False
        For rowIndex As Integer = 0 To dt.Rows.Count - 1
            If Add Then
                ' Add a new Row after an empty row.
                table.Rows.Add(TXTextControl.TableAddPosition.Below, 1)
            End If

            For colIndex As Integer = 0 To dt.Columns.Count - 1
                table.Cells.GetItem(CurrRow, colIndex + 1).Text = dt.Rows(rowIndex).Item(colIndex).ToString()
            Next

            Add = True
            CurrRow += 1
        Next
    End Sub
#End Region
#End Region
#End Region

#Region "Save As"
    ''' <summary>
    ''' Copies the document through an RTF string into a fresh hidden control and reloads it with
    ''' Word-style field recognition. It then removes every application field while keeping its
    ''' text, and writes the file with TextPreview's page size. If the RTF string is empty, no file
    ''' is written.
    ''' </summary>
    Friend Sub SaveAsRTF(ByVal FileName As String)
        Dim Value As String
        Dim LS As TXTextControl.LoadSettings
        Dim SS As TXTextControl.SaveSettings
        Dim fldCol As Array

        Try
            ' Removes any control left from an earlier call before creating a new one.
            If Me.Controls.Contains(txTextRTFControl_) Then
                Me.Controls.Remove(txTextRTFControl_)
            End If
            Me.txTextRTFControl_ = New TXTextControl.TextControl

            With Me.txTextRTFControl_
                .Name = "txTextRTFControl_"
                .ViewMode = ViewMode.PrintLayout
                .SendToBack()
            End With

            Me.Controls.Add(Me.txTextRTFControl_)

            Value = ""
            TextPreview.Save(Value, TXTextControl.StringStreamType.RichTextFormat)

            If Value.Trim.Length > 0 Then
                LS = New TXTextControl.LoadSettings

                LS.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord
                LS.ApplicationFieldTypeNames = New String() _
                    {"MERGEFIELD", _
                     "PRINTDATE", _
                     "FORMTEXT", _
                     "FORMCHECKBOX", _
                     "FORMDROPDOWN"}
                Me.txTextRTFControl_.Load(Value, TXTextControl.StringStreamType.RichTextFormat, LS)

                ' 4/5/2010 The rest of the Doc save-as routines use Doc field to create image field.
                fldCol = Array.CreateInstance(GetType(Object), Me.txTextRTFControl_.ApplicationFields.Count)
                Me.txTextRTFControl_.ApplicationFields.CopyTo(fldCol, 0)

                For Each d As TXTextControl.ApplicationField In fldCol
                    ' The True argument keeps each field's text in the document while removing the
                    ' field itself.
                    Me.txTextRTFControl_.ApplicationFields.Remove(d, True)
                Next

                SS = New TXTextControl.SaveSettings()
                SS.PageSize = TextPreview.PageSize
                Me.txTextRTFControl_.Save(FileName, TXTextControl.StreamType.RichTextFormat, SS)

            End If
        Catch ex As Exception
            Throw
        Finally
            ' Cleanup runs on success and failure alike, so no temporary editor stays on the
            ' control.
            If Me.Controls.Contains(txTextRTFControl_) Then
                Me.Controls.Remove(txTextRTFControl_)
            End If
            If txTextRTFControl_ IsNot Nothing Then
                txTextRTFControl_.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Unlike SaveAsRTF, this writes TextPreview directly, with its application fields still in
    ''' place.
    ''' </summary>
    Friend Sub SaveAsPDF(ByVal FileName As String)
        Dim Value As String = ""
        Dim SS As TXTextControl.SaveSettings

        SS = New TXTextControl.SaveSettings()
        SS.PageSize = TextPreview.PageSize
        Me.TextPreview.Save(FileName, TXTextControl.StreamType.AdobePDF, SS)
    End Sub

#End Region

    ''' <summary>
    ''' A demo license draws a solid "DEMO"; otherwise any status other than Official draws a faint
    ''' watermark (alpha 20 of 255). Both are drawn after moving the origin to (75, 675) and
    ''' rotating clockwise by 320° portrait (a 40° upward tilt) or 290° landscape (70°).
    ''' </summary>
    Private Sub PrintDoc__PrintPage(ByVal sender As Object, _
        ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles PrintDoc_.PrintPage
        Dim lw As Single
        Dim g As Graphics = Nothing

        ' if licStatus_ = demo for hud or ref generate Demo WATERMARK 
        If Me.licStatus_ = HUDKey.clsMain.HUDModStatus.Demo_License Then
            g = e.Graphics
            g.TranslateTransform(75, 675)

            If e.PageSettings.Landscape Then
                lw = 290
            Else
                lw = 320
            End If

            g.RotateTransform(lw)
            Using demoFont As New Font("Arial", 175, FontStyle.Bold)
                g.DrawString("DEMO", _
                    demoFont, _
                    Brushes.Black, 0, 0)
            End Using
        ElseIf Me.PurchaseBO_.GroupB.StatusID <> Constants.StatusType.Official Then
            Dim strWaterMark As String
            strWaterMark = Me.GetWaterMarkText(CType(Me.PurchaseBO_.GroupB.StatusID, Constants.StatusType))

            g = e.Graphics
            g.TranslateTransform(75, 675)

            If e.PageSettings.Landscape Then
                lw = 290
            Else
                lw = 320
            End If

            g.RotateTransform(lw)
            Using markFont As New Font("Arial", 100, FontStyle.Bold), _
                markBrush As New SolidBrush(Color.FromArgb(20, Color.Black))
                g.DrawString(strWaterMark, _
                    markFont, _
                    markBrush, 0, 0)
            End Using
        End If


    End Sub

    ''' <summary>
    ''' Uses the enum names as text, except that ForReview gets a space; any other status returns an
    ''' empty string.
    ''' </summary>
    Private Function GetWaterMarkText(ByVal Status As Constants.StatusType) As String
        Dim str As String = ""

        Select Case Status
            Case Constants.StatusType.Locked
                str = Constants.StatusType.Locked.ToString
            Case Constants.StatusType.Complete
                str = Constants.StatusType.Complete.ToString
            Case Constants.StatusType.ForReview
                str = "For Review"
            Case Constants.StatusType.WorkingCopy
                str = Constants.StatusType.WorkingCopy.ToString
        End Select

        Return str
    End Function

    ''' <summary>
    ''' Applies saved defaults to the dialog. The printer is switched only when a name is saved and
    ''' exactly matches an installed printer. Paper size and source are then chosen from the
    ''' selected printer's own lists by exact name; when nothing matches, that setting keeps the
    ''' document's default.
    ''' </summary>
    Private Sub SetPrinterSettings(ByVal PrnDlg As System.Windows.Forms.PrintDialog)
        ' [4/26/2007] Implemented according to spec

        Dim ps As PaperSize = Nothing
        Dim pr As PaperSource = Nothing

        Dim st As New BO.DefaultSettings
        Dim PrnStg As BO.DefaultPrintSettings = st.PrinterSettings

        If PrnStg.PrinterName.Length > 0 Then
            For i As Integer = 0 To Printing.PrinterSettings.InstalledPrinters.Count - 1
                If Printing.PrinterSettings.InstalledPrinters(i) = PrnStg.PrinterName Then
                    PrnDlg.PrinterSettings.PrinterName = PrnStg.PrinterName
                    Exit For
                End If
            Next
        End If


        For Each ps In PrnDlg.PrinterSettings.PaperSizes
            If ps.PaperName = PrnStg.PrinterPaperSize Then
                PrnDlg.Document.DefaultPageSettings.PaperSize = ps
                Exit For
            End If
        Next

        For Each pr In PrnDlg.PrinterSettings.PaperSources
            If pr.SourceName = PrnStg.PrinterPaperSource Then
                PrnDlg.Document.DefaultPageSettings.PaperSource = pr
                Exit For
            End If
        Next

    End Sub


End Class
