' Shows a rich-text template in a TX Text Control viewer and fills its merge fields from the
' parent purchase, then supports editing, spell checking, printing and PDF/RTF export.
' LoadTemplate resets the viewer and calls OnLoadTemplate. That method swaps clickable check merge
' fields for checkbox fields, merges "es|" fields in the body and in headers and footers, shades
' them and sets the edit mode. Reading TemplateData reverses the checkbox swap on the visible
' document before saving it as RTF. Print and the exports first copy the content into a newly
' created hidden TextControl, and printing draws a faint DEMO watermark while the licence status
' is DEMO.
#Region "Imports"
Imports TXTextControl
Imports ElbeZa.TxTextField.TxCommon
Imports ElbeZa.HUD.Common
Imports ElbeZa.TxTextField

#End Region

Partial Public Class ucTemplateViewer

    ''' <summary>
    ''' Raised for viewer edits, text field changes and checkbox DataChanged events, so listeners
    ''' get one notification for every kind of change.
    ''' </summary>
    Public Event OnDataChanged()
    Public Event OnZoomChanged(ByVal NewFactor As Integer)

    ''' <summary>
    ''' Counter for IDs given to clickable check fields; it is incremented before use, so the first
    ''' marked field gets 1001. The ID is how AddCheckBoxes and PutApplicationChkBoxBack find the
    ''' same field again after it is removed and re-added.
    ''' </summary>
    Private SignedID_ As Integer = 1000

    ''' <summary>
    ''' Source of all merge values; GetFieldData reads through its Documents member.
    ''' </summary>
    Dim ParentBO_ As BO.Purchase

    ''' <summary>
    ''' Blank name makes OnLoadTemplate set the viewer read-only; any other name makes it editable.
    ''' </summary>
    Private TemplateName_ As String = ""
    Private TemplateData_ As String = ""

    ''' <summary>
    ''' Recreated for every print or export by SetHiddenTextControl, so each output starts from a
    ''' fresh copy of the viewer content.
    ''' </summary>
    Private WithEvents txTextHiddenControl_ As TextControl

    ''' <summary>
    ''' Declared WithEvents so PrintDoc__PrintPage can draw the watermark; a new instance is made on
    ''' each Print call.
    ''' </summary>
    Private WithEvents PrintDoc_ As Printing.PrintDocument

    Dim hudLicense_ As HUDKey.clsMain = Nothing
    ''' <summary>
    ''' Starts as DEMO and is only replaced in the Load handler, so printing before the control has
    ''' loaded draws the watermark.
    ''' </summary>
    Dim licStatus_ As HUDKey.clsMain.HUDModStatus = HUDKey.clsMain.HUDModStatus.DEMO
    ''' <summary>
    ''' Check merge fields that were swapped for checkboxes; replaced with a new list on every load
    ''' and read by PutApplicationChkBoxBack to undo the swap.
    ''' </summary>
    Dim CheckFieldList_ As List(Of ApplicationField)

    ''' <summary>
    ''' Links the button bar and the table tool strip to the viewer and applies the caller's zoom
    ''' before any template is loaded.
    ''' </summary>
    Public Sub New(ByVal Parent As BO.Purchase, ByVal ZoomFactor As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent call.
        ParentBO_ = Parent
        Me.txViewer_.ButtonBar = Me.bbTop_
        Me.txViewer_.ZoomFactor = ZoomFactor

        tsTxTable_.TextControl = txViewer_

    End Sub

    Private Sub ucTemplateViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Queries the UDF module status with empty extra arguments; the result only decides
        ' whether printed pages get the watermark.
        hudLicense_ = New HUDKey.clsMain()
        licStatus_ = hudLicense_.GetModuleStatus(HUDKey.clsMain.enumHudModule.UDF, "", "", False)
    End Sub

#Region "Public Property"
    Public ReadOnly Property licenseStatus() As HUDKey.clsMain.HUDModStatus
        Get
            Return licStatus_
        End Get
    End Property

    Public ReadOnly Property TxViewerControl() As TextControl
        Get
            Return txViewer_
        End Get
    End Property

    ''' <summary>
    ''' OnLoadTemplate sets EditMode itself, so a value set here is overwritten by the next
    ''' LoadTemplate call.
    ''' </summary>
    Public WriteOnly Property AllowEdit() As Boolean

        Set(ByVal value As Boolean)
            If value Then
                txViewer_.EditMode = EditMode.Edit
            Else
                txViewer_.EditMode = EditMode.ReadAndSelect
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reading this property changes the visible document: checkboxes are turned back into merge
    ''' fields and field shading is reset to the window colour before the RTF is produced.
    ''' </summary>
    Public ReadOnly Property TemplateData() As String

        Get
            Dim TemplateText As String = ""

            'Puts back the application check fields to text field check box
            PutApplicationChkBoxBack()

            'set the fields backcolor to normal when saving
            SetFieldsBackColor(txViewer_, SystemColors.Window)

            txViewer_.Save(TemplateText, StringStreamType.RichTextFormat)
            Return TemplateText

        End Get
    End Property

#End Region


    ''' <summary>
    ''' Loads an RTF file by name into a cleared viewer, then runs the field processing in
    ''' OnLoadTemplate.
    ''' </summary>
    Public Sub LoadTemplate(ByVal TemplateName As String)

        TemplateName_ = TemplateName
        CheckFieldList_ = New List(Of ApplicationField)
        txViewer_.ResetContents()
        Dim LoadSettings As LoadSettings = GetLoadSettings()
        txViewer_.Load(TemplateName, StreamType.RichTextFormat, LoadSettings)
        OnLoadTemplate()


    End Sub

    ''' <summary>
    ''' Blank data, for example "   ", trims to length 0 and falls back to loading TemplateName as a
    ''' file; otherwise the string itself is loaded as RTF.
    ''' </summary>
    Public Sub LoadTemplate(ByVal TemplateName As String, ByVal TemplateData As String)

        If TemplateData.Trim.Length > 0 Then
            TemplateName_ = TemplateName
            TemplateData_ = TemplateData
            CheckFieldList_ = New List(Of ApplicationField)
            txViewer_.ResetContents()
            Dim LoadSettings As LoadSettings = GetLoadSettings()
            txViewer_.Load(TemplateData, StringStreamType.RichTextFormat, LoadSettings)
            OnLoadTemplate()
        Else
            LoadTemplate(TemplateName)

        End If

    End Sub

    ''' <summary>
    ''' The content is copied to the hidden control before the dialog opens, so the page range can
    ''' run from 1 to the copy's page count.
    ''' </summary>
    Public Sub Print()
        Dim PrintDialog As New PrintDialog
        Dim DialogResult As DialogResult

        loadDataToHiddenTxCtrl()

        PrintDoc_ = New Printing.PrintDocument
        With PrintDialog
            .Document = PrintDoc_
            .AllowSomePages = True
            .PrinterSettings.FromPage = 1
            .PrinterSettings.ToPage = txTextHiddenControl_.Pages
        End With


        DialogResult = PrintDialog.ShowDialog()
        If DialogResult = DialogResult.OK Then
            ' PrintDoc__PrintPage runs for each page during this call and adds the watermark when
            ' needed.
            txTextHiddenControl_.Print(PrintDoc_)
        End If
    End Sub

    ''' <summary>
    ''' Exports the hidden copy with shading reset, so the viewer's field colours do not appear in
    ''' the PDF.
    ''' </summary>
    Public Sub SaveAsPDF(ByVal FileName As String)
        loadDataToHiddenTxCtrl()

        txTextHiddenControl_.Save(FileName, StreamType.AdobePDF)

    End Sub

    ''' <summary>
    ''' Unlike the PDF export, this runs the field removal helpers on the copy before saving, so the
    ''' visible document keeps its fields.
    ''' </summary>
    Public Sub SaveAsRTF(ByVal FileName As String)
        loadDataToHiddenTxCtrl()

        'remove text limited fields
        RemoveAppFields(txTextHiddenControl_, txTextHiddenControl_.ApplicationFields)
        RemoveTextFields(txTextHiddenControl_, txTextHiddenControl_.TextFields)
        RemoveHeaderFooterFields(txTextHiddenControl_)

        txTextHiddenControl_.Save(FileName, StreamType.RichTextFormat)
    End Sub

    ''' <summary>
    ''' The wiring runs only on the first call, guarded by the as-you-type checker still having no
    ''' TextControl. The dialog and the as-you-type checker share one user dictionary file. The
    ''' dialog check itself runs on every call.
    ''' </summary>
    Public Sub StartSpellCheck()
        'Intiate Rapid spell check 
        'Make sure that its only started one time
        If RapidSpellAsYouType1.TextControl Is Nothing Then
            With RapidSpellAsYouType1
                .TextControl = txViewer_
                .UserDictionaryFile = Common.GetUserDictionaryFileName()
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

    ''' <summary>
    ''' Serialises the viewer to an RTF string and loads it into a new hidden control, then resets
    ''' field and header/footer shading on the copy.
    ''' </summary>
    Private Sub loadDataToHiddenTxCtrl()
        Dim txdata As String = ""

        Try
            SetHiddenTextControl()

            txViewer_.Save(txdata, StringStreamType.RichTextFormat)
            Dim LoadSettings As LoadSettings = GetLoadSettings()
            txTextHiddenControl_.Load(txdata, StringStreamType.RichTextFormat, LoadSettings)
            SetFieldsBackColor(txTextHiddenControl_, SystemColors.Window)
            'set header/footer field backcolor to normal
            SetHeaderFooterFieldsBackColor(txTextHiddenControl_, SystemColors.Window)

        Catch ex As Exception
            Throw
        Finally
            ' The control is only taken out of Controls, not disposed, so callers can still print
            ' or save it; SetHiddenTextControl disposes it on the next call.
            If Controls.Contains(txTextHiddenControl_) Then
                Controls.Remove(txTextHiddenControl_)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Detaches and disposes any previous hidden control, creates a new one in page view, sends it
    ''' to the back and adds it to Controls so it has a parent while content is loaded.
    ''' </summary>
    Private Sub SetHiddenTextControl()

        If Controls.Contains(txTextHiddenControl_) Then
            Controls.Remove(txTextHiddenControl_)
        End If

        If txTextHiddenControl_ IsNot Nothing Then
            txTextHiddenControl_.Dispose()
        End If

        txTextHiddenControl_ = New TextControl
        With txTextHiddenControl_
            .Name = "txTextHiddenControl_"
            .ViewMode = ViewMode.PageView
            .SendToBack()
        End With

        Controls.Add(txTextHiddenControl_)

    End Sub

    ''' <summary>
    ''' draw demo in the background if not activated
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PrintDoc__PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDoc_.PrintPage

        Dim Graphics As Graphics = Nothing

        ' Only DEMO status draws a watermark; any other status leaves the page as the text control
        ' printed it.
        If licStatus_ = HUDKey.clsMain.HUDModStatus.DEMO Then

            Graphics = e.Graphics

            'translate the graphic by shifting the origin
            Graphics.TranslateTransform(75, 675)

            'rotate it by 290 degrees in landscape, 320 degrees in portrait
            Dim angle As Single
            If e.PageSettings.Landscape Then
                angle = 290
            Else
                angle = 320
            End If

            ' GDI+ rotates clockwise, so 320 degrees is 40 degrees anticlockwise and 290 is 70
            ' degrees anticlockwise, and the text rises from the moved origin toward the upper
            ' right.
            Graphics.RotateTransform(angle)
            ' Alpha 20 of 255 gives about 8 percent opacity, so the watermark stays behind
            ' readable text.
            Using DemoFont As New Font("Arial", 100, FontStyle.Bold), DemoBrush As New SolidBrush(Color.FromArgb(20, Color.Black))
                Graphics.DrawString("DEMO", DemoFont, DemoBrush, 0, 0)
            End Using

        End If

    End Sub

