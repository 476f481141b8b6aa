' A user control that builds a printable case report in a TX Text Control editor and lets the user
' print it or save it as PDF or RTF. LoadData drives the flow: it recreates the editor, appends
' the RTF templates chosen by flags on the Print business object, fills each merge field from the
' CaseManager, then fills header and footer fields. MergeFields dispatches each field on its first
' parameter to a routine that writes plain text, a checkbox glyph, or rows into the table that
' holds the field. The table routines depend on MoveToField leaving the caret at the field,
' because they find their table and starting cell from the current input position. DataChanged
' records edits made since the last load, and the print-page handler draws a watermark when the
' key check fails.
Imports System.ComponentModel
Imports System.Drawing.Printing

Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Common
Imports TXTextControl

Partial Public Class ucTextControl

  ''' <summary>
  ''' LoadData raises this after the merge is complete, passing its LoadFromFile local, which starts
  ''' as False and is handed to LoadTemplates by reference.
  ''' </summary>
  Public Event OnTemplateLod(ByVal LoadedFromFile As Boolean)

  Private Const c_CISForm As String = "CISForm"

  ''' <summary>
  ''' Set once in the constructor; every merge routine reads field values, note data, timer rows,
  ''' worksheets and end notes through it.
  ''' </summary>
  Private Manager_ As CaseManager

  '#Region " Constructors / Destructors "

  Public Sub New(ByVal Manager As CaseManager, ByVal PrintBO As ElbeZa.SupportAZ.BO.Print)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    Manager_ = Manager
    PrintBO_ = PrintBO
    ' A new control instance starts with this field at Nothing, so each control creates its own
    ' key object, which the print-page handler and EasyCISKey then use.
    If EzSupportAZKey_ Is Nothing Then
      EzSupportAZKey_ = New EzSupportAZKey.clsMain
    End If
  End Sub

  '#End Region

#Region " Member Variables "

  ''' <summary>
  ''' A fresh PrintDocument is assigned on each Print call, and WithEvents binds PrintDoc__PrintPage
  ''' to whichever instance is current.
  ''' </summary>
  Private WithEvents PrintDoc_ As PrintDocument
  ''' <summary>
  ''' InitControl replaces this on every load, so its event handlers are attached with AddHandler
  ''' there rather than through Handles clauses.
  ''' </summary>
  Private WithEvents txTextControl_ As TextControl
  ''' <summary>
  ''' A scratch editor that exists only while SaveAsRTF runs; its Finally block removes and disposes
  ''' it.
  ''' </summary>
  Private WithEvents txTextRTFControl_ As TextControl
  Private bCopyInsCompanyTable_ As Boolean = True
  Private txInitialized As Boolean
  ''' <summary>
  ''' A text field for the total page count, shared by InsertPageNumFldInFooter, which places it in
  ''' the footer, and updatePageNumber, which refreshes its text.
  ''' </summary>
  Private curPages As New TextField
  Private PrintBO_ As ElbeZa.SupportAZ.BO.Print
  ''' <summary>
  ''' The Changed and TextFieldChanged handlers set this, and LoadData clears it as its last step.
  ''' </summary>
  Private mbDataChanged_ As Boolean = False
  ''' <summary>
  ''' LoadTemplates resets this to False on every load; SaveRestoreEnable returns it and DataChanged
  ''' is gated by it.
  ''' </summary>
  Private mbCISFormLoaded_ As Boolean = False
  Private WithEvents EzSupportAZKey_ As EzSupportAZKey.clsMain = Nothing

#End Region

#Region " Properties "

  ''' <summary>
  ''' Setting this also shows the top button bar only in Edit mode and attaches it to the current
  ''' editor, so it must be set again after InitControl creates a new editor.
  ''' </summary>
  Friend Property EditMode() As TXTextControl.EditMode
    Get
      Return txTextControl_.EditMode
    End Get
    Set(ByVal Value As TXTextControl.EditMode)
      txTextControl_.EditMode = Value
      bbTop_.Visible = (Value = TXTextControl.EditMode.Edit)
      txTextControl_.ButtonBar = bbTop_
    End Set
  End Property

  Friend ReadOnly Property SaveRestoreEnable() As Boolean
    Get
      ' CIS Form is not enabled.
      '   This property is for CIS Form Print/PDF screen. If CIS Form is not loaded, then there is no reason to access Save/Restore option.
      '   We are making this property "false" if CIS Form is not loaded.
      '   Note: Save/Restore changes to the text lost when user clicks "NEXT" button after changes.
      Return mbCISFormLoaded_
    End Get
  End Property

  Public ReadOnly Property EasyCISKey() As EzSupportAZKey.clsMain
    Get
      Return EzSupportAZKey_
    End Get
  End Property

#End Region

#Region " Form Events "

  Private Sub ucTextControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
    LoadData()
  End Sub

#End Region

#Region " Properties "
  ''' <summary>
  ''' The getter ANDs the stored flag with SaveRestoreEnable, so edits are reported only while the
  ''' CIS form flag is set; the setter stores the raw value.
  ''' </summary>
  Friend Property DataChanged() As Boolean
    Get
      Return SaveRestoreEnable And mbDataChanged_
    End Get
    Set(ByVal value As Boolean)
      mbDataChanged_ = value
    End Set
  End Property
#End Region

#Region " Initialization "

  ''' <summary>
  ''' Disposes any previous editor and builds a new one, so every LoadData starts from an empty
  ''' document. The Finally block resumes layout and shows the control again even when setup throws.
  ''' </summary>
  Private Sub InitControl()

    Try
      SuspendLayout()

      ' #01 the following 3 lines of code required so UI wouldn't flicker
      ' - prevents repaint of screen until entirely filled.
      Visible = False

      ' Sets the form template.
      If Me.Controls.Contains(txTextControl_) Then
        ' The old editor is taken out of Controls before disposal so the form never holds a
        ' disposed child.
        Me.Controls.Remove(txTextControl_)
        txTextControl_.Dispose()
      End If
      txTextControl_ = New TextControl()
      ' The old editor was disposed along with its handlers, so only the new instance raises these
      ' events.
      AddHandler txTextControl_.Changed, AddressOf txTextControl__Changed
      AddHandler txTextControl_.TextFieldChanged, AddressOf txTextControl__TextFieldChanged
      ' 
      'txTextControl_
      ' 
      txTextControl_.Dock = System.Windows.Forms.DockStyle.Fill
      txTextControl_.Font = New System.Drawing.Font("Arial", 10.0!)
      txTextControl_.Name = "txTextControl_"
      txTextControl_.TabIndex = 0
      txTextControl_.ViewMode = TXTextControl.ViewMode.PageView
      Me.Controls.Add(txTextControl_)

      ' Inhibits changes to both editing and message box dialogs.
      EditMode = TXTextControl.EditMode.ReadAndSelect

    Catch ex As Exception
      Throw
    Finally
      ResumeLayout(True)
      Visible = True
    End Try

  End Sub

  ''' <summary>
  ''' The order of steps matters: the editor must exist before templates are appended, and fields
  ''' can be merged only after the templates holding them are loaded. Header and footer fields come
  ''' after the body so the page count reflects the filled document.
  ''' </summary>
  Public Sub LoadData()

    Dim LoadFromFile As Boolean = False

    InitControl()

    LoadTemplates(LoadFromFile)

    MergeFields()

    MergeHeaderFooterFields()

    ' Moves the caret back to the start, since the merge routines leave it inside whichever field
    ' or table they handled last.
    txTextControl_.Selection.Start = 0
    txTextControl_.Selection.Length = 0

    RaiseEvent OnTemplateLod(LoadFromFile)

    ' Merging edits the document and raises Changed, so the flag is cleared only after everything
    ' is filled; only user edits made later count as changes.
    DataChanged = False
  End Sub
