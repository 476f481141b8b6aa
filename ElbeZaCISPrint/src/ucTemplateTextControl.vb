' Hosts a TX Text Control editor that shows one template for the case. LoadData rebuilds the
' editor and loads stored RTF from the case manager's template store, or else a default template
' file. It then swaps Word form check boxes and drop-downs for interactive field objects, merges
' case data into "es_" fields, tables and header/footer fields, and raises OnTemplateLod. The
' field lists filled during loading are what SaveTemplateData later uses to turn the interactive
' fields back into Word form fields. Print and the PDF export drop field shading for the output,
' and the RTF export also strips all fields. DataChanged tracks edits and is reset after every
' load.
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Common

Imports System
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports TXTextControl
Imports Keyoti.RapidSpell

Public Class ucTemplateTextControl 

    ''' <summary>
    ''' Raised once at the end of every LoadData; the argument is True only when non-blank stored
    ''' template data was loaded, and False when the default template was used.
    ''' </summary>
    Public Event OnTemplateLod(ByVal LoadedFromFile As Boolean)

#Region "Form Members"

    ''' <summary>
    ''' Source of the stored templates, the merge values and the child tables; it is set once in the
    ''' constructor and used by every load, merge and save.
    ''' </summary>
    Dim Manager_ As CaseManager
    ''' <summary>
    ''' A new print document is created on each Print call.
    ''' </summary>
    Private WithEvents PrintDoc_ As Printing.PrintDocument
    Private WithEvents txTextControl_ As TXTextControl.TextControl
    Private WithEvents txTextRTFControl_ As TXTextControl.TextControl
    ''' <summary>
    ''' Holds only the most recently created check box replacement; each instance's DataChanged is
    ''' wired up in AddCheckBoxes, so this field is not the way to reach earlier ones.
    ''' </summary>
    Private WithEvents ChkBox_ As ElbeZa.TxTextField.TxCheckboxField
    Private WithEvents ComboBox_ As ElbeZa.TxTextField.TxDropDownField
    ''' <summary>
    ''' Original FORMCHECKBOX fields captured during loading, in document order, each carrying its
    ''' assigned ID; PutApplicationChkBoxBack uses them to recreate the Word fields on save.
    ''' ComboToBeRemovedflds_ does the same for FORMDROPDOWN fields.
    ''' </summary>
    Dim ChkToBeRemovedflds_ As List(Of TXTextControl.ApplicationField)
    Dim ComboToBeRemovedflds_ As List(Of TXTextControl.ApplicationField)
    Dim TemplateID_ As OtherTemplateID

    ''' <summary>
    ''' Set by any editor or field change and cleared at the end of LoadData.
    ''' </summary>
    Private mbDataChanged_ As Boolean = False

#End Region

#Region "Form Constructors"

    ''' <summary>
    ''' Loading is deferred to the Load event, so the template ID and manager must be usable by
    ''' then.
    ''' </summary>
    Public Sub New(ByVal TemplateID As OtherTemplateID, ByVal Manager As CaseManager)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Manager_ = Manager
        TemplateID_ = TemplateID

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    Private Sub ucTemplateTextControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Friend Property DataChanged() As Boolean
        Get
            Return Me.mbDataChanged_
        End Get
        Set(ByVal value As Boolean)
            Me.mbDataChanged_ = value
        End Set
    End Property

    ''' <summary>
    ''' Call order matters: the editor is rebuilt and the lists reset before the template is loaded,
    ''' and form check boxes and drop-downs are replaced before merging, so MergeFields only sees
    ''' the fields left as application fields.
    ''' </summary>
    Public Sub LoadData()
        ' Passed by reference to LoadTemplate, which sets it to True only when non-blank stored
        ' data was loaded.
        Dim LoadedFromFile As Boolean = False

        InitControl()
        ' Fresh lists on each load, so a later save only converts fields of the current document.
        ChkToBeRemovedflds_ = New System.Collections.Generic.List(Of TXTextControl.ApplicationField)
        ComboToBeRemovedflds_ = New System.Collections.Generic.List(Of TXTextControl.ApplicationField)

        LoadTemplate(LoadedFromFile)
        ShowCheckBoxAndCombo()
        MergeFields(LoadedFromFile)

        MergeHeaderFooterFields()
        ' Merging moves the selection around; the caret is put back at the start of the document.
        txTextControl_.Selection.Start = 0
        txTextControl_.Selection.Length = 0

        RaiseEvent OnTemplateLod(LoadedFromFile)

        ' Cleared last so the edits made by loading and merging are not counted as user changes.
        Me.DataChanged = False
    End Sub

