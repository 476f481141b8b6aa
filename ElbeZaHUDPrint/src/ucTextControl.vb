' Fills a TX Text Control document from an RTF or binary template chosen by the print type, then
' prints it or saves it as PDF or RTF. On Load the control gets the data provider and, if missing,
' the purchase, and fills the template through LoadTemplate. It then sets a license status that
' decides whether printed pages get a demo stamp. Template fields are ApplicationFields matched by
' their first parameter: most get their text from the purchase's PrintBO or 1099 data, while table
' fields select their table and fill it with one row per data row. The lender worksheet and
' closing-statement fills add up totals in class fields as their tables are built, so the total
' fields show what the table fields have summed before them in the same pass, and reports take
' their rows from the DataTable given to the constructor.
#Region " Namespaces to import "
Imports ElbeZaEng.TX14Tables
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.BO.BaseObject
Imports ElbeZa.HUD.BO.PrintBase
Imports ElbeZa.HUD.BO.Utilities.Constants
Imports ElbeZa.HUD.Data
Imports ElbeZa.HUD.Common
Imports DataView = System.Data.DataView
#End Region

Public Class ucTextControl

#Region "Global Varialbes"
    ''' <summary>
    ''' The purchase whose groups, PrintBO and 1099 data fill the templates; when a constructor
    ''' leaves it Nothing, the Load handler takes it from the data provider's case manager.
    ''' </summary>
    Private PurchaseBO_ As Purchase

    ''' <summary>
    ''' Set by the constructor; it selects the loader in LoadTemplate and the license module checked
    ''' in the Load handler.
    ''' </summary>
    Private PrintType_ As PrintBase.PrintType
    ''' <summary>
    ''' Sum of the netted line amounts plus the negative lender items taken as positive;
    ''' PopulateNettedTable resets and rebuilds it, and the TotalDeductedAmt and TotalAmt fields
    ''' read it.
    ''' </summary>
    Private TotalNetAmount_ As Double = 0
    ''' <summary>
    ''' Sum of the lender item amounts that are zero or more; PopulateLenderAddedItemsTable resets
    ''' and rebuilds it, and the TotalLenderAddedAmt and TotalAmt fields read it.
    ''' </summary>
    Private TotalLenderAddedAmount_ As Double = 0
    ''' <summary>
    ''' Set by LoadLenderWorkSheet from Group200.Line2Amount or Group1600.LoanAmount, depending on
    ''' the PrintBO type, before the fields are filled.
    ''' </summary>
    Private LoanAmt_ As Double = 0

    'Application Field constants
    Private Const Amount As String = "Amount"
    ''' <summary>
    ''' Each of these names is compared with an ApplicationField's first parameter in
    ''' loadApplicationFields; Amount, above, is also the column read from the lender items data
    ''' view.
    ''' </summary>
    Private Const TotalAmt As String = "TotalAmt"
    Private Const LoanAmt As String = "LoanAmt"
    Private Const NettedItems As String = "NettedItems"
    Private Const BuyerSummaryItems As String = "BuyerSummaryItems"
    Private Const ItemsAddedByLender As String = "ItemsAddedByLender"
    Private Const TotalDeductedAmt As String = "TotalDeductedAmt"
    Private Const TotalLenderAddedAmt As String = "TotalLenderAddedAmt"

    '
    Private Const B_HeaderTable As String = "B_HeaderTable"
    ''' <summary>
    ''' Field names, with B_HeaderTable above, that loadApplicationFields fills from the
    ''' SummaryBuyer side of the purchase: the three table names go to loadSummaryItems, the others
    ''' show totals built while those tables are filled.
    ''' </summary>
    Private Const B_ProrationTable As String = "B_ProrationTable"
    Private Const B_ChargesTable As String = "B_ChargesTable"
    Private Const B_TotalCharges_Fld As String = "B_TotalCharges"
    Private Const B_TotalCredit_Fld As String = "B_TotalCredit"
    Private Const B_FundsText As String = "B_FundsText"
    Private Const B_Funds As String = "B_Funds"

    '--
    Private Const S_HeaderTable As String = "S_HeaderTable"
    ''' <summary>
    ''' The same set of names for the SummarySeller side, with S_HeaderTable above; each table name
    ''' makes loadSummaryItems read the Seller columns and add to the S_ totals.
    ''' </summary>
    Private Const S_ProrationTable As String = "S_ProrationTable"
    Private Const S_ChargesTable As String = "S_ChargesTable"
    Private Const S_TotalCharges_Fld As String = "S_TotalCharges"
    Private Const S_TotalCredit_Fld As String = "S_TotalCredit"
    Private Const S_FundsText As String = "S_FundsText"
    Private Const S_Funds As String = "S_Funds"

    '--
    Private B_TotalCharges_ As Double = 0D
    ''' <summary>
    ''' Running totals of the charge and credit amounts written by loadSummaryItems; this class only
    ''' adds to them and never resets them, so every summary table filled in the control's lifetime
    ''' counts.
    ''' </summary>
    Private B_TotalCredit_ As Double = 0D
    Private S_TotalCharges_ As Double = 0D
    Private S_TotalCredit_ As Double = 0D

    ''' <summary>
    ''' Rows for the report templates; the first row also supplies FirmName, FromDate and ToDate, or
    ''' CaseLogID, which some reports read apart from the table.
    ''' </summary>
    Private ReportData_ As DataTable = Nothing
    ''' <summary>
    ''' Key of the seller in the 1099 data; used for the confirmation-ID check on Load and for every
    ''' field lookup in the 1099 and seller exemption forms.
    ''' </summary>
    Private SellerID_ As String = ""
    ''' <summary>
    ''' Decides which of chk6a and chk6b gets "T" and which gets "£" in LoadSellerExemption.
    ''' </summary>
    Private bOption6NA_ As Boolean = False

    ''' <summary>
    ''' Filled in the Load handler from the Registrar plugin when not set; it also serves case log,
    ''' case type and task priority lookups for the reports.
    ''' </summary>
    Private moDataProvider_ As IDataProvider
    Private SummaryType_ As SummaryTypes

    Private Enum SummaryTypes As Integer
        Buyer = 1
        Seller = 2
    End Enum
    '-----
#End Region
    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="PurchaseBO"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal PurchaseBO As Purchase, _
                   ByVal printType As ElbeZa.HUD.BO.PrintBase.PrintType)
        InitializeComponent()
        ' The purchase may be Nothing here, in which case the Load handler takes the case
        ' manager's purchase.
        PurchaseBO_ = PurchaseBO
        PrintType_ = printType
    End Sub

    ''' <summary>
    ''' Used for the 1099 and seller exemption forms: sellerID picks the seller for the
    ''' confirmation-ID check and every 1099 field lookup, and bOpt6NA sets the chk6a and chk6b
    ''' characters.
    ''' </summary>
    Public Sub New(ByVal PurchaseBO As Purchase, _
                   ByVal printType As ElbeZa.HUD.BO.PrintBase.PrintType, _
                    sellerID As String, bOpt6NA As Boolean)
        InitializeComponent()
        PurchaseBO_ = PurchaseBO
        PrintType_ = printType
        SellerID_ = sellerID
        bOption6NA_ = bOpt6NA
    End Sub

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="ReportData"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ReportData As DataTable, _
                   ByVal printType As ElbeZa.HUD.BO.PrintBase.PrintType)
        InitializeComponent()

        ' Used for reports: ReportData feeds the report tables, and PurchaseBO_ stays Nothing
        ' until the Load handler takes it from the case manager for the PrintBO lookups.
        ReportData_ = ReportData
        PrintType_ = printType
    End Sub