#End Region

#Region " Load Templates "

  ''' <summary>
  ''' Appends templates in a fixed order: worksheets, time log, alerts, internal case notes, then
  ''' worksheet summary. Each false flag skips its template, and if every flag is false the document
  ''' stays empty.
  ''' </summary>
  Private Sub LoadTemplates(ByRef LoadFromFile As Boolean)

    mbCISFormLoaded_ = False

    With PrintBO_

      '1. Load Child Support Worksheets
      If .ChildSupportWS Then LoadWorkSheetsTemplate(WorksheetsPrintSection.CSWorksheets)

      '3. Load Time Log
      If .TimeLog Then LoadBackGroundDataTemplate(BackGroundDataPrintSection.TimeLog)

      ' Load WS Alerts
      If .SupportWSAlerts Then LoadBackGroundDataTemplate(BackGroundDataPrintSection.Alerts)

      '4. Load Case Notes
      If PrintBO_.InternalCaseNotes Then LoadBackGroundDataTemplate(BackGroundDataPrintSection.InternalCaseNotes)

      ' B. Summary

      '1. Load Worksheet Summary
      If PrintBO_.WSSummary Then LoadWorkSheetsTemplate(WorksheetsPrintSection.CSWorksheetsSummary)

    End With

  End Sub

#End Region

#Region " Merge Fields "

  ''' <summary>
  ''' Writes "Page  of  " into the primary footer, inserts a page-number field at offset 5 and the
  ''' shared curPages field at offset 9, then fills curPages with the current page count.
  ''' </summary>
  Private Sub InsertPageNumFldInFooter()
    Const lc_PagesFldPosn As Integer = 9
    Dim pnf As New PageNumberField(1, NumberFormat.PageNumberArabic)
    ' Page numbering
    Dim oHeaderFooter As HeaderFooter = txTextControl_.HeadersAndFooters.GetItem(HeaderFooterType.FooterPrimary)
    oHeaderFooter.Selection.Text = "Page  of  "
    oHeaderFooter.Selection.Start = 5
    oHeaderFooter.PageNumberFields.Add(pnf)
    oHeaderFooter.Selection.Start = lc_PagesFldPosn
    oHeaderFooter.TextFields.Add(curPages)
    oHeaderFooter = Nothing
    txInitialized = True
    updatePageNumber()
  End Sub

  Private Sub updatePageNumber()
    ' Copies the editor's total page count into the shared footer field.
    curPages.Text = txTextControl_.Pages
  End Sub

  ''' <summary>
  ''' Row numbers in the party-details table, with each later member counting up from the one before
  ''' it: StatusCPNCP 2, GI 3, AGI 4, PerShareOfIncome 5, ParentingDays 6, TotSupAmt 7.
  ''' </summary>
  Private Enum CSWkSSummaryPartyRowNum
    StatusCPNCP = 2
    GI = 3
    AGI
    PerShareOfIncome
    ParentingDays
    TotSupAmt
  End Enum

  ''' <summary>
  ''' Row numbers in the worksheet-summary table: WkSName 1, NumChidren 2, EqualParenting 3,
  ''' CombBasicCS 4, SelfSuppResTestApplied 5.
  ''' </summary>
  Private Enum CSWkSSummaryRowNum
    WkSName = 1
    NumChidren
    EqualParenting
    CombBasicCS
    SelfSuppResTestApplied
  End Enum

  ''' <summary>
  ''' Walks every application field in the body and fills it from the case data. End-note print data
  ''' is cleared first, so MergeEndNotes counts only rows added during this pass.
  ''' </summary>
  Private Sub MergeFields()

    Dim mergeFld As ApplicationField,
    applicationFields = txTextControl_.ApplicationFields
    Manager_.EndNotes.ClearPrintDataTable()

    For Each mergeFld In applicationFields

      ' The first parameter holds the field's data name. Names not matched below go to
      ' MergeOtherData, which looks the value up by that name.
      Dim fldType As String = mergeFld.Parameters(0)

      Select Case fldType
        Case "WorksheetSummary.Items",
        "PartyDetails.Items"
          MergeWorksheetSummaryData(mergeFld)

        Case "InternalCaseNotes"
          MergeCaseNotes(mergeFld)

        Case "TimeLog"
          MergeTimeLog(mergeFld)

        Case "WS_Alerts"
          MergeWarningData(mergeFld)

        Case "EndNotes"
          MergeEndNotes(mergeFld)

        Case Else
          MergeOtherData(mergeFld)

      End Select

      With mergeFld
        ' Each field gets these display settings after it is filled, whichever merge routine
        ' handled it.
        .DoubledInputPosition = True
        .ShowActivated = True
      End With

    Next

  End Sub

  ''' <summary>
  ''' Fills the application fields in every header and footer of every section by looking each name
  ''' up through PrintBO.GetFieldData.
  ''' </summary>
  Private Sub MergeHeaderFooterFields()
    Dim headerFooter As HeaderFooter,
    AppFld As ApplicationField,
    curSection As Section

    For Each curSection In txTextControl_.Sections
      For Each headerFooter In curSection.HeadersAndFooters

        For Each AppFld In headerFooter.ApplicationFields
          AppFld.Text = Manager_.PrintBO.GetFieldData(AppFld.Parameters(0))
          ' A "PageNum" field is first looked up like any other field and then overwritten with
          ' the total page count.
          If AppFld.Parameters(0) = "PageNum" Then
            AppFld.Text = txTextControl_.Pages
          End If
        Next 'AppFld
      Next 'headerFooter
    Next 'curSection
  End Sub

#End Region

#Region " Clear Table "

  ''' <summary>
  ''' Deletes every row below StartRowNum and blanks the cells of row StartRowNum, leaving one empty
  ''' row for the fill routines to write into and grow from. For example, with a 5-row table and
  ''' StartRowNum 2, rows 3 to 5 are selected and removed, the row count becomes 2, row 2 is
  ''' cleared, and the caret is left in row 2, cell 1.
  ''' </summary>
  Private Sub ClearTable(ByVal SelectedTable As Table, ByVal StartRowNum As Integer)

    ' Despite its name, SelRowCnt holds the column count and is used as the last column index.
    Dim RowCnt As Integer = SelectedTable.Rows.Count,
    SelRowCnt As Integer = SelectedTable.Columns.Count
    If RowCnt > StartRowNum Then
      ' Subtracting 1 from a cell or field Start, done throughout this control, puts the selection
      ' at that element's first character.
      txTextControl_.Selection.Start = SelectedTable.Cells.GetItem(StartRowNum + 1, 1).Start - 1
      ' The length runs to the end of the last cell's text, so the selection covers every row to
      ' be removed.
      txTextControl_.Selection.Length = _
        (SelectedTable.Cells.GetItem(RowCnt, SelRowCnt).Start _
        - txTextControl_.Selection.Start _
        + SelectedTable.Cells.GetItem(RowCnt, SelRowCnt).Text.Length)

      ' Delete the selected rows.
      SelectedTable.Rows.Remove()

    End If
    RowCnt = SelectedTable.Rows.Count
    If RowCnt = StartRowNum Then
      ' Clear table data
      For CellNum As Integer = 1 To SelRowCnt
        SelectedTable.Cells.GetItem(StartRowNum, CellNum).Text = ""
      Next
    End If

    ' Set the new position.
    txTextControl_.Selection.Start = SelectedTable.Cells.GetItem(StartRowNum, 1).Start
    txTextControl_.Selection.Length = 0

  End Sub

#End Region

#Region " Load Templates "

  Private Sub LoadTemplate(ByVal TemplateName As String)

    ' Template files are always read as RTF, and the full path arrives already built by one of the
    ' Get...TemplateName functions.
    Dim strmType As StreamType = StreamType.RichTextFormat,
    LoadSettings As New LoadSettings()

    '  Set the ApplicationFieldFormat property of LoadSettings to hide merge fields.
    LoadSettings.ApplicationFieldFormat = ApplicationFieldFormat.HideMergeFields

    ' Set the ApplicationFieldTypeNames property of LoadSettings to load only merge fields.
    LoadSettings.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE"}

    ' Append adds to the end of the document, so templates appear in the order LoadTemplates calls
    ' them, each on a new page. Only MERGEFIELD and PRINTDATE fields become ApplicationFields,
    ' and MergeFields dispatches on their first parameter.
    txTextControl_.Append(TemplateName, strmType, LoadSettings, AppendSettings.MergeFormattingAllText Or AppendSettings.InsertPageBreak)

  End Sub
#End Region

#Region " Merge Other Fields "
  ''' <summary>
  ''' Blanks the field and then selects from its start with a length of zero, because the text was
  ''' just cleared; this leaves the caret at the field. The table routines rely on that position,
  ''' since Tables.GetItem and Cells.GetItem with no arguments return the table and cell at the
  ''' input position.
  ''' </summary>
  Private Sub MoveToField(ByVal AppFld As ApplicationField)
    With txTextControl_
      AppFld.Text = ""
      .Selection.Start = AppFld.Start - 1
      .Selection.Length = AppFld.Text.Length
    End With

  End Sub

#Region " Merge Other Data "
  ''' <summary>
  ''' Looks the field's value up by its name. Fields that PrintBO marks as checkboxes are rendered
  ''' as a glyph; all other fields receive the value as plain text.
  ''' </summary>
  Private Sub MergeOtherData(ByVal AppFld As ApplicationField)

    Dim fldType As String = AppFld.Parameters(0)
    ' Merge UI Fields
    Dim valStr As String,
    fontName As String = "Arial",
    fontSize As Integer = 180

    valStr = Manager_.PrintBO.GetFieldData(fldType)
    If (Manager_.PrintBO.IsCheckBoxField(AppFld.Parameters(0))) Then
      MergeCheckBoxValue(AppFld, valStr)
    Else
      AppFld.Text = valStr
    End If
  End Sub

  ''' <summary>
  ''' Maps the value to a checkbox character through PrintBO, writes it, then selects exactly that
  ''' text and sets it in Wingdings 2 at size 200 so it renders as a box symbol.
  ''' </summary>
  Private Sub MergeCheckBoxValue(ByVal AppFld As ApplicationField, ByVal dataValue As String)
    dataValue = Manager_.PrintBO.GetCheckBoxCharacter(dataValue)
    AppFld.Text = dataValue
    With txTextControl_.Selection
      .Start = AppFld.Start - 1
      .Length = AppFld.Text.Length
      .FontName = "Wingdings 2"
      .FontSize = 200
    End With
  End Sub

  ''' <summary>
  ''' Does the same as the field overload, but writes into a table cell.
  ''' </summary>
  Private Sub MergeCheckBoxValue(ByVal cell As TableCell, ByVal dataValue As String)
    dataValue = Manager_.PrintBO.GetCheckBoxCharacter(dataValue)
    cell.Text = dataValue
    With txTextControl_.Selection
      .Start = cell.Start - 1
      .Length = cell.Text.Length
      .FontName = "Wingdings 2"
      .FontSize = 200
    End With
  End Sub
