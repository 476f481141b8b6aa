' Builds a printable document in a TX Text Control editor by appending RTF templates from the
' application's Forms folder and filling their merge fields from the case manager's data. LoadData
' drives the flow. InitControl creates a fresh editor, LoadTemplates picks the templates from the
' PrintBO_ flags (or loads the cached CIS form), MergeFields sends each body field to a table
' filler or a plain value merge, and MergeHeaderFooterFields fills the header and footer fields.
' Most table fillers follow one pattern: MoveToField puts the caret at the field, Tables.GetItem
' finds the table around it, rows are trimmed or added, and cells are written one data row at a
' time. Edits in the editor raise a dirty flag that LoadData clears at its end. Printing, PDF and
' RTF export, and saving or deleting the cached form all work on this same editor, and saving or
' deleting the cache rebuilds the whole document.
#Region " Imports "

Imports ElbeZa.CIS.BO
Imports CIS200

#End Region

Partial Public Class ucTextControl

#Region "Constants"

    ''' <summary>
    ''' Key for the edited CIS form in Manager_.OtherTemplates. LoadCISPagesTemplate reads it,
    ''' SaveTemplateData writes it and DeleteTemplateData clears it, so all three must use the same
    ''' key.
    ''' </summary>
    Private Const c_CISForm As String = "CISForm"
#End Region

#Region " Variables "

    ''' <summary>
    ''' Source of every merged value, the cached CIS form, end notes and worksheets. It is set once
    ''' in the constructor and read throughout the merge.
    ''' </summary>
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Declared WithEvents so PrintDoc__PrintPage handles its pages. Print creates a new instance
    ''' on each call, and the handler moves to that new object.
    ''' </summary>
    Private WithEvents PrintDoc_ As Drawing.Printing.PrintDocument
    ''' <summary>
    ''' The visible editor. InitControl replaces it on every load, which is why its Changed and
    ''' TextFieldChanged handlers are attached with AddHandler instead of Handles clauses.
    ''' </summary>
    Private WithEvents txTextControl_ As TXTextControl.TextControl
    ''' <summary>
    ''' Scratch editor that exists only while SaveAsRTF runs. The Finally block there removes and
    ''' disposes it.
    ''' </summary>
    Private WithEvents txTextRTFControl_ As TXTextControl.TextControl
    ''' <summary>
    ''' Each insurance flag starts True. Its Copy*InsTable method sets it to False after the first
    ''' fill-and-clone pass, and nothing shown sets it back. While a flag is False, its method only
    ''' empties the field and returns, so the table stays as it is.
    ''' </summary>
    Private bCopyLifeInsTable_ As Boolean = True
    Private bCopyHealthInsTable_ As Boolean = True
    Private bCopyAutoInsTable_ As Boolean = True
    Private bCopyHomeInsTable_ As Boolean = True
    Private bCopyMiscInsTable_ As Boolean = True
    Private txInitialized As Boolean
    ''' <summary>
    ''' Text field that InsertPageNumFldInFooter places in the footer. updatePageNumber writes the
    ''' total page count into it.
    ''' </summary>
    Private curPages As TXTextControl.TextField = New TXTextControl.TextField
    ''' <summary>
    ''' Flags that decide which templates LoadTemplates appends. Field values come from
    ''' Manager_.PrintBO instead.
    ''' </summary>
    Private PrintBO_ As BO.Print
    ''' <summary>
    ''' Raw dirty flag. DataChanged reports it only while a CIS form is loaded.
    ''' </summary>
    Private mbDataChanged_ As Boolean = False
    ''' <summary>
    ''' True only when the current build went through LoadCISPagesTemplate. LoadTemplates resets it
    ''' at the start of every build.
    ''' </summary>
    Private mbCISFormLoaded_ As Boolean = False
    ''' <summary>
    ''' License key object. PrintDoc__PrintPage checks it on every printed page to decide whether to
    ''' draw the DEMO watermark.
    ''' </summary>
    Private easyCISKey_ As CISKey.clsMain = Nothing
#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Raised at the end of each LoadData. The argument is True only when the CIS form came from
    ''' the cached template data, not from the Forms folder files.
    ''' </summary>
    Event OnTemplateLod(ByVal LoadedFromFile As Boolean)
#End Region


#Region " Constructor and Destructor "

    ''' <summary>
    ''' Only stores the two dependencies. The document is built later, when the Load event calls
    ''' LoadData, so both objects must be ready before the control is shown. The key object is
    ''' created only if none exists yet.
    ''' </summary>
    Public Sub New(ByVal Manager As CaseManager, ByVal PrintBO As BO.Print)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Manager_ = Manager
        PrintBO_ = PrintBO
        If easyCISKey_ Is Nothing Then
            easyCISKey_ = New CISKey.clsMain
        End If
    End Sub


#End Region

#Region " Public Properties "

    ''' <summary>
    ''' The setter also shows the button bar only when full editing is allowed, and links the bar to
    ''' the editor. InitControl sets ApplyFormFields, so after each load the bar stays hidden until
    ''' a caller switches to AllowEditing. Both accessors need an editor, which exists only after
    ''' the first LoadData.
    ''' </summary>
    Friend Property EditMode() As TXTextControl.EditMode
        Get
            Return txTextControl_.EditMode
        End Get
        Set(ByVal AvailModes As TXTextControl.EditMode)
            txTextControl_.EditMode = AvailModes
            Me.bbTop_.Visible = (AvailModes = TXTextControl.EditMode.AllowEditing)
            txTextControl_.ButtonBar = bbTop_


        End Set
    End Property

    ''' <summary>
    ''' True only when the current document was built through the CIS pages path. That is the only
    ''' path that reads the cached form, so it is the only one whose edits are worth saving or
    ''' restoring.
    ''' </summary>
    Friend ReadOnly Property SaveRestoreEnable() As Boolean
        Get
            Return mbCISFormLoaded_
        End Get
    End Property

    ''' <summary>
    ''' Gives callers the same key object that PrintDoc__PrintPage checks, so the watermark decision
    ''' and callers share one key.
    ''' </summary>
    Public ReadOnly Property EasyCISKey() As CISKey.clsMain
        Get
            Return easyCISKey_
        End Get
    End Property
#End Region

#Region " Private Properties "
    ''' <summary>
    ''' The document is built when the control first loads, not in the constructor, so
    ''' txTextControl_ is Nothing until this handler or an explicit LoadData call runs.
    ''' </summary>
    Private Sub ucTextControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadData()
    End Sub
#End Region

#Region " Public Methods "
    ''' <summary>
    ''' The getter combines the raw flag with SaveRestoreEnable, so edits to attachment, worksheet
    ''' or other non-CIS documents never count as unsaved. For example, with mbCISFormLoaded_ False
    ''' and mbDataChanged_ True it returns False. The setter writes the raw flag regardless.
    ''' </summary>
    Friend Property DataChanged() As Boolean
        Get
            Return SaveRestoreEnable And mbDataChanged_
        End Get
        Set(ByVal value As Boolean)
            mbDataChanged_ = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the editor with a new, empty one, because LoadTemplate appends rather than
    ''' replaces. Reusing the old editor would stack the new templates after the previous document.
    ''' The old editor is taken out of Controls and disposed before the new one is added.
    ''' </summary>
    Private Sub InitControl()
        Try
            ' Layout is suspended and the control hidden while the editor is swapped, to avoid
            ' repaints of a half-built control. The Finally block restores both even if creating
            ' the editor throws.
            Me.SuspendLayout()
            Me.Visible = False
            ' On the first call no editor has been added yet, so nothing is removed or disposed.
            If Me.Controls.Contains(txTextControl_) Then
                Me.Controls.Remove(txTextControl_)
                txTextControl_.Dispose()
            End If

            txTextControl_ = New TXTextControl.TextControl
            AddHandler txTextControl_.Changed, AddressOf txTextControl__Changed
            AddHandler txTextControl_.TextFieldChanged, AddressOf txTextControl__TextFieldChanged
            txTextControl_.Dock = System.Windows.Forms.DockStyle.Fill
            txTextControl_.Font = New System.Drawing.Font("Arial", 10.0!)
            txTextControl_.Name = "txTextControl_"
            txTextControl_.TabIndex = 0
            txTextControl_.ViewMode = TXTextControl.ViewMode.Normal
            Me.Controls.Add(txTextControl_)
            ' Set through the property, not on the editor directly, so the button bar is hidden
            ' and linked to the new editor at the same time.
            Me.EditMode = TXTextControl.EditMode.ApplyFormFields
        Catch ex As Exception
            ' Rethrows the original exception unchanged. Only the Finally cleanup is added.
            Throw
        Finally
            Me.ResumeLayout(True)
            Me.Visible = True
        End Try

    End Sub
    ''' <summary>
    ''' The order of steps matters. Templates must be in the editor before MergeFields walks their
    ''' fields, and the header and footer pass reads the page count only after the body has been
    ''' filled. DataChanged is cleared last because merging text into the editor fires Changed
    ''' events that set the dirty flag.
    ''' </summary>
    Public Sub LoadData()
        ' Passed ByRef through LoadTemplates to LoadCISPagesTemplate, the only method that sets it
        ' to True, and only when cached data was loaded. Every other path leaves it False for the
        ' event.
        Dim LoadFromFile As Boolean = False
        Me.InitControl()
        Me.LoadTemplates(LoadFromFile)
        Me.MergeFields()
        Me.MergeHeaderFooterFields()

        ' A zero-length selection at position 0 leaves the caret at the top of the merged document
        ' instead of inside the last merged table.
        txTextControl_.Selection.Start = 0
        txTextControl_.Selection.Length = 0
        RaiseEvent OnTemplateLod(LoadFromFile)
        Me.DataChanged = False
    End Sub

    ''' <summary>
    ''' The CIS pages path is used alone. Otherwise, at most one of CISAttachments, HE and ALD is
    ''' loaded, in that order of precedence, and then each independent flag appends its own template
    ''' in the fixed order below. For example, with Sole and WSSummary set and nothing else,
    ''' SoleWorksheet.rtf is appended and then Worksheets-Summary.rtf. CISAttachments and a single
    ''' attachment flag such as PriorFamilyActions can both append the same template.
    ''' </summary>
    Private Sub LoadTemplates(ByRef LoadFromFile As Boolean)
        'Initialize the value to its default value
        mbCISFormLoaded_ = False
        If (PrintBO_.CISPages()) Then
            LoadCISPagesTemplate(LoadFromFile)
        Else
            If PrintBO_.CISAttachments Then
                LoadCISAttachments()
            ElseIf PrintBO_.HE Then
                LoadHE()
            ElseIf PrintBO_.ALD Then
                LoadALD()
            End If

            If PrintBO_.Sole Then
                LoadCISWorkSheetsTemplate(Common.WorksheetsPrintSection.Sole)
            End If
            If PrintBO_.Share Then
                LoadCISWorkSheetsTemplate(Common.WorksheetsPrintSection.Share)
            End If
            If PrintBO_.ODD_CP Then
                LoadCISWorkSheetsTemplate(Common.WorksheetsPrintSection.ODD_CP)
            End If
            If PrintBO_.ODD_NCP Then
                LoadCISWorkSheetsTemplate(Common.WorksheetsPrintSection.ODD_NCP)
            End If
            If PrintBO_.Custodial_ChildCare Then
                LoadCISWorkSheetsTemplate(Common.WorksheetsPrintSection.Custodial_ChildCare)
            End If
            If PrintBO_.NonCustodial_ChildCare Then
                LoadCISWorkSheetsTemplate(Common.WorksheetsPrintSection.NonCustodial_ChildCare)
            End If
            If PrintBO_.InsuranceCertification Then
                LoadCISAttachmentsTemplate(Common.CISAttachmentsSection.InsuranceCertification)
            End If
            If PrintBO_.ConfLitigantSheet Then
                LoadCISAttachmentsTemplate(Common.CISAttachmentsSection.ConfLitigantSheet)
            End If
            If PrintBO_.PriorFamilyActions Then
                LoadCISAttachmentsTemplate(Common.CISAttachmentsSection.PriorFamilyActions)
            End If
            If PrintBO_.EmploymentBenefitSummary Then
                LoadCISAttachmentsTemplate(Common.CISAttachmentsSection.EmploymentBenefitsSummary)
            End If
            If PrintBO_.CommisionBonuses Then
                LoadCISAttachmentsTemplate(Common.CISAttachmentsSection.CommissionBonusSummary)
            End If
            If PrintBO_.CaseNotes Then
                LoadBackGroundDataTemplate(Common.BackGroundDataPrintSection.CaseNotes)
            End If
            If PrintBO_.Income_TaxReport Then
                LoadBackGroundDataTemplate(Common.BackGroundDataPrintSection.Income_TaxReport)
            End If
            If PrintBO_.IncomeTaxAllocation Then
                LoadBackGroundDataTemplate(Common.BackGroundDataPrintSection.IncomeTaxAllocation)
            End If
            If PrintBO_.TimeLog Then
                LoadBackGroundDataTemplate(Common.BackGroundDataPrintSection.TimeLog)
            End If
            If PrintBO_.WSWarnings Then
                LoadBackGroundDataTemplate(Common.BackGroundDataPrintSection.WSWarnings)
            End If
            If (PrintBO_.WSSummary) Then
                LoadCISWorkSheetsTemplate(Common.WorksheetsPrintSection.WorksheetSummary)
            End If
        End If
    End Sub
#End Region

