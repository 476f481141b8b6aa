' Hosts a rich-text viewer that loads a template, merges case data into its fields, and exports or
' prints the result. LoadTemplate fills the viewer and then runs OnLoadTemplate. That step swaps
' clickable check fields and dropdown fields for interactive wrappers, merges header, footer and
' body fields, and shades the fields. The TemplateData property reverses the swap before it saves
' RTF, using the field lists and IDs recorded at load. Print, PDF and RTF export copy the viewer
' into a rebuilt hidden TextControl, so changes made for output never reach the visible document.
Imports ElbeZa.CIS.BO
Imports TXTextControl
Imports ElbeZa.TxTextField
Imports ElbeZa.CIS.Common

Imports CISKey

Public Class ucTemplateViewer

    ''' <summary>
    ''' Counter for the IDs given to swapped fields. It is raised before each use, so the first ID
    ''' is 1001. It is never reset, so IDs from a later load don't repeat earlier ones.
    ''' </summary>
    Private SignedID_ As Integer = 1000
    Private ParentBO_ As CaseManager
    Private TemplateName_ As String = ""
    Private TemplateData_ As String = ""


    Public Event OnDataChanged()
    Public Event OnZoomChanged(ByVal NewFactor As Integer)

    ''' <summary>
    ''' Rebuilt by SetHiddenTextControl on every print or export, and disposed only when the next
    ''' one replaces it.
    ''' </summary>
    Private WithEvents txTextHiddenControl_ As TXTextControl.TextControl
    'Printing
    Private WithEvents PrintDoc_ As Printing.PrintDocument
    ''' <summary>
    ''' Filled by SetAllFields at load and read again by PutApplicationChkBoxBack. Each entry's ID
    ''' is the key that links the original merge field to the text field that replaces it.
    ''' </summary>
    Private CheckFieldList_ As List(Of TXTextControl.ApplicationField)
    Private DDFieldList_ As List(Of TXTextControl.ApplicationField)

    ' License Object

    Private CISLicense_ As clsMain = Nothing
    Private licensed_ As Boolean = False

    ''' <summary>
    ''' Ensures the end-notes file is appended only once per file load. MergeAppFields sets it, and
    ''' the file overload of LoadTemplate clears it.
    ''' </summary>
    Private EndNotesAppended_ As Boolean = False

    ''' <summary>
    ''' Connects the designer's button bar and table toolbar to the viewer and applies the starting
    ''' zoom before any template is loaded.
    ''' </summary>
    Public Sub New(ByVal Parent As CaseManager, ByVal ZoomFactor As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ParentBO_ = Parent

        txViewer_.ButtonBar = bbTop_
        txViewer_.ZoomFactor = ZoomFactor
        tsTxTable_.TextControl = txViewer_

    End Sub
    Private Sub ucTemplateViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The licence is checked only here. Until Load runs, licensed_ stays False, so anything
        ' printed before then gets the watermark.
        CISLicense_ = New clsMain
        licensed_ = CISLicense_.IsPracticeValid(clsMain.CISModules.MODULE_LETTERWRITING, "", "", False)
    End Sub

    Public ReadOnly Property licensed() As Boolean
        Get
            Return licensed_
        End Get
    End Property

    Public ReadOnly Property TxViewerControl() As TXTextControl.TextControl
        Get
            Return txViewer_
        End Get
    End Property

    ''' <summary>
    ''' True gives ReadAndSelect, not free editing. OnLoadTemplate sets the mode again on every
    ''' load, so this setting lasts only until the next LoadTemplate.
    ''' </summary>
    Public WriteOnly Property AllowEdit() As Boolean
        Set(ByVal AllowValue As Boolean)
            If AllowValue Then
                txViewer_.EditMode = TXTextControl.EditMode.ReadAndSelect
            Else
                txViewer_.EditMode = TXTextControl.EditMode.ReadOnly
            End If

        End Set
    End Property

    ''' <summary>
    ''' Reading this property changes the viewer. Checkbox and dropdown text fields are turned back
    ''' into merge fields and field shading is reset to the window colour before the RTF is
    ''' captured.
    ''' </summary>
    Public ReadOnly Property TemplateData() As String
        Get
            Dim TemplateDataStr As String = ""


            PutApplicationChkBoxBack()
            PutApplicationDropdownBack()
            TxCommon.SetFieldsBackColor(txViewer_, SystemColors.Window)
            txViewer_.Save(TemplateDataStr, TXTextControl.StringStreamType.RichTextFormat)
            Return TemplateDataStr
        End Get
    End Property

    ''' <summary>
    ''' Loads from a file path. It also clears the end-note print data and the end-notes flag, so
    ''' the next merge can append the end notes again.
    ''' </summary>
    Public Sub LoadTemplate(ByVal TemplateName As String)
        TemplateName_ = TemplateName
        ' New lists on each load, so fields from an earlier template are never put back into this
        ' one.
        CheckFieldList_ = New List(Of TXTextControl.ApplicationField)
        DDFieldList_ = New List(Of TXTextControl.ApplicationField)
        txViewer_.ResetContents()
        Dim ls As LoadSettings = Main.GetLoadSettings()
        txViewer_.Load(TemplateName, TXTextControl.StreamType.RichTextFormat, ls)
        ParentBO_.EndNotes.ClearPrintDataTable()
        EndNotesAppended_ = False

        OnLoadTemplate()
    End Sub

    ''' <summary>
    ''' Loads from an RTF string when it has any non-blank text, and otherwise falls back to loading
    ''' the named file. Unlike the file overload, the string path leaves the end-note print data and
    ''' EndNotesAppended_ as they are.
    ''' </summary>
    Public Sub LoadTemplate(ByVal TemplateName As String, ByVal TemplateData As String)
        If TemplateData.Trim.Length > 0 Then
            TemplateName_ = TemplateName
            TemplateData_ = TemplateData
            CheckFieldList_ = New List(Of TXTextControl.ApplicationField)
            DDFieldList_ = New List(Of TXTextControl.ApplicationField)
            txViewer_.ResetContents()
            Dim ls As LoadSettings = Main.GetLoadSettings()
            txViewer_.Load(TemplateData, TXTextControl.StringStreamType.RichTextFormat, ls)
            OnLoadTemplate()
        Else
            LoadTemplate(TemplateName)
        End If
    End Sub

    ''' <summary>
    ''' Keeps rows 1 to StartRowNum and deletes every row after them. For example, with 5 rows and
    ''' StartRowNum 2, the selection runs from just before cell (3,1) to the end of cell (5, last
    ''' column). Rows 3 to 5 are removed, the cells of row 2 are emptied, and the caret goes to cell
    ''' (2,1).
    ''' </summary>
    Private Sub ClearTable(ByVal SelectedTable As TXTextControl.Table, ByVal StartRowNum As Integer)

        Dim RowCount As Integer = SelectedTable.Rows.Count
        Dim ColCount As Integer

        ColCount = SelectedTable.Columns.Count
        If RowCount > StartRowNum Then
            txViewer_.Selection.Start = SelectedTable.Cells.GetItem(StartRowNum + 1, 1).Start - 1
            txViewer_.Selection.Length = SelectedTable.Cells.GetItem(RowCount, ColCount).Start - txViewer_.Selection.Start + SelectedTable.Cells.GetItem(RowCount, ColCount).Text.Length
            SelectedTable.Rows.Remove()
        End If
        RowCount = SelectedTable.Rows.Count
        ' Cells are emptied only when the table was trimmed down to exactly StartRowNum rows.
        If RowCount = StartRowNum Then
            For i As Integer = 1 To ColCount
                SelectedTable.Cells.GetItem(StartRowNum, i).Text = ""
            Next
        End If
        txViewer_.Selection.Start = SelectedTable.Cells.GetItem(StartRowNum, 1).Start
        txViewer_.Selection.Length = 0
    End Sub

    ''' <summary>
    ''' The hidden copy is loaded before the dialog opens, so its page count can set the highest
    ''' page number offered in the range.
    ''' </summary>
    Public Sub Print()
        Dim PD As New PrintDialog
        Dim DialogResult As Windows.Forms.DialogResult

        loadDataToHiddenTxCtrl()
        PrintDoc_ = New Printing.PrintDocument
        With PD
            .Document = PrintDoc_
            .AllowSomePages = True
            .PrinterSettings.FromPage = 1
            .PrinterSettings.ToPage = txTextHiddenControl_.Pages
        End With
        DialogResult = PD.ShowDialog()
        If DialogResult = Windows.Forms.DialogResult.OK Then
            ' Each page printed goes through PrintDoc__PrintPage, which adds the watermark when
            ' the module is unlicensed.
            txTextHiddenControl_.Print(PrintDoc_)
        End If
    End Sub
    Public Sub SaveAsPDF(ByVal FileName As String)
        loadDataToHiddenTxCtrl()
        txTextHiddenControl_.Save(FileName, TXTextControl.StreamType.AdobePDF)
    End Sub

    ''' <summary>
    ''' Strips application, text and header/footer fields from the hidden copy only, so the saved
    ''' RTF holds plain text while the viewer keeps its fields.
    ''' </summary>
    Public Sub SaveAsRTF(ByVal FileName As String)

        loadDataToHiddenTxCtrl()
        TxCommon.RemoveAppFields(txTextHiddenControl_, txTextHiddenControl_.ApplicationFields)
        TxCommon.RemoveTextFields(txTextHiddenControl_, txTextHiddenControl_.TextFields)
        TxCommon.RemoveHeaderFooterFields(txTextHiddenControl_)
        txTextHiddenControl_.Save(FileName, TXTextControl.StreamType.RichTextFormat)

    End Sub
    Public Sub StartSpellCheck()
        'spell check


        If RapidSpellAsYouType1.TextControl Is Nothing Then
            With RapidSpellAsYouType1
                .TextControl = txViewer_
            End With
            With RapidSpellDialog1
                .TextControl = txViewer_
                .UserDictionaryFile = RapidSpellAsYouType1.UserDictionaryFile
            End With
            With RapidSpellAYTDialogCoupler1
                .RapidSpellAsYouType = RapidSpellAsYouType1
                .RapidSpellDialog = RapidSpellDialog1
            End With
        End If
        RapidSpellDialog1.Check()
    End Sub
    Public Sub StartFindReplace()
        txViewer_.Replace()
    End Sub


