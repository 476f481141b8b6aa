''' <summary>
''' Loads an RTF template from a full path into a TextControl that is created at run time and shows
''' it read-only; when editing is allowed, the user can switch to edit mode, save and print. Load
''' checks the save path, builds the control, loads the file and then clears the change flag. After
''' that, the control's Changed and TextFieldChanged events set the flag again. The close button and
''' the FormClosing handler both go through AskForSaveChanges, which can save or discard the changes
''' before closing goes ahead. Saves go to the save folder joined with the template name, not to the
''' path the file was loaded from.
''' </summary>
Public Class frmEditTemplate

    ''' <summary>
    ''' Created in InitControl rather than by the designer, so its event handlers are attached there
    ''' with AddHandler.
    ''' </summary>
    Private WithEvents txTextControl_ As TXTextControl.TextControl
    Private TemplateName_ As String = ""
    Private TemplateFullName_ As String = ""
    Private TemplateSavePath_ As String = ""
    ''' <summary>
    ''' Replaced on each Print call; the print dialog and the control's Print share this instance,
    ''' so the chosen printer and page range reach the printout.
    ''' </summary>
    Private WithEvents PrintDoc_ As System.Drawing.Printing.PrintDocument
    Private mbDataChanged_ As Boolean = False 'To decide Save
    Private mbAllowEdit_ As Boolean = False 'To hide/show edit options

#Region " New "
    ''' <summary>
    ''' Only stores the arguments; no file is touched until Load, so an empty save path shows up
    ''' only when the form loads.
    ''' </summary>
    Public Sub New(ByVal TemplateName As String, _
                   ByVal TemplateFullName As String, _
                   ByVal TemplateSavePath As String, _
                   ByVal bAllowEdit As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        TemplateFullName_ = TemplateFullName
        TemplateSavePath_ = TemplateSavePath
        TemplateName_ = TemplateName
        mbAllowEdit_ = bAllowEdit
    End Sub
#End Region

#Region " Form events "
    Private Sub frmEditTemplate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' When editing is not allowed, closing never prompts. AskForSaveChanges returns False
            ' only when the user chose to save and the save reported failure, and that cancels the
            ' close.
            If mbAllowEdit_ AndAlso Not AskForSaveChanges() Then
                e.Cancel = True
            End If
        Catch ex As Exception
            ' Any exception from saving keeps the form open so the edits are not lost.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frmEditTemplate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+P prints only in edit-allowed mode, while the toolbar print button works in either
        ' mode.
        If mbAllowEdit_ AndAlso e.Control AndAlso e.KeyCode = Keys.P Then
            Try
                Print()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub frmEditTemplate_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Trim means a path made only of spaces is rejected too, and the throw comes before any
        ' control is created.
        If TemplateSavePath_.Trim.Length = 0 Then _
            Throw New Exception("Template save path is not provided. Please Contact Brightline Systems.")

        InitControl()
        LoadTemplate()
        'show fields activated
        Main.ShowFieldsActivated(txTextControl_)

        Me.Text += " (" & TemplateName_ & ")"

        ' The template starts read-only even in edit-allowed mode; the Edit button switches it to
        ' Edit.
        txTextControl_.EditMode = TXTextControl.EditMode.ReadOnly
        txTextControl_.Selection.Start = 0
        txTextControl_.Selection.Length = 0

        ' Loading and showing the fields can raise Changed events that set the flag, so it is
        ' cleared here after they have run.
        DataChanged = False 'value assigned after load ensures save prompt only when required

        If mbAllowEdit_ Then
            tsEdit_.Visible = True
            tsSave_.Visible = True
            tsSepEdit.Visible = True
            tsSepSave.Visible = True
        Else
            tsEdit_.Visible = False
            tsSave_.Visible = False
            tsSepEdit.Visible = False
            tsSepSave.Visible = False
        End If
    End Sub
#End Region

#Region " Methods for form "

    Private Property DataChanged() As Boolean
        Get
            Return mbDataChanged_
        End Get
        Set(ByVal Value As Boolean)
            mbDataChanged_ = Value
        End Set
    End Property

    Private Sub InitControl()
        Try
            'SuspendLayout to avoid repaint till new textcontrol is added.
            Me.SuspendLayout()
            Me.Visible = False

            ' Removing any existing control first keeps a repeat call from leaving two controls in
            ' the panel.
            If pnlMain_.Contains(txTextControl_) Then pnlMain_.Controls.Remove(txTextControl_)
            txTextControl_ = New TXTextControl.TextControl()
            ' Wired by hand because the WithEvents field is assigned at run time and these
            ' handlers have no Handles clause.
            AddHandler txTextControl_.Changed, AddressOf txTextControl__Changed
            AddHandler txTextControl_.TextFieldChanged, AddressOf txTextControl__TextFieldChanged
            txTextControl_.Dock = DockStyle.Fill
            txTextControl_.Font = New Font("Arial", 10)
            txTextControl_.Name = "txTextControl_"
            txTextControl_.TabIndex = 0
            txTextControl_.ViewMode = TXTextControl.ViewMode.PageView
            pnlMain_.Controls.Add(txTextControl_)
        Catch exp As Exception
            Throw
        Finally
            'Continue painting
            Me.ResumeLayout(True)
            Me.Visible = True
        End Try
    End Sub

    Private Sub LoadTemplate()
        ' Loads the file as RTF and passes the listed field type names in the load settings, so
        ' fields of those types are read as fields.
        txTextControl_.Load(TemplateFullName_, TXTextControl.StreamType.RichTextFormat, New TXTextControl.LoadSettings With {.ApplicationFieldFormat = CType(7, TXTextControl.ApplicationFieldFormat), .ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE", "FORMTEXT", "FORMCHECKBOX", "FORMDROPDOWN"}})
    End Sub

    ''' <summary>
    ''' Returns True when nothing changed, when the user answers No (the flag is then cleared so a
    ''' later FormClosing does not ask again), or when the save succeeds; No is the default button.
    ''' </summary>
    Private Function AskForSaveChanges() As Boolean
        Dim bContinue As Boolean = True

        If DataChanged Then
            If MessageBox.Show("Do you want to save changes before closing?", "Save Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                bContinue = SaveChanges()
            Else
                DataChanged = False
            End If
        End If
        Return bContinue
    End Function

    Private Function SaveChanges() As Boolean
        Dim bSavedSuccessfully As Boolean = False
        Try
            ' In view-only mode nothing is written and False is returned.
            If mbAllowEdit_ Then
                Cursor.Current = Cursors.WaitCursor

                'Save RTF with formatting and textfields
                Dim TemplateFullPath As String = ""
                ' Example: path "C:\T" with name "a.rtf" gives "C:\T\a.rtf", and "C:\T\" gives the
                ' same result without a doubled backslash.
                If TemplateSavePath_.EndsWith("\") Then
                    TemplateFullPath = TemplateSavePath_ & TemplateName_
                Else
                    TemplateFullPath = TemplateSavePath_ & "\" & TemplateName_
                End If
                txTextControl_.Save(TemplateFullPath, TXTextControl.StreamType.RichTextFormat)
                DataChanged = False
                bSavedSuccessfully = True
            End If
        Catch exp As Exception
            Cursor.Current = Cursors.Default
            Throw
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Return bSavedSuccessfully
    End Function

    Private Sub Print()
        Dim objPrintDlg As New System.Windows.Forms.PrintDialog
        PrintDoc_ = New System.Drawing.Printing.PrintDocument

        With objPrintDlg
            .Document = PrintDoc_
            .AllowSomePages = True
            .PrinterSettings.FromPage = 1
            ' The page range defaults to the whole document, from 1 to the control's current page
            ' count.
            .PrinterSettings.ToPage = txTextControl_.Pages
        End With

        Dim Result As DialogResult
        Result = objPrintDlg.ShowDialog()

        If Result = Windows.Forms.DialogResult.OK Then
            ' Prints only when the dialog returns OK; cancelling does nothing.
            txTextControl_.Print(PrintDoc_)
        End If
    End Sub
#End Region

    Private Sub txTextControl__Changed(ByVal sender As Object, ByVal e As EventArgs)
        DataChanged = True
    End Sub

    Private Sub txTextControl__TextFieldChanged(ByVal sender As Object, ByVal e As TXTextControl.TextFieldEventArgs)
        DataChanged = True
    End Sub

    Private Sub tsEdit__Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsEdit_.Click
        If mbAllowEdit_ Then

            Dim sMsg As String = ""
            sMsg = "You can carefully edit content/layout of this template." & vbCrLf & _
                   "Ensure to be careful with template fields which are marked inside <<fieldname>>." & vbCrLf & _
                   "You must not DELETE any table rows or columns. Tables are shown in gray boundary" & vbCrLf & _
                   "and you can change row/column captions if needed." & vbCrLf & _
                   "If at anytime you need to discard your changes and restore the original template," & vbCrLf & _
                   "click on Restore button." & vbCrLf & _
                   "For your firm specific customized template design, please contact Brightline Systems."
            MessageBox.Show(sMsg)

            ' The button bar and table toolbar are attached only here, so they stay hidden until
            ' editing starts.
            txTextControl_.EditMode = TXTextControl.EditMode.Edit
            bbTop_.Visible = True
            txTextControl_.ButtonBar = bbTop_

            tsTxTable_.Visible = True
            tsTxTable_.TextControl = txTextControl_
            tsTxTable_.BringToFront()
        End If
    End Sub

    Private Sub tsClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsClose.Click
        Try
            ' After the flag is cleared or the save succeeds, the FormClosing that follows finds
            ' no changes and does not prompt a second time.
            If AskForSaveChanges() Then Me.Close()
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsSave__Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsSave_.Click
        Try
            ' The returned result is ignored; only exceptions are reported to the user.
            SaveChanges()
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsPrint__Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsPrint_.Click
        Try
            Print()
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