#Region " CIS FORMs "

    ''' <summary>
    ''' Prefers the edited CIS form cached under c_CISForm. It falls back to CIS.rtf, plus the end
    ''' notes template when needed, if the cache entry is missing or holds only whitespace. The
    ''' cached path uses Load, which replaces the editor content, so whatever was saved, end notes
    ''' included, comes back exactly as it was.
    ''' </summary>
    Private Sub LoadCISPagesTemplate(ByRef LoadFromFile As Boolean)
        Dim addendumPath As String = Application.StartupPath + "\Forms\"
        Dim dataValue As String
        Dim endNotesCnt As Integer

        addendumPath = addendumPath + "CIS.rtf"

        ' Set before the cache check, so SaveRestoreEnable becomes True on both the cached path
        ' and the file path of this method.
        mbCISFormLoaded_ = True
        LoadFromFile = False
        If Manager_.OtherTemplates.IsTemplateExist(c_CISForm) = True Then
            Dim settings As TXTextControl.LoadSettings
            settings = New TXTextControl.LoadSettings()
            ' Same field settings as LoadTemplate, so Word MERGEFIELD and PRINTDATE fields in the
            ' cached RTF become ApplicationFields that MergeFields can fill again.
            settings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord
            settings.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE"}

            dataValue = Manager_.OtherTemplates.GetTemplateData(c_CISForm)
            ' A cache entry that contains only spaces or line breaks is treated as no saved data,
            ' so the template file is used.
            If dataValue.Trim.Length > 0 Then
                LoadFromFile = True
                txTextControl_.Load(dataValue, TXTextControl.StringStreamType.RichTextFormat, settings)
            End If
        End If
        If LoadFromFile = False Then
            'If there is no saved data load the template directly from the file
            Me.LoadTemplate(addendumPath)
            ' The end notes page is added only when end notes are enabled and at least one end
            ' note exists. For example, with PrintEndNotes True but zero rows, nothing is
            ' appended.
            If (Manager_.EndNotes.PrintEndNotes) Then
                endNotesCnt = Manager_.EndNotes.DataTable.Rows.Count
                If (endNotesCnt > 0) Then
                    LoadEndNotesTemplate()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Appends each of the three attachment templates only when its data has content, always in the
    ''' order Prior, Employment, Commission. If all three are empty, nothing is appended.
    ''' </summary>
    Private Sub LoadCISAttachments()
        'Check to see if any data present with the Prior pending Section to print if yes load that template to end of cisAttachements
        If (Not Manager_.PriorPendingActionsSummary.IsEmpty()) Then

            Me.LoadCISAttachmentsTemplate(Common.CISAttachmentsSection.PriorFamilyActions)
        End If
        If (Not Manager_.EmploymentBenefitsSummary.IsEmpty()) Then

            Me.LoadCISAttachmentsTemplate(Common.CISAttachmentsSection.EmploymentBenefitsSummary)
        End If
        If (Not Manager_.CommissionSummary.IsEmpty()) Then

            Me.LoadCISAttachmentsTemplate(Common.CISAttachmentsSection.CommissionBonusSummary)
        End If
    End Sub
    ''' <summary>
    ''' Always appends the end notes template after Lifestyle Expenditure.rtf, unlike the CIS path,
    ''' which checks the flag and the row count first. When nothing is to print, MergeEndNotes later
    ''' turns the field into a single space.
    ''' </summary>
    Private Sub LoadHE()
        Dim templateName As String = ""
        templateName = Application.StartupPath + "\Forms\"
        templateName += "Lifestyle Expenditure.rtf"
        LoadTemplate(templateName)

        LoadEndNotesTemplate()

    End Sub


    ''' <summary>
    ''' Appends only the settlement template. No end notes page follows it.
    ''' </summary>
    Private Sub LoadALD()
        Dim templateName As String = ""
        templateName = Application.StartupPath + "\Forms\"
        templateName += "Assets-Debts-Settlement.rtf"
        LoadTemplate(templateName)
    End Sub

    ''' <summary>
    ''' Builds a "Page N of M" line in the document's footer. The literal text is written first, a
    ''' page number field is inserted at position 5, and curPages is inserted at position 9. Both
    ''' positions are counted in the footer text as it stands at each insertion, so changing the
    ''' literal text means recounting both.
    ''' </summary>
    Private Sub InsertPageNumFldInFooter()

        Dim pageNumberField As TXTextControl.PageNumberField
        Dim footer As TXTextControl.HeaderFooter
        pageNumberField = New TXTextControl.PageNumberField(1, TXTextControl.NumberFormat.ArabicFullWidth)
        footer = txTextControl_.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Footer)
        footer.Selection.Text = "Page  of  "
        footer.Selection.Start = 5
        footer.PageNumberFields.Add(pageNumberField)
        footer.Selection.Start = 9
        footer.TextFields.Add(curPages)
        footer = Nothing
        txInitialized = True
        updatePageNumber()
    End Sub
    ''' <summary>
    ''' Copies the editor's current total page count into curPages. It reflects the count only at
    ''' the moment it is called.
    ''' </summary>
    Private Sub updatePageNumber()
        curPages.Text = txTextControl_.Pages
    End Sub
    ''' <summary>
    ''' Every ApplicationField in the body is handled by the name in its first parameter. Known
    ''' names get a table or section filler, and any other name gets a plain value from
    ''' MergeOtherData.
    ''' </summary>
    Private Sub MergeFields()

        Dim AppFlds As TXTextControl.ApplicationFieldCollection = txTextControl_.ApplicationFields
        Dim AppFld As TXTextControl.ApplicationField
        Dim DataKey As String


        ' Clearing the end notes print table before any field is merged means MergeEndNotes,
        ' reached later in this same loop, sees nothing left over from an earlier build.
        Manager_.EndNotes.ClearPrintDataTable()
        For Each AppFld In AppFlds
            ' The first parameter holds the merge field's name as written in the template, and the
            ' Select Case below matches it exactly.
            DataKey = AppFld.Parameters(0)
            Select Case DataKey
                Case "PartA.ThisRelation"
                    MergeChildrenInfo(AppFld, Common.ChildParty.This_Relation)
                Case "PartA.ChildrenOtherRelation"
                    MergeChildrenInfo(AppFld, Common.ChildParty.Other_Child)
                Case "UnEarnedIncome"
                    MergeUnEarnedIncome(AppFld)
                Case "Assets.RealProperty"
                    MergeAssets(AppFld, Common.AssetGroup.RealProperty)
                Case "Assets.BankAcctsCDs"
                    MergeAssets(AppFld, Common.AssetGroup.BankAcctsCDs)
                Case "Assets.Vehicles"
                    MergeAssets(AppFld, Common.AssetGroup.Vehicles)
                Case "Assets.TPP"
                    MergeAssets(AppFld, Common.AssetGroup.TPP)
                Case "Assets.StocksAndBonds"
                    MergeAssets(AppFld, Common.AssetGroup.StocksAndBonds)
                Case "Assets.PensionPlans"
                    MergeAssets(AppFld, Common.AssetGroup.PensionPlans)
                Case "Assets.IRAs"
                    MergeAssets(AppFld, Common.AssetGroup.IRAs)
                Case "Assets.BusPartnerships"
                    MergeAssets(AppFld, Common.AssetGroup.BusPartnerships)
                Case "Assets.LifeIns"
                    MergeAssets(AppFld, Common.AssetGroup.LifeIns)
                Case "Assets.LoanReceivables"
                    MergeAssets(AppFld, Common.AssetGroup.LoanReceivables)
                Case "Assets.Others"
                    MergeAssets(AppFld, Common.AssetGroup.Others)
                Case "Liabilities.Mortgages"
                    MergeLiabilities(AppFld, Common.LibilityGroup.Mortgages)
                Case "Liabilities.OtherLongTermDebts"
                    MergeLiabilities(AppFld, Common.LibilityGroup.OtherLongTermDebts)
                Case "Liabilities.RevolvingCharges"
                    MergeLiabilities(AppFld, Common.LibilityGroup.RevolvingCharges)
                Case "Liabilities.OtherShortTermDebts"
                    MergeLiabilities(AppFld, Common.LibilityGroup.OtherShortTermDebts)
                Case "Liabilities.Contingent"
                    MergeLiabilities(AppFld, Common.LibilityGroup.Contingent)

                    'New Asset fields put for Alimony/LumsumDist
                Case "Assets.RealProperty1"
                    ' The "1" suffixed names use the 12-column distribution layouts of FillAssets1
                    ' and FillLiabilities1, instead of the plain asset and liability layouts.
                    MergeAssets1(AppFld, Common.AssetGroup.RealProperty)
                Case "Assets.BankAcctsCDs1"
                    MergeAssets1(AppFld, Common.AssetGroup.BankAcctsCDs)
                Case "Assets.Vehicles1"
                    MergeAssets1(AppFld, Common.AssetGroup.Vehicles)
                Case "Assets.TPP1"
                    MergeAssets1(AppFld, Common.AssetGroup.TPP)
                Case "Assets.StocksAndBonds1"
                    MergeAssets1(AppFld, Common.AssetGroup.StocksAndBonds)
                Case "Assets.PensionPlans1"
                    MergeAssets1(AppFld, Common.AssetGroup.PensionPlans)
                Case "Assets.IRAs1"
                    MergeAssets1(AppFld, Common.AssetGroup.IRAs)
                Case "Assets.BusPartnerships1"
                    MergeAssets1(AppFld, Common.AssetGroup.BusPartnerships)
                Case "Assets.LifeIns1"
                    MergeAssets1(AppFld, Common.AssetGroup.LifeIns)
                Case "Assets.LoanReceivables1"
                    MergeAssets1(AppFld, Common.AssetGroup.LoanReceivables)
                Case "Assets.Others1"
                    MergeAssets1(AppFld, Common.AssetGroup.Others)
                Case "Liabilities.Mortgages1"
                    MergeLiabilities1(AppFld, Common.LibilityGroup.Mortgages)
                Case "Liabilities.OtherLongTermDebts1"
                    MergeLiabilities1(AppFld, Common.LibilityGroup.OtherLongTermDebts)
                Case "Liabilities.RevolvingCharges1"
                    MergeLiabilities1(AppFld, Common.LibilityGroup.RevolvingCharges)
                Case "Liabilities.OtherShortTermDebts1"
                    MergeLiabilities1(AppFld, Common.LibilityGroup.OtherShortTermDebts)
                Case "Liabilities.Contingent1"
                    MergeLiabilities1(AppFld, Common.LibilityGroup.Contingent)
                Case "PriorFamilyActions.Items"
                    MergeGridData(AppFld, Common.CISAttachmentsSection.PriorFamilyActions, Manager_.PriorPendingActionsSummary.PriorPendingActions.GetDataView())
                ' Both names use the same filler, which branches on the name to choose which rows
                ' and columns to fill.
                Case "WorksheetSummary.Items", "PartyDetails.Items"
                    MergeWorksheetSummaryData(AppFld)
                Case "LitigantProfile.ChildrenInfo"
                    MergeLitigantChildrenInfo(AppFld)
                Case "LifeIns"
                    Me.CopyLifeInsTable(AppFld)
                Case "HealthIns"
                    CopyHealthInsTable(AppFld)
                Case "AutoIns"
                    CopyAutoInsTable(AppFld)
                Case "HomeIns"
                    CopyHomeInsTable(AppFld)
                Case "MiscIns"
                    CopyMiscInsTable(AppFld)
                Case "InternalCaseNotes"
                    MergeCaseNotes(AppFld)
                Case "TimeLog"
                    MergeTimeLog(AppFld)
                Case "WS_Alerts"
                    MergeWarningData(AppFld)
                Case "FedNJFicaTable"
                    MergeFedFicaNJTable(AppFld)
                Case "FedNJTable"
                    MergeFedNJTable(AppFld)
                Case "FedTable"
                    MergeFedTable(AppFld)
                Case "NonTaxableTable"
                    MergeNonTaxableTable(AppFld)
                Case "EndNotes"
                    MergeEndNotes(AppFld)
                Case Else
                    ' The fallback for any name not listed above, so a new scalar field in a
                    ' template needs no code change here as long as PrintBO.GetFieldData knows the
                    ' name.
                    MergeOtherData(AppFld)
            End Select
            ' Applied to every field after its branch has run, whether it was a table filler or a
            ' plain value.
            With AppFld
                .DoubledInputPosition = True
                .ShowActivated = True
            End With
        Next
    End Sub

    ''' <summary>
    ''' A separate pass visits the fields in every section's headers and footers. Each field gets
    ''' PrintBO's value for its name. A field named "PageNum" is then overwritten with the total
    ''' page count, not the current page. For example, a three-page document shows "3" in every
    ''' footer.
    ''' </summary>
    Private Sub MergeHeaderFooterFields()

        Dim AppFld As TXTextControl.ApplicationField
        Dim HeaderFooter As TXTextControl.HeaderFooter
        Dim Section As TXTextControl.Section
        For Each Section In txTextControl_.Sections
            For Each HeaderFooter In Section.HeadersAndFooters
                For Each AppFld In HeaderFooter.ApplicationFields
                    AppFld.Text = Manager_.PrintBO.GetFieldData(AppFld.Parameters(0))
                    If AppFld.Parameters(0) = "PageNum" Then
                        AppFld.Text = txTextControl_.Pages
                    End If
                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' Removes every row below StartRowNum, and blanks StartRowNum when it is then the last row, so
    ''' fillers always start with one empty data row. For example, with 5 rows and StartRowNum 2,
    ''' rows 3 to 5 are selected and removed, the table is left with 2 rows, and row 2's cells are
    ''' emptied. The table must already have a row at StartRowNum.
    ''' </summary>
    Private Sub ClearTable(ByVal SelectedTable As TXTextControl.Table, ByVal StartRowNum As Integer)
        Dim LastRowNum As Integer
        Dim LastColNum As Integer

        LastRowNum = SelectedTable.Rows.Count
        LastColNum = SelectedTable.Columns.Count

        If LastRowNum > StartRowNum Then
            ' Cell Start is one-based, so subtracting 1 gives the zero-based selection index of
            ' the first character of the row just below StartRowNum.
            txTextControl_.Selection.Start = SelectedTable.Cells.GetItem(StartRowNum + 1, 1).Start - 1
            ' The length reaches from that start to the end of the last cell's text, so the
            ' selection covers every row from StartRowNum + 1 down to the last row. Rows.Remove
            ' deletes the rows under the selection.
            txTextControl_.Selection.Length = _
                SelectedTable.Cells.GetItem(LastRowNum, LastColNum).Start - _
                txTextControl_.Selection.Start + _
                SelectedTable.Cells.GetItem(LastRowNum, LastColNum).Text.Length
            SelectedTable.Rows.Remove()
        End If

        ' Counted again after the removal. Only when StartRowNum is now the last row are its cells
        ' blanked. Rows above it, such as the header, are never touched.
        LastRowNum = SelectedTable.Rows.Count
        If LastRowNum = StartRowNum Then
            For C As Integer = 1 To LastColNum
                SelectedTable.Cells.GetItem(StartRowNum, C).Text = ""
            Next
        End If

        ' Leaves the caret at the start of the cleared data row. The fillers write through the
        ' cells collection, so they do not depend on this caret.
        txTextControl_.Selection.Start = SelectedTable.Cells.GetItem(StartRowNum, 1).Start
        txTextControl_.Selection.Length = 0

    End Sub

    ''' <summary>
    ''' The usual table pattern. MoveToField empties the field and puts the caret there.
    ''' Tables.GetItem with no arguments returns the table around the caret, or Nothing, which
    ''' raises an exception naming the field. Data starts on the row below the field, so the field
    ''' sits in a header row. For example, a field in row 1 gives StartRowNum 2.
    ''' </summary>
    Private Sub MergeChildrenInfo(ByVal AppFld As TXTextControl.ApplicationField, ByVal childPartyType As Common.ChildParty)

        Dim dv As DataView = Manager_.PartA.Children.GetDataView(childPartyType)
        Me.MoveToField(AppFld)

        Dim tbl As TXTextControl.Table, StartRowNum As Integer
        tbl = txTextControl_.Tables.GetItem()

        If (tbl Is Nothing) Then
            Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
        End If
        StartRowNum = tbl.Cells.GetItem.Row + 1
        FillChildrenData(tbl, StartRowNum, dv)

    End Sub

    ''' <summary>
    ''' The first non-blank child goes into the row ClearTable left empty. A row is added only
    ''' before each later child, and blank children are skipped without using up a row. For example,
    ''' with the records A, blank, B and StartRowNum 2, A goes into row 2, the blank is skipped, and
    ''' B gets a new row 3. With no non-blank children, one empty row remains.
    ''' </summary>
    Private Sub FillChildrenData(ByVal ChildrenTable As TXTextControl.Table, ByVal StartRowNum As Integer, ByVal dv As DataView)

        Dim rowAdded As Boolean

        rowAdded = False
        ClearTable(ChildrenTable, StartRowNum)

        For I As Integer = 0 To dv.Count - 1

            With ChildrenTable.Cells

                If (Manager_.PartA.Children.IsBlankRow(dv(I).Row) = False) Then

                    If rowAdded = True Then
                        ChildrenTable.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                        StartRowNum = StartRowNum + 1
                    End If


                    ' Fixed column order: name, address, date of birth, then who the child resides
                    ' with. The template table needs at least four columns.
                    .GetItem(StartRowNum, 1).Text = Manager_.PartA.Children(dv(I), "FullName")
                    .GetItem(StartRowNum, 2).Text = Manager_.PartA.Children(dv(I), "Address")
                    .GetItem(StartRowNum, 3).Text = Manager_.PartA.Children(dv(I), "DOB")
                    .GetItem(StartRowNum, 4).Text = Manager_.PartA.Children(dv(I), "ResideWith")

                    rowAdded = True

                End If

            End With

        Next

    End Sub

    ''' <summary>
    ''' Same table pattern as MergeChildrenInfo, over the unearned income rows from PartC.
    ''' </summary>
    Private Sub MergeUnEarnedIncome(ByVal AppFld As TXTextControl.ApplicationField)

        Dim dv As DataView = Manager_.PartC.UnEarnedIncome.GetDataView()
        Me.MoveToField(AppFld)

        Dim tbl As TXTextControl.Table, StartRowNum As Integer
        tbl = txTextControl_.Tables.GetItem()

        If (tbl Is Nothing) Then
            Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
        End If
        StartRowNum = tbl.Cells.GetItem.Row + 1
        FillUnEarnedIncomeData(tbl, StartRowNum, dv)

    End Sub

    ''' <summary>
    ''' Column 4 is written only when the table has more than three columns. It holds the end note
    ''' index looked up by UnEarnedIncomeID, so one filler serves both the three-column and the
    ''' four-column templates.
    ''' </summary>
    Private Sub FillUnEarnedIncomeData(ByVal UnEarnedIncomeTable As TXTextControl.Table, ByVal StartRowNum As Integer, ByVal dv As DataView)

        Dim rowAdded As Boolean

        rowAdded = False
        ClearTable(UnEarnedIncomeTable, StartRowNum)

        For I As Integer = 0 To dv.Count - 1

            With UnEarnedIncomeTable.Cells

                If (Manager_.PartC.UnEarnedIncome.IsBlankRow(dv(I).Row) = False) Then

                    If rowAdded = True Then
                        UnEarnedIncomeTable.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                        StartRowNum = StartRowNum + 1
                    End If


                    .GetItem(StartRowNum, 1).Text = Manager_.PartC.UnEarnedIncome.GetFieldData(dv(I), "Source")
                    .GetItem(StartRowNum, 2).Text = Manager_.PartC.UnEarnedIncome.GetFieldData(dv(I), "PaymentFrequency")
                    .GetItem(StartRowNum, 3).Text = Manager_.PartC.UnEarnedIncome.GetFieldData(dv(I), "Amount")
                    If UnEarnedIncomeTable.Columns.Count > 3 Then
                        .GetItem(StartRowNum, 4).Text = _
                            Manager_.EndNotes.GetIndexValue(dv(I)("UnEarnedIncomeID").ToString)
                    End If
                    rowAdded = True
                End If

            End With
        Next

    End Sub

    ''' <summary>
    ''' Same table pattern, using the assets of one AssetGroup. Each asset field name in MergeFields
    ''' passes its own group.
    ''' </summary>
    Private Sub MergeAssets(ByVal AppFld As TXTextControl.ApplicationField, ByVal AssetGroup As Common.AssetGroup)

        Dim dv As DataView = Manager_.PartE.Assets.GetDataView(AssetGroup)
        Me.MoveToField(AppFld)

        Dim tbl As TXTextControl.Table, StartRowNum As Integer
        tbl = txTextControl_.Tables.GetItem()

        If (tbl Is Nothing) Then
            Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
        End If
        StartRowNum = tbl.Cells.GetItem.Row + 1
        FillAssets(tbl, StartRowNum, dv)

    End Sub

    ''' <summary>
    ''' The layout is chosen by column count. With more than seven columns, the end note index for
    ''' AssetLiabilityID goes in column 6, which pushes Exempt and EvalDate to columns 7 and 8.
    ''' Otherwise the seven columns hold the same data without the index.
    ''' </summary>
    Private Sub FillAssets(ByVal AssetsTable As TXTextControl.Table, ByVal StartRowNum As Integer, ByVal dv As DataView)

        Dim rowAdded As Boolean

        rowAdded = False
        ClearTable(AssetsTable, StartRowNum)

        For I As Integer = 0 To dv.Count - 1

            With AssetsTable.Cells

                If (Manager_.PartE.Assets.IsBlankRow(dv(I).Row) = False) Then

                    If rowAdded = True Then
                        AssetsTable.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                        StartRowNum = StartRowNum + 1
                    End If

                    If AssetsTable.Columns.Count > 7 Then
                        .GetItem(StartRowNum, 1).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "Description")
                        .GetItem(StartRowNum, 2).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "TitleID")
                        .GetItem(StartRowNum, 3).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "Details")
                        .GetItem(StartRowNum, 4).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "CurrentValue")
                        .GetItem(StartRowNum, 5).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "est")
                        .GetItem(StartRowNum, 6).Text = Manager_.EndNotes.GetIndexValue(dv(I)("AssetLiabilityID").ToString)
                        .GetItem(StartRowNum, 7).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "Exempt")
                        .GetItem(StartRowNum, 8).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "EvalDate")
                    Else
                        .GetItem(StartRowNum, 1).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "Description")
                        .GetItem(StartRowNum, 2).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "TitleID")
                        .GetItem(StartRowNum, 3).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "Details")
                        .GetItem(StartRowNum, 4).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "CurrentValue")
                        .GetItem(StartRowNum, 5).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "est")
                        .GetItem(StartRowNum, 6).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "Exempt")
                        .GetItem(StartRowNum, 7).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "EvalDate")
                    End If
                    rowAdded = True

                End If

            End With

        Next

    End Sub

    ''' <summary>
    ''' Same table pattern as MergeAssets, but it feeds the 12-column distribution layout.
    ''' </summary>
    Private Sub MergeAssets1(ByVal AppFld As TXTextControl.ApplicationField, ByVal AssetGroup As Common.AssetGroup)

        Dim dv As DataView = Manager_.PartE.Assets.GetDataView(AssetGroup)
        Me.MoveToField(AppFld)

        Dim tbl As TXTextControl.Table, StartRowNum As Integer
        tbl = txTextControl_.Tables.GetItem()

        If (tbl Is Nothing) Then
            Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
        End If
        StartRowNum = tbl.Cells.GetItem.Row + 1
        FillAssets1(tbl, StartRowNum, dv)

    End Sub

    ''' <summary>
    ''' Writes twelve columns with no column-count check, so the template table must have at least
    ''' twelve. Exempt is read straight from the data row and shown as "Yes" when true, and as an
    ''' empty cell otherwise. The remaining columns come from GetFieldData.
    ''' </summary>
    Private Sub FillAssets1(ByVal AssetsTable As TXTextControl.Table, ByVal StartRowNum As Integer, ByVal dv As DataView)

        Dim rowAdded As Boolean

        rowAdded = False
        ClearTable(AssetsTable, StartRowNum)

        For I As Integer = 0 To dv.Count - 1

            With AssetsTable.Cells

                If (Manager_.PartE.Assets.IsBlankRow(dv(I).Row) = False) Then

                    If rowAdded = True Then
                        AssetsTable.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                        StartRowNum = StartRowNum + 1
                    End If


                    'AS per 	615 and 616
                    .GetItem(StartRowNum, 1).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "Description")
                    .GetItem(StartRowNum, 2).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "TitleID")
                    If CBool(dv(I).Row("Exempt")) Then
                        .GetItem(StartRowNum, 3).Text = "Yes"
                    Else
                        .GetItem(StartRowNum, 3).Text = ""
                    End If
                    .GetItem(StartRowNum, 4).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "CurrentValue")
                    .GetItem(StartRowNum, 5).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "EvalDate")
                    .GetItem(StartRowNum, 6).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "SubToDisAmt")
                    .GetItem(StartRowNum, 7).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "DistribPer_D")
                    .GetItem(StartRowNum, 8).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "DistribPer_P")
                    .GetItem(StartRowNum, 9).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "ALDistribAmt_D")
                    .GetItem(StartRowNum, 10).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "ALDistribPer_D")
                    .GetItem(StartRowNum, 11).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "ALDistribAmt_P")
                    .GetItem(StartRowNum, 12).Text = Manager_.PartE.Assets.GetFieldData(dv(I), "ALDistribPer_P")
                    rowAdded = True

                End If

            End With

        Next

    End Sub

    ''' <summary>
    ''' Same table pattern, using the liabilities of one LibilityGroup.
    ''' </summary>
    Private Sub MergeLiabilities(ByVal AppFld As TXTextControl.ApplicationField, ByVal LiabilityGroup As Common.LibilityGroup)

        Dim dv As DataView = Manager_.PartE.Liabilities.GetDataView(LiabilityGroup)
        Me.MoveToField(AppFld)

        Dim tbl As TXTextControl.Table, StartRowNum As Integer
        tbl = txTextControl_.Tables.GetItem()

        If (tbl Is Nothing) Then
            Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
        End If
        StartRowNum = tbl.Cells.GetItem.Row + 1
        FillLiabilities(tbl, StartRowNum, dv)

    End Sub

    ''' <summary>
    ''' The threshold here is more than eight columns. In that case the end note index for
    ''' AssetLiabilityID goes in column 8 and EvalDate moves to column 9. Otherwise EvalDate is
    ''' column 8. Exempt comes first in both layouts, unlike the asset layouts.
    ''' </summary>
    Private Sub FillLiabilities(ByVal LiabilitiesTable As TXTextControl.Table, ByVal StartRowNum As Integer, ByVal dv As DataView)

        Dim rowAdded As Boolean

        rowAdded = False
        ClearTable(LiabilitiesTable, StartRowNum)

        For I As Integer = 0 To dv.Count - 1

            With LiabilitiesTable.Cells

                If (Manager_.PartE.Liabilities.IsBlankRow(dv(I).Row) = False) Then

                    If rowAdded = True Then
                        LiabilitiesTable.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                        StartRowNum = StartRowNum + 1
                    End If


                    If LiabilitiesTable.Columns.Count > 8 Then
                        .GetItem(StartRowNum, 1).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "Exempt")
                        .GetItem(StartRowNum, 2).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "Description")
                        .GetItem(StartRowNum, 3).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "TitleID")
                        .GetItem(StartRowNum, 4).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "Details")
                        .GetItem(StartRowNum, 5).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "CurrentValue")
                        .GetItem(StartRowNum, 6).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "TotalOwed")
                        .GetItem(StartRowNum, 7).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "est")
                        .GetItem(StartRowNum, 8).Text = Manager_.EndNotes.GetIndexValue(dv(I)("AssetLiabilityID").ToString)
                        .GetItem(StartRowNum, 9).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "EvalDate")
                    Else
                        .GetItem(StartRowNum, 1).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "Exempt")
                        .GetItem(StartRowNum, 2).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "Description")
                        .GetItem(StartRowNum, 3).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "TitleID")
                        .GetItem(StartRowNum, 4).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "Details")
                        .GetItem(StartRowNum, 5).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "CurrentValue")
                        .GetItem(StartRowNum, 6).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "TotalOwed")
                        .GetItem(StartRowNum, 7).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "est")
                        .GetItem(StartRowNum, 8).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "EvalDate")
                    End If
                    rowAdded = True

                End If

            End With

        Next

    End Sub
    ''' <summary>
    ''' Same table pattern as MergeLiabilities, for the 12-column distribution layout.
    ''' </summary>
    Private Sub MergeLiabilities1(ByVal AppFld As TXTextControl.ApplicationField, ByVal LiabilityGroup As Common.LibilityGroup)

        Dim dv As DataView = Manager_.PartE.Liabilities.GetDataView(LiabilityGroup)
        Me.MoveToField(AppFld)

        Dim tbl As TXTextControl.Table, StartRowNum As Integer
        tbl = txTextControl_.Tables.GetItem()

        If (tbl Is Nothing) Then
            Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
        End If
        StartRowNum = tbl.Cells.GetItem.Row + 1
        FillLiabilities1(tbl, StartRowNum, dv)

    End Sub

    ''' <summary>
    ''' Same twelve-column distribution layout as FillAssets1, except that column 4 shows TotalOwed
    ''' instead of CurrentValue. Exempt again shows "Yes" or an empty cell.
    ''' </summary>
    Private Sub FillLiabilities1(ByVal LiabilitiesTable As TXTextControl.Table, ByVal StartRowNum As Integer, ByVal dv As DataView)

        Dim rowAdded As Boolean

        rowAdded = False
        ClearTable(LiabilitiesTable, StartRowNum)

        For I As Integer = 0 To dv.Count - 1

            With LiabilitiesTable.Cells

                If (Manager_.PartE.Liabilities.IsBlankRow(dv(I).Row) = False) Then

                    If rowAdded = True Then
                        LiabilitiesTable.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                        StartRowNum = StartRowNum + 1
                    End If


                    'AS per 	615 and 616
                    .GetItem(StartRowNum, 1).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "Description")
                    .GetItem(StartRowNum, 2).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "TitleID")
                    If CBool(dv(I).Row("Exempt")) Then
                        .GetItem(StartRowNum, 3).Text = "Yes"
                    Else
                        .GetItem(StartRowNum, 3).Text = ""
                    End If
                    .GetItem(StartRowNum, 4).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "TotalOwed")
                    .GetItem(StartRowNum, 5).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "EvalDate")
                    .GetItem(StartRowNum, 6).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "SubToDisAmt")
                    .GetItem(StartRowNum, 7).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "DistribPer_D")
                    .GetItem(StartRowNum, 8).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "DistribPer_P")
                    .GetItem(StartRowNum, 9).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "ALDistribAmt_D")
                    .GetItem(StartRowNum, 10).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "ALDistribPer_D")
                    .GetItem(StartRowNum, 11).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "ALDistribAmt_P")
                    .GetItem(StartRowNum, 12).Text = Manager_.PartE.Liabilities.GetFieldData(dv(I), "ALDistribPer_P")
                    rowAdded = True

                End If

            End With

        Next

    End Sub
    ''' <summary>
    ''' Appends the file with a page break before it, so each template starts on its own page.
    ''' MERGEFIELD and PRINTDATE Word fields are read as ApplicationFields, which is what
    ''' MergeFields and the header and footer pass walk. Exceptions from the editor's Append are not
    ''' caught here.
    ''' </summary>
    Private Sub LoadTemplate(ByVal TemplateName As String)
        Dim sSet As TXTextControl.LoadSettings
        Dim kind As TXTextControl.StreamType = TXTextControl.StreamType.RichTextFormat

        sSet = New TXTextControl.LoadSettings()
        sSet.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord
        sSet.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE"}
        txTextControl_.Append(TemplateName, kind, sSet, TXTextControl.AppendSettings.InsertPageBreak)
    End Sub

    ''' <summary>
    ''' Empties the field first, then places a zero-length selection at the field. ApplicationField
    ''' Start is one-based, so 1 is subtracted. Because the text is empty, Length becomes 0. The
    ''' table fillers depend on this caret being inside the target table when they call
    ''' Tables.GetItem.
    ''' </summary>
    Private Sub MoveToField(ByVal AppFld As TXTextControl.ApplicationField)
        AppFld.Text = ""
        txTextControl_.Selection.Start = AppFld.Start - 1
        txTextControl_.Selection.Length = AppFld.Text.Length

    End Sub

    ''' <summary>
    ''' Scalar fields get their text from PrintBO by field name. Names that PrintBO marks as check
    ''' box fields are drawn as a glyph instead of plain text.
    ''' </summary>
    Private Sub MergeOtherData(ByVal AppFld As TXTextControl.ApplicationField)

        Dim dataValue As String
        Dim fldName As String = AppFld.Parameters(0)

        dataValue = Manager_.PrintBO.GetFieldData(fldName)
        If (Manager_.PrintBO.IsCheckBoxField(AppFld.Parameters(0))) Then
            Me.MergeCheckBoxValue(AppFld, dataValue)
        Else
            AppFld.Text = dataValue
        End If

    End Sub

    ''' <summary>
    ''' PrintBO turns the value into a single character, which is written into the field. The same
    ''' characters are then selected and set in the Wingdings 2 font, so they print as a box symbol
    ''' rather than a letter.
    ''' </summary>
    Private Sub MergeCheckBoxValue(ByVal AppFld As TXTextControl.ApplicationField, ByVal dataValue As String)

        Dim sel As TXTextControl.Selection


        dataValue = Manager_.PrintBO.GetCheckBoxCharacter(dataValue)
        AppFld.Text = dataValue
        sel = txTextControl_.Selection
        sel.Start = AppFld.Start - 1
        sel.Length = AppFld.Text.Length
        sel.FontName = "Wingdings 2"
        sel.FontSize = 200
        sel = Nothing

    End Sub

    ''' <summary>
    ''' Table cell version of the check box merge. It works the same way, except the selection
    ''' position comes from the cell's one-based Start.
    ''' </summary>
    Private Sub MergeCheckBoxValue(ByVal cell As TXTextControl.TableCell, ByVal dataValue As String)

        Dim sel As TXTextControl.Selection


        dataValue = Manager_.PrintBO.GetCheckBoxCharacter(dataValue)


        cell.Text = dataValue
        sel = txTextControl_.Selection
        sel.Start = cell.Start - 1
        sel.Length = cell.Text.Length
        sel.FontName = "Wingdings 2"
        sel.FontSize = 200
        sel = Nothing

    End Sub