#End Region

#End Region

#Region " Child Custody "

  Private Sub LoadCISAttachmentsTemplate()

  End Sub

#End Region

#Region " Deposit Coverage "
  Private Sub MergeDepCovInfo(ByVal AppFld As ApplicationField)

  End Sub

  Private Sub FillDepCovData(ByVal DepCovTable As Table, _
    ByVal StartRowNum As Integer, ByVal dv As DataView)

  End Sub

  Private Sub CopyInsCompanyTable(ByVal AppFld As ApplicationField)

  End Sub

#End Region

#Region " Finances Template "

  ''' <summary>
  ''' Resolves the finance template path and appends it; the Catch rethrows the exception unchanged.
  ''' </summary>
  Private Sub LoadFinancesTemplate(ByVal type As FinanceSection)
    Try
      Dim Template As String = GetFinanceTemplateName(type)
      LoadTemplate(Template)
    Catch ex As Exception
      Throw
    End Try
  End Sub

  ''' <summary>
  ''' Only Affidavit maps to a file name; any other value returns the bare forms-folder path. The
  ''' folder and file name are joined directly, so the folder path must end with a separator.
  ''' </summary>
  Private Function GetFinanceTemplateName(ByVal type As FinanceSection)
    Dim fldPath As String = GetFormsFolderPath(), _
      TemplateName As String = ""
    Select Case type
      Case FinanceSection.Affidavit
        TemplateName = "Affidavit of Financial Information.rtf"
    End Select
    Return fldPath & TemplateName
  End Function
#End Region

#Region " Worksheets "

  Private Sub LoadWorkSheetsTemplate(ByVal type As WorksheetsPrintSection)

    Dim Template As String = GetWorkSheetTemplateName(type)
    LoadTemplate(Template)

  End Sub

  ''' <summary>
  ''' CSWorksheets maps to "Worksheet.rtf" and CSWorksheetsSummary to "Worksheets-Summary.rtf"; any
  ''' other value yields just the folder path.
  ''' </summary>
  Private Function GetWorkSheetTemplateName(ByVal type As WorksheetsPrintSection)
    Dim fldPath As String = GetFormsFolderPath(),
    TemplateName As String = ""

    Select Case type
      Case WorksheetsPrintSection.CSWorksheets
        TemplateName = "Worksheet.rtf"
      Case WorksheetsPrintSection.CSWorksheetsSummary
        TemplateName = "Worksheets-Summary.rtf"
    End Select
    Return fldPath & TemplateName
  End Function

#End Region

#Region " Background Data "


  Private Sub LoadBackGroundDataTemplate(ByVal type As BackGroundDataPrintSection)

    Try
      Dim Template As String = GetBackgroundDataTemplateName(type)
      LoadTemplate(Template)
    Catch ex As Exception
      Throw
    End Try

  End Sub
  ''' <summary>
  ''' Maps TimeLog, Alerts and InternalCaseNotes to their RTF file names in the forms folder; any
  ''' other value yields just the folder path.
  ''' </summary>
  Private Function GetBackgroundDataTemplateName(ByVal type As BackGroundDataPrintSection)
    Dim fldPath As String = GetFormsFolderPath(), _
      TemplateName As String = ""
    Select Case type
      Case BackGroundDataPrintSection.TimeLog
        TemplateName = "TimeLog.rtf"
      Case BackGroundDataPrintSection.Alerts
        TemplateName = "WSAlerts.rtf"
      Case BackGroundDataPrintSection.InternalCaseNotes
        TemplateName = "Internal Case Notes.rtf"
    End Select
    Return fldPath & TemplateName
  End Function

#End Region

#Region " Case Notes "

  ''' <summary>
  ''' Joins nineteen note values in a fixed order into one block of text and writes it into the
  ''' field. Empty notes add nothing, and every non-empty note is followed by a blank line.
  ''' </summary>
  Private Sub MergeCaseNotes(ByVal AppFld As ApplicationField)
    Dim notesVal As String = ""
    With Manager_
      notesVal &= GetNotesData("GenInfo")
      notesVal &= GetNotesData("WifeInfo")
      notesVal &= GetNotesData("HusbandInfo")
      notesVal &= GetNotesData("CaseChildren")
      notesVal &= GetNotesData("Firm")
      notesVal &= GetNotesData("CT")
      notesVal &= GetNotesData("OtherAtt", "OtherAttNOtes")
      notesVal &= GetNotesData("GenInfo", "MiscNotes")
      notesVal &= GetNotesData("MiscText")
      notesVal &= GetNotesData("WSBasicInfo", "wsBasicInfoNotes")
      notesVal &= GetNotesData("WSBasicInfo", "wsIncNotes")
      notesVal &= GetNotesData("ws", "wsMainNotes")
      notesVal &= GetNotesData("FinBasicInfo")
      notesVal &= GetNotesData("FinEmpInfo")
      notesVal &= GetNotesData("FinIncomeInfo")
      notesVal &= GetNotesData("FinChildExp")
      notesVal &= GetNotesData("FinExp")
      notesVal &= GetNotesData("AssetDebt", "AssetsNotes")
      notesVal &= GetNotesData("AssetDebt", "DebtsNotes")
    End With

    MoveToField(AppFld)
    AppFld.Text = notesVal
  End Sub

  ''' <summary>
  ''' Builds the lookup key from its arguments. For example, ("Firm") gives "Firm.Notes_Label" and
  ''' ("AssetDebt", "DebtsNotes") gives "AssetDebt.DebtsNotes". A value that is empty after trimming
  ''' is returned without the two trailing line breaks.
  ''' </summary>
  Private Function GetNotesData(ByVal MainPart As String, Optional ByVal fldName As String = "")
    ' Get Notes Text data
    Dim notesLabel As String = ""

    ' Default
    Dim notesVal As String = ""    ' Default

    If fldName.Trim.Length = 0 Then
      notesLabel = MainPart & ".Notes_Label"
    Else
      notesLabel = MainPart & "." & fldName
    End If

    notesVal = Manager_.PrintBO.GetFieldData(notesLabel)
    If notesVal.Trim.Length > 0 Then notesVal &= vbNewLine & vbNewLine
    Return notesVal
  End Function
