' Hosts a document control that renders a purchase or a report table for printing, saving,
' emailing and editing. A constructor stores the purchase, print type and option flag, then calls
' the matching LoadTextControl overload, which builds a ucTextControl docked in pnlMain_. The
' toolbar handlers pass their work to that control, and on load the save, email and edit buttons
' are enabled only when its licenseStatus equals 2. The lender items button is shown only for the
' FNM print type; it opens a dialog and reloads lender data when the dialog returns OK.
Imports System.Windows.Forms
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Printing
Imports System.Drawing
Imports TXTextControl
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.BO.PrintBase
Imports ElbeZa.Plugin
Imports DataView = System.Data.DataView

Partial Public Class frmTextControl

    Public Sub New(ByVal PurchaseBO As Purchase, ByVal printType As ElbeZa.HUD.BO.PrintBase.PrintType)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The fields must be set before LoadTextControl runs, because that method reads
        ' PurchaseBO_ and PrintType_ to build the control; the empty string literal selects the
        ' String overload, which uses the two-argument control constructor.
        PurchaseBO_ = PurchaseBO
        PrintType_ = printType

        ' Add any initialization after the InitializeComponent() call.
        LoadTextControl("")
    End Sub
    Public Sub New(ByVal PurchaseBO As Purchase, ByVal printType As ElbeZa.HUD.BO.PrintBase.PrintType, ByVal SellerID As String, ByVal Opt6NA As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        PurchaseBO_ = PurchaseBO
        PrintType_ = printType
        ' SellerID must not be Nothing, since LoadTextControl calls Trim on it; bNAOption6_ is
        ' read only when SellerID is non-blank.
        bNAOption6_ = Opt6NA
        ' Add any initialization after the InitializeComponent() call.
        LoadTextControl(SellerID)
    End Sub
    'Added for Equity only printing.
    Public Sub New(ByVal ReportData As DataTable, ByVal printType As ElbeZa.HUD.BO.PrintBase.PrintType)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' PurchaseBO_ stays Nothing here, so SetLenderItemsButtons returns at once for table-based
        ' reports.
        PrintType_ = printType
        ' Add any initialization after the InitializeComponent() call.
        LoadTextControl(ReportData)
    End Sub

    Dim PurchaseBO_ As Purchase
    Private textCtrl_ As ucTextControl
    Private PrintType_ As ElbeZa.HUD.BO.PrintBase.PrintType
    Dim bNAOption6_ As Boolean = False

#Region "Form Events"

    Private Sub frmTextControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only a status of exactly 2 enables saving, emailing and the edit button; printing stays
        ' available for any status.
        Dim bStatus As Boolean = CBool(textCtrl_.licenseStatus = 2)
        tsSaveRTF.Enabled = bStatus
        tsSavePDF_.Enabled = bStatus
        tsEmailPDF_.Enabled = bStatus
        tsEdit.Enabled = bStatus

        If PrintType_ = ElbeZa.HUD.BO.PrintBase.PrintType.FNM Then
            tsLenderItems_.Visible = True
            SetLenderItemsButtons()
        Else
            tsLenderItems_.Visible = False
        End If
    End Sub

    Private Sub LoadTextControl(ByVal ReportData As DataTable)
        ' Removing the previous control keeps a single docked control filling the panel if this
        ' method runs more than once.
        If Me.pnlMain_.Contains(textCtrl_) Then
            pnlMain_.Controls.Remove(textCtrl_)
        End If
        textCtrl_ = New ucTextControl(ReportData, PrintType_)
        textCtrl_.Dock = DockStyle.Fill

        pnlMain_.Controls.Add(textCtrl_)
    End Sub


    Private Sub LoadTextControl(ByVal SellerID As String)
        If Me.pnlMain_.Contains(textCtrl_) Then
            pnlMain_.Controls.Remove(textCtrl_)
        End If

        ' A blank or whitespace-only SellerID, for example "  ", falls back to the constructor
        ' that takes only the purchase and print type.
        If SellerID.Trim.Length > 0 Then
            textCtrl_ = New ucTextControl(PurchaseBO_, PrintType_, SellerID, bNAOption6_)
        Else
            textCtrl_ = New ucTextControl(PurchaseBO_, PrintType_)
        End If
        textCtrl_.Dock = DockStyle.Fill

        pnlMain_.Controls.Add(textCtrl_)
    End Sub

#End Region

#Region "ToolSTrip Buttons Events"

    Private Sub tsPrint__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPrint_.Click
        Try
            textCtrl_.Print()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsSavePDF__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSavePDF_.Click
        Try
            Dim sFileName As String = ""
            sFileName = Common.GetFileName(Common.ExternalFileType.PDF, "")
            ' An empty or blank name from GetFileName skips the save with no message.
            If sFileName.Trim.Length > 0 Then
                Cursor.Current = Cursors.WaitCursor
                textCtrl_.SaveAsPDF(sFileName)
                MessageBox.Show(sFileName & " created successfully.")
            End If
        Catch ex As Exception
            ' The cursor is reset before the error box so the box is not shown under a wait
            ' cursor; Finally resets it again on the success path.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub tsEmailPDF__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEmailPDF_.Click
        'Saves as PDF and Emails the PDF File.
        Try
            ' If the user answers No, the handler still saves and opens the email dialog; only Yes
            ' opens settings and stops.
            If ElbeZa.HUD.Print.Main.IsEmailSettingsValid() = False Then
                Dim strMessage As String = "You Email settings are not complete. Do you want to setup now?"
                If (MessageBox.Show(strMessage, "Email Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes) Then
                    ElbeZa.HUD.Print.Main.ShowDefaultSettings()
                    Exit Sub
                End If
            End If

            Dim sFileName As String = ""
            sFileName = Common.GetFileName(Common.ExternalFileType.PDF, "")
            If sFileName.Trim.Length > 0 Then
                Cursor.Current = Cursors.WaitCursor
                textCtrl_.SaveAsPDF(sFileName)
                ' The email form opens only if the PDF exists after saving, and Using disposes the
                ' form when the dialog closes.
                If (System.IO.File.Exists(sFileName)) Then
                    Using frm As New ElbeZa.HUD.Email.Email(sFileName)
                        frm.ShowDialog()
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

    Private Sub tsEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEdit.Click
        textCtrl_.EditMode = TXTextControl.EditMode.Edit
    End Sub

    Private Sub frmTextControl_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+Alt+Shift+E switches to edit mode even when the edit button is disabled by the
        ' license check.
        If e.Alt AndAlso e.Control AndAlso e.Shift AndAlso e.KeyCode = Keys.E Then
            textCtrl_.EditMode = TXTextControl.EditMode.Edit
        End If
    End Sub

    Private Sub tsClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsClose.Click
        Me.Close()
    End Sub

    Private Sub tsSaveRTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsSaveRTF.Click
        Try
            Dim sFileName As String = ""
            sFileName = Common.GetFileName(Common.ExternalFileType.RTF, "")
            If sFileName.Trim.Length > 0 Then
                Cursor.Current = Cursors.WaitCursor
                textCtrl_.SaveAsRTF(sFileName)
                MessageBox.Show(sFileName & " created successfully.")
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

#End Region

#Region "Lender Items"


    Private Sub tsLenderItems__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsLenderItems_.Click
        Try

            If PrintType_ = ElbeZa.HUD.BO.PrintBase.PrintType.FNM Then
                ShowLenderItems()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Running this in Finally refreshes the button icon even when the lender dialog
            ' throws, so the icon follows the current row count.
            SetLenderItemsButtons()
        End Try

    End Sub

    Private Sub SetLenderItemsButtons()
        If PurchaseBO_ Is Nothing Then Exit Sub

        Dim sImageKey As String, oDV As DataView = Nothing

        sImageKey = "EmptyGrid"
        ' The icon reflects whether any lender items exist: a count of 0 keeps "EmptyGrid", while
        ' a count of 3 switches to "EditGrid".
        oDV = PurchaseBO_.GroupLenderItems.GetDataView()
        If oDV.Count > 0 Then
            sImageKey = "EditGrid"
        End If
        tsLenderItems_.Image = Registrar.Instance().GetImage(sImageKey)

    End Sub

    Private Sub ShowLenderItems()
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim frm As New frmLenderItems(PurchaseBO_)
            ' Lender data in the document is reloaded only when the dialog returns OK; a cancel
            ' leaves the rendered document unchanged.
            If frm.ShowDialog = DialogResult.OK Then
                textCtrl_.ReloadLenderWSData()
            End If

        Catch
            ' The exception is rethrown so the click handler shows the message, while Finally
            ' still restores the cursor.
            Throw
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


#End Region


End Class