#Region " CIS Attachments "
    ''' <summary>
    ''' Turns the section into a file path and appends that file. Any failure, such as a missing
    ''' file, is rethrown unchanged.
    ''' </summary>
    Private Sub LoadCISAttachmentsTemplate(ByVal type As Common.CISAttachmentsSection)

        Try
            Dim templateName As String = GetAttachmentTemplateName(type)
            LoadTemplate(templateName)
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Returns the full path in the Forms folder for the five attachment sections. A section not
    ''' listed leaves the file name empty, so only the folder path is returned.
    ''' </summary>
    Private Function GetAttachmentTemplateName(ByVal type As Common.CISAttachmentsSection)

        Dim fileName As String = ""
        Dim templateName As String = ""

        fileName = Application.StartupPath + "\Forms\"
        Select Case type
            Case Common.CISAttachmentsSection.CommissionBonusSummary
                templateName = "Commissions-Bonuses-Statement.rtf"
            Case Common.CISAttachmentsSection.ConfLitigantSheet
                templateName = "Confidential Litigant Info.rtf"
            Case Common.CISAttachmentsSection.EmploymentBenefitsSummary
                templateName = "Corporate-Benefits.rtf"
            Case Common.CISAttachmentsSection.InsuranceCertification
                templateName = "Insurance Certification.rtf"
            Case Common.CISAttachmentsSection.PriorFamilyActions
                templateName = "Prior-Pending-Actions.rtf"
        End Select
        fileName = fileName + templateName

        Return fileName

    End Function

    ''' <summary>
    ''' Empties the field first. If there is no data, the field gets a single space. Otherwise the
    ''' table around the field is filled. Only PriorFamilyActions has a filler, so any other section
    ''' leaves the table untouched.
    ''' </summary>
    Private Sub MergeGridData(ByVal AppFld As TXTextControl.ApplicationField, ByVal type As Common.CISAttachmentsSection, ByVal dv As DataView)
        Dim tbl As TXTextControl.Table

        Me.MoveToField(AppFld)
        If (dv.Count > 0) Then

            tbl = txTextControl_.Tables.GetItem()
            If tbl Is Nothing Then
                Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
            End If

            Select Case type
                Case Common.CISAttachmentsSection.PriorFamilyActions
                    Me.FillPriorFamilyActionsData(tbl, dv)
            End Select
        Else
            AppFld.Text = " "
        End If

    End Sub


    ''' <summary>
    ''' Unlike the ClearTable-based fillers, this one writes from the field's own row down and does
    ''' not remove rows first, so template rows are overwritten in place. Blank records are skipped.
    ''' For example, with the field in row 2 and two records, they go to rows 2 and 3.
    ''' </summary>
    Private Sub FillPriorFamilyActionsData(ByVal Table As TXTextControl.Table, ByVal dv As DataView)

        Dim FirstTime As Boolean
        Dim lastRecordRowNum As Integer

        'Get the Base Row of the Table
        lastRecordRowNum = Table.Cells.GetItem.Row
        FirstTime = False

        For I As Integer = 0 To dv.Count - 1

            With Table.Cells

                If (Not Manager_.PriorPendingActionsSummary.PriorPendingActions.IsBlankRow(dv(I))) Then
                    If FirstTime = True Then
                        Table.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                        lastRecordRowNum = lastRecordRowNum + 1
                    End If
                    .GetItem(lastRecordRowNum, 1).Text = Manager_.PriorPendingActionsSummary.PriorPendingActions.GetFieldData(dv(I), "docketNumber")
                    .GetItem(lastRecordRowNum, 2).Text = Manager_.PriorPendingActionsSummary.PriorPendingActions.GetFieldData(dv(I), "county")
                    .GetItem(lastRecordRowNum, 3).Text = Manager_.PriorPendingActionsSummary.PriorPendingActions.GetFieldData(dv(I), "State")
                    .GetItem(lastRecordRowNum, 4).Text = Manager_.PriorPendingActionsSummary.PriorPendingActions.GetFieldData(dv(I), "disposition")
                    FirstTime = True
                End If
            End With
        Next

    End Sub