#Region "Public Funcs"

    ''' <summary>
    ''' Created in the Load handler and queried there for the module status.
    ''' </summary>
    Private hudLicense_ As HUDKey.clsMain = Nothing
    ''' <summary>
    ''' Starts as ModDemo and only the Load handler changes it; print types that handler does not
    ''' list keep ModDemo, which makes PrintDoc__PrintPage draw the demo stamp on every printed
    ''' page.
    ''' </summary>
    Private licStatus_ As HUDKey.clsMain.HUDModStatus = HUDKey.clsMain.HUDModStatus.ModDemo

    ''' <summary>
    ''' Returns the status set during Load; read before Load it is still ModDemo.
    ''' </summary>
    Friend ReadOnly Property licenseStatus() As HUDKey.clsMain.HUDModStatus
        Get
            Return licStatus_
        End Get
    End Property

    ''' <summary>
    ''' Passes straight through to the text control; every loader sets ReadOnlyFormFields, so only
    ''' the form fields can be typed into.
    ''' </summary>
    Friend Property EditMode() As TXTextControl.EditMode
        Get
            Return Me.txTextControl_.EditMode
        End Get
        Set(ByVal value As TXTextControl.EditMode)
            Me.txTextControl_.EditMode = value
        End Set
    End Property

    ''' <summary>
    ''' Runs once when the control loads: it makes sure the data provider and purchase exist, fills
    ''' the template for PrintType_, and then chooses the license status that the print handler
    ''' checks for the demo stamp.
    ''' </summary>
    Private Sub ucTextControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Report constructors supply no purchase, so the provider is fetched first and the
        ' purchase is then taken from its case manager.
        If moDataProvider_ Is Nothing Then moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider")

        If PurchaseBO_ Is Nothing Then PurchaseBO_ = moDataProvider_.CaseManager.PurchaseBO

        ' The template is filled before the license status is set; nothing in the fill reads
        ' licStatus_, which matters only when printing.
        Me.LoadTemplate()
        hudLicense_ = New HUDKey.clsMain
        Select Case PrintType_
            Case ElbeZa.HUD.BO.PrintBase.PrintType.Form1099SLT, _
                 ElbeZa.HUD.BO.PrintBase.PrintType.SellerExempt
                ' A non-blank confirmation ID for this seller gives full output without asking the
                ' license key; otherwise the 1099 module status decides. SellerID_ is set only by
                ' the four-argument constructor.
                If PurchaseBO_._1099sBO.SellersList(SellerID_).ConfirmationID.Trim.Length > 0 Then
                    licStatus_ = HUDKey.clsMain.HUDModStatus.ModFull
                Else
                    licStatus_ = hudLicense_.GetModuleStatus(HUDKey.clsMain.enumHudModule.mod1099, "", "", False)
                End If

            Case ElbeZa.HUD.BO.PrintBase.PrintType.LenderWorkSheet
                ' The lender worksheet is governed by the case management module.
                licStatus_ = hudLicense_.GetModuleStatus(HUDKey.clsMain.enumHudModule.modCaseManagement, "", "", False)
            Case ElbeZa.HUD.BO.PrintBase.PrintType.SummaryBuyer, _
                 ElbeZa.HUD.BO.PrintBase.PrintType.SummarySeller, _
                 ElbeZa.HUD.BO.PrintBase.PrintType.SummaryBuyerSeller
                ' All three closing-statement types share the closing statement module status.
                licStatus_ = hudLicense_.GetModuleStatus(HUDKey.clsMain.enumHudModule.modClosingStatement, "", "", False)
            Case ElbeZa.HUD.BO.PrintBase.PrintType.Filer1099sRpt
                ' Each report type below prints at full status, so reports never carry the demo
                ' stamp.
                licStatus_ = HUDKey.clsMain.HUDModStatus.ModFull
            Case ElbeZa.HUD.BO.PrintBase.PrintType.CaseLogTaskListRpt
                licStatus_ = HUDKey.clsMain.HUDModStatus.ModFull
            Case ElbeZa.HUD.BO.PrintBase.PrintType.TaskListRpt
                licStatus_ = HUDKey.clsMain.HUDModStatus.ModFull
            Case ElbeZa.HUD.BO.PrintBase.PrintType.CaseLogRpt
                licStatus_ = HUDKey.clsMain.HUDModStatus.ModFull
            Case ElbeZa.HUD.BO.PrintBase.PrintType.LinkedDocsRpt
                licStatus_ = HUDKey.clsMain.HUDModStatus.ModFull
            Case ElbeZa.HUD.BO.PrintBase.PrintType.ReleaseTrackRpt
                licStatus_ = HUDKey.clsMain.HUDModStatus.ModFull
        End Select

    End Sub

    ''' <summary>
    ''' Load the template according to the PrintType
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub LoadTemplate()
        ' Each print type maps to one loader; SummaryBuyer and SummarySeller share
        ' LoadSummarySheet, which chooses its file from PrintType_ itself. A type with no case
        ' here loads nothing, leaving the control empty.
        Select Case PrintType_
            Case ElbeZa.HUD.BO.PrintBase.PrintType.LenderWorkSheet
                Me.LoadLenderWorkSheet()

            Case ElbeZa.HUD.BO.PrintBase.PrintType.SummaryBuyer
                LoadSummarySheet()

            Case ElbeZa.HUD.BO.PrintBase.PrintType.SummarySeller
                LoadSummarySheet()

            Case ElbeZa.HUD.BO.PrintBase.PrintType.SummaryBuyerSeller
                LoadBuyerSellerSummarySheet()

            Case ElbeZa.HUD.BO.PrintBase.PrintType.Form1099SLT
                Me.Load1099AndCertification()

            Case ElbeZa.HUD.BO.PrintBase.PrintType.SellerExempt
                Me.LoadSellerExemption()

            Case ElbeZa.HUD.BO.PrintBase.PrintType.Filer1099sRpt
                Me.LoadFiler1099sReport()

            Case ElbeZa.HUD.BO.PrintBase.PrintType.TaskListRpt
                Me.LoadTaskListReport()

            Case ElbeZa.HUD.BO.PrintBase.PrintType.CaseLogTaskListRpt
                Me.LoadCaseLogTaskListReport()

            Case ElbeZa.HUD.BO.PrintBase.PrintType.CaseLogRpt
                Me.LoadCaseLogReport()

            Case ElbeZa.HUD.BO.PrintBase.PrintType.LinkedDocsRpt
                Me.LoadLinkedDocsReport()

            Case ElbeZa.HUD.BO.PrintBase.PrintType.ReleaseTrackRpt
                Me.LoadReleaseTrackReport()


        End Select

    End Sub

    ''' <summary>
    ''' Walks every header and footer of every section and replaces each field's text with the
    ''' PrintBO value for the field's first parameter, the same walk that loadHeaderFooterFields
    ''' makes.
    ''' </summary>
    Private Sub MergeHeaderFooterFields()
        Dim fieldValue As String
        For Each hf As TXTextControl.Section In txTextControl_.Sections
            For Each f As TXTextControl.HeaderFooter In hf.HeadersAndFooters

                For Each fld As TXTextControl.ApplicationField In f.ApplicationFields
                    fieldValue = fld.Parameters(0)
                    fld.Text = PurchaseBO_.PrintBO.GetFieldData(fieldValue)
                Next
            Next

        Next

    End Sub

    ''' <summary>
    ''' Loads the binary 1099 form, then for each field gets the seller's value, picks font and size
    ''' from the part of the field name after the dot, writes the text and restyles the span it
    ''' covers.
    ''' </summary>
    Private Sub Load1099AndCertification()


        Dim strformPath As String = Application.StartupPath & "\Forms\1099s & Certification.txd"
        ' Here edit mode is set before the load, while the RTF loaders set it after loading.
        EditMode = TXTextControl.EditMode.ReadOnlyFormFields
        txTextControl_.Load(strformPath, TXTextControl.StreamType.BinaryFormat)

        For Each fld As TXTextControl.ApplicationField In txTextControl_.ApplicationFields

            'get 1099 field data
            Dim txtField As String = PurchaseBO_._1099sBO.GetFieldData(fld.Parameters(0), SellerID_)
            Dim fldSuf As String = ""
            Dim fldPref As String = ""
            Dim x() As Char = {"."c}
            ' Only a name with exactly one dot yields a prefix and suffix; a name with no dot or
            ' several dots keeps both empty and gets the default Courier New at 165.
            Dim namParts As String() = fld.Parameters(0).Split(x)
            If namParts.Length = 2 Then
                fldPref = namParts(0)
                fldSuf = namParts(1)
            End If
            Dim sFont As String = "Courier New"
            Dim fSize As Integer = 165
            ' Ajout de ce code si on a un controle de type SubmissionType ou 
            'checkbox est on va le dessiner avec une police wingdings
            If fldSuf = "SubmissionType" Or fldSuf = "PropertyExchange" Then
                If CType(txtField, Boolean) = True Then
                    txtField = "T"
                Else
                    txtField = "£"
                End If
                sFont = "wingdings 2"
                fSize = 180
            End If

            ' For example, a field named A.TaxYear keeps Courier New but at size 360.
            If fldSuf = "TaxYear" Then
                fSize = 360
            End If
            '-----
            fld.Text = txtField
            ' The text is set first so the selection, from Start minus one over the new text's
            ' length, covers exactly the written value when the font and size are applied.
            Dim s As TXTextControl.Selection = txTextControl_.Selection
            s.Start = fld.Start - 1
            s.Length = fld.Text.Length
            s.FontName = sFont
            s.FontSize = fSize
        Next

        ' Header and footer fields come from PrintBO, not from the 1099 data.
        loadHeaderFooterFields()
    End Sub
    ''' <summary>
    ''' Loads the binary seller exemption form and fills each field from the seller's 1099 data,
    ''' except the "chk" fields, whose characters are set here and drawn in wingdings 2.
    ''' </summary>
    Private Sub LoadSellerExemption()


        Dim strformPath As String = Application.StartupPath & "\Forms\SellerExemption.txd"
        EditMode = TXTextControl.EditMode.ReadOnlyFormFields
        txTextControl_.Load(strformPath, TXTextControl.StreamType.BinaryFormat)

        For Each fld As TXTextControl.ApplicationField In txTextControl_.ApplicationFields

            'get 1099 field data
            Dim txtField As String = PurchaseBO_._1099sBO.GetFieldData(fld.Parameters(0), SellerID_)
            ' Ajout de ce code si on a un controle de type SubmissionType ou 
            'PropertyExchange est on va le dessiner avec une police wingdings
            Dim fldName As String = fld.Parameters(0)
            Dim sFont As String = "Courier New"
            Dim fSize As Integer = 165
            ' Every field whose name starts with "chk" is drawn as a character in wingdings 2 at
            ' 180; only chk6a and chk6b depend on bOption6NA_, and every other chk field is "T"
            ' whatever the 1099 data holds.
            If fldName.StartsWith("chk") Then
                ' With bOption6NA_ True, chk6a shows "£" and chk6b "T"; with False the two are
                ' reversed, so exactly one of the pair gets "T".
                If fldName = "chk6a" Or fldName = "chk6b" Then
                    If fldName = "chk6a" Then
                        If bOption6NA_ Then
                            txtField = "£"
                        Else
                            txtField = "T"
                        End If
                    End If
                    If fldName = "chk6b" Then
                        If bOption6NA_ Then
                            txtField = "T"
                        Else
                            txtField = "£"
                        End If
                    End If
                Else
                    txtField = "T"
                End If

                sFont = "wingdings 2"
                fSize = 180
            End If


            '-----
            fld.Text = txtField
            Dim s As TXTextControl.Selection = txTextControl_.Selection
            s.Start = fld.Start - 1
            s.Length = fld.Text.Length
            s.FontName = sFont
            s.FontSize = fSize
        Next

        loadHeaderFooterFields()
    End Sub


    ''' <summary>
    ''' Loads the lender worksheet template for the purchase's PrintBO kind, sets the loan amount,
    ''' then fills the body fields, tables and totals, and lastly the headers and footers.
    ''' </summary>
    Private Sub LoadLenderWorkSheet()
        txTextControl_.Clear()
        Dim loadSettings As TXTextControl.LoadSettings
        Dim strformPath As String = Application.StartupPath & "\Forms\"

        ' Template and loan amount follow the PrintBO type: PrintHUD loads the HUD1 file with
        ' Group200.Line2Amount, and PrintRef loads the HUD1A file with Group1600.LoanAmount.
        If TypeOf PurchaseBO_.PrintBO Is PrintHUD Then
            strformPath += "HUD1-LenderWorksheet.rtf"
            LoanAmt_ = PurchaseBO_.Group200.Line2Amount
        End If

        If TypeOf PurchaseBO_.PrintBO Is PrintRef Then
            strformPath += "HUD1A-LenderWorksheet.rtf"
            LoanAmt_ = PurchaseBO_.Group1600.LoanAmount
        End If

        loadSettings = New TXTextControl.LoadSettings
        ' With the MSWord field format, the template's Word fields load as ApplicationFields that
        ' the fill loops can match by Parameters(0).
        loadSettings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord

        With txTextControl_
            .Load(strformPath, TXTextControl.StreamType.RichTextFormat, loadSettings)
            .Selection.Start = 0
            .Selection.Length = 0
        End With
        txTextControl_.Selection.Start = 0
        txTextControl_.Selection.Length = 0

        EditMode = TXTextControl.EditMode.ReadOnlyFormFields


        ' The body fill builds the netted and lender-added tables and their totals and uses
        ' LoanAmt_, so LoanAmt_ must be set before this call.
        loadApplicationFields()

        loadHeaderFooterFields()
        ' MoveToField left the selection inside the last filled table, so the caret goes back to
        ' the start of the document.
        txTextControl_.Selection.Start = 0
        txTextControl_.Selection.Length = 0

    End Sub

    ''' <summary>
    ''' Method to load Summary Buyer / Seller template
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadSummarySheet()
        txTextControl_.Clear()
        Dim loadSettings As TXTextControl.LoadSettings
        Dim strformPath As String = Application.StartupPath & "\Forms\"
        ' SummaryBuyer loads the buyer statement and SummarySeller the seller statement; the fill
        ' that follows is the same for both.
        If PrintType_ = ElbeZa.HUD.BO.PrintBase.PrintType.SummaryBuyer Then
            strformPath += "Closing-Statement-Buyer.rtf"
        End If
        If PrintType_ = ElbeZa.HUD.BO.PrintBase.PrintType.SummarySeller Then
            strformPath += "Closing-Statement-Seller.rtf"
        End If

        loadSettings = New TXTextControl.LoadSettings
        loadSettings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord

        With txTextControl_
            .Load(strformPath, TXTextControl.StreamType.RichTextFormat, loadSettings)
            .Selection.Start = 0
            .Selection.Length = 0
        End With
        txTextControl_.Selection.Start = 0
        txTextControl_.Selection.Length = 0

        EditMode = TXTextControl.EditMode.ReadOnlyFormFields


        ' The table fields in the template decide which side's columns are read and which B_ or S_
        ' totals grow.
        loadApplicationFields()

        loadHeaderFooterFields()
        txTextControl_.Selection.Start = 0
        txTextControl_.Selection.Length = 0
    End Sub

    ''' <summary>
    ''' Method to load Buyer / Seller summary form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadBuyerSellerSummarySheet()
        ' Clear and two Appends with AppendText put the buyer statement and then the seller
        ' statement into one document, so a single pass of loadApplicationFields fills the fields
        ' of both.
        txTextControl_.Clear()
        Dim strformPath As String = Application.StartupPath & "\Forms\"
        Dim strSellerFormPath As String = Application.StartupPath & "\Forms\"
        strformPath += "Closing-Statement-Buyer.rtf"
        strSellerFormPath += "Closing-Statement-Seller.rtf"

        Dim loadSettings As New TXTextControl.LoadSettings
        loadSettings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord
        Dim loadSettings2 As TXTextControl.LoadSettings = Main.GetTxLoadSettings

        With txTextControl_
            .Append(strformPath, TXTextControl.StreamType.RichTextFormat, loadSettings, TXTextControl.AppendSettings.AppendText)
            .Append(strSellerFormPath, TXTextControl.StreamType.RichTextFormat, loadSettings, TXTextControl.AppendSettings.AppendText)
            .Selection.Start = 0
            .Selection.Length = 0
        End With
        txTextControl_.Selection.Start = 0
        txTextControl_.Selection.Length = 0

        ' Edit mode is set after both appends so it covers the whole combined document.
        EditMode = TXTextControl.EditMode.ReadOnlyFormFields


        loadApplicationFields()

        loadHeaderFooterFields()
        txTextControl_.Selection.Start = 0
        txTextControl_.Selection.Length = 0
    End Sub