#End Region

#Region " Time Log "

  ''' <summary>
  ''' Fills the table that contains the TimeLog field with timer entries. It throws if the field is
  ''' not inside a table.
  ''' </summary>
  Private Sub MergeTimeLog(ByVal AppFld As ApplicationField)
    Dim dv As DataView = Manager_.TimerBO.GetDataView()
    MoveToField(AppFld)
    ' Use second table if any
    Dim timerTable As Table = txTextControl_.Tables.GetItem()
    If timerTable Is Nothing Then Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
    ' Data starts one row below the field; with the field in header row 1, entries begin in row 2.
    Dim rowNum As Integer = timerTable.Cells.GetItem.Row + 1
    FillTimerData(timerTable, rowNum, dv)

  End Sub

  ''' <summary>
  ''' Clears the table down to StartRowNum, then writes Date, TimeSpent, UserName and Description
  ''' into columns 1 to 4 for each entry that TimerBO does not treat as blank. The first written
  ''' entry reuses the cleared row, and each later one first adds a row after the input position and
  ''' moves StartRowNum down. For example, with three entries where the second is blank, the first
  ''' goes into row StartRowNum and the third into the next row.
  ''' </summary>
  Private Sub FillTimerData(ByVal TimerTable As Table, ByVal StartRowNum As Integer, _
        ByVal dv As DataView)
    Dim addItem As Boolean = False
    ClearTable(TimerTable, StartRowNum)
    For ItemIndex As Integer = 0 To dv.Count - 1
      With TimerTable.Cells
        If Not Manager_.TimerBO.IsBlankRow(dv(ItemIndex).Row) Then
          If addItem Then
            TimerTable.Rows.Add(TableAddPosition.After, 1)
            StartRowNum += 1
          End If
          .GetItem(StartRowNum, 1).Text = Manager_.TimerBO.GetFieldData(dv(ItemIndex), "Date")
          .GetItem(StartRowNum, 2).Text = Manager_.TimerBO.GetFieldData(dv(ItemIndex), "TimeSpent")
          .GetItem(StartRowNum, 3).Text = Manager_.TimerBO.GetFieldData(dv(ItemIndex), "UserName")
          .GetItem(StartRowNum, 4).Text = Manager_.TimerBO.GetFieldData(dv(ItemIndex), "Description")
          addItem = True
        End If
      End With
    Next

  End Sub
#End Region

#Region " Alerts "
  ''' <summary>
  ''' Fills the table that contains the WS_Alerts field from the default worksheet's warning table.
  ''' It throws if the field is not inside a table.
  ''' </summary>
  Private Sub MergeWarningData(ByVal AppFld As ApplicationField)
    Dim DT As DataTable = Manager_.DefaultWorkSheet.WarningBO.WarningDT
    MoveToField(AppFld)
    ' Use second table if any
    Dim AlertsTable As Table = txTextControl_.Tables.GetItem()
    If AlertsTable Is Nothing Then Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
    Dim rowNum As Integer = AlertsTable.Cells.GetItem.Row + 1
    FillWarningData(AlertsTable, rowNum, DT)
  End Sub

  ''' <summary>
  ''' Writes every warning row with no blank filtering: a running number such as "1." or "2." in
  ''' column 1 and the Description in column 2.
  ''' </summary>
  Private Sub FillWarningData(ByVal AlertTable As Table, _
        ByVal StartRowNum As Integer, ByVal DT As DataTable)
    Dim addItem As Boolean = False,
    rowCnt As Integer = 0
    ClearTable(AlertTable, StartRowNum)
    For Each DR As DataRow In DT.Rows
      With AlertTable.Cells
        rowCnt += 1
        ' In a single-line If, every statement after Then belongs to the If, including the one
        ' after the colon, so the row is added and StartRowNum advances together.
        If addItem Then AlertTable.Rows.Add(TableAddPosition.After, 1) : StartRowNum += 1
        .GetItem(StartRowNum, 1).Text = rowCnt & "."
        .GetItem(StartRowNum, 2).Text = DR("Description").ToString()
        addItem = True

      End With
    Next DR
  End Sub

#End Region

#Region " WorksheetSummary "

  ''' <summary>
  ''' With no worksheets the field becomes a single space; otherwise the table around the field is
  ''' filled. It throws if the field is not inside a table.
  ''' </summary>
  Private Sub MergeWorksheetSummaryData(ByVal AppFld As ApplicationField)
    Dim WkSList As WorksheetsList = Manager_.ChildSupportWorksheets.WorksheetsList
    MoveToField(AppFld)
    ' Use second table if any

    If WkSList.Count > 0 Then
      Dim Table As Table = txTextControl_.Tables.GetItem()
      If Table Is Nothing Then Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
      FillWorksheetSummary(AppFld.Parameters(0), Table, WkSList)
    Else
      AppFld.Text = " "
    End If
  End Sub

  ''' <summary>
  ''' Rows are fixed by the two enums, and columns are counted from the cell at the caret, which
  ''' MoveToField left on the field.
  ''' </summary>
  Private Sub FillWorksheetSummary(ByVal FldName As String, ByVal Table As Table, ByVal list As WorksheetsList)
    ' Populates the row info in the work sheet summary table.

    Dim worksheetCol As Integer = Table.Cells.GetItem.Column + 1,
    wifeCol As Integer,
    husbandCol As Integer,
    hasMultipleChildRecord As Boolean = False,
    maximumReports As Integer = 5,
    worksheetCount As Integer = 1
    Dim tempWorksheet As Worksheet = Nothing

    ' worksheetCol starts one column right of the cell holding the field and moves one column per
    ' worksheet. Only the first maximumReports (5) worksheets are written; the rest are skipped.
    ' With the field in column 1, "WorksheetSummary.Items" fills columns 2 to 6.
    For Each Item As Worksheet In list
      With Table.Cells
        If worksheetCount <= maximumReports Then
          Select Case FldName
            Case "WorksheetSummary.Items"
              .GetItem(CSWkSSummaryRowNum.WkSName, worksheetCol).Text = Item.WorksheetName
              .GetItem(CSWkSSummaryRowNum.NumChidren, worksheetCol).Text = Item.BasicInfo.ChildThisGuidelines.GetSaveAmount
              ' IsEqual- Yes/No
              If Item.BasicInfo.ISEqualParenting Then
                .GetItem(CSWkSSummaryRowNum.EqualParenting, worksheetCol).Text = "Yes"
              Else
                .GetItem(CSWkSSummaryRowNum.EqualParenting, worksheetCol).Text = "No"
              End If
              ' CobineBasicCSAmount after order
              .GetItem(CSWkSSummaryRowNum.CombBasicCS, worksheetCol).Text = Format(Item.WSCommon.CombindBasicSupportAmt, "$#,##0;($-#,##0)")

              If Item.WSCommon.CourtOrderChange Then
                .GetItem(CSWkSSummaryRowNum.SelfSuppResTestApplied, worksheetCol).Text = "Yes"
              Else
                .GetItem(CSWkSSummaryRowNum.SelfSuppResTestApplied, worksheetCol).Text = "No"
              End If

            Case "PartyDetails.Items"
              ' wifeCol and husbandCol are passed as column indexes, and each worksheet takes two
              ' adjacent columns. With the field in column 1, the first worksheet fills columns 2
              ' and 3 and the second fills 4 and 5.
              wifeCol = (worksheetCol - 1) * 2
              husbandCol = ((worksheetCol - 1) * 2 + 1)

              ' Status -  1. Custodial Parent / Non Custodial Parent
              '           2. Both Parents Equal has custody
              If Not Item.BasicInfo.ISEqualParenting Then
                If Item.BasicInfo.CustodialParentIs = CustodialParent.Wife Then
                  .GetItem(CSWkSSummaryPartyRowNum.StatusCPNCP, wifeCol).Text = "Yes"
                  .GetItem(CSWkSSummaryPartyRowNum.StatusCPNCP, husbandCol).Text = "No"
                ElseIf Item.BasicInfo.CustodialParentIs = CustodialParent.Husband Then
                  .GetItem(CSWkSSummaryPartyRowNum.StatusCPNCP, wifeCol).Text = "No"
                  .GetItem(CSWkSSummaryPartyRowNum.StatusCPNCP, husbandCol).Text = "Yes"
                ElseIf Item.BasicInfo.CustodialParentIs = CustodialParent.EqualParenting Then
                  .GetItem(CSWkSSummaryPartyRowNum.StatusCPNCP, wifeCol).Text = "Equal"
                  .GetItem(CSWkSSummaryPartyRowNum.StatusCPNCP, husbandCol).Text = "Equal"
                End If
              Else
                .GetItem(CSWkSSummaryPartyRowNum.StatusCPNCP, wifeCol).Text = "Equal"
                .GetItem(CSWkSSummaryPartyRowNum.StatusCPNCP, husbandCol).Text = "Equal"
              End If
              .GetItem(CSWkSSummaryPartyRowNum.GI, wifeCol).Text = Format(Item.Wife.GrossIncome, "$#,##0;($-#,##0)")
              .GetItem(CSWkSSummaryPartyRowNum.GI, husbandCol).Text = Format(Item.Husband.GrossIncome, "$#,##0;($-#,##0)")
              .GetItem(CSWkSSummaryPartyRowNum.AGI, wifeCol).Text = Format(Item.Wife.AdjustedGrossIncome, "$#,##0;($-#,##0)")
              .GetItem(CSWkSSummaryPartyRowNum.AGI, husbandCol).Text = Format(Item.Husband.AdjustedGrossIncome, "$#,##0;($-#,##0)")
              .GetItem(CSWkSSummaryPartyRowNum.PerShareOfIncome, wifeCol).Text = Item.Wife.PerShareOfIncome.ToString() + " %"
              .GetItem(CSWkSSummaryPartyRowNum.PerShareOfIncome, husbandCol).Text = Item.Husband.PerShareOfIncome.ToString() + " %"

              .GetItem(CSWkSSummaryPartyRowNum.ParentingDays, wifeCol).Text = Item.Wife.NumOfOverNights.ToString()
              .GetItem(CSWkSSummaryPartyRowNum.ParentingDays, husbandCol).Text = Item.Husband.NumOfOverNights.ToString()
              .GetItem(CSWkSSummaryPartyRowNum.TotSupAmt, wifeCol).Text = Format(Item.Wife.SupportToBeOrder, "$#,##0;($-#,##0)")
              .GetItem(CSWkSSummaryPartyRowNum.TotSupAmt, husbandCol).Text = Format(Item.Husband.SupportToBeOrder, "$#,##0;($-#,##0)")
          End Select
          ' The counter and the column advance only for written worksheets, so the sixth and later
          ' worksheets change nothing.
          worksheetCount += 1
          worksheetCol = worksheetCol + 1
        End If
      End With
    Next

  End Sub

  ''' <summary>
  ''' Offers a print dialog whose page range defaults to the first page through the document's page
  ''' count, and prints only when the user clicks OK. A new PrintDocument is created each time, so
  ''' the WithEvents PrintPage handler binds to it.
  ''' </summary>
  Public Sub Print()

    Dim printDialog As New PrintDialog,
    dlgResult As DialogResult

    PrintDoc_ = New PrintDocument()

    With printDialog
      .Document = PrintDoc_
      .AllowSomePages = True
      .PrinterSettings.FromPage = 1
      .PrinterSettings.ToPage = txTextControl_.Pages
    End With 'printDialog

    ' Determine whether the user clicked OK.
    dlgResult = printDialog.ShowDialog()
    If dlgResult = DialogResult.OK Then
      ' Printing.
      txTextControl_.Print(PrintDoc_)
    End If

  End Sub

  ''' <summary>
  ''' Runs for each printed page. When IsPracticeValid returns False for the CIS module, it moves
  ''' the origin to (75, 675) and draws a large bold "DEMO" across the page. The rotation is 320
  ''' degrees in portrait, which equals 40 degrees counterclockwise, and 290 degrees in landscape,
  ''' so the word runs up toward the top right.
  ''' </summary>
  Private Sub PrintDoc__PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDoc_.PrintPage

    ' print demo if the key is not valid
    Dim graphics As System.Drawing.Graphics = e.Graphics
    Dim EditionFeature As String = ""
    Dim ServiceDate As String = ""
    Dim bDOsCheck As Boolean = False

    With EzSupportAZKey_
      If Not .IsPracticeValid(EzSupportAZKey.clsMain.EZSupAZModules.CIS, EditionFeature, ServiceDate, bDOsCheck) Then
        graphics.TranslateTransform(75, 675)
        Dim angle As Single
        If e.PageSettings.Landscape Then
          angle = 290
        Else
          angle = 320
        End If
        graphics.RotateTransform(angle)
        Using DemoFont As New Font("Arial", 175, FontStyle.Bold)
          graphics.DrawString("DEMO", DemoFont, Brushes.Black, 0, 0)
        End Using
      End If
    End With
  End Sub


  ''' <summary>
  ''' Saves the document as PDF with a fixed 800 by 1100 page size. The Finally block restores the
  ''' default cursor even when the save throws, and the exception then reaches the caller.
  ''' </summary>
  Public Sub SaveAsPDF(ByVal FileName As String)
    '"An exception is thrown if the filename or file path is invalid"
    Dim SaveSettings As New SaveSettings,
    pageSize As New Size(800, 1100)
    Try
      SaveSettings.PageSize = pageSize

      Cursor = Cursors.WaitCursor
      txTextControl_.Save(FileName, StreamType.AdobePDF, SaveSettings)

    Catch ex As Exception
      Throw
    Finally
      Cursor = Cursors.Default
    End Try

  End Sub

  ''' <summary>
  ''' Copies the document through RTF into a scratch editor and strips every merge field there
  ''' before saving. This keeps field codes out of the output file while the on-screen document
  ''' keeps its fields. Nothing is written when the serialized text is blank.
  ''' </summary>
  Friend Sub SaveAsRTF(ByVal FileName As String)
    Try
      If Me.Controls.Contains(txTextRTFControl_) Then
        Me.Controls.Remove(txTextRTFControl_)
      End If
      txTextRTFControl_ = New TextControl()

      With txTextRTFControl_
        .Name = "txTextRTFControl_"
        .ViewMode = TXTextControl.ViewMode.PageView
        .SendToBack()
      End With 'txTextRTFControl_

      Me.Controls.Add(txTextRTFControl_)

      Dim textMainControl As String = ""

      txTextControl_.Save(textMainControl, StringStreamType.RichTextFormat)

      If textMainControl.Trim.Length > 0 Then
        Dim LoadSettings As New LoadSettings()

        '  Set the ApplicationFieldFormat property of LoadSettings to hide merge fields.
        LoadSettings.ApplicationFieldFormat = ApplicationFieldFormat.HideMergeFields

        ' Set the ApplicationFieldTypeNames property of LoadSettings to load only merge fields.
        LoadSettings.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE"}

        txTextRTFControl_.Load(textMainControl, StringStreamType.RichTextFormat, LoadSettings)
        ' The fields are copied into an array first, so removing them walks a fixed snapshot
        ' instead of the live collection that each removal changes.
        Dim applicationFields As Array = Array.CreateInstance(GetType(Object),
        txTextRTFControl_.ApplicationFields.Count)
        txTextRTFControl_.ApplicationFields.CopyTo(applicationFields, 0)

        ' Remove all merge fields.
        Dim mergeFld As ApplicationField
        For Each mergeFld In applicationFields
          txTextRTFControl_.ApplicationFields.Remove(mergeFld, True)
        Next

        Dim SaveSettings As New SaveSettings()
        ' The output keeps the main editor's page size.
        SaveSettings.PageSize = txTextControl_.PageSize

        txTextRTFControl_.Save(FileName, StreamType.RichTextFormat, SaveSettings)
      End If
    Catch ex As Exception
      Throw
    Finally
      If Me.Controls.Contains(txTextRTFControl_) Then
        Me.Controls.Remove(txTextRTFControl_)
        txTextRTFControl_.Dispose()
      End If
    End Try

  End Sub

  ''' <summary>
  ''' Serializes the current document to a local string and then calls LoadData, which rebuilds the
  ''' report from the templates and clears DataChanged.
  ''' </summary>
  Friend Sub SaveTemplateData()
    Dim mainStr As String = ""
    txTextControl_.Save(mainStr, StringStreamType.RichTextFormat)
    LoadData()
  End Sub

  ''' <summary>
  ''' Rebuilding through LoadData discards any edits made on screen since the last load.
  ''' </summary>
  Friend Sub DeleteTemplateData()
    ' Delete template data in UI

    LoadData()
  End Sub