#End Region

#Region " Litigant Profile "

    ''' <summary>
    ''' Prints only the children from this relationship. With no such children, the field becomes a
    ''' single space and no rows are added.
    ''' </summary>
    Private Sub MergeLitigantChildrenInfo(ByVal AppFld As TXTextControl.ApplicationField)

        Dim dv As DataView = Nothing

        dv = Manager_.PartA.Children.GetDataView(Common.ChildParty.This_Relation)

        Me.MoveToField(AppFld)
        If (dv.Count > 0) Then

            Dim tbl As TXTextControl.Table
            tbl = txTextControl_.Tables.GetItem()

            If tbl Is Nothing Then
                Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
            End If

            Me.FillLitigantChildrenData(tbl, dv)
        Else
            AppFld.Text = " "
        End If

    End Sub


    ''' <summary>
    ''' Adds five rows first (lastneeded - 1), so the table has six child rows from the field's row
    ''' down even when there are fewer children. Children are then written one per row, starting at
    ''' the field's row.
    ''' </summary>
    Private Sub FillLitigantChildrenData(ByVal ChildTable As TXTextControl.Table, ByVal dv As DataView)

        Dim FirstTime As Boolean
        Dim lastRecordRowNum As Integer
        Dim lastneeded As Integer = 6

        'Get the Base Row of the Table
        lastRecordRowNum = ChildTable.Cells.GetItem.Row
        FirstTime = False
        'Add the number of rows to the table.
        For I As Integer = 1 To lastneeded - 1
            With ChildTable
                .Rows.Add(TXTextControl.TableAddPosition.After, 1)
            End With
        Next

        For I As Integer = 0 To dv.Count - 1

            With ChildTable.Cells

                If (Manager_.PartA.Children.IsBlankRow(dv(I).Row) = False) Then
                    If (FirstTime) Then
                        ChildTable.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                    End If
                    .GetItem(lastRecordRowNum, 1).Text = Manager_.PartA.Children(dv(I), "LastFirstAndMidName").ToString()
                    .GetItem(lastRecordRowNum, 2).Text = Manager_.PartA.Children(dv(I), "DOB")
                    .GetItem(lastRecordRowNum, 3).Text = Manager_.PartA.Children(dv(I), "Race")
                    .GetItem(lastRecordRowNum, 4).Text = Manager_.PartA.Children(dv(I), "Sex")
                    .GetItem(lastRecordRowNum, 5).Text = Manager_.PartA.Children(dv(I), "SSN")
                    .GetItem(lastRecordRowNum, 6).Text = Manager_.PartA.Children(dv(I), "PlaceOfBirth")
                    ' Compares the absolute row number, not a count of children. For example, with
                    ' the field in row 2, children fill rows 2 to 7. Writing row 7 sets FirstTime,
                    ' so each later child first adds a row, and the eighth child goes to row 8.
                    If (lastRecordRowNum > lastneeded) Then
                        FirstTime = True
                    End If
                    lastRecordRowNum = lastRecordRowNum + 1

                End If
            End With

        Next

    End Sub


#End Region

#Region " Insurance Certification "

    ''' <summary>
    ''' The table around the field is filled with the first life policy. That filled table is saved
    ''' in TX internal format and pasted again after itself once for each further non-blank policy,
    ''' and each copy is then refilled. With no policies, Nothing is passed as the row for the first
    ''' table.
    ''' </summary>
    Private Sub CopyLifeInsTable(ByVal AppFld As TXTextControl.ApplicationField)
        Dim SelectedTable As TXTextControl.Table
        Dim Points As Byte()
        Dim dv As DataView
        Dim rowView As DataRowView
        Dim startPos As Integer

        Me.MoveToField(AppFld)
        SelectedTable = txTextControl_.Tables.GetItem()
        ' Checked after MoveToField, so the field is emptied even on later calls that skip the
        ' fill.
        If (Not bCopyLifeInsTable_) Then
            Return
        End If


        If SelectedTable Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
        End If


        dv = Manager_.InsuranceCertification.InsCoverage.LifeIns.GetDataView()
        rowView = Nothing
        If dv.Count > 0 Then rowView = dv(0)

        FillLifeInsData(SelectedTable, rowView)

        ' Selecting the whole table lets Selection.Save capture it, formatting included, as the
        ' byte array used for every copy.
        SelectedTable.Select()

        Points = Nothing
        txTextControl_.Selection.Save(Points, TXTextControl.BinaryStreamType.InternalUnicodeFormat)

        ' Past the table's last cell (its Start is one-based), so that the copies go after the table, not into that cell.
        With SelectedTable.Cells.GetItem(SelectedTable.Rows.Count, SelectedTable.Columns.Count)
            txTextControl_.Selection.Start = .Start + .Text.Length
        End With
        txTextControl_.Selection.Length = 0
        startPos = txTextControl_.Selection.Start
        ' Starts at index 1 because record 0 is already in the template table. A blank record gets
        ' no copy. For example, with three records where the second is blank, one copy is made and
        ' filled with the third.
        For I As Integer = 1 To dv.Count - 1
            If Not Manager_.InsuranceCertification.InsCoverage.LifeIns.IsBlankRow(dv(I).Row) Then
                Dim tbl As TXTextControl.Table = Nothing
                Dim endPos As Integer

                If Not Points Is Nothing Then
                    ' A line feed is typed first so each pasted table is separated from the one
                    ' before it. Load pastes at the caret and leaves the caret after the paste, at
                    ' endPos. The caret is moved back to startPos so Tables.GetItem finds the new
                    ' copy, then returned to endPos so the next copy goes after it.
                    txTextControl_.Selection.Text = vbLf
                    txTextControl_.Selection.Length = 0
                    startPos = txTextControl_.Selection.Start
                    txTextControl_.Selection.Load(Points, TXTextControl.BinaryStreamType.InternalUnicodeFormat)
                    endPos = txTextControl_.Selection.Start
                    txTextControl_.Selection.Start = startPos
                    tbl = txTextControl_.Tables.GetItem()
                    txTextControl_.Selection.Start = endPos
                    txTextControl_.Selection.Length = 0
                End If
                ' If nothing was saved, tbl stays Nothing and FillLifeInsData returns without
                ' writing.
                FillLifeInsData(tbl, dv(I))

            End If
        Next

        ' Cleared after the first full pass. Later calls on this control instance only empty the
        ' field.
        bCopyLifeInsTable_ = False
        Return

    End Sub

    ''' <summary>
    ''' Writes the value column, column 2, of rows 1 to 9. Column 1 keeps the template's labels. A
    ''' Nothing table is ignored, which covers a failed copy.
    ''' </summary>
    Private Sub FillLifeInsData(ByVal Table As TXTextControl.Table, ByVal RowView As DataRowView)
        If (Table Is Nothing) Then Return

        With Table.Cells
            .GetItem(1, 2).Text = Manager_.InsuranceCertification.InsCoverage.LifeIns.GetFieldData(RowView, "InsuredName")
            .GetItem(2, 2).Text = Manager_.InsuranceCertification.InsCoverage.LifeIns.GetFieldData(RowView, "CompanyName")
            .GetItem(3, 2).Text = Manager_.InsuranceCertification.InsCoverage.LifeIns.GetFieldData(RowView, "FullAddress")
            .GetItem(4, 2).Text = Manager_.InsuranceCertification.InsCoverage.LifeIns.GetFieldData(RowView, "PolicyOwner")
            .GetItem(5, 2).Text = Manager_.InsuranceCertification.InsCoverage.LifeIns.GetFieldData(RowView, "PolicyNumber")
            .GetItem(6, 2).Text = Manager_.InsuranceCertification.InsCoverage.LifeIns.GetFieldData(RowView, "Beneficiary")
            .GetItem(7, 2).Text = Manager_.InsuranceCertification.InsCoverage.LifeIns.GetFieldData(RowView, "SecBeneficiary")
            .GetItem(8, 2).Text = Manager_.InsuranceCertification.InsCoverage.LifeIns.GetFieldData(RowView, "FaceAmount")
            .GetItem(9, 2).Text = Manager_.InsuranceCertification.InsCoverage.LifeIns.GetFieldData(RowView, "PolicyTerm")
        End With
    End Sub

    ''' <summary>
    ''' Same fill-then-copy flow as CopyLifeInsTable, over the health policies, with
    ''' bCopyHealthInsTable_ as its one-time guard.
    ''' </summary>
    Private Sub CopyHealthInsTable(ByVal AppFld As TXTextControl.ApplicationField)
        Dim SelectedTable As TXTextControl.Table
        Dim Points As Byte()
        Dim dv As DataView
        Dim rowView As DataRowView
        Dim startPos As Integer

        Me.MoveToField(AppFld)
        SelectedTable = txTextControl_.Tables.GetItem()
        If (Not bCopyHealthInsTable_) Then
            Return
        End If


        If SelectedTable Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
        End If


        dv = Manager_.InsuranceCertification.InsCoverage.HealthIns.GetDataView()
        rowView = Nothing
        If dv.Count > 0 Then rowView = dv(0)

        ' The first health policy, or Nothing when there are none, goes into the template table
        ' before it is saved as the copy source.
        FillHealthInsData(SelectedTable, rowView)

        SelectedTable.Select()

        Points = Nothing
        txTextControl_.Selection.Save(Points, TXTextControl.BinaryStreamType.InternalUnicodeFormat)

        With SelectedTable.Cells.GetItem(SelectedTable.Rows.Count, SelectedTable.Columns.Count)
            txTextControl_.Selection.Start = .Start + .Text.Length
        End With
        txTextControl_.Selection.Length = 0
        startPos = txTextControl_.Selection.Start
        ' One pasted copy per further non-blank health policy, each placed after the previous
        ' copy.
        For I As Integer = 1 To dv.Count - 1
            If Not Manager_.InsuranceCertification.InsCoverage.HealthIns.IsBlankRow(dv(I).Row) Then
                Dim tbl As TXTextControl.Table = Nothing
                Dim endPos As Integer

                If Not Points Is Nothing Then
                    txTextControl_.Selection.Text = vbLf
                    txTextControl_.Selection.Length = 0
                    startPos = txTextControl_.Selection.Start
                    txTextControl_.Selection.Load(Points, TXTextControl.BinaryStreamType.InternalUnicodeFormat)
                    endPos = txTextControl_.Selection.Start
                    txTextControl_.Selection.Start = startPos
                    tbl = txTextControl_.Tables.GetItem()
                    txTextControl_.Selection.Start = endPos
                    txTextControl_.Selection.Length = 0
                End If
                FillHealthInsData(tbl, dv(I))

            End If
        Next

        bCopyHealthInsTable_ = False
        Return

    End Sub

    ''' <summary>
    ''' Fills column 2 of rows 1 to 7. The template must have those seven rows in this order.
    ''' </summary>
    Private Sub FillHealthInsData(ByVal Table As TXTextControl.Table, ByVal RowView As DataRowView)
        If Table Is Nothing Then Return

        With Table.Cells
            .GetItem(1, 2).Text = Manager_.InsuranceCertification.InsCoverage.HealthIns.GetFieldData(RowView, "InsuredName")
            .GetItem(2, 2).Text = Manager_.InsuranceCertification.InsCoverage.HealthIns.GetFieldData(RowView, "CompanyName")
            .GetItem(3, 2).Text = Manager_.InsuranceCertification.InsCoverage.HealthIns.GetFieldData(RowView, "FullAddress")
            .GetItem(4, 2).Text = Manager_.InsuranceCertification.InsCoverage.HealthIns.GetFieldData(RowView, "IDNumber")
            .GetItem(5, 2).Text = Manager_.InsuranceCertification.InsCoverage.HealthIns.GetFieldData(RowView, "GroupNumber")
            .GetItem(6, 2).Text = Manager_.InsuranceCertification.InsCoverage.HealthIns.GetFieldData(RowView, "CoverageType")
            .GetItem(7, 2).Text = Manager_.InsuranceCertification.InsCoverage.HealthIns.GetFieldData(RowView, "InsThruEmployment")
        End With
    End Sub

    ''' <summary>
    ''' Same fill-then-copy flow as CopyLifeInsTable, over the auto policies, with
    ''' bCopyAutoInsTable_ as its one-time guard.
    ''' </summary>
    Private Sub CopyAutoInsTable(ByVal AppFld As TXTextControl.ApplicationField)
        Dim SelectedTable As TXTextControl.Table
        Dim Points As Byte()
        Dim dv As DataView
        Dim rowView As DataRowView
        Dim startPos As Integer

        Me.MoveToField(AppFld)
        SelectedTable = txTextControl_.Tables.GetItem()
        If (Not bCopyAutoInsTable_) Then
            Return
        End If

        If SelectedTable Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
        End If


        dv = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetDataView()
        rowView = Nothing
        If dv.Count > 0 Then rowView = dv(0)

        FillAutoInsData(SelectedTable, rowView)

        SelectedTable.Select()

        Points = Nothing
        txTextControl_.Selection.Save(Points, TXTextControl.BinaryStreamType.InternalUnicodeFormat)

        With SelectedTable.Cells.GetItem(SelectedTable.Rows.Count, SelectedTable.Columns.Count)
            txTextControl_.Selection.Start = .Start + .Text.Length
        End With
        txTextControl_.Selection.Length = 0
        startPos = txTextControl_.Selection.Start
        ' One pasted copy per further non-blank auto policy, each placed after the previous copy.
        For I As Integer = 1 To dv.Count - 1
            If Not Manager_.InsuranceCertification.InsCoverage.AutoIns.IsBlankRow(dv(I).Row) Then
                Dim tbl As TXTextControl.Table = Nothing
                Dim endPos As Integer

                If Not Points Is Nothing Then
                    txTextControl_.Selection.Text = vbLf
                    txTextControl_.Selection.Length = 0
                    startPos = txTextControl_.Selection.Start
                    txTextControl_.Selection.Load(Points, TXTextControl.BinaryStreamType.InternalUnicodeFormat)
                    endPos = txTextControl_.Selection.Start
                    txTextControl_.Selection.Start = startPos
                    tbl = txTextControl_.Tables.GetItem()
                    txTextControl_.Selection.Start = endPos
                    txTextControl_.Selection.Length = 0
                End If
                FillAutoInsData(tbl, dv(I))

            End If
        Next

        bCopyAutoInsTable_ = False
        Return

    End Sub

    ''' <summary>
    ''' Fills column 2 of rows 1 to 13, the longest of the insurance layouts, covering vehicle,
    ''' driver and lien holder details.
    ''' </summary>
    Private Sub FillAutoInsData(ByVal Table As TXTextControl.Table, ByVal RowView As DataRowView)
        If Table Is Nothing Then Return

        With Table.Cells
            .GetItem(1, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "InsuredName")
            .GetItem(2, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "CompanyName")
            .GetItem(3, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "FullAddress")
            .GetItem(4, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "PolicyNumber")
            .GetItem(5, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "PolicyExpDate")
            .GetItem(6, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "VehicalInfo")
            .GetItem(7, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "CoverageLimit")
            .GetItem(8, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "LawsuitThreshold")
            .GetItem(9, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "UmbrellaCov")
            .GetItem(10, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "Drivers")
            .GetItem(11, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "LienHolder")
            .GetItem(12, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "LienHolderFullAddress")
            .GetItem(13, 2).Text = Manager_.InsuranceCertification.InsCoverage.AutoIns.GetFieldData(RowView, "UseOfVeh")
        End With
    End Sub

    ''' <summary>
    ''' Same fill-then-copy flow as CopyLifeInsTable, over the home policies, with
    ''' bCopyHomeInsTable_ as its one-time guard.
    ''' </summary>
    Private Sub CopyHomeInsTable(ByVal AppFld As TXTextControl.ApplicationField)
        Dim SelectedTable As TXTextControl.Table
        Dim Points As Byte()
        Dim dv As DataView
        Dim rowView As DataRowView
        Dim startPos As Integer

        Me.MoveToField(AppFld)
        SelectedTable = txTextControl_.Tables.GetItem()
        If (Not bCopyHomeInsTable_) Then
            Return
        End If


        If SelectedTable Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
        End If


        dv = Manager_.InsuranceCertification.InsCoverage.HomeIns.GetDataView()
        rowView = Nothing
        If dv.Count > 0 Then rowView = dv(0)

        FillHomeInsData(SelectedTable, rowView)

        SelectedTable.Select()

        Points = Nothing
        txTextControl_.Selection.Save(Points, TXTextControl.BinaryStreamType.InternalUnicodeFormat)

        With SelectedTable.Cells.GetItem(SelectedTable.Rows.Count, SelectedTable.Columns.Count)
            txTextControl_.Selection.Start = .Start + .Text.Length
        End With
        txTextControl_.Selection.Length = 0
        startPos = txTextControl_.Selection.Start
        ' One pasted copy per further non-blank home policy, each placed after the previous copy.
        For I As Integer = 1 To dv.Count - 1
            If Not Manager_.InsuranceCertification.InsCoverage.HomeIns.IsBlankRow(dv(I).Row) Then
                Dim tbl As TXTextControl.Table = Nothing
                Dim endPos As Integer

                If Not Points Is Nothing Then
                    txTextControl_.Selection.Text = vbLf
                    txTextControl_.Selection.Length = 0
                    startPos = txTextControl_.Selection.Start
                    txTextControl_.Selection.Load(Points, TXTextControl.BinaryStreamType.InternalUnicodeFormat)
                    endPos = txTextControl_.Selection.Start
                    txTextControl_.Selection.Start = startPos
                    tbl = txTextControl_.Tables.GetItem()
                    txTextControl_.Selection.Start = endPos
                    txTextControl_.Selection.Length = 0
                End If
                FillHomeInsData(tbl, dv(I))

            End If
        Next

        bCopyHomeInsTable_ = False
        Return

    End Sub

    ''' <summary>
    ''' Fills column 2 of rows 1 to 10. Unlike the other insurance layouts, row 1 is the company
    ''' name and there is no insured name row.
    ''' </summary>
    Private Sub FillHomeInsData(ByVal Table As TXTextControl.Table, ByVal RowView As DataRowView)
        If Table Is Nothing Then Return

        With Table.Cells
            .GetItem(1, 2).Text = Manager_.InsuranceCertification.InsCoverage.HomeIns.GetFieldData(RowView, "CompanyName")
            .GetItem(2, 2).Text = Manager_.InsuranceCertification.InsCoverage.HomeIns.GetFieldData(RowView, "FullAddress")
            .GetItem(3, 2).Text = Manager_.InsuranceCertification.InsCoverage.HomeIns.GetFieldData(RowView, "PolicyNumber")
            .GetItem(4, 2).Text = Manager_.InsuranceCertification.InsCoverage.HomeIns.GetFieldData(RowView, "PolicyExpDate")
            .GetItem(5, 2).Text = Manager_.InsuranceCertification.InsCoverage.HomeIns.GetFieldData(RowView, "colCovResAddress")
            .GetItem(6, 2).Text = Manager_.InsuranceCertification.InsCoverage.HomeIns.GetFieldData(RowView, "CovLimit")
            .GetItem(7, 2).Text = Manager_.InsuranceCertification.InsCoverage.HomeIns.GetFieldData(RowView, "UmbrellaCov")
            .GetItem(8, 2).Text = Manager_.InsuranceCertification.InsCoverage.HomeIns.GetFieldData(RowView, "Mortgagee")
            .GetItem(9, 2).Text = Manager_.InsuranceCertification.InsCoverage.HomeIns.GetFieldData(RowView, "MortgageeAddress")
            .GetItem(10, 2).Text = Manager_.InsuranceCertification.InsCoverage.HomeIns.GetFieldData(RowView, "RidersPolicy")
        End With
    End Sub

    ''' <summary>
    ''' Same fill-then-copy flow as CopyLifeInsTable, over the miscellaneous policies, with
    ''' bCopyMiscInsTable_ as its one-time guard.
    ''' </summary>
    Private Sub CopyMiscInsTable(ByVal AppFld As TXTextControl.ApplicationField)
        Dim SelectedTable As TXTextControl.Table
        Dim Points As Byte()
        Dim dv As DataView
        Dim rowView As DataRowView
        Dim startPos As Integer

        Me.MoveToField(AppFld)
        SelectedTable = txTextControl_.Tables.GetItem()
        If (Not bCopyMiscInsTable_) Then
            Return
        End If

        If SelectedTable Is Nothing Then
            Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
        End If


        dv = Manager_.InsuranceCertification.InsCoverage.MiscIns.GetDataView()
        rowView = Nothing
        If dv.Count > 0 Then rowView = dv(0)

        FillMiscInsData(SelectedTable, rowView)

        SelectedTable.Select()

        Points = Nothing
        txTextControl_.Selection.Save(Points, TXTextControl.BinaryStreamType.InternalUnicodeFormat)

        With SelectedTable.Cells.GetItem(SelectedTable.Rows.Count, SelectedTable.Columns.Count)
            txTextControl_.Selection.Start = .Start + .Text.Length
        End With
        txTextControl_.Selection.Length = 0
        startPos = txTextControl_.Selection.Start
        ' One pasted copy per further non-blank miscellaneous policy, each placed after the
        ' previous copy.
        For I As Integer = 1 To dv.Count - 1
            If Not Manager_.InsuranceCertification.InsCoverage.MiscIns.IsBlankRow(dv(I).Row) Then
                Dim tbl As TXTextControl.Table = Nothing
                Dim endPos As Integer

                If Not Points Is Nothing Then
                    txTextControl_.Selection.Text = vbLf
                    txTextControl_.Selection.Length = 0
                    startPos = txTextControl_.Selection.Start
                    txTextControl_.Selection.Load(Points, TXTextControl.BinaryStreamType.InternalUnicodeFormat)
                    endPos = txTextControl_.Selection.Start
                    txTextControl_.Selection.Start = startPos
                    tbl = txTextControl_.Tables.GetItem()
                    txTextControl_.Selection.Start = endPos
                    txTextControl_.Selection.Length = 0
                End If
                FillMiscInsData(tbl, dv(I))

            End If
        Next

        bCopyMiscInsTable_ = False
        Return

    End Sub

    ''' <summary>
    ''' Fills column 2 of rows 1 to 8, starting with the type of insurance.
    ''' </summary>
    Private Sub FillMiscInsData(ByVal Table As TXTextControl.Table, ByVal RowView As DataRowView)
        If Table Is Nothing Then Return

        With Table.Cells
            .GetItem(1, 2).Text = Manager_.InsuranceCertification.InsCoverage.MiscIns.GetFieldData(RowView, "TypeOfMiscIns")
            .GetItem(2, 2).Text = Manager_.InsuranceCertification.InsCoverage.MiscIns.GetFieldData(RowView, "InsuredName")
            .GetItem(3, 2).Text = Manager_.InsuranceCertification.InsCoverage.MiscIns.GetFieldData(RowView, "CompanyName")
            .GetItem(4, 2).Text = Manager_.InsuranceCertification.InsCoverage.MiscIns.GetFieldData(RowView, "FullAddress")
            .GetItem(5, 2).Text = Manager_.InsuranceCertification.InsCoverage.MiscIns.GetFieldData(RowView, "PolicyNumber")
            .GetItem(6, 2).Text = Manager_.InsuranceCertification.InsCoverage.MiscIns.GetFieldData(RowView, "PolicyExpDate")
            .GetItem(7, 2).Text = Manager_.InsuranceCertification.InsCoverage.MiscIns.GetFieldData(RowView, "CovLimit")
            .GetItem(8, 2).Text = Manager_.InsuranceCertification.InsCoverage.MiscIns.GetFieldData(RowView, "Details")
        End With
    End Sub

#End Region

#Region " Child Support Worksheets "

    ''' <summary>
    ''' Turns the worksheet section into a file path and appends that file. Failures are rethrown
    ''' unchanged.
    ''' </summary>
    Private Sub LoadCISWorkSheetsTemplate(ByVal type As Common.WorksheetsPrintSection)

        Try
            Dim templateName As String = GetWorkSheetTemplateName(type)
            LoadTemplate(templateName)
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Returns the full path in the Forms folder for the seven worksheet sections. A section not
    ''' listed gives only the folder path.
    ''' </summary>
    Private Function GetWorkSheetTemplateName(ByVal type As Common.WorksheetsPrintSection)

        Dim fileName As String = ""
        Dim templateName As String = ""

        fileName = Application.StartupPath + "\Forms\"
        Select Case type
            Case Common.WorksheetsPrintSection.Sole
                templateName = "SoleWorksheet.rtf"
            Case Common.WorksheetsPrintSection.Share
                templateName = "SharedWorksheet.rtf"
            Case Common.WorksheetsPrintSection.ODD_CP
                templateName = "CP-ODD.rtf"
            Case Common.WorksheetsPrintSection.ODD_NCP
                templateName = "NCP-ODD.rtf"
            Case Common.WorksheetsPrintSection.WorksheetSummary
                templateName = "Worksheets-Summary.rtf"
            Case Common.WorksheetsPrintSection.Custodial_ChildCare
                templateName = "CP-Childcare.rtf"
            Case Common.WorksheetsPrintSection.NonCustodial_ChildCare
                templateName = "NCP-Childcare.rtf"
        End Select
        fileName = fileName + templateName

        Return fileName

    End Function

    ''' <summary>
    ''' Both "WorksheetSummary.Items" and "PartyDetails.Items" come here. The field's name is passed
    ''' on to choose the layout. With no worksheets, the field becomes a single space.
    ''' </summary>
    Private Sub MergeWorksheetSummaryData(ByVal AppFld As TXTextControl.ApplicationField)

        Dim list As BO.WorksheetsList = Manager_.ChildSupportWorksheets.WorksheetsList

        Me.MoveToField(AppFld)
        If (list.Count > 0) Then

            Dim tbl As TXTextControl.Table

            tbl = txTextControl_.Tables.GetItem()
            If tbl Is Nothing Then
                Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
            End If

            Me.FillWorksheetSummary(AppFld.Parameters(0), tbl, list)

        Else
            AppFld.Text = " "
        End If

    End Sub

    ''' <summary>
    ''' Fills one column per worksheet, starting in the column just right of the field. Only the
    ''' first five worksheets are printed, and the rest are skipped. No rows or columns are added,
    ''' so the template must already have them all.
    ''' </summary>
    Private Sub FillWorksheetSummary(ByVal FldName As String, ByVal Table As TXTextControl.Table, ByVal list As BO.WorksheetsList)

        Dim tableColPosn As Integer
        Dim FirstTime As Boolean
        Dim wSht As BO.Worksheet
        Dim maxPrintCnt As Integer = 5
        Dim Cust_CP_PrintCol As Integer
        Dim NonCust_CP_PrintCol As Integer
        Dim RecordCnt As Integer = 1

        tableColPosn = Table.Cells.GetItem.Column + 1
        FirstTime = False
        wSht = Nothing

        For Each wSht In list
            With Table.Cells

                If RecordCnt <= maxPrintCnt Then
                    ' Both layouts move one column per worksheet. The summary writes rows 1 to 5
                    ' of that column, and the party layout maps it to a pair of columns.
                    Select Case FldName
                        Case "WorksheetSummary.Items"
                            'Print the worksheet name.
                            .GetItem(1, tableColPosn).Text = wSht.WorksheetName
                            .GetItem(2, tableColPosn).Text = wSht.CustNonCustGrp.NumOfChildren.GetSaveAmount
                            If wSht.CanUseSharedWorkSheet Then
                                .GetItem(3, tableColPosn).Text = "Yes"
                            Else
                                .GetItem(3, tableColPosn).Text = "No"
                            End If
                            .GetItem(4, tableColPosn).Text = Manager_.PrintBO.GetPrintAmount(wSht.NonCustodial.BasicChildSupportAmount)
                            .GetItem(5, tableColPosn).Text = Manager_.PrintBO.GetPrintAmount(wSht.Custodial.AgeAdjustmentSupportAmount)
                        Case "PartyDetails.Items"
                            ' Each worksheet gets two adjacent columns, custodial first and then
                            ' non-custodial. For example, with the field in column 1, the first
                            ' worksheet has tableColPosn 2 and uses columns 2 and 3, and the
                            ' second worksheet uses columns 4 and 5.
                            Cust_CP_PrintCol = (tableColPosn - 1) * 2
                            NonCust_CP_PrintCol = ((tableColPosn - 1) * 2) + 1
                            .GetItem(2, Cust_CP_PrintCol).Text = Manager_.PrintBO.GetCPNCPStatus(wSht.CaseInfo.CustodialParentIs, Common.CustNonCustType.About)
                            .GetItem(2, NonCust_CP_PrintCol).Text = Manager_.PrintBO.GetCPNCPStatus(wSht.CaseInfo.CustodialParentIs, Common.CustNonCustType.Other)
                            .GetItem(3, Cust_CP_PrintCol).Text = Manager_.PrintBO.GetTaxMethodDesc(wSht.Custodial.TaxMethod)
                            .GetItem(3, NonCust_CP_PrintCol).Text = Manager_.PrintBO.GetTaxMethodDesc(wSht.NonCustodial.TaxMethod)
                            .GetItem(4, Cust_CP_PrintCol).Text = wSht.Custodial.NumOfWitholdingAllowances.GetSaveAmount
                            .GetItem(4, NonCust_CP_PrintCol).Text = wSht.NonCustodial.NumOfWitholdingAllowances.GetSaveAmount
                            .GetItem(5, Cust_CP_PrintCol).Text = Manager_.PrintBO.GetMaritalFilingDesc(wSht.Custodial.MaritalFilingStatus)
                            .GetItem(5, NonCust_CP_PrintCol).Text = Manager_.PrintBO.GetMaritalFilingDesc(wSht.NonCustodial.MaritalFilingStatus)
                            ' The format shows whole dollars with thousands separators. For
                            ' example, 52000 prints as "$52,000" and -1500 as "($-1,500)".
                            .GetItem(6, Cust_CP_PrintCol).Text = Format(wSht.Custodial.TaxableIncome.GrossIncome, "$#,##0;($-#,##0)")
                            .GetItem(6, NonCust_CP_PrintCol).Text = Format(wSht.NonCustodial.TaxableIncome.GrossIncome, "$#,##0;($-#,##0)")
                            .GetItem(7, Cust_CP_PrintCol).Text = Format(wSht.Custodial.NonTaxableIncome.GrossIncome, "$#,##0;($-#,##0)")
                            .GetItem(7, NonCust_CP_PrintCol).Text = Format(wSht.NonCustodial.NonTaxableIncome.GrossIncome, "$#,##0;($-#,##0)")
                            .GetItem(8, Cust_CP_PrintCol).Text = Format(wSht.Custodial.NetIncome, "$#,##0;($-#,##0)")
                            .GetItem(8, NonCust_CP_PrintCol).Text = Format(wSht.NonCustodial.NetIncome, "$#,##0;($-#,##0)")
                            .GetItem(9, Cust_CP_PrintCol).Text = wSht.Custodial.OverNightsPercentage.ToString & " %"
                            .GetItem(9, NonCust_CP_PrintCol).Text = wSht.NonCustodial.OverNightsPercentage.ToString & " %"
                            ' Row 10 has only a non-custodial value, taken from the sole
                            ' worksheet's order. The custodial cell stays as the template left it.
                            .GetItem(10, NonCust_CP_PrintCol).Text = Format(wSht.Sole.ChildSupportOrder, "$#,##0;($-#,##0)")
                            .GetItem(11, Cust_CP_PrintCol).Text = Manager_.PrintBO.GetPrintAmount(wSht.Share.ChildSupportOrderPPR)
                            .GetItem(11, NonCust_CP_PrintCol).Text = Manager_.PrintBO.GetPrintAmount(wSht.Share.ChildSupportOrderPAR)
                    End Select
                    'Move the counters to next positions
                    RecordCnt = RecordCnt + 1
                    tableColPosn = tableColPosn + 1
                End If
            End With

        Next wSht

    End Sub