#End Region
    ''' <summary>
    ''' Runs LoadLenderWorkSheet whenever PrintType_ is not zero; the netted and lender-added totals
    ''' are reset inside their Populate methods, so the rebuilt worksheet starts its sums again from
    ''' zero.
    ''' </summary>
    Public Sub ReloadLenderWSData()
        If PrintType_ <> 0 Then
            LoadLenderWorkSheet()
        End If
    End Sub

#Region " Load Reports "

#Region " Load 1099s Report "

    ''' <summary>
    ''' Loads the 1099 filer report template and fills its firm name, date range and filer table
    ''' from ReportData_; any other field goes to PrintBO.
    ''' </summary>
    Private Sub LoadFiler1099sReport()

        Dim strformPath As String = Application.StartupPath & "\Forms\Filer1099sRpt.rtf"
        Dim loadSettings As New TXTextControl.LoadSettings
        loadSettings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord
        With txTextControl_
            .Load(strformPath, TXTextControl.StreamType.RichTextFormat, loadSettings)
            .Selection.Start = 0
            .Selection.Length = 0
        End With
        EditMode = TXTextControl.EditMode.ReadOnlyFormFields
        '--

        Dim applFlds As TXTextControl.ApplicationFieldCollection = txTextControl_.ApplicationFields

        For Each fld As TXTextControl.ApplicationField In applFlds
            Dim strField As String = fld.Parameters(0)
            ' FirmName and DateRange read row 0 of ReportData_, so the data must hold at least one
            ' row with FirmName, FromDate and ToDate columns; the dates are joined as short dates
            ' with " - ".
            If strField = "FirmName" Then
                fld.Text = ReportData_.Rows(0)("FirmName") & ""
            ElseIf strField = "DateRange" Then
                Dim dtFrom As Date = ReportData_.Rows(0)("FromDate")
                Dim dtTo As Date = ReportData_.Rows(0)("ToDate")
                fld.Text = dtFrom.ToShortDateString & " - " & dtTo.ToShortDateString
            ElseIf strField = "Filer1099s" Then
                ' The field is emptied and selected so that Tables.GetItem returns the table that
                ' holds it; a field outside any table throws and stops the report.
                Me.MoveToField("Filer1099s")
                Dim fileeView As TXTextControl.Table = txTextControl_.Tables.GetItem
                If fileeView Is Nothing Then
                    Throw New Exception("Filer1099s field is not in table.")
                Else
                    ' Every row of ReportData_, including row 0 used above, becomes a table row.
                    Fill1099sTable(fileeView, ReportData_)
                End If
            Else
                ' Any other field name is looked up through PrintBO by its first parameter.
                fld.Text = PurchaseBO_.PrintBO.GetFieldData(fld.Parameters(0))
            End If
        Next

        loadHeaderFooterFields()
    End Sub

    ''' <summary>
    ''' Writes each data row into the table, starting at the row that holds the current cell, and
    ''' maps the known column names to fixed cell positions; other columns are ignored.
    ''' </summary>
    Private Sub Fill1099sTable(ByVal table As TXTextControl.Table, ByVal dt As DataTable)
        Dim RowNum As Integer = table.Cells.GetItem().Row
        Dim insertRow As Boolean = False
        Dim Amount As Double = 0
        ' Data row i goes into table row RowNum + i; before every row after the first one, a row
        ' is added below, so the template row itself takes the first record.
        For Each myRow As DataRow In dt.Rows

            If insertRow = True Then table.Rows.Add(TXTextControl.TableAddPosition.BelowPosition, 1)
            For Each myColumn As DataColumn In dt.Columns
                Select Case myColumn.ColumnName


                    Case "ClosingDate"
                        ' ClosingDate must hold a date; it is shown as a short date in cell 1.
                        table.Cells.GetItem(RowNum, 1).Text = CType(myRow.Item(myColumn.ColumnName), Date).ToShortDateString


                    Case "FileNum"
                        table.Cells.GetItem(RowNum, 2).Text = myRow.Item(myColumn.ColumnName)

                    Case "Name1"
                        table.Cells.GetItem(RowNum, 3).Text = myRow.Item(myColumn.ColumnName)
                    Case "Name2"
                        table.Cells.GetItem(RowNum, 4).Text = myRow.Item(myColumn.ColumnName)
                    Case "AllocationAmt"
                        ' Both amounts are formatted with thousands separators and two decimals,
                        ' for example 1234.5 shows as "1,234.50".
                        Amount = CType(myRow.Item(myColumn.ColumnName), Double)
                        table.Cells.GetItem(RowNum, 5).Text = Format(Amount, "#,##0.00")
                    Case "PropTaxCreditAmt"
                        Amount = CType(myRow.Item(myColumn.ColumnName), Double)
                        table.Cells.GetItem(RowNum, 6).Text = Format(Amount, "#,##0.00")


                End Select
            Next
            insertRow = True
            RowNum = RowNum + 1
        Next
    End Sub

#End Region

#Region " Load ReleaseTrackRpt Report "

    ''' <summary>
    ''' Loads the release status report template and fills firm name, date range and the RTLiens
    ''' table from ReportData_, with PrintBO supplying any other field.
    ''' </summary>
    Private Sub LoadReleaseTrackReport()

        Dim strformPath As String = Application.StartupPath & "\Forms\Release-Status-Rpt.rtf"
        Dim loadSettings As New TXTextControl.LoadSettings
        loadSettings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord
        With txTextControl_
            .Load(strformPath, TXTextControl.StreamType.RichTextFormat, loadSettings)
            .Selection.Start = 0
            .Selection.Length = 0
        End With
        EditMode = TXTextControl.EditMode.ReadOnlyFormFields
        '--

        Dim applFlds As TXTextControl.ApplicationFieldCollection = txTextControl_.ApplicationFields

        For Each fld As TXTextControl.ApplicationField In applFlds
            Dim strField As String = fld.Parameters(0)
            If strField = "FirmName" Then
                ' Unlike the 1099 report, values here go through ToString, so a DBNull firm name
                ' shows as empty.
                fld.Text = ReportData_.Rows(0)("FirmName").ToString
            ElseIf strField = "DateRange" Then
                Dim dtFrom As Date = ReportData_.Rows(0)("FromDate")
                Dim dtTo As Date = ReportData_.Rows(0)("ToDate")
                fld.Text = dtFrom.ToShortDateString & " - " & dtTo.ToShortDateString
            ElseIf strField = "RTLiens" Then
                ' The RTLiens field is selected so its table can be found; a field outside any
                ' table throws.
                Me.MoveToField("RTLiens")
                Dim tableView As TXTextControl.Table = txTextControl_.Tables.GetItem
                If tableView Is Nothing Then
                    Throw New Exception("FilerRTLiens field is not in table.")
                Else
                    FillRTLiendsTable(tableView, ReportData_)
                End If
            Else
                fld.Text = PurchaseBO_.PrintBO.GetFieldData(fld.Parameters(0))
            End If
        Next

        loadHeaderFooterFields()
    End Sub

    ''' <summary>
    ''' Fills table rows from the current cell's row down, one per data row, with nine known columns
    ''' in fixed cells; all but PayoffDt go through ToString, so DBNull shows as an empty cell.
    ''' </summary>
    Private Sub FillRTLiendsTable(ByVal table As TXTextControl.Table, ByVal dt As DataTable)
        Dim RowNum As Integer = table.Cells.GetItem().Row
        Dim insertRow As Boolean = False
        For Each myRow As DataRow In dt.Rows
            If insertRow = True Then table.Rows.Add(TXTextControl.TableAddPosition.BelowPosition, 1)
            For Each myColumn As DataColumn In dt.Columns
                Select Case myColumn.ColumnName
                    Case "PayoffDt"
                        ' PayoffDt must hold a date; a DBNull here fails the cast.
                        table.Cells.GetItem(RowNum, 1).Text = CType(myRow.Item(myColumn.ColumnName), Date).ToShortDateString
                    Case "FileNum"
                        table.Cells.GetItem(RowNum, 2).Text = myRow.Item(myColumn.ColumnName).ToString
                    Case "Borrower"
                        table.Cells.GetItem(RowNum, 3).Text = myRow.Item(myColumn.ColumnName).ToString
                    Case "PayoffEntity"
                        table.Cells.GetItem(RowNum, 4).Text = myRow.Item(myColumn.ColumnName).ToString
                    Case "LoanNum"
                        table.Cells.GetItem(RowNum, 5).Text = myRow.Item(myColumn.ColumnName).ToString
                    Case "Status"
                        table.Cells.GetItem(RowNum, 6).Text = myRow.Item(myColumn.ColumnName).ToString
                    Case "VendorStatusDesc"
                        table.Cells.GetItem(RowNum, 7).Text = myRow.Item(myColumn.ColumnName).ToString
                    Case "VendorNote"
                        table.Cells.GetItem(RowNum, 8).Text = myRow.Item(myColumn.ColumnName).ToString
                    Case "VendorDocLink"
                        table.Cells.GetItem(RowNum, 9).Text = myRow.Item(myColumn.ColumnName).ToString


                End Select
            Next
            insertRow = True
            RowNum = RowNum + 1
        Next
    End Sub

#End Region

#Region " Load Task List Report "

    ''' <summary>
    ''' Loads the task list report template; the TaskList field's table is filled from ReportData_
    ''' and every other field comes from PrintBO.
    ''' </summary>
    Private Sub LoadTaskListReport()
        Dim strformPath As String = Application.StartupPath
        strformPath += "\Forms\TaskListRpt.rtf"
        Dim loadSettings As New TXTextControl.LoadSettings
        loadSettings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord
        With txTextControl_
            .Load(strformPath, TXTextControl.StreamType.RichTextFormat, loadSettings)
            .Selection.Start = 0
            .Selection.Length = 0
        End With
        EditMode = TXTextControl.EditMode.ReadOnlyFormFields

        '--
        Dim applFlds As TXTextControl.ApplicationFieldCollection = txTextControl_.ApplicationFields
        For Each fld As TXTextControl.ApplicationField In applFlds
            Dim strField As String = fld.Parameters(0)
            Select Case strField
                Case "TaskList"
                    Me.MoveToField("TaskList")
                    Dim fileeView As TXTextControl.Table = txTextControl_.Tables.GetItem
                    If fileeView Is Nothing Then
                        Throw New Exception("TaskList field is not in table.")
                    Else
                        FillTaskListTable(fileeView, ReportData_)
                    End If
                Case Else
                    fld.Text = PurchaseBO_.PrintBO.GetFieldData(strField)
            End Select
        Next

        loadHeaderFooterFields()
    End Sub

    ''' <summary>
    ''' Loads the task list report for one case log: the task table comes from ReportData_, and the
    ''' Caselog fields, in the body and in headers and footers, come from the case log named by the
    ''' first report row.
    ''' </summary>
    Private Sub LoadCaseLogTaskListReport()


        Dim strformPath As String = Application.StartupPath
        strformPath += "\Forms\CaselogTaskListRpt.rtf"
        Dim loadSettings As New TXTextControl.LoadSettings
        loadSettings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord
        With txTextControl_
            .Load(strformPath, TXTextControl.StreamType.RichTextFormat, loadSettings)
            .Selection.Start = 0
            .Selection.Length = 0
        End With
        EditMode = TXTextControl.EditMode.ReadOnlyFormFields

        '--
        Dim applFlds As TXTextControl.ApplicationFieldCollection = txTextControl_.ApplicationFields
        Dim CaseLogID As Guid = Guid.Empty
        Dim CaseLogRow As DataRow = Nothing
        ' The case log comes from the CaseLogID of the first report row; CaseLogRow is set only
        ' when the provider returns exactly one row, and otherwise every Caselog field stays
        ' blank.
        If ReportData_.Rows.Count > 0 Then

            CaseLogID = CType(ReportData_.Rows(0)("CaseLogID"), Guid)
            Dim CaseLogBO As CaseLog
            CaseLogBO = moDataProvider_.GetCaseLogBO(CaseLogID)
            If CaseLogBO.DataTable.Rows.Count = 1 Then
                CaseLogRow = CaseLogBO.DataTable.Rows(0)
            End If

        End If

        For Each fld As TXTextControl.ApplicationField In applFlds
            Dim strField As String = fld.Parameters(0)
            Select Case strField
                Case "TaskList"
                    Me.MoveToField("TaskList")
                    Dim fileeView As TXTextControl.Table = txTextControl_.Tables.GetItem
                    If fileeView Is Nothing Then
                        Throw New Exception("TaskList field is not in table.")
                    Else
                        FillTaskListTable(fileeView, ReportData_)
                    End If
                ' Each Caselog field is blanked first, so without a case log row it prints empty
                ' rather than keeping template text.
                Case "Caselog.Borro1"
                    fld.Text = ""
                    If Not CaseLogRow Is Nothing Then
                        fld.Text = CaseLogRow("BuyerName1")
                    End If
                Case "Caselog.Borro2"
                    fld.Text = ""
                    If Not CaseLogRow Is Nothing Then
                        fld.Text = CaseLogRow("BuyerName2").ToString
                    End If
                Case "Caselog.Seller1"
                    fld.Text = ""
                    If Not CaseLogRow Is Nothing Then
                        fld.Text = CaseLogRow("SellerName1").ToString
                    End If
                Case "Caselog.Seller2"
                    fld.Text = ""
                    If Not CaseLogRow Is Nothing Then
                        fld.Text = CaseLogRow("SellerName2").ToString
                    End If
                Case "Caselog.PropAddress"
                    fld.Text = ""
                    If Not CaseLogRow Is Nothing Then
                        ' The property address is built from the case log row by
                        ' GetPropertyAddress.
                        fld.Text = GetPropertyAddress(CaseLogRow)
                    End If
                Case "Caselog.FileNum"
                    fld.Text = ""
                    If Not CaseLogRow Is Nothing Then
                        fld.Text = CaseLogRow("CaseNum")
                    End If
                Case "Caselog.SettleDate"
                    fld.Text = ""
                    If Not CaseLogRow Is Nothing Then
                        ' A DBNull settlement date leaves the field blank.
                        If CaseLogRow("SettlementDate") IsNot DBNull.Value Then
                            fld.Text = CaseLogRow("SettlementDate")
                        End If
                    End If
                Case Else
                    fld.Text = ""
                    ' Fields not named above come from PrintBO.
                    fld.Text = PurchaseBO_.PrintBO.GetFieldData(strField)
            End Select
        Next
        '----
        For Each s As TXTextControl.Section In txTextControl_.Sections
            ' Header and footer fields are filled here, not by loadHeaderFooterFields, so a
            ' Caselog.FileNum placed in a header or footer also shows the case number.
            For Each f As TXTextControl.HeaderFooter In s.HeadersAndFooters
                For Each fld As TXTextControl.ApplicationField In f.ApplicationFields
                    Select Case fld.Parameters(0)
                        Case "Caselog.FileNum"
                            fld.Text = ""
                            If Not CaseLogRow Is Nothing Then
                                fld.Text = CaseLogRow("CaseNum")
                            End If
                        Case Else
                            fld.Text = ""
                            fld.Text = PurchaseBO_.PrintBO.GetFieldData(fld.Parameters(0))
                    End Select
                Next
            Next
        Next
    End Sub
    ''' <summary>
    ''' Every PropAddress, PropCity, PropState and PropZip column is converted with ToString, so a
    ''' DBNull in any of them becomes an empty string.
    ''' </summary>
    Private Function GetPropertyAddress(ByVal CaseLogRow As DataRow) As String

        Dim strAddress1, strAddress2, strCity As String
        Dim result As String = ""
        strAddress1 = CaseLogRow("PropAddress1").ToString
        strAddress2 = CaseLogRow("PropAddress2").ToString
        strCity = CaseLogRow("PropCity").ToString
        Dim strState As String = CaseLogRow("PropState").ToString
        Dim strZip As String = CaseLogRow("PropZip").ToString
        ' The parts are joined through PrintBO in the Address1_2City_State_Zip layout.
        result = PurchaseBO_.PrintBO.getFullAddress(strAddress1, strAddress2, strCity, strState, strZip, Constants.AddressCombinedType.Address1_2City_State_Zip)

        Return result

    End Function

    ''' <summary>
    ''' Fills the task table from the current cell's row down, one table row per data row, with the
    ''' six known columns in fixed cells.
    ''' </summary>
    Private Sub FillTaskListTable(ByVal table As TXTextControl.Table, ByVal dt As DataTable)
        Dim RowNum As Integer = table.Cells.GetItem().Row
        Dim insertRow As Boolean = False
        Dim Amount As Double = 0

        For Each myRow As DataRow In dt.Rows
            If insertRow = True Then table.Rows.Add(TXTextControl.TableAddPosition.BelowPosition, 1)

            For Each myColumn As DataColumn In dt.Columns
                Select Case myColumn.ColumnName

                    Case "Status"
                        ' Me(...) calls the default property GetCheckBoxCharacter, so Status shows
                        ' "R" when its value converts to True and "£" otherwise.
                        table.Cells.GetItem(RowNum, 1).Text = Me(myRow.Item(myColumn.ColumnName))
                    Case "Description"
                        table.Cells.GetItem(RowNum, 2).Text = myRow.Item(myColumn.ColumnName)
                    Case "Assigned"
                        table.Cells.GetItem(RowNum, 3).Text = myRow.Item(myColumn.ColumnName)
                    Case "TaskPriorityTypeID"
                        ' The priority ID is cast to TaskPriorityType and its description comes
                        ' from the data provider, one lookup for each row.
                        table.Cells.GetItem(RowNum, 4).Text = moDataProvider_.GetTaskPriorityTypeDesc(CType(myRow.Item(myColumn.ColumnName), Constants.TaskPriorityType))
                    Case "DueDate"
                        ' A DBNull due date leaves the cell empty.
                        If myRow.Item(myColumn.ColumnName) IsNot DBNull.Value Then
                            table.Cells.GetItem(RowNum, 5).Text = CType(myRow.Item(myColumn.ColumnName), Date).ToShortDateString
                        End If
                    Case "Notes"
                        table.Cells.GetItem(RowNum, 6).Text = myRow.Item(myColumn.ColumnName).ToString


                End Select

            Next
            insertRow = True
            RowNum = RowNum + 1
        Next
    End Sub