#Region "Merge field procedure"

    ''' <summary>
    ''' The order matters. Check fields are swapped first, so they are no longer application fields
    ''' when MergeFields runs and their values are not overwritten. Shading comes after merging, so
    ''' it covers the merged text.
    ''' </summary>
    Private Sub OnLoadTemplate()
        SetAllFields()
        ShowHeaderFieldsActivated(txViewer_)
        MergeFields()
        MergeHeaderFooterFields()
        SetSeperateFieldsBackColor()

        'set the edit mode based on the template
        If TemplateName_.Trim.Length = 0 Then
            'no template name then read only
            txViewer_.EditMode = EditMode.ReadAndSelect
        Else
            'template name given then editable
            txViewer_.EditMode = EditMode.Edit
        End If


        'scroll back to the top
        txViewer_.ScrollLocation = New Point(txViewer_.ScrollLocation.X, 0)
    End Sub

#Region "Setting Application field Types"

    ''' <summary>
    ''' Each application field gets its properties set. Only MERGEFIELDs of type Chk whose field
    ''' name is clickable are given an ID and queued. The Ddf case does nothing. The swap to
    ''' checkboxes happens after the loop, so fields are not removed while the collection is being
    ''' enumerated.
    ''' </summary>
    Private Sub SetAllFields()
        Dim MergeData As String
        Dim AppFld As ApplicationField
        Dim FldName As String
        For Each tf As TextField In txViewer_.ApplicationFields

            AppFld = CType(tf, ApplicationField)

            SetAppFieldProperties(AppFld)
            Select Case AppFld.TypeName
                Case "MERGEFIELD"
                    MergeData = GetMergeFieldValue(AppFld.Parameters(0), "t:")

                    Select Case MergeData
                        Case FieldNode.FieldType.Chk.ToString
                            'Add application related checkfields

                            'Get field name to check whether its editable or read only
                            FldName = GetMergeFieldValue(AppFld.Parameters(0), "f:")

                            If Main.IsChkFieldClickable(FldName) Then
                                SignedID_ = SignedID_ + 1
                                'Mark this field for later printing as text field check box
                                AppFld.ID = SignedID_
                                CheckFieldList_.Add(AppFld)
                            End If

                        Case FieldNode.FieldType.Ddf.ToString

                    End Select

            End Select
        Next

        'Add Checkfield from Merge field to check box field
        AddCheckBoxes(CheckFieldList_)

    End Sub
#Region "add check box field"

    ''' <summary>
    ''' Each queued field is found again by ID and its start position is kept before it is removed.
    ''' The caret is placed at Start - 1, the selection index the code uses for a field start
    ''' throughout, and a TxCheckboxField built from the original field is inserted there. Its
    ''' DataChanged event is forwarded as OnDataChanged.
    ''' </summary>
    Private Sub AddCheckBoxes(ByVal ChkToBeRemovedflds As List(Of ApplicationField))
        Dim AppFld As ApplicationField = Nothing
        Dim StartPos As Integer = 0
        For inc As Integer = 0 To ChkToBeRemovedflds.Count - 1
            AppFld = ChkToBeRemovedflds.Item(inc)

            StartPos = txViewer_.ApplicationFields.GetItem(AppFld.ID).Start

            txViewer_.ApplicationFields.Remove(txViewer_.ApplicationFields.GetItem(AppFld.ID))

            'add the checkfield from the field data 
            txViewer_.Select(StartPos - 1, 0)

            Dim c As New TxCheckboxField(txViewer_, AppFld)
            AddHandler c.DataChanged, AddressOf FieldDataChanged
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Covers only the main text; header and footer fields are handled by MergeHeaderFooterFields.
    ''' </summary>
    Private Sub MergeFields()
        MergeAppFields(txViewer_.ApplicationFields)
        MergeTxtFields(txViewer_.TextFields)
    End Sub

    ''' <summary>
    ''' Only fields whose first parameter starts with es| or with a double quote and es| are merged.
    ''' For Img fields the value is used as an image file name, the field text is cleared and the
    ''' image is inserted at the field start. An exception from Images.Add is swallowed, which
    ''' leaves the field empty. All other types get the value as text.
    ''' </summary>
    Private Sub MergeAppFields(ByVal AFC As ApplicationFieldCollection)
        Dim FieldName As String = ""
        Dim AppFld As ApplicationField
        Dim TxDeFld As String
        Dim MergeDataType As String

        For Each tf As TextField In AFC
            AppFld = CType(tf, ApplicationField)

            FieldName = AppFld.Parameters(0)
            If FieldName.StartsWith("""es|") Or FieldName.StartsWith("es|") Then
                TxDeFld = GetFieldData(FieldName)

                MergeDataType = GetMergeFieldValue(AppFld.Parameters(0), "t:")

                Select Case MergeDataType
                    Case FieldNode.FieldType.Img.ToString
                        'for image
                        Dim Image As TXTextControl.Image = New TXTextControl.Image
                        Image.FileName = TxDeFld
                        Image.SaveMode = ImageSaveMode.Auto
                        AppFld.Text = ""

                        Dim StartPos As Integer = AppFld.Start
                        Try
                            txViewer_.Images.Add(Image, StartPos)
                        Catch ex As Exception

                        End Try

                    Case Else
                        'set all data  
                        AppFld.Text = TxDeFld

                End Select

            End If
        Next


    End Sub

    ''' <summary>
    ''' Text fields are keyed by Name rather than by a parameter, but use the same es| prefix test
    ''' and the same value lookup.
    ''' </summary>
    Private Sub MergeTxtFields(ByVal TFC As TextFieldCollection)
        Dim FieldName As String = ""
        Dim TxtFld As TextField
        Dim TxDeFld As String
        For Each TxtFld In TFC
            FieldName = TxtFld.Name


            If FieldName.StartsWith("""es|") Or FieldName.StartsWith("es|") Then
                TxDeFld = GetFieldData(FieldName)
                TxtFld.Text = TxDeFld
            End If
        Next

    End Sub

    ''' <summary>
    ''' Each header or footer is activated so its fields can be edited. Deactivate sits in Finally,
    ''' so a failure does not leave it active, and the exception is still rethrown.
    ''' </summary>
    Private Sub MergeHeaderFooterFields()

        For Each Section As Section In txViewer_.Sections
            For Each HeadFoot As HeaderFooter In Section.HeadersAndFooters
                Try
                    HeadFoot.Activate()
                    MergeAppFields(HeadFoot.ApplicationFields)
                Catch ex As Exception
                    Throw
                Finally
                    HeadFoot.Deactivate()
                End Try
            Next
        Next


    End Sub

#End Region

#Region "Setting Field back color"

    ''' <summary>
    ''' Same walk as MergeHeaderFooterFields, but errors are swallowed, so one failing header or
    ''' footer does not stop the rest from being shaded.
    ''' </summary>
    Private Sub SetSeperateFieldsBackColor()

        SetSeperateFieldsBackColor(txViewer_.ApplicationFields, txViewer_.TextFields)

        'header/footer
        For Each Section As Section In txViewer_.Sections
            For Each HeadFoot As HeaderFooter In Section.HeadersAndFooters
                Try
                    HeadFoot.Activate()
                    SetSeperateFieldsBackColor(HeadFoot.ApplicationFields, HeadFoot.TextFields)
                Catch ex As Exception

                Finally
                    HeadFoot.Deactivate()
                End Try

            Next
        Next
    End Sub

    ''' <summary>
    ''' Fields with the es| prefix get FldShadeColor and all others get yellow. The colour is chosen
    ''' again for each field. Each field is selected to colour it, so the viewer's selection is
    ''' moved, and an error on one field is ignored so the loop continues.
    ''' </summary>
    Private Sub SetSeperateFieldsBackColor(ByVal AFC As ApplicationFieldCollection, ByVal TFC As TextFieldCollection)
        Dim txtfldsData As String = ""
        Dim bk As Color = FldShadeColor

        For Each AppFld As ApplicationField In AFC
            Try

                txtfldsData = AppFld.Parameters(0)

                If txtfldsData.StartsWith("""es|") Or txtfldsData.StartsWith("es|") Then
                    bk = FldShadeColor

                Else
                    bk = Color.Yellow
                End If

                txViewer_.Select(AppFld.Start - 1, AppFld.Length)
                txViewer_.Selection.TextBackColor = bk


            Catch ex As Exception

            End Try
        Next


        For Each TxFld As TextField In TFC
            Try
                txtfldsData = TxFld.Name
                If txtfldsData.StartsWith("""es|") Or txtfldsData.StartsWith("es|") Then
                    bk = FldShadeColor
                Else
                    bk = Color.Yellow
                End If

                txViewer_.Select(TxFld.Start - 1, TxFld.Length)
                txViewer_.Selection.TextBackColor = bk

            Catch ex As Exception

            End Try
        Next
    End Sub

#End Region

#Region "Get Field Data"

    ''' <summary>
    ''' Splits the full name into its n:, f: and t: parts. Names without the es| prefix return an
    ''' empty string, and tbl fields deliberately return an empty string too. Chk fields look up the
    ''' value with an empty field part and then map it through GetCheckFldMergeData using the f:
    ''' part. Num fields pass 0 instead of an empty string as the third argument.
    ''' </summary>
    Private Function GetFieldData(ByVal FldFullName As String) As String
        Dim FldValue As String = ""

        If FldFullName.StartsWith("""es|") Or FldFullName.StartsWith("es|") Then
            Dim TxFldName As String = GetMergeFieldValue(FldFullName, "n:")
            Dim Field As String = GetMergeFieldValue(FldFullName, "f:")
            Dim MergeDataType As String = GetMergeFieldValue(FldFullName, "t:")

            Select Case MergeDataType
                Case FieldNode.FieldType.tbl.ToString
                    'disable table field feature translation
                Case FieldNode.FieldType.Chk.ToString
                    FldValue = ParentBO_.Documents.GetFieldData(TxFldName, "", "")
                    FldValue = GetCheckFldMergeData(FldValue, Field)
                Case FieldNode.FieldType.Num.ToString
                    FldValue = ParentBO_.Documents.GetFieldData(TxFldName, Field, 0)
                Case Else
                    FldValue = ParentBO_.Documents.GetFieldData(TxFldName, Field, "")
            End Select
        End If



        Return FldValue
    End Function

#End Region

#Region "Restore checkbox field back to merge field "
    ''' <summary>
    ''' For each swapped field still present as a checkbox, the tick state is read by comparing its
    ''' text with TickedChar. The font at the checkbox is recorded, the checkbox is removed and that
    ''' font is set at the caret, so the merge field inserted next keeps the original formatting.
    ''' GetCheckBoxFieldName builds the field name from the original parameter and the tick state.
    ''' Fields no longer found by ID are skipped.
    ''' </summary>
    Private Sub PutApplicationChkBoxBack()
        Dim IsTickedFld As Boolean = False
        Dim StartPos As Integer = 0
        Dim txField As TextField = Nothing
        Dim aptPointSize As Integer
        Dim afntFontFamily As String
        Dim IsTicked As Boolean
        Dim AppFld As ApplicationField = Nothing

        For inc As Integer = 0 To CheckFieldList_.Count - 1
            AppFld = CheckFieldList_.Item(inc)
            txField = txViewer_.TextFields.GetItem(AppFld.ID)
            If txField IsNot Nothing Then

                StartPos = txField.Start
                'set back fonts
                IsTicked = (txField.Text = TickedChar)
                With txViewer_

                    'Start replace with actual merge data
                    'Remove Chk box
                    .Select(StartPos - 1, txField.Length)
                    afntFontFamily = (.Selection.FontName)
                    aptPointSize = .Selection.FontSize

                    IsTickedFld = (.TextFields.Remove(.TextFields.GetItem(AppFld.ID)))
                    .Select(StartPos - 1, 0)
                    .Selection.FontName = afntFontFamily
                    .Selection.FontSize = aptPointSize

                End With
                AddMergeField(txViewer_, GetCheckBoxFieldName(AppFld.Parameters(0), IsTicked), AppFld.Text)

            End If
        Next

    End Sub
#End Region

#End Region

#Region "Handling events"

    Private Sub txViewer__Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txViewer_.Changed
        'raise document has been changed 
        RaiseEvent OnDataChanged()
    End Sub

    Private Sub txViewer__TextFieldChanged(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs) Handles txViewer_.TextFieldChanged
        'raise document has been changed 
        RaiseEvent OnDataChanged()
    End Sub

    ''' <summary>
    ''' Non-check merge fields, and check fields that are not clickable, are selected as a whole
    ''' when clicked, so the caret cannot land inside them. Clickable check fields are not selected
    ''' here. Any error is shown in a message box instead of propagating.
    ''' </summary>
    Private Sub txViewer__TextFieldClicked(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs) Handles txViewer_.TextFieldClicked
        Try
            If TypeOf e.TextField Is ApplicationField Then

                Dim AppFieldview As ApplicationField = DirectCast(e.TextField, ApplicationField)
                Select Case AppFieldview.TypeName
                    Case "MERGEFIELD"
                        'block check box select and cursor select 
                        Dim MergeDataType As String = GetMergeFieldValue(AppFieldview.Parameters(0), "t:")
                        If MergeDataType = FieldNode.FieldType.Chk.ToString Then
                            Dim fieldnText As String = GetMergeFieldValue(AppFieldview.Parameters(0), "f:")

                            If Not Main.IsChkFieldClickable(fieldnText) Then
                                'select this text field
                                txViewer_.Select(AppFieldview.Start - 1, AppFieldview.Length)

                            End If
                        Else
                            'select this text field
                            txViewer_.Select(AppFieldview.Start - 1, AppFieldview.Length)
                        End If

                End Select

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)

        End Try


    End Sub

    ''' <summary>
    ''' Handler for checkbox DataChanged; the field name is ignored and a general change is
    ''' reported.
    ''' </summary>
    Private Sub FieldDataChanged(ByVal FieldName As String)
        RaiseEvent OnDataChanged()
    End Sub


    ''' <summary>
    ''' Forwards the viewer's new zoom factor so a host can keep it, for example to pass it to the
    ''' constructor next time.
    ''' </summary>
    Private Sub txViewer__Zoomed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txViewer_.Zoomed
        RaiseEvent OnZoomChanged(txViewer_.ZoomFactor)
    End Sub
#End Region

End Class
