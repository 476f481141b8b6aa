#Region "frmPreview.vb - Preview TX Document"
' frmPreview.vb
Imports TXTextControl
''' <summary>
''' Holds one ucPreview at a time in pnlMain_ and rebuilds it whenever the paper radio buttons
''' change. Toolbar actions (print, save, email, edit) go to whichever preview is current.
''' </summary>
Public Class frmPreview

#Region "Variables"
    ''' <summary>
    ''' A paper change replaces this with a new instance, so handlers must read the field when they
    ''' run rather than keep an earlier reference.
    ''' </summary>
    Private ctrlPreview_ As ucPreview
    Private PurchaseBO_ As BO.Purchase
    ''' <summary>
    ''' Set once in the constructor and reused on every rebuild, so switching paper keeps the same
    ''' data type.
    ''' </summary>
    Private LoadType_ As Constants.DataType = Constants.DataType.Actual
    Private PaperType_ As BO.PrintBase.PaperType = BO.PrintBase.PaperType.Letter
#End Region

#Region "Constructor"
    Sub New(ByVal PurchaseBO As BO.Purchase, ByVal PaperType As BO.PrintBase.PaperType, _
            ByVal LoadType As Constants.DataType)

        'Call InitializeComponent for supporting windows designer
        Call InitializeComponent()

        PurchaseBO_ = PurchaseBO
        LoadType_ = LoadType
        PaperType_ = PaperType

        ' Builds the first preview before the radio buttons are set. If setting Checked below
        ' changes the button's state, CheckedChanged fires and LoadPreviewControl may run a second
        ' time for the same paper.
        LoadPreviewControl(PaperType)

        ' Any value other than Letter selects Legal.
        If PaperType = BO.PrintBase.PaperType.Letter Then
            optLetter_.Checked = True
        Else
            optLegal_.Checked = True
        End If
    End Sub
#End Region

#Region "Form Events"

    Private Sub frmPreview_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+Alt+Shift+E turns on edit mode. Unlike the Edit button, this does not attach or
        ' show bbTop_.
        If (e.Alt AndAlso e.Control AndAlso e.Shift AndAlso e.KeyCode = Keys.E) Then
            ctrlPreview_.EditMode = EditMode.Edit
        End If
    End Sub

    Private Sub frmPreview_Load(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles Me.Load

        Dim bEnableControls As Boolean
        AddPaperTypeOptionsToToolStrip()

        ' Reads the licence status from the preview built in the constructor. The save, email and
        ' edit buttons are enabled only when it is Registered, while Print and Close are left as
        ' they are.
        bEnableControls = (ctrlPreview_.licenseStatus = HUDKey.clsMain.HUDModStatus.Registered)
        tsSaveRTF.Enabled = bEnableControls
        tsSavePDF_.Enabled = bEnableControls
        tsEmailPDF_.Enabled = bEnableControls
        tsEdit_.Enabled = bEnableControls

    End Sub

    Private Sub AddPaperTypeOptionsToToolStrip()
        ' Wraps the panel in a host item so an ordinary panel can sit among tool strip items.
        Dim aTsControl As New System.Windows.Forms.ToolStripControlHost(pnlOption_)
        aTsControl.AutoSize = True
        ' Index 4 makes it the fifth item. The strip must already hold at least four items, or
        ' Insert throws ArgumentOutOfRangeException.
        TsPreview_.Items.Insert(4, aTsControl)
    End Sub

    Private Sub LoadPreviewControl(ByVal PaperType As BO.PrintBase.PaperType)
        ' On the first call ctrlPreview_ is Nothing and Contains returns False. Only later calls
        ' remove and dispose the old preview.
        If pnlMain_.Contains(ctrlPreview_) Then
            pnlMain_.Controls.Remove(ctrlPreview_)
            ctrlPreview_.Dispose()
            ' Hides the button bar, because tsEdit_ may have attached it to the TX control that
            ' was just disposed.
            bbTop_.Visible = False
        End If

        ' Reuses the stored purchase and load type with the newly chosen paper. PaperType_ is not
        ' updated here.
        ctrlPreview_ = New ucPreview(PurchaseBO_, PaperType, LoadType_)
        ctrlPreview_.Dock = DockStyle.Fill
        pnlMain_.Controls.Add(ctrlPreview_)
    End Sub

    Private Sub optLegal__CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLegal_.CheckedChanged
        Try
            ' CheckedChanged fires on both the button gaining and the one losing the check. Acting
            ' only when this button becomes checked gives one rebuild per switch.
            If optLegal_.Checked Then
                LoadPreviewControl(BO.PrintBase.PaperType.Legal)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub optLetter__CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLetter_.CheckedChanged

        Try
            If optLetter_.Checked Then
                LoadPreviewControl(BO.PrintBase.PaperType.Letter)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsPrint__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPrint_.Click
        Try

            ctrlPreview_.Print()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsSavePDF__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSavePDF_.Click
        Try

            Dim strFileName As String = ""

            strFileName = Common.GetFileName(Common.ExternalFileType.PDF, "")

            ' A blank or empty name means nothing is saved and no message is shown.
            If strFileName.Trim.Length > 0 Then
                Cursor.Current = Cursors.WaitCursor
                ctrlPreview_.SaveAsPDF(strFileName)
                MessageBox.Show(strFileName + " created successfully.")
            End If

        Catch ex As Exception
            ' Resetting the cursor here, before the modal box, keeps the wait cursor from showing
            ' over the error. Finally resets it again either way.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub tsEmailPDF__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEmailPDF_.Click
        Try
            Dim strMessage As String
            ' Incomplete settings end the action. Whether or not the user opens the settings, no
            ' PDF is made, and Email must be pressed again.
            If Not Main.IsEmailSettingsValid Then

                strMessage = "You Email settings are not complete. Do you want to setup now?"
                If MessageBox.Show(strMessage, "Email Settings", MessageBoxButtons.YesNo, _
                                          MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    Main.ShowDefaultSettings()
                End If
                Exit Sub
            End If

            Dim strFileName As String = ""

            strFileName = Common.GetFileName(Common.ExternalFileType.PDF, "")


            If strFileName.Trim.Length > 0 Then
                Cursor.Current = Cursors.WaitCursor
                ctrlPreview_.SaveAsPDF(strFileName)
                ' The email dialog opens only if the PDF exists after saving. Using disposes the
                ' dialog once it closes.
                If IO.File.Exists(strFileName) Then

                    Using email As New ElbeZa.HUD.Email.Email(strFileName)
                        email.ShowDialog()
                    End Using

                End If

            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub tsClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsClose.Click
        Me.Close()
    End Sub

    Private Sub tsSaveRTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSaveRTF.Click
        Try
            Dim strFileName As String = ""
            strFileName = Common.GetFileName(Common.ExternalFileType.RTF, "")

            If strFileName.Trim.Length > 0 Then
                Cursor.Current = Cursors.WaitCursor
                ctrlPreview_.SaveAsRTF(strFileName)
                MessageBox.Show(strFileName + " created successfully.")
            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub tsEdit__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEdit_.Click
        ' Attaches bbTop_ to the current preview's TX control. After a paper change, the new
        ' preview has no button bar until Edit is pressed again.
        ctrlPreview_.EditMode = EditMode.Edit
        bbTop_.Visible = True
        ctrlPreview_.TxControl.ButtonBar = bbTop_
    End Sub
#End Region


End Class
#End Region