#End Region

#Region " Load Case Log Report "

    ''' <summary>
    ''' Loads the case log report template; the CaseLog field's table is filled from ReportData_ and
    ''' every other field comes from PrintBO.
    ''' </summary>
    Private Sub LoadCaseLogReport()


        Dim strformPath As String = Application.StartupPath & "\Forms\CaseLogRpt.rtf"
        Dim loadSettings As New TXTextControl.LoadSettings
        loadSettings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord
        With txTextControl_
            .Load(strformPath, TXTextControl.StreamType.RichTextFormat, loadSettings)
            .Selection.Start = 0
            .Selection.Length = 0
        End With
        EditMode = TXTextControl.EditMode.ReadOnlyFormFields

        '--

        Dim applFlds As TXTextControl.ApplicationFieldCollection = txTextControl_.ApplicationFields
        For Each fld As TXTextControl.ApplicationField In applFlds

            Dim strField As String = fld.Parameters(0)
            Select Case strField
                Case "CaseLog"
                    Me.MoveToField("CaseLog")
                    Dim fileeView As TXTextControl.Table = txTextControl_.Tables.GetItem
                    If fileeView Is Nothing Then
                        Throw New Exception("Caselog field is not in table.")
                    Else
                        FillCaseLogTable(fileeView, ReportData_)
                    End If
                Case Else
                    fld.Text = PurchaseBO_.PrintBO.GetFieldData(strField)
            End Select
        Next
        '----
        loadHeaderFooterFields()
    End Sub

    ''' <summary>
    ''' Fills the case log table from the current cell's row down, one table row per data row, with
    ''' eight known columns in fixed cells.
    ''' </summary>
    Private Sub FillCaseLogTable(ByVal table As TXTextControl.Table, ByVal dt As DataTable)
        Dim RowNum As Integer = table.Cells.GetItem().Row
        Dim insertRow As Boolean = False
        Dim Amount As Double = 0


        For Each myRow As DataRow In dt.Rows
            If insertRow = True Then table.Rows.Add(TXTextControl.TableAddPosition.BelowPosition, 1)

            For Each myColumn As DataColumn In dt.Columns
                Select Case myColumn.ColumnName
                    Case "CaseTypeID"
                        ' The case type ID is cast to CaseType and described by
                        ' GetCaseTypeDescription, which fetches a view from the provider for each
                        ' row.
                        table.Cells.GetItem(RowNum, 1).Text = GetCaseTypeDescription(CType(myRow.Item(myColumn.ColumnName), Constants.CaseType))
                    Case "CaseNum"
                        table.Cells.GetItem(RowNum, 2).Text = myRow.Item(myColumn.ColumnName)
                    Case "BuyerName1"
                        table.Cells.GetItem(RowNum, 3).Text = myRow.Item(myColumn.ColumnName)
                    Case "SellerName1"
                        table.Cells.GetItem(RowNum, 4).Text = myRow.Item(myColumn.ColumnName)
                    Case "PropCity"
                        table.Cells.GetItem(RowNum, 5).Text = myRow.Item(myColumn.ColumnName)
                    Case "SettlementDate"
                        ' A DBNull settlement date leaves cell 6 empty.
                        If myRow.Item(myColumn.ColumnName) IsNot DBNull.Value Then
                            table.Cells.GetItem(RowNum, 6).Text = CType(myRow.Item(myColumn.ColumnName), Date).ToShortDateString
                        End If
                    Case "FilePath"
                        table.Cells.GetItem(RowNum, 7).Text = myRow.Item(myColumn.ColumnName)
                    Case "CreatedBy"
                        table.Cells.GetItem(RowNum, 8).Text = myRow.Item(myColumn.ColumnName)

                End Select

            Next
            insertRow = True
            RowNum = RowNum + 1
        Next
    End Sub

