' Runs a template editor built on a TX Text Control: a tree of data-provider fields, a document
' loaded from RTF or started blank, and a toolbar for inserting, deleting and editing merge
' fields. On load, each application field in the document is sorted into one of three lists;
' merge-field checkboxes and form checkboxes become interactive checkbox controls, form text
' fields become plain merge fields, and fields of other types are removed. Saving reverses the
' checkbox step, writing each box back as a merge field that records its ticked state, saves RTF,
' and then reloads the file so the live conversions are rebuilt. Edits of any kind set the shared
' DataChanged flag, which the save and close paths consult before prompting.
Imports TXTextControl
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data
Imports ElbeZa.TxTextField

Public Class ucTemplateDesigner

    ''' <summary>
    ''' Raised only after a successful save, carrying the full path that was written, which may
    ''' differ from the name the designer was opened with.
    ''' </summary>
    Public Event OnFileSaved(ByVal FileName As String)

    ''' <summary>
    ''' Counter for field IDs; AddFieldToList increments it before each use, so the first collected
    ''' field gets 1001, the next 1002, and the count keeps rising across reloads so IDs are not
    ''' reused while the control lives.
    ''' </summary>
    Dim SignedID_ As Integer = 1000
    Dim moDataProvider_ As IDataProvider
    Dim ParentContainer_ As Control = Nothing
    Dim SelectedNode_ As ElbeZa.Docs.FieldNode = Nothing
    ''' <summary>
    ''' True while the caret is outside any field; SetFieldMenu and IsOkToAddField use it to decide
    ''' which insert and delete buttons are enabled.
    ''' </summary>
    Dim OutsideFld_ As Boolean = True
    Dim mbDataChanged_ As Boolean = False
    Dim TemplateName_ As String = ""
    Dim UserTeplateLocation_ As String = ""
    Dim CheckFieldList_ As List(Of ApplicationField) 'List of check box fields
    Dim FormTextFieldList_ As List(Of ApplicationField) 'List of form text fields
    Dim OtherFormFieldList_ As List(Of ApplicationField) 'List of other form fields
    ''' <summary>
    ''' The field the caret is currently in, set on TextFieldEntered and cleared on TextFieldLeft;
    ''' DeleteField removes exactly this object.
    ''' </summary>
    Dim SelectedField_ As Object = Nothing

    Public Sub New(ByVal ParentContainer As Control, _
    ByVal TemplateName As String, ByVal UserTeplateLocation As String)
        InitializeComponent()
        ParentContainer_ = ParentContainer
        TemplateName_ = TemplateName
        UserTeplateLocation_ = UserTeplateLocation
    End Sub

    Private Sub ucTemplateDesigner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The provider is looked up from the registrar only if none was set, and must exist before
        ' LoadTree, which queries it.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider")
        End If

        'Load treeview nodes
        LoadTree()
        LoadTemplate()
        txDesigner_.ButtonBar = bbTop_
        tsTxTable_.TextControl = txDesigner_
        ' Cleared last because loading and converting fields edits the document, which would
        ' otherwise leave the designer marked as changed before the user has typed anything.
        DataChanged = False
    End Sub

    Friend Property DataChanged() As Boolean
        Get
            Return mbDataChanged_
        End Get
        Set(ByVal value As Boolean)
            mbDataChanged_ = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a two-level tree: one blue top-level node per field group, and under it one node per
    ''' field, carrying the field type and the FldName used when the field is inserted.
    ''' </summary>
    Private Sub LoadTree()
        Dim lobjDataTable As DataTable
        Dim lobjNode As FieldNode
        Dim lobjGroupNode As FieldNode = Nothing
        Dim FieldType As FieldNode.FieldType = FieldNode.FieldType.None
        Dim lobjFldGroupData As DataTable = Me.moDataProvider_.GetDocFieldGroupList
        lobjNode = Nothing
        lobjDataTable = Nothing
        tvFields_.Nodes.Clear()

        For Each lobjGroupData As DataRow In lobjFldGroupData.Rows
            ' Group nodes are built from the description alone and get no TemplateFldName here;
            ' only the field nodes below receive one.
            lobjGroupNode = New FieldNode(lobjGroupData("Description").ToString)
            tvFields_.Nodes.Add(lobjGroupNode)
            lobjGroupNode.ForeColor = Drawing.Color.Blue
            lobjDataTable = Me.moDataProvider_.GetDocFieldList(lobjGroupData.Item("FldGroupID"))

            For Each lAPRow As DataRow In lobjDataTable.Rows
                ' FldTypeID is converted straight to the FieldType enum, so its values must match
                ' that enum's members.
                FieldType = lAPRow("FldTypeID")
                lobjNode = New FieldNode(FieldType, lAPRow("Description").ToString)
                lobjGroupNode.Nodes.Add(lobjNode)
                lobjNode.TemplateFldName = lAPRow("FldName").ToString
            Next
        Next
        tvFields_.ExpandAll()
        ' The first group is selected when any group exists, which also fires AfterSelect and sets
        ' the initial button states.
        If tvFields_.Nodes.Count > 0 Then
            tvFields_.SelectedNode = tvFields_.Nodes(0)
            tvFields_.SelectedNode.EnsureVisible()
        End If

    End Sub

    ''' <summary>
    ''' Recreates the three field lists, opens the document, converts its fields and shades them;
    ''' SaveChanges calls it again after writing so the saved file is reopened in its editable form.
    ''' </summary>
    Private Sub LoadTemplate()
        CheckFieldList_ = New List(Of ApplicationField)
        FormTextFieldList_ = New List(Of ApplicationField)
        OtherFormFieldList_ = New List(Of ApplicationField)

        ' A blank or whitespace-only name starts a new document with all four header and footer
        ' areas created instead of loading a file.
        If TemplateName_.Trim.Length = 0 Then
            txDesigner_.HeadersAndFooters.Add(HeaderFooterType.Header Or HeaderFooterType.Footer Or HeaderFooterType.FirstPageHeader Or HeaderFooterType.FirstPageFooter)
        Else
            Dim lSetting As LoadSettings = Main.GetLoadSettings()
            txDesigner_.Load(TemplateName_, StreamType.RichTextFormat, lSetting)
        End If

        ' Field conversion has to run after the document is in place, and shading comes last so it
        ' also covers the checkbox controls and merge fields that conversion inserts.
        ShowFormFields()
        ElbeZa.TxTextField.TxCommon.ShowHeaderFieldsActivated(txDesigner_)
        ElbeZa.TxTextField.TxCommon.SetFieldsBackColor(txDesigner_, ElbeZa.TxTextField.TxCommon.FldShadeColor)
    End Sub

    ''' <summary>
    ''' Collects fields first and changes the document only after the enumeration ends, because the
    ''' three later passes remove fields from the very collection being enumerated.
    ''' </summary>
    Private Sub ShowFormFields()
        Dim lobjAppFld, lobjApplicationField As ApplicationField
        Dim lMrgFld, lMrgFldName, FieldValue As String

        Dim lAppFldEnumerator As TextFieldCollectionBase.TextFieldEnumerator = txDesigner_.ApplicationFields.GetEnumerator
        While lAppFldEnumerator.MoveNext()
            lobjAppFld = lAppFldEnumerator.Current
            TxCommon.SetAppFieldProperties(lobjAppFld)
            Select Case lobjAppFld.TypeName
                Case "MERGEFIELD"
                    lMrgFld = lobjAppFld.Parameters(0)
                    ' The field's type is read from its first parameter's "t:" part; only merge
                    ' fields of the checkbox type are collected, and only when that parameter does
                    ' not begin with the prefix tested below.
                    lMrgFldName = TxCommon.GetMergeFieldValue(lMrgFld, "t:")
                    'Get all check fields
                    Select Case lMrgFldName
                        Case FieldNode.FieldType.Chk.ToString
                            FieldValue = TxCommon.GetMergeFieldValue(lMrgFld, "n:")
                            If Not lMrgFld.StartsWith("""es|") Then
                                AddFieldToList(lobjAppFld, CheckFieldList_)
                            End If
                    End Select

                Case "FORMCHECKBOX"
                    AddFieldToList(lobjAppFld, CheckFieldList_)

                Case "FORMTEXT"
                    AddFieldToList(lobjAppFld, FormTextFieldList_)

                ' Any type name not matched above, including merge fields of non-checkbox type,
                ' ends up in OtherFormFieldList_ and is later deleted by RemoveFormField.
                Case Else
                    AddFieldToList(lobjAppFld, OtherFormFieldList_)
            End Select
        End While

        AddCheckBoxes(CheckFieldList_)
        AddFormTextField(FormTextFieldList_)
        RemoveFormField(OtherFormFieldList_)
    End Sub

    ''' <summary>
    ''' Adds an application filed to the supplied list and
    ''' if the field is a Form Field it will be replaced with a Merge Field
    ''' </summary>
    ''' <param name="AppFld">Application Field which will be vlaidated</param>
    ''' <param name="FieldList">The Field list which will be added with AppField</param>
    ''' <returns>Replaced AppField (either a Merge field or AppFld)</returns>
    ''' <remarks></remarks>
    Private Function AddFieldToList(ByVal AppFld As ApplicationField, _
    ByVal FieldList As List(Of ApplicationField)) As ApplicationField

        ' For merge fields and form checkboxes the list receives a new field that is not in the
        ' document; it shares the original's ID so later passes can find the live field with
        ' GetItem.
        Dim lMrgApp, lAppField As ApplicationField
        lMrgApp = Nothing
        lAppField = Nothing

        Select Case (AppFld.TypeName)
            Case "MERGEFIELD"
                lMrgApp = New ApplicationField(ApplicationFieldFormat.RTFonly, _
                    AppFld.TypeName, AppFld.Text, AppFld.Parameters)

            Case "FORMCHECKBOX" 'Convert (Form field checkbox to Merge field )
                Dim lName, defaultValue As String
                Dim lOP() As String
                lName = TxCommon.GetAppFieldParamValue(AppFld, "w:name")
                Dim IsCheck As Boolean = False
                ' A missing or unparsable "w:default" value falls through to the catch and leaves
                ' the box unchecked.
                Try
                    defaultValue = TxCommon.GetAppFieldParamValue(AppFld, "w:default")
                    IsCheck = CBool(defaultValue)
                Catch ex As Exception
                End Try
                ' The form field's name is wrapped as "n:name|" and serves as both the merge
                ' field's text and, via GetCheckBoxFieldName, its single parameter.
                lName = "n:" & lName & "|"
                ReDim lOP(0)
                lOP(0) = GetCheckBoxFieldName(lName, IsCheck)
                lMrgApp = New ApplicationField(ApplicationFieldFormat.RTFonly, "MERGEFIELD", lName, lOP)

            Case Else
                ' Other types, including FORMTEXT, are stored as the live field itself, so
                ' RemoveFormField can remove them directly.
                lMrgApp = AppFld


        End Select
        ' The original and its replacement get the same new ID; with SignedID_ at 1000, the first
        ' call sets both to 1001.
        SignedID_ += 1
        AppFld.ID = SignedID_
        lMrgApp.ID = SignedID_
        FieldList.Add(lMrgApp)
        Return lMrgApp
    End Function

    ''' <summary>
    ''' For each collected checkbox, the live field is found by the shared ID and removed, the caret
    ''' is put at one less than its Start, and a TxCheckboxField is built there from the stored
    ''' merge field; its DataChanged event feeds the designer's flag.
    ''' </summary>
    Private Sub AddCheckBoxes(ByVal ChkToBeRemovedflds As List(Of ApplicationField))
        Dim lOldApp As ApplicationField = Nothing
        Dim lFldStart As Integer = 0
        Dim lOldAppFld As ApplicationField = Nothing
        For lPos As Integer = 0 To ChkToBeRemovedflds.Count - 1
            lOldAppFld = ChkToBeRemovedflds.Item(lPos)

            ' Start is read before the removal, since the field is no longer available once
            ' removed.
            lFldStart = txDesigner_.ApplicationFields.GetItem(lOldAppFld.ID).Start
            txDesigner_.ApplicationFields.Remove(txDesigner_.ApplicationFields.GetItem(lOldAppFld.ID))
            txDesigner_.Select(lFldStart - 1, 0)

            Dim lobjCheckBoxField As New TxCheckboxField(txDesigner_, lOldAppFld)
            AddHandler lobjCheckBoxField.DataChanged, AddressOf FieldDataChanged
        Next

    End Sub

    ''' <summary>
    ''' Replaces each form text field with a merge field named after its "w:name" value, placed at
    ''' one less than the old field's Start.
    ''' </summary>
    Private Sub AddFormTextField(ByVal FormTextToBeRemovedflds As List(Of ApplicationField))
        Dim lFldName As String
        Dim lFldStart As Integer = 0
        Dim lFldText As String
        Dim lOldAppFld As ApplicationField = Nothing

        lFldName = System.Guid.NewGuid.ToString
        lFldText = ""
        For lPos As Integer = 0 To FormTextToBeRemovedflds.Count - 1
            lOldAppFld = FormTextToBeRemovedflds.Item(lPos)

            lFldStart = txDesigner_.ApplicationFields.GetItem(lOldAppFld.ID).Start
            txDesigner_.ApplicationFields.Remove(txDesigner_.ApplicationFields.GetItem(lOldAppFld.ID))
            txDesigner_.Select(lFldStart - 1, 0)

            lFldName = TxCommon.GetAppFieldParamValue(lOldAppFld, "w:name")
            ' Blank or whitespace-only text falls back to the field name, so a form field named
            ' "Amount" with no text shows "Amount".
            If lOldAppFld.Text.Trim.Length > 0 Then
                lFldText = lOldAppFld.Text
            Else
                lFldText = lFldName
            End If
            Main.AddMergeField(txDesigner_, lFldName, lFldText)
        Next

    End Sub

    ''' <summary>
    ''' The list holds the document's own field objects, as AddFieldToList returns them unchanged
    ''' for these types, so each can be removed directly.
    ''' </summary>
    Private Sub RemoveFormField(ByVal OtherFormFieldList_ As List(Of ApplicationField))
        For Each lOthFld As ApplicationField In OtherFormFieldList_
            txDesigner_.ApplicationFields.Remove(lOthFld)
        Next
    End Sub

    ''' <summary>
    ''' Prompts only when DataChanged is set, leaving Cancel untouched otherwise; Cancel is the
    ''' default button, Yes saves (which can still set Cancel if no file name is chosen), and No
    ''' clears the flag so the caller closes without saving.
    ''' </summary>
    Public Sub AskForSaveCurrentChanges(ByRef Cancel As Boolean)
        Dim lDR As DialogResult = Windows.Forms.DialogResult.Cancel
        If DataChanged = True Then
            lDR = MessageBox.Show("Do you want to save changes before closing?", "Save Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
            Select Case lDR
                Case Windows.Forms.DialogResult.Yes
                    Me.SaveChanges(Cancel)
                Case Windows.Forms.DialogResult.No
                    DataChanged = False
                Case Windows.Forms.DialogResult.Cancel
                    Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Reverses AddCheckBoxes before saving: each checkbox control still in the document is swapped
    ''' for a merge field whose name records whether it is ticked and whose text is the stored
    ''' field's text.
    ''' </summary>
    Private Sub PutApplicationChkBoxBack()
        Dim lFieldDeleted As Boolean = False
        Dim lFldStart As Integer = 0
        Dim lOldAppFld As ApplicationField = Nothing
        Dim lTxFld As TextField = Nothing
        Dim lIsCheck As Boolean = False

        For lPos As Integer = 0 To CheckFieldList_.Count - 1
            lOldAppFld = CheckFieldList_.Item(lPos)

            'Replace check box with merge field
            lTxFld = txDesigner_.TextFields.GetItem(lOldAppFld.ID)

            'Get field position
            If Not lTxFld Is Nothing Then
                lFldStart = lTxFld.Start
                ' A box counts as ticked only when its text is exactly the tick character.
                lIsCheck = (lTxFld.Text = TxCommon.TickedChar)

                ' The box's own font is read before the box is removed and reapplied after the
                ' caret moves, so the merge field keeps the font of the box it replaces.
                txDesigner_.Select(lFldStart - 1, lTxFld.Length)
                Dim lFntName As String = txDesigner_.Selection.FontName
                Dim lFntSize As Integer = txDesigner_.Selection.FontSize

                lFieldDeleted = txDesigner_.TextFields.Remove(txDesigner_.TextFields.GetItem(lOldAppFld.ID))
                txDesigner_.Select(lFldStart - 1, 0)

                txDesigner_.Selection.FontName = lFntName
                txDesigner_.Selection.FontSize = lFntSize

                Main.AddMergeField(txDesigner_, GetCheckBoxFieldName(lOldAppFld.Parameters(0), lIsCheck), lOldAppFld.Text)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The changes can be saved using the toolbar save button or
    ''' if any changes has been made by entering text within a txTextField
    ''' </summary>
    ''' <param name="Cancel">To determines the data should be saved or not when closing</param>
    ''' <remarks></remarks>
    Private Sub SaveChanges(ByRef Cancel As Boolean)
        Dim lFileName As String = ""
        ' A template already under the user template folder is overwritten without asking; any
        ' other path has its file name moved into that folder and offered in a save dialog, so
        ' location "Templates" and template "Shared\Invoice.rtf" suggest "Templates\Invoice.rtf".
        If TemplateName_.StartsWith(UserTeplateLocation_) Then
            lFileName = TemplateName_
        Else
            Dim lPath As String = UserTeplateLocation_
            If UserTeplateLocation_.EndsWith("\") Then
                lPath = UserTeplateLocation_
            Else
                lPath = UserTeplateLocation_ & "\"
            End If
            lPath &= TemplateName_.Substring(TemplateName_.LastIndexOf("\") + 1)
            lFileName = GetFileName(lPath)
        End If


        ' An empty name means the dialog was dismissed; Cancel is set and the document is left
        ' untouched, still holding its checkbox controls.
        If lFileName.Trim.Length = 0 Then
            Cancel = True
            Exit Sub
        End If

        ' The order matters: checkboxes become merge fields, the shading is reset to the window
        ' colour so it is not written out, the file is saved, and the reload restores both the
        ' controls and the shading.
        PutApplicationChkBoxBack()

        ElbeZa.TxTextField.TxCommon.SetFieldsBackColor(txDesigner_, SystemColors.Window)
        'This method can save template and user template
        Dim lSetting As New SaveSettings
        ' The control's page size is handed on to the save settings so it is written into the
        ' file.
        lSetting.PageSize = txDesigner_.PageSize
        txDesigner_.Save(lFileName, TXTextControl.StreamType.RichTextFormat, lSetting)
        ' The saved path becomes the current template, so later saves of the same file go straight
        ' to the folder path without a dialog.
        TemplateName_ = lFileName
        LoadTemplate()
        RaiseEvent OnFileSaved(lFileName)

        DataChanged = False
    End Sub

    ''' <summary>
    ''' Returns "" when the user cancels, otherwise the chosen path with ".rtf" appended if missing;
    ''' "Letter" becomes "Letter.rtf", while "Letter.RTF" is kept because the comparison ignores
    ''' case.
    ''' </summary>
    Private Function GetFileName(ByVal ExistingFileName As String) As String
        Dim lFileName As String = ""
        Using lsFD As New SaveFileDialog
        With lsFD
            .DefaultExt = "rtf"
            .RestoreDirectory = True
            .OverwritePrompt = True
            .CheckPathExists = True
            .Filter = "Rich Text format (*.rtf)|*.rtf"
            .FileName = ExistingFileName
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                lFileName = .FileName
                If Not lFileName.EndsWith(".rtf", StringComparison.CurrentCultureIgnoreCase) Then
                    lFileName = lFileName & ".rtf"
                End If
            End If
        End With
        End Using
        Return lFileName
    End Function


    ''' <summary>
    ''' Creates a merge field, records it in CheckFieldList_ with a new ID so
    ''' PutApplicationChkBoxBack will write it back on save, and places a live checkbox control for
    ''' it.
    ''' </summary>
    Private Function AddMergeChkField(ByVal FldName As String, _
    ByVal FldText As String) As ApplicationField
        Dim lchk As ApplicationField = Nothing
        lchk = Nothing
        Dim lchkfldAdded As ApplicationField = Nothing
        lchk = Main.GetMergeField(FldName, FldText)
        lchkfldAdded = AddFieldToList(lchk, CheckFieldList_)
        Dim lobjCheckBoxField As New TxCheckboxField(txDesigner_, lchkfldAdded)
        AddHandler lobjCheckBoxField.DataChanged, AddressOf FieldDataChanged

        Return lchk
    End Function

    Private Sub StartSpellCheck()
        'Make sure the control has been initialized
        If RapidSpellAsYouType1.TextControl Is Nothing Then
            With Me.RapidSpellAsYouType1
                .TextControl = txDesigner_
                .UserDictionaryFile = CIS.Common.GetUserDictionaryFileName()

            End With
            With Me.RapidSpellDialog1
                .TextControl = txDesigner_
                ' The dialog reuses the as-you-type checker's dictionary file, so words added in
                ' either land in the same file.
                .UserDictionaryFile = RapidSpellAsYouType1.UserDictionaryFile
            End With
            With Me.RapidSpellAYTDialogCoupler1
                .RapidSpellAsYouType = RapidSpellAsYouType1
                .RapidSpellDialog = RapidSpellDialog1
            End With
        End If
        RapidSpellDialog1.Check()

    End Sub

    Private Sub AddSystemField()
        ' Nothing is inserted when no tree node is selected; the field's FldName is inserted with
        ' the node text as its display text.
        If SelectedNode_ Is Nothing Then Return

        Main.AddMergeField(txDesigner_, SelectedNode_.TemplateFldName, SelectedNode_.Text)
        txDesigner_.Focus()
    End Sub

#Region "Button event handlers"
    Private Sub tvFields__AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFields_.AfterSelect
        Try
            ' Every selection change re-runs SetFieldMenu, since whether a system field can be
            ' added depends on the selected node.
            Me.SelectedNode_ = e.Node
            SetFieldMenu()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tvFields__NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvFields_.NodeMouseDoubleClick
        Try
            ' Double-click applies the same check that enables the add button, so group nodes and
            ' clicks made while inside a field insert nothing.
            If IsOkToAddField() Then
                AddSystemField()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsAddSysFld__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsAddSysFld_.Click
        Try
            AddSystemField()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsChkBox__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsChkBox_.Click
        Try
            Dim lchkboxFld As String
            ' Each new checkbox gets a GUID-based name in the "n:name|" form, so names don't
            ' collide; it starts unchecked with the caption "CheckBox1".
            lchkboxFld = "n:" & System.Guid.NewGuid.ToString & "|"

            lchkboxFld = GetCheckBoxFieldName(lchkboxFld, False)
            AddMergeChkField(lchkboxFld, "CheckBox1")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub tsTxtFld__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsTxtFld_.Click
        Try
            Dim EmptyFld As String
            ' Built like a new checkbox name, then turned into a text field name with the Txt type
            ' and inserted with the caption "Empty Field".
            EmptyFld = "n:" & System.Guid.NewGuid.ToString & "|"
            EmptyFld = GetTextFieldName(EmptyFld, FieldNode.FieldType.Txt)
            Main.AddMergeField(txDesigner_, EmptyFld, "Empty Field")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub tsSpellCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSpellCheck.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Me.StartSpellCheck()
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The wait cursor is reset in Finally, so it is restored whether the check ends
            ' normally or fails.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub tsFindReplace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsFindReplace.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Opens the text control's built-in find and replace dialog.
            txDesigner_.Replace()
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub tsSave__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsSave_.Click
        ' The Cancel result is not used here; a cancelled dialog simply leaves the document
        ' unsaved.
        Dim lbCancel As Boolean = False
        Try
            SaveChanges(lbCancel)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsClose__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsClose_.Click
        Dim lbCancel As Boolean
        Try
            Dim lFld As ApplicationField

            For Each lFld In txDesigner_.ApplicationFields
                For i As Integer = 0 To lFld.Parameters.Length - 1
                Next
            Next

            ' Closing stops if the user cancels the prompt or the save dialog; otherwise the
            ' parent is closed only if it is a Form, and other parent types are left open.
            AskForSaveCurrentChanges(lbCancel)
            If lbCancel Then Exit Sub
            If ParentContainer_ IsNot Nothing Then
                If TypeOf ParentContainer_ Is Form Then
                    CType(ParentContainer_, Form).Close()
                End If
            End If
        Catch ex As Exception
            ' Error messages are suppressed once the user has chosen to cancel.
            If Not lbCancel Then
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
            End If
        End Try
    End Sub
#End Region
    'Events triggered when text control get changed. by dchanged property

    Private Sub FieldDataChanged(ByVal FieldName As String)
        DataChanged = True
    End Sub

    Private Sub FieldPropertyChanged()
        DataChanged = True
    End Sub

    ''' <summary>
    ''' Any edit in the control marks the template as changed, including those made by field
    ''' conversion during a reload.
    ''' </summary>
    Private Sub txDesigner__Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txDesigner_.Changed
        DataChanged = True
    End Sub

    Private Sub txDesigner__TextFieldChanged(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs) Handles txDesigner_.TextFieldChanged
        DataChanged = True
    End Sub

    Private Sub txDesigner__TextFieldDoubleClicked(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs) Handles txDesigner_.TextFieldDoubleClicked
        Try
            If TypeOf e.TextField Is ApplicationField Then
                Dim lAppField As ApplicationField = e.TextField
                ' Only merge fields open a properties dialog; the "t:" type in the first parameter
                ' picks the dropdown dialog for Ddf fields and the text dialog for all other
                ' types.
                If lAppField.TypeName = "MERGEFIELD" Then
                    'Merge field or Form Field
                    Dim lFldType As String = TxCommon.GetMergeFieldValue(lAppField.Parameters(0), "t:")
                    Select Case lFldType
                        Case FieldNode.FieldType.Ddf.ToString
                            Dim frm As frmMergeDropdownProperties = Nothing
                            frm = New frmMergeDropdownProperties(lAppField)
                            ' The dialog's OnUpdate marks the template as changed, and the form is
                            ' disposed once its modal session ends.
                            AddHandler frm.OnUpdate, AddressOf FieldPropertyChanged
                            frm.ShowDialog()
                            frm.Dispose()

                        Case Else
                            Dim frm As frmMergeTextProperties = Nothing
                            frm = New frmMergeTextProperties(lAppField)
                            AddHandler frm.OnUpdate, AddressOf FieldPropertyChanged
                            frm.ShowDialog()
                            frm.Dispose()
                    End Select
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub txDesigner__TextFieldEntered(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs) Handles txDesigner_.TextFieldEntered
        OutsideFld_ = False
        ' The menu is refreshed from OutsideFld_, so the flag has to be set before the call.
        SetFieldMenu()
        SelectedField_ = e.TextField
    End Sub

    Private Sub txDesigner__TextFieldLeft(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs) Handles txDesigner_.TextFieldLeft
        OutsideFld_ = True
        SetFieldMenu()
        SelectedField_ = Nothing
    End Sub

    ''' <summary>
    ''' Inside a field, new text fields and checkboxes cannot be inserted and only delete is
    ''' offered; adding a system field also needs a suitable tree node.
    ''' </summary>
    Private Sub SetFieldMenu()
        tsTxtFld_.Enabled = OutsideFld_
        tsChkBox_.Enabled = OutsideFld_
        tsAddSysFld_.Enabled = IsOkToAddField()
        tsDeleteSysFld_.Enabled = Not OutsideFld_
    End Sub

    Private Function IsOkToAddField() As Boolean
        ' True only when a node is selected, the caret is outside every field, and the node's
        ' TemplateFldName is not blank.
        Return SelectedNode_ IsNot Nothing AndAlso (OutsideFld_ And SelectedNode_.TemplateFldName.ToString.Trim.Length > 0)
    End Function


    Private Sub tsDeleteSysFld__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsDeleteSysFld_.Click
        Try
            Me.DeleteField(txDesigner_)
            ' The caret is treated as outside a field after a delete so the insert buttons come
            ' back at once.
            OutsideFld_ = True
            SetFieldMenu()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the current field inside tx text control
    ''' </summary>
    ''' <param name="TextCtrl">TxCtrlas an object </param>
    ''' <remarks></remarks>
    Friend Sub DeleteField(ByVal TextCtrl As TXTextControl.TextControl)
        ' Does nothing when no field is selected; TextField and ApplicationField objects are
        ' removed from their own collections, and any other type throws.
        If SelectedField_ IsNot Nothing Then
            If TypeOf SelectedField_ Is TextField Then
                TextCtrl.TextFields.Remove(CType(SelectedField_, TextField), False)
            ElseIf TypeOf SelectedField_ Is ApplicationField Then
                TextCtrl.ApplicationFields.Remove(CType(SelectedField_, ApplicationField), False)
            Else
                Throw New System.Exception("Invalid field control type.")
            End If
            DataChanged = True
        End If
    End Sub

    Private Sub tsHelp__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsHelp_.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Failures opening help are shown to the user and the cursor is reset.
            Utility.OnHelp("102")
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