#End Region

#Region " TextControl Events "
  ''' <summary>
  ''' Any edit marks the data as changed; DataChanged still reports it only while SaveRestoreEnable
  ''' is true.
  ''' </summary>
  Private Sub txTextControl__Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
    DataChanged = True
  End Sub

  Private Sub txTextControl__TextFieldChanged(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs)
    DataChanged = True
  End Sub
#End Region

#Region " End Notes "

  ''' <summary>
  ''' Appends "EndNotes.rtf" from the forms folder, joined directly to the folder path.
  ''' </summary>
  Private Sub LoadEndNotesTemplate()
    Dim FilePath As String = GetFormsFolderPath(),
    Template As String = ""
    Template = FilePath & "EndNotes.rtf"
    LoadTemplate(Template)
  End Sub

  ''' <summary>
  ''' Fills the table around the EndNotes field only when the print data table has rows and
  ''' PrintEndNotes is set; otherwise the field becomes a single space. It throws if the field is
  ''' not inside a table.
  ''' </summary>
  Private Sub MergeEndNotes(ByVal AppFld As ApplicationField)

    Dim RowCnt As Integer = Manager_.EndNotes.PrintDataTable.Rows.Count
    MoveToField(AppFld)

    If RowCnt > 0 And Manager_.EndNotes.PrintEndNotes Then
      ' Get second table.
      Dim EndNotesTable As Table = txTextControl_.Tables.GetItem()
      If EndNotesTable Is Nothing Then Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
      FillEndNotes(EndNotesTable)
    Else
      AppFld.Text = " "
    End If

  End Sub

  ''' <summary>
  ''' Unlike the other fill routines, this starts at the field's own row, which ClearTable keeps and
  ''' blanks, and writes Index into column 1 and Note into column 2. For example, with two notes and
  ''' the field in row 1, the first note fills row 1, a row is added, and the second note fills row
  ''' 2.
  ''' </summary>
  Private Sub FillEndNotes(ByVal EndNotesTable As Table)

    Dim rowNum As Integer, _
        AddItem As Boolean, drItem As DataRow

    rowNum = EndNotesTable.Cells.GetItem.Row
    AddItem = False

    ClearTable(EndNotesTable, rowNum)
    For ItemIndex As Integer = 0 To Manager_.EndNotes.PrintDataTable.Rows.Count - 1
      drItem = Manager_.EndNotes.PrintDataTable.Rows(ItemIndex)
      With EndNotesTable.Cells
        If AddItem Then EndNotesTable.Rows.Add(TableAddPosition.After, 1)
        .GetItem(rowNum, 1).Text = drItem("Index").ToString()
        .GetItem(rowNum, 2).Text = drItem("Note")
        AddItem = True
        rowNum += 1
      End With
    Next

  End Sub