#End Region

#Region " Load Linked Docs Report "

    ''' <summary>
    ''' Loads the linked documents report template; the LinkedDocs field's table is filled from
    ''' ReportData_ and every other field comes from PrintBO.
    ''' </summary>
    Private Sub LoadLinkedDocsReport()


        Dim strformPath As String = Application.StartupPath & "\Forms\LinkedDocsRpt.rtf"
        Dim loadSettings As New TXTextControl.LoadSettings
        loadSettings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord
        With txTextControl_
            .Load(strformPath, TXTextControl.StreamType.RichTextFormat, loadSettings)
            .Selection.Start = 0
            .Selection.Length = 0
        End With
        EditMode = TXTextControl.EditMode.ReadOnlyFormFields

        '--

        Dim applFlds As TXTextControl.ApplicationFieldCollection = txTextControl_.ApplicationFields
        For Each fld As TXTextControl.ApplicationField In applFlds

            Dim strField As String = fld.Parameters(0)
            Select Case strField
                Case "LinkedDocs"
                    Me.MoveToField("LinkedDocs")
                    Dim fileeView As TXTextControl.Table = txTextControl_.Tables.GetItem
                    If fileeView Is Nothing Then
                        Throw New Exception("LinkedDocs field is not in table.")
                    Else
                        FillLinkedDocsTable(fileeView, ReportData_)
                    End If
                Case Else
                    fld.Text = PurchaseBO_.PrintBO.GetFieldData(strField)
            End Select
        Next

        loadHeaderFooterFields()

    End Sub

    ''' <summary>
    ''' Fills the linked documents table from the current cell's row down, one table row per data
    ''' row, with five known columns in fixed cells.
    ''' </summary>
    Private Sub FillLinkedDocsTable(ByVal table As TXTextControl.Table, ByVal dt As DataTable)
        Dim RowNum As Integer = table.Cells.GetItem().Row
        Dim insertRow As Boolean = False
        Dim Amount As Double = 0


        For Each myRow As DataRow In dt.Rows
            If insertRow = True Then table.Rows.Add(TXTextControl.TableAddPosition.BelowPosition, 1)

            For Each myColumn As DataColumn In dt.Columns
                Select Case myColumn.ColumnName
                    Case "Name"
                        table.Cells.GetItem(RowNum, 1).Text = myRow.Item(myColumn.ColumnName)
                    Case "Date"
                        ' A DBNull date leaves cell 2 empty.
                        If myRow.Item(myColumn.ColumnName) IsNot DBNull.Value Then
                            table.Cells.GetItem(RowNum, 2).Text = CType(myRow.Item(myColumn.ColumnName), Date).ToShortDateString
                        End If
                    Case "Description"
                        table.Cells.GetItem(RowNum, 3).Text = myRow.Item(myColumn.ColumnName)
                    Case "Owner"
                        table.Cells.GetItem(RowNum, 4).Text = myRow.Item(myColumn.ColumnName)
                    Case "Path"
                        table.Cells.GetItem(RowNum, 5).Text = myRow.Item(myColumn.ColumnName)

                End Select

            Next
            insertRow = True
            RowNum = RowNum + 1
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Asks the data provider for a case type view on every call and returns that view's
    ''' description for the given ID.
    ''' </summary>
    Private Function GetCaseTypeDescription(ByVal CaseTypeID As Constants.CaseType) As String
        Dim caseTypeVw As CaseTypeView = Nothing

        If caseTypeVw Is Nothing Then caseTypeVw = moDataProvider_.GetCaseTypeView
        Return caseTypeVw.GetCaseTypeDescription(CaseTypeID)

    End Function