#End Region

#Region " Background DATA "


    ''' <summary>
    ''' Turns the background section into a file path and appends that file. Failures are rethrown
    ''' unchanged.
    ''' </summary>
    Private Sub LoadBackGroundDataTemplate(ByVal type As Common.BackGroundDataPrintSection)

        Try
            Dim templateName As String = GetBackgroundDataTemplateName(type)
            LoadTemplate(templateName)
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Returns the full path in the Forms folder for the five background sections. A section not
    ''' listed gives only the folder path.
    ''' </summary>
    Private Function GetBackgroundDataTemplateName(ByVal type As Common.BackGroundDataPrintSection)

        Dim fileName As String = ""
        Dim templateName As String = ""

        fileName = Application.StartupPath + "\Forms\"
        Select Case type
            Case Common.BackGroundDataPrintSection.CaseNotes
                templateName = "Internal Case Notes.rtf"
            Case Common.BackGroundDataPrintSection.Income_TaxReport
                templateName = "Income-TaxReport.rtf"
            Case Common.BackGroundDataPrintSection.TimeLog
                templateName = "TimeLog.rtf"
            Case Common.BackGroundDataPrintSection.WSWarnings
                templateName = "WSAlerts.rtf"
            Case Common.BackGroundDataPrintSection.IncomeTaxAllocation
                templateName = "IncomeTaxAllocation.rtf"
        End Select
        fileName = fileName + templateName

        Return fileName

    End Function