#Region "Private Functions"


    ''' <summary>
    ''' Copies the viewer's current RTF into a new hidden control and sets field and header/footer
    ''' field shading to the window colour there, not in the viewer. The Finally block takes the
    ''' hidden control off the form even when loading fails, but it leaves the object alive for the
    ''' caller to print or save.
    ''' </summary>
    Private Sub loadDataToHiddenTxCtrl()
        Dim Data As String = ""

        Try
            SetHiddenTextControl()
            txViewer_.Save(Data, TXTextControl.StringStreamType.RichTextFormat)
            Dim ls As LoadSettings = Main.GetLoadSettings()
            txTextHiddenControl_.Load(Data, TXTextControl.StringStreamType.RichTextFormat, ls)
            TxCommon.SetFieldsBackColor(txTextHiddenControl_, SystemColors.Window)
            TxCommon.SetHeaderFooterFieldsBackColor(txTextHiddenControl_, SystemColors.Window)
        Catch ex As Exception
            Throw
        Finally
            If Me.Controls.Contains(txTextHiddenControl_) Then
                Me.Controls.Remove(txTextHiddenControl_)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Removes and disposes any earlier hidden control first, so repeated exports don't pile up
    ''' controls or handles. The new control is sent to the back of the form.
    ''' </summary>
    Private Sub SetHiddenTextControl()
        If Me.Controls.Contains(txTextHiddenControl_) Then
            Me.Controls.Remove(txTextHiddenControl_)
        End If
        If txTextHiddenControl_ IsNot Nothing Then
            txTextHiddenControl_.Dispose()
        End If

        txTextHiddenControl_ = New TXTextControl.TextControl
        With txTextHiddenControl_
            .Name = "txTextHiddenControl_"
            .ViewMode = TXTextControl.ViewMode.PageView
            .SendToBack()
        End With
        Me.Controls.Add(txTextHiddenControl_)
    End Sub

    ''' <summary>
    ''' Draws "DEMO" in 175-point bold Arial on each page only when the licence check failed. The
    ''' origin is moved to (75, 675) and then rotated 290 degrees for landscape or 320 degrees for
    ''' portrait.
    ''' </summary>
    Private Sub PrintDoc__PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDoc_.PrintPage
        Dim GR As Drawing.Graphics = Nothing
        Dim Angle As Single

        If licensed_ = False Then

            GR = e.Graphics
            GR.TranslateTransform(75, 675)
            If e.PageSettings.Landscape Then
                Angle = 290
            Else
                Angle = 320
            End If
            GR.RotateTransform(Angle)
            Using WatermarkFont As New Drawing.Font("Arial", 175, Drawing.FontStyle.Bold)
                GR.DrawString("DEMO", WatermarkFont, Drawing.Brushes.Black, 0, 0)
            End Using

        End If
    End Sub


#End Region

#Region "Processtime"

    ''' <summary>
    ''' The order matters. Fields are swapped before merging, so MergeAppFields no longer sees the
    ''' removed check and dropdown merge fields. Shading runs last so that it covers merged text. A
    ''' blank template name makes the viewer read-only. The view then scrolls back to the top.
    ''' </summary>
    Private Sub OnLoadTemplate()
        SetAllFields()
        TxCommon.ShowHeaderFieldsActivated(txViewer_)
        MergeHeaderFooterFields()
        MergeFields()
        SetSeperateFieldsBackColor()
        If TemplateName_.Trim.Length = 0 Then
            txViewer_.EditMode = TXTextControl.EditMode.ReadOnly
        Else
            txViewer_.EditMode = TXTextControl.EditMode.ReadAndSelect
        End If

        txViewer_.ScrollLocation = New Point(txViewer_.ScrollLocation.X, 0)


    End Sub

    ''' <summary>
    ''' Only MERGEFIELD entries whose "t:" value names the Chk or Ddf type are recorded. A Chk field
    ''' is recorded only if Main.IsChkFieldClickable accepts its "f:" value. The swap happens after
    ''' the loop ends, so the collection being enumerated isn't changed during iteration.
    ''' </summary>
    Private Sub SetAllFields()
        Dim AF As TXTextControl.ApplicationField
        Dim FieldCap As String
        Dim FieldData As String
        For Each AF In txViewer_.ApplicationFields
            TxCommon.SetAppFieldProperties(AF)
            Select Case AF.TypeName
                Case "MERGEFIELD"
                    FieldCap = TxCommon.GetMergeFieldValue(AF.Parameters(0), "t:")
                    Select Case FieldCap
                        Case FieldNode.FieldType.Chk.ToString
                            FieldData = TxCommon.GetMergeFieldValue(AF.Parameters(0), "f:")
                            If Main.IsChkFieldClickable(FieldData) Then
                                SignedID_ += 1
                                ' The field gets a unique ID, so it can be found again after the
                                ' collection changes and matched to its text field when it is put
                                ' back.
                                AF.ID = SignedID_
                                CheckFieldList_.Add(AF)
                            End If

                        Case FieldNode.FieldType.Ddf.ToString
                            SignedID_ += 1
                            AF.ID = SignedID_
                            DDFieldList_.Add(AF)

                    End Select
                Case Else

            End Select
        Next
        AddCheckBoxes(CheckFieldList_)
        AddDropdowns(DDFieldList_)
    End Sub

    ''' <summary>
    ''' For each recorded field, the live copy is found by ID and its start is read before removal.
    ''' The caret is placed just before that spot, and then a checkbox wrapper is built from the
    ''' viewer and the removed field. Its DataChanged event is routed to OnDataChanged.
    ''' </summary>
    Private Sub AddCheckBoxes(ByVal ChkToBeRemovedflds As List(Of TXTextControl.ApplicationField))
        Dim Start As Integer = 0
        Dim AF As TXTextControl.ApplicationField = Nothing
        For i As Integer = 0 To ChkToBeRemovedflds.Count - 1
            AF = ChkToBeRemovedflds(i)
            Start = txViewer_.ApplicationFields.GetItem(AF.ID).Start
            txViewer_.ApplicationFields.Remove(txViewer_.ApplicationFields.GetItem(AF.ID))
            ' Field Start values are one-based and selection positions are zero-based, hence the
            ' minus one here and in every other selection below.
            txViewer_.Select(Start - 1, 0)
            Dim ChkField As New ElbeZa.TxTextField.TxCheckboxField(txViewer_, AF)
            AddHandler ChkField.DataChanged, AddressOf FieldDataChanged
        Next
    End Sub
    ''' <summary>
    ''' Same steps as AddCheckBoxes, but it builds a dropdown wrapper for each recorded dropdown
    ''' field.
    ''' </summary>
    Private Sub AddDropdowns(ByVal DDToBeRemovedflds As List(Of TXTextControl.ApplicationField))
        Dim Start As Integer = 0
        Dim AF As TXTextControl.ApplicationField = Nothing
        For i As Integer = 0 To DDToBeRemovedflds.Count - 1
            AF = DDToBeRemovedflds(i)
            Start = txViewer_.ApplicationFields.GetItem(AF.ID).Start
            txViewer_.ApplicationFields.Remove(txViewer_.ApplicationFields.GetItem(AF.ID))
            txViewer_.Select(Start - 1, 0)
            Dim ChkField As New ElbeZa.TxTextField.TxDropDownField(txViewer_, AF)
            AddHandler ChkField.DataChanged, AddressOf FieldDataChanged
        Next
    End Sub
    Private Sub MergeFields()
        MergeAppFields(txViewer_.ApplicationFields)
        MergeTxtFields(txViewer_.TextFields)
    End Sub

    ''' <summary>
    ''' Used for the body and for each activated header or footer. Only fields whose first parameter
    ''' starts with es|, with or without a leading quote, are merged. The "t:" value picks image
    ''' insertion, table filling, or plain text replacement.
    ''' </summary>
    Private Sub MergeAppFields(ByVal AFC As TXTextControl.ApplicationFieldCollection)
        Dim FieldName As String = ""
        Dim FldType As String
        Dim ImageStartIndx As Integer
        Dim dt As System.Data.DataTable = Nothing
        Dim DtName As String
        Dim TableName As String = ""
        Dim MergeData As String
        Dim ls As LoadSettings = Main.GetLoadSettings()

        For Each AF As TXTextControl.ApplicationField In AFC
            FieldName = AF.Parameters(0)
            If FieldName.StartsWith("""" & "es|") Or FieldName.StartsWith("es|") Then
                DtName = TxCommon.GetMergeFieldValue(FieldName, "n:")
                MergeData = GetFieldData(FieldName)
                ' The end-notes RTF is appended from the Templates folder under the startup path
                ' the first time a field whose "n:" value ends in ".EN" gets non-blank data. Later
                ' matches are skipped through EndNotesAppended_.
                If DtName.Trim.EndsWith(".EN") And MergeData.Trim.Length > 0 Then
                    If Not EndNotesAppended_ Then
                        Dim filename As String = ""
                        filename = Application.StartupPath & "\Templates\EndNotes.rtf"
                        txViewer_.Append(filename, TXTextControl.StreamType.RichTextFormat, ls, TXTextControl.AppendSettings.AppendAsText)
                        EndNotesAppended_ = True

                    End If
                End If
                FldType = TxCommon.GetMergeFieldValue(AF.Parameters(0), "t:")
                Select Case FldType
                    Case FieldNode.FieldType.Img.ToString
                        ' The merged value is used as an image file name. The field text is
                        ' cleared, and the image is placed at the field's start. Any error from
                        ' adding the image is ignored, so the field is just left empty.
                        Dim Img As New TXTextControl.Image
                        Img.FileName = MergeData
                        Img.SaveMode = TXTextControl.ImageSaveMode.Filename

                        AF.Text = ""
                        ImageStartIndx = AF.Start
                        Try
                            txViewer_.Images.Add(Img, ImageStartIndx)
                        Catch ex As Exception

                        End Try

                    Case FieldNode.FieldType.tbl.ToString
                        TableName = TxCommon.GetMergeFieldValue(FieldName, "n:")
                        dt = ParentBO_.Documents.GetFieldDt(TableName)
                        ' Of the table names, only ThisRelationChild is filled here. Other table
                        ' names leave the field as it is.
                        Select Case TableName
                            Case "ThisRelationChild"
                                MergeChildrenInfo(AF, ChildParty.ThisRelation)
                        End Select


                    Case Else
                        AF.Text = MergeData
                End Select
            End If
        Next
    End Sub
    ''' <summary>
    ''' Empties the field and selects its position, so the current table and cell are taken from the
    ''' caret. The data starts in the row below the field. For example, a field in row 1 fills from
    ''' row 2 onward. A field outside any table raises an exception that names the field.
    ''' </summary>
    Private Sub MergeChildrenInfo(ByVal AppFld As TXTextControl.ApplicationField, ByVal childPartyType As ChildParty)
        Dim dv As DataView = ParentBO_.PartA.Children.GetDataView(childPartyType)
        MoveToField(AppFld)
        Dim ChildrenTable As TXTextControl.Table = txViewer_.Tables.GetItem
        If ChildrenTable Is Nothing Then Throw (New Exception(AppFld.Parameters(0) & " field is not in table."))
        Dim StartRowNum As Integer = ChildrenTable.Cells.GetItem.Row + 1
        FillChildrenData(ChildrenTable, StartRowNum, dv)

    End Sub

    ''' <summary>
    ''' Trims the table back to StartRowNum rows, then writes each non-blank child's FullName and
    ''' DOB into columns 1 and 2. The first child uses the existing row, and each later one adds a
    ''' row below the last filled row. For example, with children A, blank and B, A goes in the
    ''' start row, a row is added, and B goes in the next row.
    ''' </summary>
    Private Sub FillChildrenData(ByVal ChildrenTable As TXTextControl.Table, ByVal StartRowNum As Integer, ByVal dv As DataView)
        Dim HasBeenFilled As Boolean = False
        Dim myRowIndx As Integer = 1
        Dim RowAdded As Boolean = False

        ClearTextControlTable(ChildrenTable, StartRowNum)
        For i As Integer = 0 To dv.Count - 1
            With ChildrenTable.Cells
                If Not ParentBO_.PartA.Children.IsBlankRow(dv(i).Row) Then
                    If HasBeenFilled Then
                        ' The caret must be in the last filled row, because Rows.Add inserts
                        ' relative to the selection.
                        txViewer_.Selection.Start = .GetItem(StartRowNum, 1).Start - 1
                        txViewer_.Selection.Length = 0
                        RowAdded = ChildrenTable.Rows.Add(TXTextControl.TableAddPosition.Below, 1)
                        StartRowNum = StartRowNum + 1
                    End If

                    .GetItem(StartRowNum, 1).Text = ParentBO_.PartA.Children(dv(i), "FullName")
                    .GetItem(StartRowNum, 2).Text = ParentBO_.PartA.Children(dv(i), "DOB")
                    HasBeenFilled = True
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Clearing the field text first means the selection length is zero, so only the caret position
    ''' is set.
    ''' </summary>
    Private Sub MoveToField(ByVal AppFld As TXTextControl.ApplicationField)
        AppFld.Text = ""
        txViewer_.Selection.Start = AppFld.Start - 1
        txViewer_.Selection.Length = AppFld.Text.Length
    End Sub

    ''' <summary>
    ''' Same trimming rule as ClearTable. For example, with 4 rows and StartRowNum 2, rows 3 and 4
    ''' are removed, row 2 is emptied, and the caret is left in cell (2,1).
    ''' </summary>
    Private Sub ClearTextControlTable(ByVal SelectedTable As TXTextControl.Table, ByVal StartRowNum As Integer)

        Dim RowCount As Integer = SelectedTable.Rows.Count
        Dim ColCount As Integer

        ColCount = SelectedTable.Columns.Count
        If RowCount > StartRowNum Then
            txViewer_.Selection.Start = SelectedTable.Cells.GetItem(StartRowNum + 1, 1).Start - 1
            txViewer_.Selection.Length = SelectedTable.Cells.GetItem(RowCount, ColCount).Start - txViewer_.Selection.Start + SelectedTable.Cells.GetItem(RowCount, ColCount).Text.Length
            SelectedTable.Rows.Remove()
        End If
        RowCount = SelectedTable.Rows.Count
        If RowCount = StartRowNum Then
            For i As Integer = 1 To ColCount
                SelectedTable.Cells.GetItem(StartRowNum, i).Text = ""
            Next
        End If
        txViewer_.Selection.Start = SelectedTable.Cells.GetItem(StartRowNum, 1).Start
        txViewer_.Selection.Length = 0
    End Sub
    ''' <summary>
    ''' Plain text fields are matched on their Name with the same es| prefix test, and their text is
    ''' replaced with the looked-up data.
    ''' </summary>
    Private Sub MergeTxtFields(ByVal TFC As TXTextControl.TextFieldCollection)
        Dim FieldName As String = ""


        For Each tf As TXTextControl.TextField In TFC
            FieldName = tf.Name
            If FieldName.StartsWith("""" & "es|") Or FieldName.StartsWith("es|") Then
                tf.Text = GetFieldData(FieldName)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Each header and footer must be activated before its fields can be merged. The Finally block
    ''' deactivates it even when merging throws, and the exception is then passed on to the loader.
    ''' </summary>
    Private Sub MergeHeaderFooterFields()
        Dim Section As TXTextControl.Section
        For Each Section In txViewer_.Sections
            Dim hf As TXTextControl.HeaderFooter
            For Each hf In Section.HeadersAndFooters
                Try
                    ' activate the selected heaader/footer
                    hf.Activate()
                    MergeAppFields(hf.ApplicationFields)
                Catch ex As Exception
                    Throw
                Finally
                    ' deactivate the header/footer
                    hf.Deactivate()
                End Try
            Next
        Next
    End Sub


#Region "Get DB Data"
    ''' <summary>
    ''' Shades the body fields, then the fields in each header and footer, using the same activate
    ''' and deactivate steps. Here, errors from a header or footer are ignored, so shading goes on.
    ''' </summary>
    Private Sub SetSeperateFieldsBackColor()
        SetSeperateFieldsBackColor(txViewer_.ApplicationFields, txViewer_.TextFields)
        Dim Section As TXTextControl.Section
        For Each Section In txViewer_.Sections
            Dim hf As TXTextControl.HeaderFooter
            For Each hf In Section.HeadersAndFooters
                Try
                    ' activate the selected heaader/footer
                    hf.Activate()
                    SetSeperateFieldsBackColor(hf.ApplicationFields, hf.TextFields)
                Catch ex As Exception
                Finally
                    ' deactivate the header/footer
                    hf.Deactivate()
                End Try
            Next
        Next
    End Sub


    ''' <summary>
    ''' es| fields get TxCommon.FldShadeColor and every other field gets yellow. Each field is
    ''' colored by selecting its span. An error on one field skips only that field.
    ''' </summary>
    Private Sub SetSeperateFieldsBackColor(ByVal AFC As TXTextControl.ApplicationFieldCollection, ByVal TFC As TXTextControl.TextFieldCollection)
        Dim FieldName As String = ""
        Dim Shade As System.Drawing.Color = TxCommon.FldShadeColor

        For Each af As TXTextControl.ApplicationField In AFC
            Try
                FieldName = af.Parameters(0)
                If FieldName.StartsWith("""" & "es|") Or FieldName.StartsWith("es|") Then
                    Shade = TxCommon.FldShadeColor
                Else
                    Shade = System.Drawing.Color.Yellow
                End If
                txViewer_.Select(af.Start - 1, af.Length)
                txViewer_.Selection.TextBackColor = Shade
            Catch ex As Exception

            End Try

        Next

        For Each tf As TXTextControl.TextField In TFC
            Try
                FieldName = tf.Name
                If FieldName.StartsWith("""" & "es|") Or FieldName.StartsWith("es|") Then
                    Shade = TxCommon.FldShadeColor
                Else
                    Shade = System.Drawing.Color.Yellow
                End If
                txViewer_.Select(tf.Start - 1, tf.Length)
                txViewer_.Selection.TextBackColor = Shade
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Splits the field name into its "n:", "f:" and "t:" values and asks the documents object for
    ''' the data. Tbl fields and names without the es| prefix return an empty string. A Chk field
    ''' fetches the table value with an empty field part, and Main.GetCheckFldMergeData then turns
    ''' that value into the merge text using the "f:" part.
    ''' </summary>
    Private Function GetFieldData(ByVal FldFullName As String) As String
        Dim RetVal As String = ""
        Dim FieldCap As String = ""
        Dim FieldPart As String

        If FldFullName.StartsWith("""" & "es|") Or FldFullName.StartsWith("es|") Then

            Dim TableName As String = TxCommon.GetMergeFieldValue(FldFullName, "n:")
            FieldPart = TxCommon.GetMergeFieldValue(FldFullName, "f:")
            FieldCap = TxCommon.GetMergeFieldValue(FldFullName, "t:")
            Select Case FieldCap
                Case FieldNode.FieldType.tbl.ToString

                Case FieldNode.FieldType.Chk.ToString
                    'Special case for CheckBox
                    RetVal = ParentBO_.Documents.GetFieldData(TableName, "")
                    RetVal = Main.GetCheckFldMergeData(RetVal, FieldPart)
                Case Else
                    RetVal = ParentBO_.Documents.GetFieldData(TableName, FieldPart)
            End Select
        End If
        Return RetVal

    End Function

    ''' <summary>
    ''' Undoes the checkbox swap for each recorded field whose text field still exists. The ticked
    ''' state is read by comparing the text with TxCommon.TickedChar. It is then passed to
    ''' Main.GetCheckBoxFieldName when the replacement merge field is added at the same spot.
    ''' </summary>
    Private Sub PutApplicationChkBoxBack()
        Dim Start As Integer = 0
        Dim removed As Boolean = False
        Dim AF As TXTextControl.ApplicationField = Nothing
        Dim TF As TXTextControl.TextField = Nothing
        Dim Text As Boolean = False
        For i As Integer = 0 To CheckFieldList_.Count - 1
            AF = CheckFieldList_(i)
            TF = txViewer_.TextFields.GetItem(AF.ID)
            If TF IsNot Nothing Then
                Start = TF.Start
                Text = (TF.Text = TxCommon.TickedChar)
                With txViewer_
                    ' The box's own font is read before the text field is removed and set again at
                    ' the insert point, so the re-added merge field keeps that font.
                    .Select(Start - 1, TF.Length)
                    Dim FN As String = .Selection.FontName
                    Dim FS As Integer = .Selection.FontSize
                    removed = .TextFields.Remove(.TextFields.GetItem(AF.ID))
                    .Select(Start - 1, 0)
                    .Selection.FontName = FN
                    .Selection.FontSize = FS
                End With
                Main.AddMergeField(txViewer_, Main.GetCheckBoxFieldName(AF.Parameters(0), Text), AF.Text)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Undoes the dropdown swap. The chosen text and the "l:" value go into the new merge field's
    ''' name, and the original field text is kept as its display text.
    ''' </summary>
    Private Sub PutApplicationDropdownBack()
        Dim Start As Integer = 0
        Dim removed As Boolean = False
        Dim AF As TXTextControl.ApplicationField = Nothing
        Dim TF As TXTextControl.TextField = Nothing
        Dim Text As String = ""
        Dim ListName As String = ""
        For i As Integer = 0 To DDFieldList_.Count - 1
            AF = DDFieldList_(i)
            TF = txViewer_.TextFields.GetItem(AF.ID)
            If TF IsNot Nothing Then
                Start = TF.Start
                Text = TF.Text
                With txViewer_
                    removed = .TextFields.Remove(.TextFields.GetItem(AF.ID))
                    .Select(Start - 1, 0)
                End With
                ListName = TxCommon.GetMergeFieldValue(AF.Parameters(0), "l:")
                Main.AddMergeField(txViewer_, Main.GetDropdownFieldName(AF.Parameters(0), ListName, Text), AF.Text)
            End If
        Next
    End Sub


#End Region

#End Region

#Region "Processtime Event"


    Private Sub txViewer__Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txViewer_.Changed
        RaiseEvent OnDataChanged()
    End Sub
    Private Sub txViewer__TextFieldChanged(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs) Handles txViewer_.TextFieldChanged
        RaiseEvent OnDataChanged()
    End Sub
    ''' <summary>
    ''' Clicking a merge field selects the whole field, so it acts as one unit. Check fields that
    ''' IsChkFieldClickable accepts are left unselected. Any error is shown in a message box rather
    ''' than raised.
    ''' </summary>
    Private Sub txViewer__TextFieldClicked(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs) Handles txViewer_.TextFieldClicked

        Try
            If TypeOf e.TextField Is TXTextControl.ApplicationField Then
                Dim af As TXTextControl.ApplicationField = e.TextField
                If af.TypeName = "MERGEFIELD" Then
                    Select Case TxCommon.GetMergeFieldValue(af.Parameters(0), "t:")
                        Case FieldNode.FieldType.Chk.ToString
                            Dim FieldValue As String = TxCommon.GetMergeFieldValue(af.Parameters(0), "f:")
                            If Not Main.IsChkFieldClickable(FieldValue) Then
                                txViewer_.Select(af.Start - 1, af.Length)
                            End If
                        Case Else
                            txViewer_.Select(af.Start - 1, af.Length)
                    End Select
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try

    End Sub
    ''' <summary>
    ''' The field name is ignored. Every wrapper change is reported as a general data change, just
    ''' like edits to the viewer itself.
    ''' </summary>
    Private Sub FieldDataChanged(ByVal FieldName As String)
        RaiseEvent OnDataChanged()

    End Sub
    ''' <summary>
    ''' Passes the viewer's new zoom factor on to listeners.
    ''' </summary>
    Private Sub txViewer__Zoomed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txViewer_.Zoomed
        RaiseEvent OnZoomChanged(txViewer_.ZoomFactor)
    End Sub


#End Region



End Class