#End Region

#Region " HUD-1 Fields "
    ''' <summary>
    ''' Fills every body field of the loaded template: table fields build their tables and add to
    ''' the class totals, total fields print those totals, and any other field gets PrintBO's value
    ''' for its first parameter.
    ''' </summary>
    Private Sub loadApplicationFields()
        Dim AppFields As TXTextControl.ApplicationFieldCollection = txTextControl_.ApplicationFields
        Dim FieldValue As String = ""

        Dim appFld As TXTextControl.ApplicationField
        Dim totalAmount As Double

        For Each appFld In AppFields
            FieldValue = appFld.Parameters(0)

            Select Case appFld.Parameters(0)
                ' Filling the netted table also resets and sets TotalNetAmount_.
                Case NettedItems
                    loadNewNettedItems(appFld)

                Case B_HeaderTable, _
                     B_ProrationTable, _
                     B_ChargesTable
                    ' The side passed here comes from the field name, so a B_ table reads the
                    ' Buyer columns and adds to the B_ totals even in the combined buyer-seller
                    ' document.
                    loadSummaryItems(appFld, ElbeZa.HUD.BO.PrintBase.PrintType.SummaryBuyer)
                Case S_HeaderTable, _
                     S_ProrationTable, _
                     S_ChargesTable
                    loadSummaryItems(appFld, ElbeZa.HUD.BO.PrintBase.PrintType.SummarySeller)
                Case ItemsAddedByLender
                    ' Filling the lender-added table also resets and sets TotalLenderAddedAmount_.
                    loadLenderAddedItems(appFld)

                    'To display in Loan Amount In Lender Worksheet
                Case LoanAmt
                    appFld.Text = Format(LoanAmt_, "#,##0.00")
                Case TotalLenderAddedAmt
                    appFld.Text = Format(TotalLenderAddedAmount_, "#,##0.00")
                Case TotalDeductedAmt
                    appFld.Text = Format(TotalNetAmount_, "#,##0.00")

                ' For example, LoanAmt_ 200,000, lender-added 1,500 and netted 3,250 give
                ' "198,250.00". The totals hold whatever has been summed when this field is
                ' reached, so the table fields must come before it in the collection to count.
                Case TotalAmt
                    totalAmount = 0
                    totalAmount = LoanAmt_ + _
                               TotalLenderAddedAmount_ - _
                               TotalNetAmount_
                    appFld.Text = Format(totalAmount, "#,##0.00")
                    'Summary Forms
                Case B_TotalCharges_Fld
                    appFld.Text = Format(B_TotalCharges_, "#,##0.00")
                Case B_TotalCredit_Fld
                    appFld.Text = Format(B_TotalCredit_, "#,##0.00")
                Case B_Funds
                    ' Shows the size of charges minus credits with no sign; the B_FundsText field
                    ' gives the direction.
                    appFld.Text = GetSummaryFunds(B_TotalCharges_, B_TotalCredit_)

                ' A positive difference of charges over credits reads as needed, zero or negative
                ' as returned; for example charges 1,500 and credits 2,000 give -500, so "Funds
                ' returned at closing" with B_Funds showing "500.00".
                Case B_FundsText
                    If B_TotalCharges_ - B_TotalCredit_ > 0D Then
                        appFld.Text = "Funds needed at closing"
                    Else
                        appFld.Text = "Funds returned at closing"
                    End If


                Case S_TotalCharges_Fld
                    appFld.Text = Format(S_TotalCharges_, "#,##0.00")

                Case S_TotalCredit_Fld
                    appFld.Text = Format(S_TotalCredit_, "#,##0.00")
                Case S_Funds
                    appFld.Text = GetSummaryFunds(S_TotalCharges_, S_TotalCredit_)

                ' The seller wording turns on a negative difference: zero or positive reads as
                ' needed, so equal charges and credits read as needed here but as returned on the
                ' B_ side.
                Case S_FundsText
                    Dim funds As Double = S_TotalCharges_ - S_TotalCredit_
                    If funds < 0D Then
                        appFld.Text = "Funds disbursed at closing"
                    Else
                        appFld.Text = "Funds needed  at closing"
                    End If

                Case Else
                    appFld.Text = ""
                    ' Any name not listed above is looked up through PrintBO by its first
                    ' parameter.
                    appFld.Text = PurchaseBO_.PrintBO.GetFieldData(FieldValue)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Returns the magnitude of charges minus credits with thousands separators and two decimals;
    ''' for example 800 and 1,250 give "450.00", the same as 1,250 and 800.
    ''' </summary>
    Private Function GetSummaryFunds(ByVal Charges As Double, ByVal credit As Double) As String
        Dim funds As Double = Charges - credit
        If funds < 0D Then funds = funds * (-1)
        Return Format(funds, "#,##0.00")
    End Function

    ''' <summary>
    ''' Fills every application field in every header and footer of every section from PrintBO by
    ''' its first parameter; each loader calls it after the body fields are done.
    ''' </summary>
    Private Sub loadHeaderFooterFields()

        For Each s As TXTextControl.Section In txTextControl_.Sections
            For Each f As TXTextControl.HeaderFooter In s.HeadersAndFooters
                For Each fld As TXTextControl.ApplicationField In f.ApplicationFields
                    fld.Text = PurchaseBO_.PrintBO.GetFieldData(fld.Parameters(0))
                Next
            Next
        Next

    End Sub
#End Region

#Region " Load Netted Items "
    ''' <summary>
    ''' Selects the NettedItems field's table, builds the netted rows and writes them from the
    ''' field's row down. With no rows the table keeps its template row, emptied by MoveToField. Any
    ''' error is rethrown as a new Exception carrying only the message.
    ''' </summary>
    Private Sub loadNewNettedItems(ByVal AppFld As TXTextControl.ApplicationField)
        Try
            MoveToField(NettedItems)
            Dim table As TXTextControl.Table = txTextControl_.Tables.GetItem

            If table Is Nothing Then
                Throw New Exception(" NettedItems field is not in table.")
            Else
                Dim dt As New DataTable
                ' PopulateNettedTable also resets and sums TotalNetAmount_, even when it returns
                ' no rows.
                dt = PopulateNettedTable()
                If dt.Rows.Count > 0 Then FillTable(table, dt)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the ItemsAddedByLender field's table and writes the non-negative lender items into
    ''' it from the field's row down; errors are rethrown as a new Exception carrying only the
    ''' message.
    ''' </summary>
    Private Sub loadLenderAddedItems(ByVal AppFld As TXTextControl.ApplicationField)
        Try
            MoveToField(ItemsAddedByLender)
            Dim table As TXTextControl.Table = txTextControl_.Tables.GetItem

            If table Is Nothing Then
                Throw New Exception("ItemsAddedByLender field is not in table.")
            Else
                Dim dt As New DataTable
                dt = PopulateLenderAddedItemsTable()
                If dt.Rows.Count > 0 Then FillTable(table, dt)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub

#End Region

#Region "Load Buyer Summary Items"
    '---
    Private Sub loadSummaryItems(ByVal AppFld As TXTextControl.ApplicationField, ByVal PrintType As ElbeZa.HUD.BO.PrintBase.PrintType)
        ' Turns one summary table field into rows: it selects the field's table, gathers the
        ' five-column rows for the field's section from the purchase, keeps the chosen side's
        ' charge and credit for each row, adds them to that side's totals and writes the kept rows
        ' into the table.
        Try
            MoveToField(AppFld.Parameters(0))
            Dim table As TXTextControl.Table = txTextControl_.Tables.GetItem

            ' MoveToField emptied and selected the field, so GetItem returns its table; a field
            ' outside any table throws.
            If table Is Nothing Then Throw New Exception("Field is not in table.")

            Dim dt As New DataTable
            ' The B_ and S_ names of a section share one source table; only the side read below
            ' differs.
            Select Case AppFld.Parameters(0)
                Case B_HeaderTable, _
                     S_HeaderTable
                    dt = PopulateHeaderTable()
                Case B_ProrationTable, _
                     S_ProrationTable
                    dt = PopulateProrationTable()
                Case B_ChargesTable, _
                     S_ChargesTable
                    dt = PopulateChargesTable()

            End Select
            If dt.Rows.Count > 0 Then
                'get Buyer column
                Dim dtLoad As New DataTable
                dtLoad.Columns.Add("description")
                dtLoad.Columns.Add("Charge")
                dtLoad.Columns.Add("Credit")
                Dim dr As DataRow
                Dim Amount As Double = 0
                Dim cr As Double = 0

                For i As Integer = 0 To dt.Rows.Count - 1
                    dr = dtLoad.NewRow
                    Amount = 0
                    cr = 0

                    If PrintType = ElbeZa.HUD.BO.PrintBase.PrintType.SummaryBuyer Then
                        ' A row is kept only if one of the side's two columns is non-blank and at
                        ' least one parses to a nonzero amount; for example BuyerCharge "1200"
                        ' with a blank BuyerCredit gives Charge "1,200.00", an empty Credit cell,
                        ' and adds 1,200 to B_TotalCharges_.
                        If (dt.Rows(i)("BuyerCharge").ToString.Trim.Length > 0 _
                            Or dt.Rows(i)("BuyerCredit").ToString.Trim.Length > 0) Then
                            dr("description") = dt.Rows(i)("description").ToString

                            If dt.Rows(i)("BuyerCharge").ToString.Trim.Length > 0 Then
                                Amount = CType(dt.Rows(i)("BuyerCharge"), Double)
                                dr("Charge") = Format(Amount, "#,##0.00")
                            End If
                            If dt.Rows(i)("BuyerCredit").ToString.Trim.Length > 0 Then
                                cr = CType(dt.Rows(i)("BuyerCredit"), Double)
                                dr("Credit") = Format(cr, "#,##0.00")
                            End If

                            ' Rows whose amounts are both zero, such as "0" with a blank credit,
                            ' are dropped before they reach the totals or the table.
                            If Amount = 0D And cr = 0D Then Continue For

                            B_TotalCharges_ += Amount
                            B_TotalCredit_ += cr
                            dtLoad.Rows.Add(dr)
                        End If
                    End If

                    If PrintType = ElbeZa.HUD.BO.PrintBase.PrintType.SummarySeller Then
                        ' Same selection as the buyer branch, reading the Seller columns and
                        ' adding to the S_ totals.
                        If (dt.Rows(i)("SellerCharge").ToString.Trim.Length > 0 _
                            Or dt.Rows(i)("SellerCredit").ToString.Trim.Length > 0) Then
                            dr("description") = dt.Rows(i)("description").ToString

                            If dt.Rows(i)("SellerCharge").ToString.Trim.Length > 0 Then
                                Amount = CType(dt.Rows(i)("SellerCharge"), Double)
                                dr("Charge") = Format(Amount, "#,##0.00")
                            End If
                            If dt.Rows(i)("SellerCredit").ToString.Trim.Length > 0 Then
                                cr = CType(dt.Rows(i)("SellerCredit"), Double)
                                dr("Credit") = Format(cr, "#,##0.00")
                            End If

                            If Amount = 0D And cr = 0D Then Continue For

                            S_TotalCharges_ += Amount
                            S_TotalCredit_ += cr
                            dtLoad.Rows.Add(dr)
                        End If
                    End If

                Next

                ' dtLoad's columns, description, Charge and Credit, land in cells 1 to 3 of each
                ' table row through FillTable.
                FillTable(table, dtLoad)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every Populate method builds the same five text columns, so loadSummaryItems can read either
    ''' side from any of them; the groups append their rows in call order, which is the printed
    ''' order.
    ''' </summary>
    Private Function PopulateHeaderTable() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("description")
        dt.Columns.Add("BuyerCharge")
        dt.Columns.Add("BuyerCredit")
        dt.Columns.Add("SellerCharge")
        dt.Columns.Add("SellerCredit")

        With PurchaseBO_
            .Group100.AppendSummaryHeaderItems(dt)
            .Group200.AppendSummaryHeaderItems(dt)
            .Group400.AppendSummaryHeaderItems(dt)

        End With

        Return dt
    End Function

    ''' <summary>
    ''' The proration section draws on groups 100, 200, 400 and 500.
    ''' </summary>
    Private Function PopulateProrationTable() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("description")
        dt.Columns.Add("BuyerCharge")
        dt.Columns.Add("BuyerCredit")
        dt.Columns.Add("SellerCharge")
        dt.Columns.Add("SellerCredit")
        With PurchaseBO_
            .Group100.AppendSummaryProrationItems(dt)
            .Group200.AppendSummaryProrationItems(dt)
            .Group400.AppendSummaryProrationItems(dt)
            .Group500.AppendSummaryProrationItems(dt)

        End With

        Return dt
    End Function

    ''' <summary>
    ''' The charges section draws on groups 700 through 1300, through their proration append method.
    ''' </summary>
    Private Function PopulateChargesTable() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("description")
        dt.Columns.Add("BuyerCharge")
        dt.Columns.Add("BuyerCredit")
        dt.Columns.Add("SellerCharge")
        dt.Columns.Add("SellerCredit")

        With PurchaseBO_
            .Group700.AppendSummaryProrationItems(dt)
            .Group800.AppendSummaryProrationItems(dt)
            .Group900.AppendSummaryProrationItems(dt)
            .Group1000.AppendSummaryProrationItems(dt)
            .Group1100.AppendSummaryProrationItems(dt)
            .Group1200.AppendSummaryProrationItems(dt)
            .Group1300.AppendSummaryProrationItems(dt)

        End With

        Return dt
    End Function