#Region " INTERNAL CASE NOTES "


    ''' <summary>
    ''' Joins the notes labels of a fixed list of sections into one block of text, in the order
    ''' listed. Sections with a blank label add nothing. The block replaces the field's text after
    ''' MoveToField.
    ''' </summary>
    Private Sub MergeCaseNotes(ByVal AppFld As TXTextControl.ApplicationField)

        Dim NotesText As String = ""
        With Manager_
            NotesText &= GetNotesData("PartA")
            NotesText &= GetNotesData("PartB")
            NotesText &= GetNotesData("PartC")
            NotesText &= GetNotesData("PartC5")
            NotesText &= GetNotesData("PartD")
            NotesText &= GetNotesData("PartDC")
            NotesText &= GetNotesData("PartE.Assets")
            NotesText &= GetNotesData("PartE.Liabilities")
            NotesText &= GetNotesData("PartG")
            NotesText &= GetNotesData("LitigantProfile")
            NotesText &= GetNotesData("AdditionalInfo")
            NotesText &= GetNotesData("ConfidentialLitigantSheet")
            NotesText &= GetNotesData("InsCoverage")
            NotesText &= GetNotesData("PriorActions")
            NotesText &= GetNotesData("CorpBenefits")
            NotesText &= GetNotesData("CommissionBonuses")

            NotesText &= GetNotesData("wso.CaseInfoNotes")
            NotesText &= GetNotesData("wso.so.Notes_Label")
            NotesText &= GetNotesData("wso.sh.Notes_Label")
            NotesText &= GetNotesData("wso.IncomeNotes")
            NotesText &= GetNotesData("wso.ODD_CPNotes")
            NotesText &= GetNotesData("wso.ODD_NCPNotes")
        End With
        Me.MoveToField(AppFld)
        AppFld.Text = NotesText

    End Sub

    ''' <summary>
    ''' Adds ".Notes_Label" to the part name and reads that field from PrintBO. For example, "PartA"
    ''' reads "PartA.Notes_Label". A non-blank result is followed by two line breaks so sections are
    ''' separated, and a blank result returns as is.
    ''' </summary>
    Private Function GetNotesData(ByVal MainPart As String)
        Dim NotesLabel As String
        Dim NoteText As String
        Dim desc As String

        NotesLabel = MainPart & ".Notes_Label"
        NoteText = MainPart & ".Notes"
        desc = ""

        desc = Manager_.PrintBO.GetFieldData(NotesLabel)
        If desc.Trim.Length > 0 Then
            desc &= vbCrLf & vbCrLf
        End If

        Return desc

    End Function

#End Region