#Region "Form Methods"

    ''' <summary>
    ''' Test to see if this is called before the data is merged.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitControl()
        Dim ex As System.Exception

        ' The editor is replaced by a new instance on every load. The control is hidden and layout
        ' suspended meanwhile; the Finally block shows it and resumes layout even when creation
        ' fails.
        Try
            Me.SuspendLayout()
            Me.Visible = False

            ' The old instance is taken out of Controls and its handlers are detached before it is
            ' disposed, so it can no longer set DataChanged.
            If Me.Controls.Contains(txTextControl_) Then Me.Controls.Remove(txTextControl_)
            If txTextControl_ IsNot Nothing Then
                RemoveHandler txTextControl_.Changed, AddressOf txTextControl__Changed
                RemoveHandler txTextControl_.TextFieldChanged, AddressOf txTextControl__TextFieldChanged
                RemoveHandler txTextControl_.TextFieldEntered, AddressOf txTextControl__TextFieldEntered
                RemoveHandler txTextControl_.TextFieldLeft, AddressOf txTextControl__TextFieldLeft
                txTextControl_.Dispose()
            End If

            txTextControl_ = New TXTextControl.TextControl
            AddHandler txTextControl_.Changed, AddressOf txTextControl__Changed
            AddHandler txTextControl_.TextFieldChanged, AddressOf txTextControl__TextFieldChanged
            AddHandler txTextControl_.TextFieldEntered, AddressOf txTextControl__TextFieldEntered
            AddHandler txTextControl_.TextFieldLeft, AddressOf txTextControl__TextFieldLeft

            With txTextControl_
                .Dock = System.Windows.Forms.DockStyle.Fill
                .Font = New System.Drawing.Font("Arial", 10.0!)
                .Name = "txTextControl_"
                .TabIndex = 0
                .ViewMode = TXTextControl.ViewMode.PageView
            End With

            Me.Controls.Add(txTextControl_)

            ' The toolbar is attached to each new instance.
            txTextControl_.ButtonBar = Me.bbTop_

        Catch ex

            Throw

        Finally
            Me.ResumeLayout(True)

            Me.Visible = True

        End Try

    End Sub

    ''' <summary>
    ''' Numbers every form check box and drop-down with one shared counter starting at 1, so a check
    ''' box, a text field and a drop-down in that order get IDs 1 and 2 while the text field keeps
    ''' its own. The replacement and put-back code find fields by these IDs. Both kinds are replaced
    ''' only after the loop, so the collection being enumerated is not changed inside it.
    ''' </summary>
    Private Sub ShowCheckBoxAndCombo()

        Dim i As Integer = 0
        Dim TXField As TXTextControl.ApplicationField

        For Each TXField In txTextControl_.ApplicationFields
            ' Every field is made editable and deletable, including those about to be replaced.
            TXField.Editable = True
            TXField.Deleteable = True
            If TXField.TypeName = "FORMCHECKBOX" Then
                i = i + 1
                TXField.ID = i
                ChkToBeRemovedflds_.Add(TXField)
            ElseIf TXField.TypeName = "FORMDROPDOWN" Then
                i = i + 1
                TXField.ID = i
                ComboToBeRemovedflds_.Add(TXField)
            End If

            ' to set Shading color to fields
            If TXField.TypeName <> "FORMCHECKBOX" Then
                ' Check boxes are left unshaded; every other field gets the shading colour that
                ' Print and the exports later clear and restore. Field Start is one-based while
                ' Select takes a zero-based index, hence the minus one.
                txTextControl_.Select(TXField.Start - 1, TXField.Length)
                txTextControl_.Selection.TextBackColor = ElbeZa.TxTextField.TxCommon.FldShadeColor
            End If
        Next

        AddCheckBoxes(ChkToBeRemovedflds_)
        AddComboBoxes(ComboToBeRemovedflds_)
    End Sub

    ''' <summary>
    ''' Works through the captured fields in order. For each one, its current position is read by ID
    ''' rather than from the captured object because earlier replacements can shift text. The
    ''' original is then removed, the caret is placed where it began, and the replacement object is
    ''' built from the editor and the original field.
    ''' </summary>
    Private Sub AddCheckBoxes(ByVal ChkToBeRemovedflds As List(Of TXTextControl.ApplicationField))
        Dim pos As Integer = 0
        Dim CheckBoxTXTexfield As TXTextControl.ApplicationField
        CheckBoxTXTexfield = Nothing

        For i As Integer = 0 To ChkToBeRemovedflds.Count - 1

            CheckBoxTXTexfield = ChkToBeRemovedflds(i)
            pos = txTextControl_.ApplicationFields.GetItem(CheckBoxTXTexfield.ID).Start
            txTextControl_.ApplicationFields.Remove(txTextControl_.ApplicationFields.GetItem(CheckBoxTXTexfield.ID))
            txTextControl_.Select(pos - 1, 0)
            ChkBox_ = New ElbeZa.TxTextField.TxCheckboxField(txTextControl_, CheckBoxTXTexfield)
            ' Each replacement marks the control as changed when its value changes.
            AddHandler ChkBox_.DataChanged, AddressOf FieldDataChanged
        Next
    End Sub

    ''' <summary>
    ''' Same sequence as AddCheckBoxes, for drop-down fields.
    ''' </summary>
    Private Sub AddComboBoxes(ByVal ComboToBeRemovedflds As List(Of TXTextControl.ApplicationField))
        Dim pos As Integer = 0
        Dim ApplicationTXTexfield As TXTextControl.ApplicationField
        ApplicationTXTexfield = Nothing

        For i As Integer = 0 To ComboToBeRemovedflds.Count - 1

            ApplicationTXTexfield = ComboToBeRemovedflds(i)
            pos = txTextControl_.ApplicationFields.GetItem(ApplicationTXTexfield.ID).Start
            txTextControl_.ApplicationFields.Remove(txTextControl_.ApplicationFields.GetItem(ApplicationTXTexfield.ID))
            txTextControl_.Select(pos - 1, 0)
            ComboBox_ = New ElbeZa.TxTextField.TxDropDownField(txTextControl_, ApplicationTXTexfield)
            AddHandler ComboBox_.DataChanged, AddressOf FieldDataChanged
        Next
    End Sub

    ''' <summary>
    ''' Fields whose w:name starts with "es_" receive case data. For a default template only, empty
    ''' FORMTEXT fields get five spaces, the padding the TextFieldEntered and TextFieldLeft handlers
    ''' also maintain; stored templates keep their text as saved.
    ''' </summary>
    Private Sub MergeFields(ByVal LoadFromFile As Boolean)
        Dim AppFieldColl As ApplicationFieldCollection = txTextControl_.ApplicationFields
        Dim AppFld As TXTextControl.ApplicationField
        Dim FldName As String

        For Each AppFld In AppFieldColl
            FldName = ElbeZa.TxTextField.TxCommon.GetAppFieldParamValue(AppFld, "w:name")

            If FldName.StartsWith("es_") Then
                MergeElbeZaFieldData(AppFld, FldName)
            ElseIf Not LoadFromFile AndAlso AppFld.TypeName = "FORMTEXT" AndAlso AppFld.Text.Trim().Length = 0 Then
                AppFld.Text = "     "
            End If

            With AppFld
                ' Set on every field still in the collection, whether merged or not.
                .DoubledInputPosition = True
                .ShowActivated = True
            End With
        Next
    End Sub

    ''' <summary>
    ''' Both child-table field names fill their table from the same DataView; every other name is
    ''' treated as a single value.
    ''' </summary>
    Private Sub MergeElbeZaFieldData(ByVal AppFld As ApplicationField, ByVal FullFieldName As String)
        Dim FieldName As String = GetFieldName(FullFieldName)

        Select Case FieldName
            Case "DivComp_Children", "STDOR_Children"
                Dim ChldDv As DataView = Nothing
                ChldDv = Manager_.PartA.Children.GetDivComp_STDOR_DataView(ChildParty.First)
                MergeTableData(AppFld, ChldDv)

            Case "CVP_Children"
                Dim ChldDv2 As DataView = Nothing
                ChldDv2 = Manager_.PartA.Children.GetCVPDataView(ChildParty.First)
                MergeTableData(AppFld, ChldDv2)

            Case Else
                MergeElbeZaOtherData(AppFld, FieldName)

        End Select
    End Sub

    ''' <summary>
    ''' Get the pure field name from full tamplate field name
    ''' </summary>
    ''' <param name="FullTemplateFieldName">TmpltFld.Parameters(0)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetFieldName(ByVal FullTemplateFieldName As String) As String
        Dim FieldName As String = ""
        FieldName = FullTemplateFieldName.Substring("es_".Length)
        Return FieldName
    End Function

    ''' <summary>
    ''' Fields the print object reports as check boxes get a symbol character and font instead of
    ''' plain text.
    ''' </summary>
    Private Sub MergeElbeZaOtherData(ByVal AppFld As TXTextControl.ApplicationField, ByVal FieldName As String)

        Dim DataValue As String = ""

        DataValue = Manager_.PrintBO.GetTemplateFieldData(FieldName)


        If Manager_.PrintBO.IsTemplateCheckBoxField(FieldName) Then
            MergeCheckBoxValue(AppFld, DataValue)
        Else
            AppFld.Text = DataValue
        End If

    End Sub

    ''' <summary>
    ''' The field is emptied and the caret is put on it, so the table and cell at the caret are the
    ''' ones holding the field; a field outside a table raises an exception. Data starts on the row
    ''' after the field's row, e.g. a field in row 1 fills from row 2.
    ''' </summary>
    Private Sub MergeTableData(ByVal AppFld As ApplicationField, ByVal dv As DataView)

        MoveToField(AppFld)

        Dim SelectedTable As Table = txTextControl_.Tables.GetItem()

        If SelectedTable Is Nothing Then Throw New Exception(AppFld.Parameters(0) & " field is not in table.")

        Dim StartRowNum As Integer = SelectedTable.Cells.GetItem.Row + 1

        FillTable(SelectedTable, StartRowNum, dv)

    End Sub

    ''' <summary>
    ''' The first record goes into the existing row StartRowNum, and each later record adds one row
    ''' and advances the target row by one, so 3 records from row 2 end at row 4. View column n goes
    ''' to table column n + 1, so the table needs at least as many columns as the view. An empty
    ''' view leaves the table cleared.
    ''' </summary>
    Private Sub FillTable(ByVal SelectedTable As Table, ByVal StartRowNum As Integer, ByVal dv As DataView)

        Dim bRowAdded As Boolean = False

        ClearTable(SelectedTable, StartRowNum)

        For r As Integer = 0 To dv.Count - 1
            If bRowAdded Then
                SelectedTable.Rows.Add(TXTextControl.TableAddPosition.After, 1)
                StartRowNum += 1
            End If

            For colCnt As Integer = 0 To (dv.Table.Columns.Count - 1)
                SelectedTable.Cells.GetItem(StartRowNum, colCnt + 1).Text = dv.Item(r).Item(colCnt).ToString()
            Next

            bRowAdded = True
        Next

    End Sub

    ''' <summary>
    ''' Removes every row below StartRowNum by selecting from the first cell of the next row to the
    ''' end of the last cell and removing the selected rows. It then blanks the cells of StartRowNum
    ''' if that is now the last row. For a 5-row table and StartRowNum 2, rows 3 to 5 go and row 2
    ''' is emptied. The caret ends at the start of row StartRowNum.
    ''' </summary>
    Private Sub ClearTable(ByVal SelectedTable As Table, ByVal StartRowNum As Integer)

        Dim RowCnt As Integer
        Dim ColCnt As Integer

        RowCnt = SelectedTable.Rows.Count
        ColCnt = SelectedTable.Columns.Count

        If RowCnt > StartRowNum Then
            txTextControl_.Selection.Start = SelectedTable.Cells.GetItem(StartRowNum + 1, 1).Start - 1
            txTextControl_.Selection.Length = SelectedTable.Cells.GetItem(RowCnt, ColCnt).Start - txTextControl_.Selection.Start + SelectedTable.Cells.GetItem(RowCnt, ColCnt).Text.Length
            SelectedTable.Rows.Remove()
        End If

        RowCnt = SelectedTable.Rows.Count

        If RowCnt = StartRowNum Then
            For i As Integer = 1 To ColCnt
                SelectedTable.Cells.GetItem(StartRowNum, i).Text = ""
            Next
        End If

        txTextControl_.Selection.Start = SelectedTable.Cells.GetItem(StartRowNum, 1).Start
        txTextControl_.Selection.Length = 0

    End Sub

    ''' <summary>
    ''' Every header and footer field of every section gets its value from GetFieldData, keyed by
    ''' its first parameter. A "PageNum" field is then overwritten with the editor's page count at
    ''' merge time, so it shows the same number on every page.
    ''' </summary>
    Private Sub MergeHeaderFooterFields()

        Dim Sect As Section
        Dim HtF As HeaderFooter
        Dim AppFld As TXTextControl.ApplicationField

        For Each Sect In txTextControl_.Sections
            For Each HtF In Sect.HeadersAndFooters
                For Each AppFld In HtF.ApplicationFields
                    AppFld.Text = Manager_.PrintBO.GetFieldData(AppFld.Parameters(0))
                    If AppFld.Parameters(0) = "PageNum" Then
                        AppFld.Text = txTextControl_.Pages
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Stored data is used only when the template exists in the store and its text is not blank;
    ''' otherwise the default template is loaded. The load settings import Word fields of the five
    ''' listed types as application fields, which the rest of the control relies on.
    ''' </summary>
    Private Sub LoadTemplate(ByRef LoadFromFile As Boolean)

        Dim tmpData As String
        Dim ls As New TXTextControl.LoadSettings
        ls.ApplicationFieldFormat = ApplicationFieldFormat.MSWord
        ls.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE", "FORMTEXT", "FORMCHECKBOX", "FORMDROPDOWN"}

        If Manager_.OtherTemplates.IsTemplateExist(TemplateID_.ToString()) Then

            tmpData = Manager_.OtherTemplates.GetTemplateData(TemplateID_.ToString())

            If tmpData.Trim().Length > 0 Then
                LoadFromFile = True
                txTextControl_.Load(tmpData, StringStreamType.RichTextFormat, ls)
            End If

        End If

        If LoadFromFile = False Then
            ' does not contain data load default option
            LoadDefaultTemplate()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same field settings as LoadTemplate, so both sources yield the same kinds of
    ''' application fields.
    ''' </summary>
    Private Sub LoadDefaultTemplate()

        Dim ls As New TXTextControl.LoadSettings
        ls.ApplicationFieldFormat = ApplicationFieldFormat.MSWord
        ls.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE", "FORMTEXT", "FORMCHECKBOX", "FORMDROPDOWN"}

        Dim TemplateName As String = GetTemplateFullName(TemplateID_)

        txTextControl_.Load(TemplateName, StreamType.RichTextFormat, ls)

    End Sub

    ''' <summary>
    ''' Emptying the text first makes the selection length zero, leaving the caret at the field's
    ''' start.
    ''' </summary>
    Private Sub MoveToField(ByVal AppFld As TXTextControl.ApplicationField)
        AppFld.Text = ""
        txTextControl_.Selection.Start = AppFld.Start - 1
        txTextControl_.Selection.Length = AppFld.Text.Length
    End Sub

    ''' <summary>
    ''' Replaces the value with the character from GetCheckBoxCharacter and applies the symbol font
    ''' and size to just that text.
    ''' </summary>
    Private Sub MergeCheckBoxValue(ByVal AppFld As TXTextControl.ApplicationField, ByVal dataValue As String)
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
    ''' Same as the field version, for a table cell.
    ''' </summary>
    Private Sub MergeCheckBoxValue(ByVal cell As TXTextControl.TableCell, ByVal dataValue As String)
        dataValue = Manager_.PrintBO.GetCheckBoxCharacter(dataValue)
        cell.Text = dataValue
        With txTextControl_.Selection
            .Start = cell.Start - 1
            .Length = cell.Text.Length
            .FontName = "Wingdings 2"
            .FontSize = 200
        End With
    End Sub

    ''' <summary>
    ''' The dialog offers pages 1 to the current page count. Shading is cleared only for printing
    ''' and put back afterwards; nothing is printed if the dialog is cancelled.
    ''' </summary>
    Public Sub Print()
        Dim MyPrintDlg As New PrintDialog

        PrintDoc_ = New System.Drawing.Printing.PrintDocument

        With MyPrintDlg
            .Document = PrintDoc_
            .AllowSomePages = True
            .PrinterSettings.FromPage = 1
            .PrinterSettings.ToPage = txTextControl_.Pages
        End With

        If MyPrintDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            SetFieldsBackColor(txTextControl_, SystemColors.Window)
            txTextControl_.Print(PrintDoc_)
            SetFieldsBackColor(txTextControl_, ElbeZa.TxTextField.TxCommon.FldShadeColor)
        End If
    End Sub

    ''' <summary>
    ''' The shading is restored and the cursor reset in Finally, so the editor looks the same
    ''' whether or not the save succeeds.
    ''' </summary>
    Public Sub SaveAsPDF(ByVal FileName As String)
        Dim SaveSett As New TXTextControl.SaveSettings

        Try
            SaveSett.PageSize = txTextControl_.PageSize

            Me.Cursor = Cursors.WaitCursor

            SetFieldsBackColor(txTextControl_, SystemColors.Window)
            txTextControl_.Save(FileName, StreamType.AdobePDF, SaveSett)

        Catch Ex As System.Exception
            Throw
        Finally
            SetFieldsBackColor(txTextControl_, ElbeZa.TxTextField.TxCommon.FldShadeColor)
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Works on a throwaway copy: the document goes through an RTF string into a second editor,
    ''' loses its shading and then all its application fields, and that copy is saved. Fields are
    ''' copied into an array first so the collection is not changed while being enumerated, and
    ''' Remove with True keeps each field's text in the document. Nothing is written when the
    ''' editor's RTF is blank. The helper editor is removed and disposed in Finally.
    ''' </summary>
    Friend Sub SaveAsRTF(ByVal FileName As String)

        Try
            If Me.Controls.Contains(txTextRTFControl_) Then Me.Controls.Remove(txTextRTFControl_)

            txTextRTFControl_ = New TXTextControl.TextControl
            With txTextRTFControl_
                .Name = "txTextRTFControl_"
                .ViewMode = TXTextControl.ViewMode.PageView
                .SendToBack()
            End With
            Me.Controls.Add(txTextRTFControl_)

            Dim RTFData As String = ""
            txTextControl_.Save(RTFData, StringStreamType.RichTextFormat)
            If RTFData.Trim().Length > 0 Then
                Dim ls As New TXTextControl.LoadSettings
                ls.ApplicationFieldFormat = ApplicationFieldFormat.MSWord
                ls.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE", "FORMTEXT", "FORMCHECKBOX", "FORMDROPDOWN"}

                txTextRTFControl_.Load(RTFData, StringStreamType.RichTextFormat, ls)

                Dim NewAppFieldColl As Array = Array.CreateInstance(GetType(Object), txTextRTFControl_.ApplicationFields.Count)
                Dim AppFld As ApplicationField
                txTextRTFControl_.ApplicationFields.CopyTo(NewAppFieldColl, 0)

                SetFieldsBackColor(txTextRTFControl_, SystemColors.Window)

                For Each AppFld In NewAppFieldColl
                    txTextRTFControl_.ApplicationFields.Remove(AppFld, True)
                Next

                Dim SaveSett As New TXTextControl.SaveSettings
                SaveSett.PageSize = txTextControl_.PageSize
                txTextRTFControl_.Save(FileName, StreamType.RichTextFormat, SaveSett)
            End If
        Catch Ex As System.Exception
            Throw
        Finally
            If Me.Controls.Contains(txTextRTFControl_) Then Me.Controls.Remove(txTextRTFControl_)
            If txTextRTFControl_ IsNot Nothing Then txTextRTFControl_.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Selects each application field and each text field in turn to set its background; an error
    ''' on one field is ignored so the rest are still coloured. The caret is reset to the document
    ''' start afterwards.
    ''' </summary>
    Private Sub SetFieldsBackColor(ByVal TextCtrl As TXTextControl.TextControl, ByVal FldColor As Color)
        Dim AppFld As ApplicationField
        Dim TXField As TextField

        For Each AppFld In TextCtrl.ApplicationFields
            Try
                TextCtrl.Select(AppFld.Start - 1, AppFld.Length)
                TextCtrl.Selection.TextBackColor = FldColor
            Catch ex As Exception
            End Try
        Next

        For Each TXField In TextCtrl.TextFields
            Try
                TextCtrl.Select(TXField.Start - 1, TXField.Length)
                TextCtrl.Selection.TextBackColor = FldColor
            Catch ex As Exception
            End Try
        Next
        TextCtrl.Selection.Start = 0
        TextCtrl.Selection.Length = 0
    End Sub

    ''' <summary>
    ''' The interactive check boxes and drop-downs are turned back into Word form fields before the
    ''' RTF is taken, so the stored template holds the same kinds of fields LoadTemplate imports.
    ''' The merged values are saved with it. LoadData then rebuilds the editor from the new stored
    ''' data and clears DataChanged.
    ''' </summary>
    Friend Sub SaveTemplateData()

        Dim TemplateData As String = ""
        PutApplicationChkBoxBack()
        PutApplicationComboBack()
        txTextControl_.Save(TemplateData, StringStreamType.RichTextFormat)
        Manager_.OtherTemplates.SaveTemplateDataToCache(TemplateID_.ToString(), TemplateData)

        LoadData()
    End Sub

    ''' <summary>
    ''' After deleting, LoadData falls back to the default template unless the store still reports
    ''' non-blank data.
    ''' </summary>
    Friend Sub DeleteTemplateData()
        Manager_.OtherTemplates.DeleteTemplateData(TemplateID_.ToString())
        LoadData()
    End Sub

    Friend Sub StartSpellCheck()
        ' Spell-check wiring happens whenever the current editor is not yet bound. The dialog shares the as-you-type
        ' user dictionary, and the coupler links the two.
        If RapidSpellAsYouType1.TextControl IsNot txTextControl_ Then
            With RapidSpellAsYouType1
                .TextControl = txTextControl_
                .UserDictionaryFile = GetUserDictionaryFileName()
            End With

            With RapidSpellDialog1
                .TextControl = txTextControl_
                .UserDictionaryFile = RapidSpellAsYouType1.UserDictionaryFile
            End With

            With RapidSpellAYTDialogCoupler1
                .RapidSpellAsYouType = RapidSpellAsYouType1
                .RapidSpellDialog = RapidSpellDialog1
            End With
        End If
        ' Since every LoadData creates a new editor, the first call after a reload rebinds the
        ' checkers; the dialog check runs on every call.
        RapidSpellDialog1.Check()

    End Sub

    ''' <summary>
    ''' For each captured check box, the replacement text field with the same ID is found. Its
    ''' position and whether its text equals the ticked character are recorded, then it is removed
    ''' and a Word check box is added again at that position. The Boolean is handed on as the text
    ''' "True" or "False".
    ''' </summary>
    Private Sub PutApplicationChkBoxBack()
        Dim CheckBoxTXTexfield As TXTextControl.TextField
        Dim flag As Boolean = False
        Dim pos As Integer = 0
        Dim ApplicationTXTexfield As TXTextControl.ApplicationField
        ApplicationTXTexfield = Nothing
        CheckBoxTXTexfield = Nothing
        Dim Chkflag As Boolean = False
        For i As Integer = 0 To ChkToBeRemovedflds_.Count - 1

            ApplicationTXTexfield = ChkToBeRemovedflds_(i)
            CheckBoxTXTexfield = txTextControl_.TextFields.GetItem(ApplicationTXTexfield.ID)
            pos = CheckBoxTXTexfield.Start
            Chkflag = (CheckBoxTXTexfield.Text = ElbeZa.TxTextField.TxCommon.TickedChar)
            flag = txTextControl_.TextFields.Remove(txTextControl_.TextFields.GetItem(ApplicationTXTexfield.ID))
            txTextControl_.Select(pos - 1, 0)
            AddApplicationField(ApplicationTXTexfield, Chkflag)
        Next
    End Sub

    ''' <summary>
    ''' Same sequence as PutApplicationChkBoxBack, for drop-downs; the shown text is passed on as
    ''' the picked entry.
    ''' </summary>
    Private Sub PutApplicationComboBack()
        Dim ComboBoxTXTexfield As TXTextControl.TextField
        Dim flag As Boolean = False
        Dim pos As Integer = 0
        Dim ApplicationTXTexfield As TXTextControl.ApplicationField
        ApplicationTXTexfield = Nothing
        ComboBoxTXTexfield = Nothing
        Dim Chkflag As String = ""
        For i As Integer = 0 To ComboToBeRemovedflds_.Count - 1

            ApplicationTXTexfield = ComboToBeRemovedflds_(i)
            ComboBoxTXTexfield = txTextControl_.TextFields.GetItem(ApplicationTXTexfield.ID)
            pos = ComboBoxTXTexfield.Start
            Chkflag = ComboBoxTXTexfield.Text
            flag = txTextControl_.TextFields.Remove(txTextControl_.TextFields.GetItem(ApplicationTXTexfield.ID))
            txTextControl_.Select(pos - 1, 0)
            AddApplicationField(ApplicationTXTexfield, Chkflag)
        Next
    End Sub

    Private Sub AddApplicationField(ByVal AppFld As ApplicationField, ByVal DefaultValue As String)
        Dim AppParams() As String = AppFld.Parameters
        ' DefaultValue becomes the field's result, which the next load shows: 1 or 0 for a ticked
        ' ("True") or clear check box, the index of the picked entry for a drop-down.
        Dim Entries As List(Of String) = AppParams.Where(Function(p) p.StartsWith("w:listEntry=")).ToList()
        ' Example: entries "w:listEntry=Yes" and "w:listEntry=No" with shown text "No" give index
        ' 1, so w:result=1 replaces any earlier w:result. Text matching no entry gives -1, and the
        ' parameters are kept as they were.
        Dim Result As String = If(AppFld.TypeName = "FORMCHECKBOX", If(CBool(DefaultValue), "1", "0"), CStr(Entries.IndexOf("w:listEntry=" & DefaultValue)))
        If Result <> "-1" Then AppParams = AppParams.Where(Function(p) Not p.StartsWith("w:result=")).Concat(New String() {"w:result=" & Result}).ToArray()
        ' The new field gets the original type name and these parameters, with empty text, at the
        ' caret set by the caller.
        Dim appfied As New ApplicationField(ApplicationFieldFormat.MSWord, AppFld.TypeName, "", AppParams)
        Dim Flag As Boolean = txTextControl_.ApplicationFields.Add(appfied)
    End Sub

    ''' <summary>
    ''' Any content change in the editor marks the control as changed.
    ''' </summary>
    Private Sub txTextControl__Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DataChanged = True
    End Sub

    Private Sub txTextControl__TextFieldChanged(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs)
        Me.DataChanged = True
    End Sub

    ''' <summary>
    ''' Raised by the check box and drop-down replacements.
    ''' </summary>
    Private Sub FieldDataChanged(ByVal FieldName As String)
        Me.DataChanged = True
    End Sub

    ''' <summary>
    ''' Entering a field that holds only spaces empties it, so typing does not mix with the padding.
    ''' </summary>
    Private Sub txTextControl__TextFieldEntered(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs)
        If e.TextField.Text.Trim.Length = 0 Then e.TextField.Text = ""
    End Sub

    ''' <summary>
    ''' Leaving a blank field puts back the five-space padding MergeFields gives empty form text
    ''' fields.
    ''' </summary>
    Private Sub txTextControl__TextFieldLeft(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs)
        If e.TextField.Text.Trim.Length = 0 Then e.TextField.Text = "     "
    End Sub

#End Region
End Class