#End Region

#Region "Load Table"
    ''' <summary>
    ''' Writes a DataTable into a document table by position, starting at the row of the current
    ''' cell; row i of the data goes to table row RowNum + i.
    ''' </summary>
    Private Sub FillTable(ByVal table As TXTextControl.Table, ByVal dt As DataTable)

        Dim RowNum As Integer = table.Cells.GetItem().Row
        Dim insertRow As Boolean = False
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Every data row after the first adds one table row below, so the template row holds
            ' the first record and the table grows by the data row count minus one.
            If insertRow = True Then table.Rows.Add(TXTextControl.TableAddPosition.BelowPosition, 1)
            For j As Integer = 0 To dt.Columns.Count - 1
                ' Data column j goes to cell j + 1, and ToString turns DBNull into an empty cell.
                table.Cells.GetItem(RowNum, j + 1).Text = dt.Rows(i).Item(j).ToString
            Next
            insertRow = True
            RowNum = RowNum + 1
        Next

    End Sub

#End Region

#Region " Get Figures "

    ''' <summary>
    ''' Finds the first application field whose first parameter equals FieldName, empties its text
    ''' and selects its position, so a following Tables.GetItem finds the table holding it. Returns
    ''' True when found and False when no field matches, leaving the selection unchanged.
    ''' </summary>
    Private Function MoveToField(ByVal FieldName As String) As Boolean
        Dim appField As TXTextControl.ApplicationField
        For Each appField In txTextControl_.ApplicationFields
            If appField.Parameters(0) = FieldName Then
                appField.Text = ""
                txTextControl_.Selection.Start = appField.Start - 1
                txTextControl_.Selection.Length = appField.Text.Length
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Builds the two-column netted list: lines appended by the purchase groups, then each negative
    ''' lender item as a positive amount. TotalNetAmount_ is reset and ends as the sum of every
    ''' amount listed.
    ''' </summary>
    Private Function PopulateNettedTable() As DataTable
        Dim ColAmount As Double
        Dim dt As New System.Data.DataTable
        dt.Columns.Add("Description")
        dt.Columns.Add("colAmount")

        With PurchaseBO_
            .Group200.AppendNettedLines(dt)
            .Group500.AppendNettedLines(dt)
            .Group700.AppendNettedLines(dt)
            .Group800.AppendNettedLines(dt)
            .Group900.AppendNettedLines(dt)
            .Group1000.AppendNettedLines(dt)
            .Group1100.AppendNettedLines(dt)
            .Group1200.AppendNettedLines(dt)
            .Group1300.AppendNettedLines(dt)
            .Group1500.AppendNettedLines(dt)
        End With

        'Get Lender Deducted Amounts
        Dim dv As DataView
        Dim itemCount As Integer
        Dim lineAmount As Double
        Dim dr As DataRow
        TotalNetAmount_ = 0
        ' Blank amounts are skipped; every other amount is added to the total and rewritten with
        ' separators, for example "1500" and "250.5" add 1,750.50 and show as "1,500.00" and
        ' "250.50".
        For rowCount As Integer = 0 To dt.Rows.Count - 1
            dr = dt.Rows(rowCount)

            If dr("colAmount").ToString.Trim.Length > 0 Then
                lineAmount = CType(dr("colAmount"), Double)
                TotalNetAmount_ = TotalNetAmount_ + lineAmount
                dr("colAmount") = Format(lineAmount, "#,##0.00")
            End If
        Next

        ' Lender items with a negative Amount are the deductions: each is listed and totalled as a
        ' positive value, for example -75 shows as "75.00" and adds 75; DBNull amounts are
        ' skipped.
        dv = PurchaseBO_.GroupLenderItems.GetDataView
        itemCount = dv.Count
        Dim drNew As DataRow
        Dim payor As String
        For row As Integer = 0 To itemCount - 1
            If dv(row)(Amount) IsNot DBNull.Value Then
                ColAmount = CType(dv(row)(Amount), Double)
                If ColAmount < 0D Then
                    drNew = dt.NewRow
                    drNew("Description") = dv(row).Item("Description")
                    payor = Common.GetCleanPayeeValue(dv(row).Item("Payor"))

                    ' When the cleaned payor is non-empty, the row's Payor value is added after
                    ' the description with a space between them.
                    If payor.Length > 0 Then
                        drNew("Description") = dv(row).Item("Description") & " " & dv(row).Item("Payor")
                    End If

                    ColAmount = ColAmount * (-1)
                    drNew("colAmount") = Format(ColAmount, "#,##0.00")
                    dt.Rows.Add(drNew)
                    TotalNetAmount_ = TotalNetAmount_ + ColAmount
                End If
            End If
        Next

        Return dt
    End Function

    ''' <summary>
    ''' Builds the two-column list of lender items whose Amount is zero or more and resets
    ''' TotalLenderAddedAmount_ to their sum; DBNull amounts are skipped.
    ''' </summary>
    Private Function PopulateLenderAddedItemsTable() As DataTable
        Dim ColAmount As Double
        Dim dt As New System.Data.DataTable
        dt.Columns.Add("Description")
        dt.Columns.Add("colAmount")

        'get Lender added Amounts
        Dim dv As DataView = PurchaseBO_.GroupLenderItems.GetDataView
        Dim itemCount As Integer = dv.Count
        Dim drNew As DataRow
        Dim payor As String
        TotalLenderAddedAmount_ = 0
        For row As Integer = 0 To itemCount - 1
            If dv(row)(Amount) IsNot DBNull.Value Then
                ColAmount = CType(dv(row)(Amount), Double)
                If ColAmount >= 0D Then
                    drNew = dt.NewRow
                    drNew("Description") = dv(row).Item("Description")
                    payor = Common.GetCleanPayeeValue(dv(row).Item("Payor"))

                    If payor.Length > 0 Then
                        drNew("Description") = dv(row).Item("Description") & " " & dv(row).Item("Payor")
                    End If

                    drNew("colAmount") = Format(ColAmount, "#,##0.00")
                    TotalLenderAddedAmount_ = TotalLenderAddedAmount_ + ColAmount
                    ' A zero amount adds nothing to the total but is still listed when it has a
                    ' description; a zero item with a blank description is left out.
                    If drNew("Description").ToString.Trim.Length > 0 Or ColAmount > 0D Then
                        dt.Rows.Add(drNew)

                    End If
                End If
            End If
        Next

        Return dt

    End Function