#Region " INCOME TABLE "

    ''' <summary>
    ''' The income rows are built in memory first, because AddDataRow drops lines with no amounts.
    ''' If every line is dropped, the field becomes a single space and the table is left alone. This
    ''' one lists the FICA income categories.
    ''' </summary>
    Private Sub MergeFedFicaNJTable(ByVal AppFld As TXTextControl.ApplicationField)
        Dim dt As DataTable

        dt = Me.InitIncomeTable()
        Me.FillFicaIncome(dt)
        Me.MoveToField(AppFld)
        If (dt.Rows.Count > 0) Then
            Dim SelectedTable As TXTextControl.Table
            SelectedTable = txTextControl_.Tables.GetItem()
            If (SelectedTable Is Nothing) Then
                Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
            End If

            Me.FillIncome(SelectedTable, dt)
        Else
            AppFld.Text = " "
        End If

    End Sub

    ''' <summary>
    ''' Same flow as MergeFedFicaNJTable, using the state income categories from FillNJIncome.
    ''' </summary>
    Private Sub MergeFedNJTable(ByVal AppFld As TXTextControl.ApplicationField)
        Dim dt As DataTable

        dt = Me.InitIncomeTable()
        Me.FillNJIncome(dt)
        Me.MoveToField(AppFld)
        If (dt.Rows.Count > 0) Then
            Dim SelectedTable As TXTextControl.Table
            SelectedTable = txTextControl_.Tables.GetItem()
            If (SelectedTable Is Nothing) Then
                Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
            End If

            Me.FillIncome(SelectedTable, dt)
        Else
            AppFld.Text = " "
        End If

    End Sub

    ''' <summary>
    ''' Same flow as MergeFedFicaNJTable, using the federal income categories from FillFedIncome.
    ''' </summary>
    Private Sub MergeFedTable(ByVal AppFld As TXTextControl.ApplicationField)
        Dim dt As DataTable

        dt = Me.InitIncomeTable()
        Me.FillFedIncome(dt)
        Me.MoveToField(AppFld)
        If (dt.Rows.Count > 0) Then
            Dim SelectedTable As TXTextControl.Table
            SelectedTable = txTextControl_.Tables.GetItem()
            If (SelectedTable Is Nothing) Then
                Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
            End If

            Me.FillIncome(SelectedTable, dt)
        Else
            AppFld.Text = " "
        End If

    End Sub

    ''' <summary>
    ''' Same flow as MergeFedFicaNJTable, using the non-taxable income categories.
    ''' </summary>
    Private Sub MergeNonTaxableTable(ByVal AppFld As TXTextControl.ApplicationField)
        Dim dt As DataTable

        dt = Me.InitIncomeTable()
        Me.FillNonTaxableIncome(dt)
        Me.MoveToField(AppFld)
        If (dt.Rows.Count > 0) Then
            Dim SelectedTable As TXTextControl.Table
            SelectedTable = txTextControl_.Tables.GetItem()
            If (SelectedTable Is Nothing) Then
                Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
            End If

            Me.FillIncome(SelectedTable, dt)
        Else
            AppFld.Text = " "
        End If

    End Sub

    ''' <summary>
    ''' Writes from the field's own row down, with no ClearTable call, and adds a row before every
    ''' record after the first. For example, with three records and the field in row 2, they go to
    ''' rows 2, 3 and 4.
    ''' </summary>
    Private Sub FillIncome(ByVal IncomeTable As TXTextControl.Table, ByVal dt As DataTable)

        Dim FirstTime As Boolean
        Dim lastRecordRowNum As Integer
        Dim dr As DataRow
        'Get the Base Row of the Table
        lastRecordRowNum = IncomeTable.Cells.GetItem.Row
        FirstTime = False

        For I As Integer = 0 To dt.Rows.Count - 1
            dr = dt.Rows(I)
            With IncomeTable.Cells
                If (FirstTime) Then
                    IncomeTable.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                End If
                .GetItem(lastRecordRowNum, 1).Text = dr("description")
                .GetItem(lastRecordRowNum, 2).Text = dr("custodial")
                .GetItem(lastRecordRowNum, 3).Text = dr("non_custodial")
                FirstTime = True
                lastRecordRowNum = lastRecordRowNum + 1
            End With

        Next

    End Sub

    ''' <summary>
    ''' The three string column names must match what AddDataRow writes and FillIncome reads.
    ''' </summary>
    Private Function InitIncomeTable() As DataTable

        Dim dtAllIncome As DataTable
        dtAllIncome = New DataTable

        With dtAllIncome
            .Columns.Add("description", Type.GetType("System.String"))
            .Columns.Add("custodial", Type.GetType("System.String"))
            .Columns.Add("non_custodial", Type.GetType("System.String"))
        End With

        Return dtAllIncome

    End Function

    ''' <summary>
    ''' Each line pairs the custodial and non-custodial amounts of one federal category from the
    ''' default worksheet. The order of the calls is the printed order.
    ''' </summary>
    Private Sub FillFedIncome(ByVal dt As DataTable)
        Dim wst As Worksheet

        wst = Manager_.DefaultWorkSheet
        Me.AddDataRow(dt, "Social Security Retirement", wst.Custodial.TaxableIncome.FedIncome.SocialSecRetirement.Amount, wst.NonCustodial.TaxableIncome.FedIncome.SocialSecRetirement.Amount)
        Me.AddDataRow(dt, "Social Security Disability", wst.Custodial.TaxableIncome.FedIncome.SocialSecDisability.Amount, wst.NonCustodial.TaxableIncome.FedIncome.SocialSecDisability.Amount)
        Me.AddDataRow(dt, "Railroad Retirement Benefits", wst.Custodial.TaxableIncome.FedIncome.RailroadBenefits.Amount, wst.NonCustodial.TaxableIncome.FedIncome.RailroadBenefits.Amount)
        Me.AddDataRow(dt, "Unemployment Compensation", wst.Custodial.TaxableIncome.FedIncome.UnEmploymentComp.Amount, wst.NonCustodial.TaxableIncome.FedIncome.UnEmploymentComp.Amount)
        Me.AddDataRow(dt, "Taxable Worker's Compensation", wst.Custodial.TaxableIncome.FedIncome.WorkersComp.Amount, wst.NonCustodial.TaxableIncome.FedIncome.WorkersComp.Amount)
        Me.AddDataRow(dt, "All Other Income not Taxable in NJ", wst.Custodial.TaxableIncome.FedIncome.AllOtherNonTaxableIncome.Amount, wst.NonCustodial.TaxableIncome.FedIncome.AllOtherNonTaxableIncome.Amount)

    End Sub

    ''' <summary>
    ''' State taxable income categories from the default worksheet, custodial and non-custodial,
    ''' printed in the order of the calls.
    ''' </summary>
    Private Sub FillNJIncome(ByVal dt As DataTable)
        Dim wst As Worksheet

        wst = Manager_.DefaultWorkSheet
        Me.AddDataRow(dt, "Gains from Property", wst.Custodial.TaxableIncome.StateIncome.GainsFromProperty.Amount, wst.NonCustodial.TaxableIncome.StateIncome.GainsFromProperty.Amount)
        Me.AddDataRow(dt, "Interest and Dividends", wst.Custodial.TaxableIncome.StateIncome.Interests.Amount, wst.NonCustodial.TaxableIncome.StateIncome.Interests.Amount)
        Me.AddDataRow(dt, "Rents", wst.Custodial.TaxableIncome.StateIncome.Rents.Amount, wst.NonCustodial.TaxableIncome.StateIncome.Rents.Amount)
        Me.AddDataRow(dt, "Annuities/Income in trusts", wst.Custodial.TaxableIncome.StateIncome.Annuities.Amount, wst.NonCustodial.TaxableIncome.StateIncome.Annuities.Amount)
        Me.AddDataRow(dt, "Life Insurance/Endowment Contracts", wst.Custodial.TaxableIncome.StateIncome.LifeInsurance.Amount, wst.NonCustodial.TaxableIncome.StateIncome.LifeInsurance.Amount)
        Me.AddDataRow(dt, "Taxable Retirement Plan Distribution", wst.Custodial.TaxableIncome.StateIncome.RetirementPlan.Amount, wst.NonCustodial.TaxableIncome.StateIncome.RetirementPlan.Amount)
        Me.AddDataRow(dt, "Taxable Personal Injury/Civil Lawsuit", wst.Custodial.TaxableIncome.StateIncome.PersonalInjury.Amount, wst.NonCustodial.TaxableIncome.StateIncome.PersonalInjury.Amount)
        Me.AddDataRow(dt, "Interest in Decedents Estate/Trust", wst.Custodial.TaxableIncome.StateIncome.InterestInDecedentsTrust.Amount, wst.NonCustodial.TaxableIncome.StateIncome.InterestInDecedentsTrust.Amount)
        Me.AddDataRow(dt, "Taxable Disability Grants/Payments", wst.Custodial.TaxableIncome.StateIncome.DisabilityGrants.Amount, wst.NonCustodial.TaxableIncome.StateIncome.DisabilityGrants.Amount)
        Me.AddDataRow(dt, "Profit Sharing Plans", wst.Custodial.TaxableIncome.StateIncome.ProfitSharingPlans.Amount, wst.NonCustodial.TaxableIncome.StateIncome.ProfitSharingPlans.Amount)
        Me.AddDataRow(dt, "Net Gambling Winnings", wst.Custodial.TaxableIncome.StateIncome.GamblingWinnings.Amount, wst.NonCustodial.TaxableIncome.StateIncome.GamblingWinnings.Amount)
        Me.AddDataRow(dt, "Sale/trade/conv.of capital assets", wst.Custodial.TaxableIncome.StateIncome.TradeCapitalAssets.Amount, wst.NonCustodial.TaxableIncome.StateIncome.TradeCapitalAssets.Amount)
        Me.AddDataRow(dt, "Taxable Income Tax Credits/Rebates", wst.Custodial.TaxableIncome.StateIncome.TaxCredits.Amount, wst.NonCustodial.TaxableIncome.StateIncome.TaxCredits.Amount)
        Me.AddDataRow(dt, "Unreported Cash Payments", wst.Custodial.TaxableIncome.StateIncome.UnreportedCashPayments.Amount, wst.NonCustodial.TaxableIncome.StateIncome.UnreportedCashPayments.Amount)
        Me.AddDataRow(dt, "Value of In-kind Benefits", wst.Custodial.TaxableIncome.StateIncome.InKindBenefits.Amount, wst.NonCustodial.TaxableIncome.StateIncome.InKindBenefits.Amount)
        Me.AddDataRow(dt, "All Other Taxable Income", wst.Custodial.TaxableIncome.StateIncome.AllOtherTaxableIncome.Amount, wst.NonCustodial.TaxableIncome.StateIncome.AllOtherTaxableIncome.Amount)

    End Sub

    ''' <summary>
    ''' FICA income categories, one line per call, in printed order.
    ''' </summary>
    Private Sub FillFicaIncome(ByVal dt As DataTable)

        Dim wst As Worksheet

        wst = Manager_.DefaultWorkSheet
        Me.AddDataRow(dt, "Salaries/Wages/Commissions", wst.Custodial.TaxableIncome.FicaIncome.Salaries.Amount, wst.NonCustodial.TaxableIncome.FicaIncome.Salaries.Amount)
        Me.AddDataRow(dt, "Business/Self-employment (Double FICA Applied)", wst.Custodial.TaxableIncome.FicaIncome.Business.Amount, wst.NonCustodial.TaxableIncome.FicaIncome.Business.Amount)
        Me.AddDataRow(dt, "Bonuses and Royalties", wst.Custodial.TaxableIncome.FicaIncome.Bonuses.Amount, wst.NonCustodial.TaxableIncome.FicaIncome.Bonuses.Amount)
        Me.AddDataRow(dt, "Overtime/Part-time/Severance Pay", wst.Custodial.TaxableIncome.FicaIncome.Overtime.Amount, wst.NonCustodial.TaxableIncome.FicaIncome.Overtime.Amount)
        Me.AddDataRow(dt, "Imputed Income", wst.Custodial.TaxableIncome.FicaIncome.ImputedIncome.Amount, wst.NonCustodial.TaxableIncome.FicaIncome.ImputedIncome.Amount)

    End Sub

    ''' <summary>
    ''' Non-taxable income categories from the default worksheet, one line per call, in printed
    ''' order.
    ''' </summary>
    Private Sub FillNonTaxableIncome(ByVal dt As DataTable)
        Dim wst As Worksheet

        wst = Manager_.DefaultWorkSheet
        Me.AddDataRow(dt, "Accident and Health Insurance Proceeds", wst.Custodial.NonTaxableIncome.Accident_HealthInsProceeds.Amount, wst.NonCustodial.NonTaxableIncome.Accident_HealthInsProceeds.Amount)
        Me.AddDataRow(dt, "Black-lung Benefits", wst.Custodial.NonTaxableIncome.BlackLungBenefits.Amount, wst.NonCustodial.NonTaxableIncome.BlackLungBenefits.Amount)
        Me.AddDataRow(dt, "Child Support Payments", wst.Custodial.NonTaxableIncome.ChildSupPayments.Amount, wst.NonCustodial.NonTaxableIncome.ChildSupPayments.Amount)
        Me.AddDataRow(dt, "Federal Employees Compensation Act Payments", wst.Custodial.NonTaxableIncome.FedEmpComp.Amount, wst.NonCustodial.NonTaxableIncome.FedEmpComp.Amount)
        Me.AddDataRow(dt, "Interest on State or Local Obligation", wst.Custodial.NonTaxableIncome.InterestOnObligation.Amount, wst.NonCustodial.NonTaxableIncome.InterestOnObligation.Amount)
        Me.AddDataRow(dt, "Scholarships and Fellowship Grants", wst.Custodial.NonTaxableIncome.ScholarshipGrants.Amount, wst.NonCustodial.NonTaxableIncome.ScholarshipGrants.Amount)
        Me.AddDataRow(dt, "Veteran's Benefits", wst.Custodial.NonTaxableIncome.VeteransBenefits.Amount, wst.NonCustodial.NonTaxableIncome.VeteransBenefits.Amount)
        Me.AddDataRow(dt, "Non-Taxable Worker’s Compensation", wst.Custodial.NonTaxableIncome.WorkersBenefits.Amount, wst.NonCustodial.NonTaxableIncome.WorkersBenefits.Amount)
        Me.AddDataRow(dt, "Life Insurance Proceeds", wst.Custodial.NonTaxableIncome.LifeInsProceeds.Amount, wst.NonCustodial.NonTaxableIncome.LifeInsProceeds.Amount)
        Me.AddDataRow(dt, "Non-Taxable Retirement Plan Distributions", wst.Custodial.NonTaxableIncome.RetirementPlan.Amount, wst.NonCustodial.NonTaxableIncome.RetirementPlan.Amount)
        Me.AddDataRow(dt, "Non-Taxable Personal Injury/Civil Lawsuits", wst.Custodial.NonTaxableIncome.PersonalInjury.Amount, wst.NonCustodial.NonTaxableIncome.PersonalInjury.Amount)
        Me.AddDataRow(dt, "Non-Taxable Disability Grants/Payments", wst.Custodial.NonTaxableIncome.DisabilityGrants.Amount, wst.NonCustodial.NonTaxableIncome.DisabilityGrants.Amount)
        Me.AddDataRow(dt, "Non-Taxable Income Tax Credits or Rebates", wst.Custodial.NonTaxableIncome.IncomeTaxCredits.Amount, wst.NonCustodial.NonTaxableIncome.IncomeTaxCredits.Amount)
        Me.AddDataRow(dt, "Casualty Insurance and Other Reimbursements", wst.Custodial.NonTaxableIncome.CasualtyInsurance.Amount, wst.NonCustodial.NonTaxableIncome.CasualtyInsurance.Amount)
        Me.AddDataRow(dt, "Earnings from Tax-free Bonds/Securities", wst.Custodial.NonTaxableIncome.TaxfreeBondsEarnings.Amount, wst.NonCustodial.NonTaxableIncome.TaxfreeBondsEarnings.Amount)
        Me.AddDataRow(dt, "All Other Non-Taxable Income", wst.Custodial.NonTaxableIncome.AllOtherNonTaxableIncome.Amount, wst.NonCustodial.NonTaxableIncome.AllOtherNonTaxableIncome.Amount)

    End Sub

    ''' <summary>
    ''' Formats both amounts through PrintBO and adds the row only when at least one is non-blank
    ''' after trimming. For example, with a blank custodial amount and "$500" non-custodial, the row
    ''' is kept with an empty custodial cell. When both are blank, no row is added.
    ''' </summary>
    Private Sub AddDataRow(ByRef DT As DataTable, ByVal Desc As String, ByVal CustAmount As Object, ByVal NonCustAmount As Object)

        Dim drow As DataRow
        Dim custAmt As String
        Dim nonCustAmt As String

        drow = DT.NewRow()

        custAmt = Manager_.PrintBO.GetPrintAmount(CustAmount)
        nonCustAmt = Manager_.PrintBO.GetPrintAmount(NonCustAmount)

        If custAmt.Trim.Length > 0 Or nonCustAmt.Trim.Length > 0 Then
            drow("description") = Desc
            drow("custodial") = custAmt
            drow("non_custodial") = nonCustAmt
            DT.Rows.Add(drow)
        End If

    End Sub