#End Region

#Region " Assets "

  ''' <summary>
  ''' Finds the table around the Assets field, throwing if there is none, and passes the asset rows
  ''' to FillAssets starting one row below the field.
  ''' </summary>
  Private Sub MergeAssets(ByVal AppFld As ApplicationField)
    Dim dv As DataView = Manager_.AssetDebt.Assets.GetDataView()
    MoveToField(AppFld)
    ' Use second table if any
    Dim AssetsTable As Table = txTextControl_.Tables.GetItem()
    If AssetsTable Is Nothing Then Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
    Dim rowNum As Integer = AssetsTable.Cells.GetItem.Row + 1
    FillAssets(AssetsTable, rowNum, dv)
  End Sub

  Private Sub FillAssets(ByVal AssetsTable As Table, _
    ByVal StartRowNum As Integer, ByVal dv As DataView)
  End Sub
#End Region

#Region " Debts "

  ''' <summary>
  ''' Finds the table around the Liabilities field, throwing if there is none, and passes the debt
  ''' rows to FillLiabilities starting one row below the field.
  ''' </summary>
  Private Sub MergeLiabilities(ByVal AppFld As ApplicationField)

    Dim dv As DataView = Manager_.AssetDebt.Debts.GetDataView()
    MoveToField(AppFld)
    ' Use second table if any
    Dim LiabilitiesTable As Table = txTextControl_.Tables.GetItem()
    If LiabilitiesTable Is Nothing Then Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
    Dim rowNum As Integer = LiabilitiesTable.Cells.GetItem.Row + 1
    FillLiabilities(LiabilitiesTable, rowNum, dv)

  End Sub

  Private Sub FillLiabilities(ByVal LiabilitiesTable As Table, _
    ByVal StartRowNum As Integer, ByVal dv As DataView)

  End Sub

#End Region


End Class