#End Region
    ''' <summary>
    ''' Shows the print dialog for the whole page range and prints through PrintDoc_, whose
    ''' PrintPage events go to the demo-stamp handler below.
    ''' </summary>
    Public Sub Print()
        Dim dlgResult As System.Windows.Forms.DialogResult
        Dim printDialog As New System.Windows.Forms.PrintDialog

        ' Create the print document
        PrintDoc_ = New System.Drawing.Printing.PrintDocument

        ' Assign the print document
        ' to the printer dialog
        With printDialog
            .Document = PrintDoc_
            .AllowSomePages = True
            .PrinterSettings.FromPage = 1
            ' The offered range runs from page 1 to the document's last page, and the user may
            ' narrow it.
            .PrinterSettings.ToPage = txTextControl_.Pages
        End With


        ' Please note: The dialog automatically
        ' updates the printer settings
        dlgResult = printDialog.ShowDialog()
        ' print the document when the
        ' user clicks the OK button
        If dlgResult = Windows.Forms.DialogResult.OK Then
            ' Shading goes to the window color only around the print and back to gray after it; a
            ' cancelled dialog prints nothing and leaves the shading unchanged.
            Main.SetFieldsBackColor(txTextControl_, SystemColors.Window)
            txTextControl_.Print(PrintDoc_)
            ' And after the print job the form fields
            ' are displayed in Gray so that it's easier
            '  to distinguish them from the normal text
            Main.SetFieldsBackColor(txTextControl_, Color.LightGray)

        End If


    End Sub

    ''' <summary>
    ''' Saves the document as PDF with a page size of 800 by 1100 in the save settings, under a wait
    ''' cursor; errors reach the caller after the shading and cursor are restored in Finally.
    ''' </summary>
    Public Sub SaveAsPDF(ByVal FileName As String)

        Dim settings As New TXTextControl.SaveSettings()


        Dim SizePage As Size = New Size(800, 1100)

        Try
            settings.PageSize = SizePage
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' The fields lose their grey shading so it does not appear in the PDF; it is put back
            ' after the save, also when the save fails.
            Main.SetFieldsBackColor(txTextControl_, SystemColors.Window)
            Me.txTextControl_.Save(FileName, TXTextControl.StreamType.AdobePDF, settings)


        Catch ex As Exception
            Throw
        Finally
            Main.SetFieldsBackColor(txTextControl_, Color.LightGray)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Writes an RTF file in which the application fields have become plain text, by copying the
    ''' document into a new helper control, removing its fields while keeping their text, and saving
    ''' that copy.
    ''' </summary>
    Friend Sub SaveAsRTF(ByVal FileName As String)
        Try
            ' A helper left from an earlier call is removed first, so at most one is in the
            ' controls at a time.
            If Me.Controls.Contains(txTextRTFControl_) Then Me.Controls.Remove(txTextRTFControl_)

            txTextRTFControl_ = New TXTextControl.TextControl
            With txTextRTFControl_
                .Name = "txTextRTFControl_"
                .ViewMode = TXTextControl.ViewMode.PageView
                .SendToBack()
            End With
            Me.Controls.Add(txTextRTFControl_)

            'save the text into a string
            Dim s As String = ""
            ' The document is copied as an RTF string so the helper can lose its fields while the
            ' displayed document keeps them; an empty string writes no file.
            Me.txTextControl_.Save(s, TXTextControl.StringStreamType.RichTextFormat)

            If s.Trim.Length > 0 Then
                Dim settings As New TXTextControl.LoadSettings()
                settings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord

                ' These Word field type names make the fields in the string load as
                ' ApplicationFields, so the loop below can remove them.
                settings.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE", "FORMTEXT", _
                  "FORMCHECKBOX", "FORMDROPDOWN"}
                Me.txTextRTFControl_.Load(s, TXTextControl.StringStreamType.RichTextFormat, settings)
                Main.SetFieldsBackColor(txTextRTFControl_, SystemColors.Window)

                ' convert application fields to simple text
                Dim oList As Array = Array.CreateInstance(GetType(Object), txTextRTFControl_.ApplicationFields.Count)
                ' copy the fields to the array of type Object
                txTextRTFControl_.ApplicationFields.CopyTo(oList, 0)

                ' iterate all fields and remove them one by one
                For Each oField As TXTextControl.ApplicationField In oList
                    ' Fields are removed from an array copy because removing from the live
                    ' collection while walking it would change it mid-loop; the True argument
                    ' keeps each field's text in the document.
                    txTextRTFControl_.ApplicationFields.Remove(oField, True)
                Next
                Dim saveSettings As New TXTextControl.SaveSettings()
                ' The saved file takes the page size of the displayed document.
                saveSettings.PageSize = Me.txTextControl_.PageSize
                txTextRTFControl_.Save(FileName, TXTextControl.StreamType.RichTextFormat, saveSettings)

            End If
        Catch ex As Exception
            Throw
        Finally
            ' The helper control is removed and disposed whether the save succeeds or throws.
            If Me.Controls.Contains(txTextRTFControl_) Then Me.Controls.Remove(txTextRTFControl_)
            If txTextRTFControl_ IsNot Nothing Then txTextRTFControl_.Dispose()
        End Try
    End Sub

#Region "Code To Add Demo Stamp to Print Output"
    ''' <summary>
    ''' Declared WithEvents so the PrintPage events of each new print document reach
    ''' PrintDoc__PrintPage; Print creates a fresh one each time.
    ''' </summary>
    Private WithEvents PrintDoc_ As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Holds the helper control of SaveAsRTF between its creation and its disposal in Finally.
    ''' </summary>
    Private WithEvents txTextRTFControl_ As TXTextControl.TextControl

    ''' <summary>
    ''' Runs for each printed page; it draws only when the Load handler left licStatus_ at ModDemo.
    ''' </summary>
    Private Sub PrintDoc__PrintPage(ByVal sender As Object, _
   ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
   Handles PrintDoc_.PrintPage

        Dim g As Graphics = e.Graphics

        If licStatus_ = HUDKey.clsMain.HUDModStatus.ModDemo Then
            ' The origin moves to (75, 675) and rotates 290 degrees in landscape or 320 in
            ' portrait, and "DEMO" is drawn there in 175-point bold Arial over the page content.
            g.TranslateTransform(75, 675)
            Dim LandscapeRotate As Single
            If e.PageSettings.Landscape Then
                LandscapeRotate = 290
            Else
                LandscapeRotate = 320
            End If
            g.RotateTransform(LandscapeRotate)
            Using DemoFont As New Font("Arial", 175, FontStyle.Bold)
                g.DrawString("DEMO", _
                   DemoFont, Brushes.Black, 0, 0)
            End Using
        End If


    End Sub

#End Region

    ''' <summary>
    ''' Default property, so Me(value) calls it: returns "R" when the value converts to True and "£"
    ''' for False, for values that cannot convert, and when the conversion throws, since the
    ''' exception is swallowed.
    ''' </summary>
    Default Friend ReadOnly Property GetCheckBoxCharacter(ByVal FieldValue As String) As String
        Get
            Dim sRet As String = "£"
            Try
                If CType(FieldValue, Boolean) = True Then
                    sRet = "R"
                End If
            Catch ex As Exception
            End Try
            Return sRet
        End Get
    End Property
End Class