#End Region

#Region " TIME LOG "

    ''' <summary>
    ''' Same table pattern, using the time log rows from the timer business object.
    ''' </summary>
    Private Sub MergeTimeLog(ByVal AppFld As TXTextControl.ApplicationField)

        Dim dv As DataView = Manager_.TimerBO.GetDataView()
        Me.MoveToField(AppFld)

        Dim tbl As TXTextControl.Table, StartRowNum As Integer
        tbl = txTextControl_.Tables.GetItem()

        If (tbl Is Nothing) Then
            Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
        End If
        'Initialize Start position for from Headings Rows
        StartRowNum = tbl.Cells.GetItem.Row + 1
        FillTimerData(tbl, StartRowNum, dv)

    End Sub

    ''' <summary>
    ''' One row per non-blank time entry: date, time spent, user name and description. It uses the
    ''' same add-after-first rule as FillChildrenData.
    ''' </summary>
    Private Sub FillTimerData(ByVal TimerTable As TXTextControl.Table, ByVal StartRowNum As Integer, ByVal dv As DataView)

        Dim rowAdded As Boolean

        rowAdded = False
        ClearTable(TimerTable, StartRowNum)

        For I As Integer = 0 To dv.Count - 1

            With TimerTable.Cells

                If (Manager_.TimerBO.IsBlankRow(dv(I).Row) = False) Then

                    If rowAdded = True Then
                        TimerTable.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                        StartRowNum = StartRowNum + 1
                    End If


                    .GetItem(StartRowNum, 1).Text = Manager_.TimerBO.GetFieldData(dv(I), "Date")
                    .GetItem(StartRowNum, 2).Text = Manager_.TimerBO.GetFieldData(dv(I), "TimeSpent")
                    .GetItem(StartRowNum, 3).Text = Manager_.TimerBO.GetFieldData(dv(I), "UserName")
                    .GetItem(StartRowNum, 4).Text = Manager_.TimerBO.GetFieldData(dv(I), "Description")

                    rowAdded = True

                End If

            End With

        Next

    End Sub

#End Region

#Region " WARNING DATA "

    ''' <summary>
    ''' Same table pattern, but the rows come straight from the default worksheet's warning table,
    ''' not from a data view.
    ''' </summary>
    Private Sub MergeWarningData(ByVal AppFld As TXTextControl.ApplicationField)
        Dim dt As DataTable

        dt = Manager_.DefaultWorkSheet.WarningBO.WarningDT
        Me.MoveToField(AppFld)

        Dim tbl As TXTextControl.Table, StartRowNum As Integer
        tbl = txTextControl_.Tables.GetItem()

        If (tbl Is Nothing) Then
            Throw New Exception(AppFld.Parameters(0) & " field is not in table.")
        End If
        StartRowNum = tbl.Cells.GetItem.Row + 1
        FillWarningData(tbl, StartRowNum, dt)

    End Sub

    ''' <summary>
    ''' Every warning row is printed. There is no blank-row filter. Column 1 gets a running number
    ''' with a period, counting every row, so three warnings show "1.", "2." and "3.". Column 2 gets
    ''' the description.
    ''' </summary>
    Private Sub FillWarningData(ByVal AlertTable As TXTextControl.Table, ByVal StartRowNum As Integer, ByVal DT As DataTable)

        Dim RowAdded As Boolean
        Dim RowNum As Integer

        RowAdded = False
        RowNum = 0

        ClearTable(AlertTable, StartRowNum)
        'This Will Be Fill From WorksheetModule
        For Each dr As DataRow In DT.Rows

            With AlertTable.Cells
                RowNum = RowNum + 1
                If (RowAdded = True) Then
                    Dim flag As Boolean = AlertTable.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                    StartRowNum = StartRowNum + 1
                End If
                .GetItem(StartRowNum, 1).Text = CStr(RowNum) + "."
                .GetItem(StartRowNum, 2).Text = dr("Description").ToString
                RowAdded = True
            End With
        Next

    End Sub

#End Region

#End Region

#End Region

#Region " Print Methods "

    ''' <summary>
    ''' Creates a new PrintDocument for each print so PrintPage attaches to the current one. The
    ''' dialog starts with a page range from 1 to the current page count, and the user may pick
    ''' pages. Printing happens only when the dialog returns OK.
    ''' </summary>
    Public Sub Print()

        Dim dlPrint As New PrintDialog

        PrintDoc_ = New Drawing.Printing.PrintDocument
        With dlPrint
            .Document = PrintDoc_
            .AllowSomePages = True
            .PrinterSettings.FromPage = 1
            .PrinterSettings.ToPage = txTextControl_.Pages

        End With

        If dlPrint.ShowDialog = DialogResult.OK Then
            Call txTextControl_.Print(PrintDoc_)
        End If

    End Sub

    ''' <summary>
    ''' Runs for every printed page. When the practice check fails, "DEMO" is drawn in large bold
    ''' letters, rotated across the page. The angle depends on the page orientation: 290 degrees for
    ''' landscape and 320 for portrait.
    ''' </summary>
    Private Sub PrintDoc__PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDoc_.PrintPage
        Dim angle As Single
        Dim gfx As Graphics
        Dim checkPractRetValue As Boolean
        Dim practName As String = ""
        Dim extPractName As String = ""
        Dim practNameFound As Boolean = False

        gfx = e.Graphics

        ' The check runs again on every page, using the shared key object.
        checkPractRetValue = easyCISKey_.IsPracticeValid(CISKey.clsMain.CISModules.CaseManager, practName, extPractName, practNameFound)
        If (checkPractRetValue = False) Then 'If trial version add clearly demo watermark
            'set (0,0) to (75,675)
            gfx.TranslateTransform(75, 675)
            ' Orientation is read from each page's own settings, so in a mixed document each
            ' page's watermark follows its orientation.
            If (e.PageSettings.Landscape) Then
                angle = 290
            Else
                angle = 320
            End If
            gfx.RotateTransform(angle)
            ' The Using block disposes the large font after each page.
            Using DemoFont As New Font("Arial", 175, FontStyle.Bold)
                gfx.DrawString("DEMO", DemoFont, Brushes.Black, 0, 0)
            End Using
        End If

    End Sub

#End Region

#Region " Public Methods to access txTextControl_ "

    ''' <summary>
    ''' Saves the document as PDF with a fixed page size of 800 by 1100. Unlike SaveAsRTF, it does
    ''' not use the editor's own page size. The wait cursor is restored in Finally whether or not
    ''' the save fails.
    ''' </summary>
    Public Sub SaveAsPDF(ByVal FileName As String)

        Dim saveSettings As TXTextControl.SaveSettings
        Dim pageSize As Size

        saveSettings = New TXTextControl.SaveSettings()
        pageSize = New System.Drawing.Size(800, 1100)
        Try
            saveSettings.PageSize = pageSize
            Me.Cursor = Cursors.WaitCursor
            txTextControl_.Save(FileName, TXTextControl.StreamType.AdobePDF, saveSettings)
        Catch ex As Exception
            Throw
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Copies the document into a hidden second editor so its merge fields can be removed without
    ''' touching the visible one. The document is saved to an RTF string, loaded into the scratch
    ''' editor with the same field settings, stripped of its fields, and saved to FileName. If the
    ''' saved text is blank, no file is written.
    ''' </summary>
    Friend Sub SaveAsRTF(ByVal FileName As String)

        Dim sContent As String
        Dim loadSettings As TXTextControl.LoadSettings
        Dim saveSettings As TXTextControl.SaveSettings
        Dim oAppFlds As Array
        Dim oAppFld As TXTextControl.ApplicationField

        Try
            ' A scratch editor left from an earlier call is taken out first, so only one is ever
            ' in Controls.
            If Me.Controls.Contains(txTextRTFControl_) Then
                Me.Controls.Remove(txTextRTFControl_)
            End If

            txTextRTFControl_ = New TXTextControl.TextControl
            With txTextRTFControl_
                .Name = "txTextRTFControl_"
                .ViewMode = TXTextControl.ViewMode.Normal
                ' Sent to the back so the scratch editor stays behind the visible one while it is
                ' briefly in Controls.
                .SendToBack()
            End With
            Me.Controls.Add(txTextRTFControl_)
            sContent = ""
            txTextControl_.Save(sContent, TXTextControl.StringStreamType.RichTextFormat)
            If (sContent.Trim.Length > 0) Then
                loadSettings = New TXTextControl.LoadSettings()
                loadSettings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord
                loadSettings.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE"}

                txTextRTFControl_.Load(sContent, TXTextControl.StringStreamType.RichTextFormat, loadSettings)

                ' remove all application fields
                oAppFlds = Array.CreateInstance(GetType(Object), txTextRTFControl_.ApplicationFields.Count)
                txTextRTFControl_.ApplicationFields.CopyTo(oAppFlds, 0)
                For Each oAppFld In oAppFlds
                    txTextRTFControl_.ApplicationFields.Remove(oAppFld, True)
                Next
                saveSettings = New TXTextControl.SaveSettings()
                ' The page size is copied from the visible editor so the RTF keeps the same page
                ' layout.
                saveSettings.PageSize = txTextControl_.PageSize
                txTextRTFControl_.Save(FileName, TXTextControl.StreamType.RichTextFormat, saveSettings)
            End If

        Catch ex As Exception
            Throw
        Finally
            ' Runs whether or not the save succeeded, so the scratch editor never stays on the
            ' control.
            If Me.Controls.Contains(txTextRTFControl_) Then
                Me.Controls.Remove(txTextRTFControl_)
                txTextRTFControl_.Dispose()
            End If


        End Try

    End Sub

#End Region

#Region " Back Up & Restore "
    ''' <summary>
    ''' Saves the current editor content as RTF in the cache under c_CISForm, then rebuilds
    ''' everything. On the CIS pages path the rebuild loads the cached form, fills its fields again
    ''' and clears DataChanged.
    ''' </summary>
    Friend Sub SaveTemplateData()
        Dim dataValue As String

        dataValue = ""
        txTextControl_.Save(dataValue, TXTextControl.StringStreamType.RichTextFormat)
        Manager_.OtherTemplates.SaveTemplateDataToCache(c_CISForm, dataValue)
        Me.LoadData()
    End Sub

    ''' <summary>
    ''' Clears the cached form and rebuilds, so the CIS pages path goes back to the CIS.rtf template
    ''' and the optional end notes page.
    ''' </summary>
    Friend Sub DeleteTemplateData()
        Manager_.OtherTemplates.DeleteTemplateData(c_CISForm)
        Me.LoadData()
    End Sub

    ''' <summary>
    ''' Sets only the raw flag. Whether it counts is decided by the DataChanged getter through
    ''' SaveRestoreEnable.
    ''' </summary>
    Private Sub txTextControl__Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        DataChanged = True
    End Sub

    ''' <summary>
    ''' Changes inside text fields also count as edits.
    ''' </summary>
    Private Sub txTextControl__TextFieldChanged(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs)

        DataChanged = True

    End Sub


#End Region

#Region " END NOTES "

    ''' <summary>
    ''' Appends the end notes page, which starts on a new page like every template.
    ''' </summary>
    Private Sub LoadEndNotesTemplate()
        Dim templateName As String = ""

        templateName = Application.StartupPath + "\Forms\EndNotes.rtf"
        LoadTemplate(templateName)

    End Sub

    ''' <summary>
    ''' The table is filled only when end notes are enabled and at least one end note is queued for
    ''' printing. Otherwise the field becomes a single space and the table is left alone.
    ''' </summary>
    Private Sub MergeEndNotes(ByVal AppFld As TXTextControl.ApplicationField)

        Dim rowCount As Integer = Manager_.EndNotes.PrintDataTable.Rows.Count

        Me.MoveToField(AppFld)

        If (rowCount > 0 And (Manager_.EndNotes.PrintEndNotes = True)) Then
            Dim SelectedTable As TXTextControl.Table
            SelectedTable = txTextControl_.Tables.GetItem()
            If SelectedTable Is Nothing Then
                Throw New Exception(AppFld.Parameters(0) + " field is not in table.")
            End If
            Me.FillEndNotes(SelectedTable)
        Else
            AppFld.Text = " "
        End If

    End Sub

    ''' <summary>
    ''' Starts at the field's own row and calls ClearTable with that same row, so rows below are
    ''' removed and the row itself is blanked before writing. Each queued note then fills one row
    ''' with its index and text, and a row is added before every note after the first. For example,
    ''' with two notes and the field in row 2, they go to rows 2 and 3.
    ''' </summary>
    Private Sub FillEndNotes(ByVal EndNotesTable As TXTextControl.Table)
        Dim FirstTime As Boolean
        Dim lastRecordRowNum As Integer
        Dim dr As DataRow

        'Get the Base Row of the Table
        lastRecordRowNum = EndNotesTable.Cells.GetItem.Row
        FirstTime = False

        Me.ClearTable(EndNotesTable, lastRecordRowNum)


        For I As Integer = 0 To Manager_.EndNotes.PrintDataTable.Rows.Count - 1
            dr = Manager_.EndNotes.PrintDataTable.Rows(I)

            With EndNotesTable.Cells

                If (FirstTime) Then
                    EndNotesTable.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                End If

                .GetItem(lastRecordRowNum, 1).Text = dr("Index").ToString
                .GetItem(lastRecordRowNum, 2).Text = dr("Note")
                FirstTime = True
                lastRecordRowNum = lastRecordRowNum + 1
            End With

        Next
    End Sub

#End Region
End Class
