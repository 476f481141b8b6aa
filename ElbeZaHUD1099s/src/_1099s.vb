' A control that hosts the 1099-S screen for one purchase, embedding a transaction-info panel and
' a sellers list that both work on the purchase's 1099-S business object. RefreshControl pushes a
' replacement object into the field and both child controls, while SaveToCache pulls their edits
' back. Submit, print and re-import first gather edits or rebuild the data and then refresh.
' Editing and re-import stay disabled once the 1099-S reports it was submitted.
Option Explicit On

Public Class _1099s
    Implements I1099sControl

    Private Const MenuEFSEF As String = "EFSEF"
    Private Const MenuHelp As String = "Help"
    Private Const c_1099sEnrollmentFormPath As String = "http://www.vendor.example/documents/1099 Enrollment Form.pdf"
    ''' <summary>
    ''' Appended only when the startup path already ends in a backslash.
    ''' </summary>
    Private Const c_1099sHelpPath As String = "Help\1099_Help_H300.pdf"

    Public Event OnExit()

    Private WithEvents tsEFSEFItem As System.Windows.Forms.ToolStripItem
    Private WithEvents tsHelpItem As System.Windows.Forms.ToolStripItem

    Private WithEvents TransInfo_ As ucTransInfo
    Private WithEvents SellerList_ As ucSellersList
    Private WithEvents _1099sBO_ As BO._1099s
    Private ParentBO_ As BO.Purchase

    ''' <summary>
    ''' The 1099-S object is read from the parent before InitControls, because the child controls
    ''' are built with it.
    ''' </summary>
    Public Sub New(ByVal parent As BO.Purchase)

        InitializeComponent()

        ParentBO_ = parent
        _1099sBO_ = ParentBO_._1099sBO

        InitControls()

    End Sub

    Private Sub _1099s_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetMenuItems()

        Dim Default1099Settings As New BO.Default1099Settings
        ' A blank or whitespace-only Name1 counts as unconfigured. The control is hidden while the
        ' settings dialog runs in save-only mode, then shown again.
        If Default1099Settings.Name1.Trim.Length = 0 Then
            Me.Visible = False
            ShowDefaultSettings(True)
            Me.Visible = True
        End If

        ' Image lookup failures are ignored so that a missing image cannot stop the control from
        ' loading.
        Try
            tsEditFiler.Image = Registrar.Instance.GetImage("imgEdit")
            tsReImport.Image = Registrar.Instance.GetImage("imgRefresh")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub InitControls()

        '-- Add Transaction Info Control
        TransInfo_ = New ucTransInfo(_1099sBO_)
        With TransInfo_
            .Location = New Point(0, 0)
        End With
        pnlTrans_.Controls.Add(TransInfo_)

        '-- Add Sellers List Control
        SellerList_ = New ucSellersList(ParentBO_)
        With SellerList_
            .Dock = DockStyle.Fill
        End With
        pnlSeller_.Controls.Add(SellerList_)

        InitToolStripItems()

    End Sub

    Private Sub InitToolStripItems()

        tsEFSEFItem = ToolStripFiler_.Items.Add("Electronic Filing Service Enrollment Form", Registrar.Instance.GetImage("imgWelcome"))
        tsEFSEFItem.Name = MenuEFSEF
        Dim toolStripSeparator As New System.Windows.Forms.ToolStripSeparator
        ToolStripFiler_.Items.Add(toolStripSeparator)
        tsHelpItem = ToolStripFiler_.Items.Add("Electronic Filing Help Manual", Registrar.Instance.GetImage("imgHelp"))
        tsHelpItem.Name = MenuHelp

    End Sub

    Private Sub ShowDefaultSettings(ByVal SaveOnly As Boolean)
        Try
            Using dlg As New frmDefaultSettings(SaveOnly, _1099sBO_)
                dlg.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub SetMenuItems()
        ' Re-evaluated on load and on every RefreshControl, so the buttons lock as soon as
        ' Is1099Submitted turns true.
        tsEditFiler.Enabled = (Not _1099sBO_.Is1099Submitted)
        tsReImport.Enabled = (Not _1099sBO_.Is1099Submitted)
    End Sub

    Public Sub RefreshControl(ByVal _1099sBO As BO._1099s) Implements I1099sControl.RefreshControl

        ' Assigning a WithEvents field moves the Handles subscriptions to the new object. Events
        ' from the replaced object stop reaching this control.
        _1099sBO_ = _1099sBO
        SetMenuItems()
        TransInfo_.RefreshControl(_1099sBO_)
        SellerList_.RefreshControl(_1099sBO_)

    End Sub

    ''' <summary>
    ''' Private but still callable through I1099sControl. Each child writes its own edits.
    ''' </summary>
    Private Sub SaveToCache() Implements I1099sControl.SaveToCache

        TransInfo_.SaveToCache()
        SellerList_.SaveToCache()

    End Sub

    Private Sub tsEditFiler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEditFiler.Click

        Try
            Using dlg As New frmDefaultSettings(False, _1099sBO_)
                dlg.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Only the sellers list is reloaded, because the allocations it shows depend on the gross
    ''' proceed.
    ''' </summary>
    Private Sub _1099sBO__OnGrossProceedChange() Handles _1099sBO_.OnGrossProceedChange

        SellerList_.RefreshControl(_1099sBO_)
        MessageBox.Show("Seller's Gross Allocations updated. Please double check allocations.")

    End Sub

    Private Sub _1099sBO__OnSuccessfulSubmission() Handles _1099sBO_.OnSuccessfulSubmission

        ' Refreshing first re-reads the submitted state so the edit buttons lock before
        ' Main.SaveFile is called.
        RefreshControl(_1099sBO_)
        Main.SaveFile()

    End Sub

    Private Sub tsEFSEFItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEFSEFItem.Click

        Try
            Process.Start(c_1099sEnrollmentFormPath)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub tsHelpItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsHelpItem.Click

        Try
            Dim HelpPath As String = Application.StartupPath
            ' Either branch yields StartupPath plus Help\1099_Help_H300.pdf with exactly one
            ' separator between them.
            If HelpPath.EndsWith("\") Then
                HelpPath &= c_1099sHelpPath
            Else
                HelpPath &= "\Help\1099_Help_H300.pdf"
            End If

            Process.Start(HelpPath)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#Region " Printing "
    Private Sub SellerList__OnPrintClick() Handles SellerList_.OnPrintClick

        SaveToCache()

    End Sub

    ''' <summary>
    ''' Proceed is left as the caller passed it whenever the user declines or an exception is shown.
    ''' It is set only after Main.SaveFile returns, and is true only when LoadedFileName is
    ''' non-blank.
    ''' </summary>
    Private Sub SellerList__OnSubmitClick(ByRef Proceed As Boolean) Handles SellerList_.OnSubmitClick

        Try

            SaveToCache()

            Dim res As DialogResult
            Const ask As String = "1099-S will save data before submitting. continue?"

            ' The save prompt appears only for unsaved changes, and it defaults to No.
            If ParentBO_.IsDirty Then
                res = MessageBox.Show(ask, "Save", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If res = DialogResult.No Then Exit Sub
            End If

            '-- Check whether Gross Allocated Amount
            If _1099sBO_.SellersList.TotalAllocatedAmount > CDbl(Format(_1099sBO_.TransInfo.GrossProceed, "0.00")) Then
                Const WarningMessage As String = "Total of Sellers Gross Allocations is more than Gross Proceed Amount. Contine?"
                res = MessageBox.Show(WarningMessage, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                If res = DialogResult.No Then Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor

            Main.SaveFile()

            Proceed = ParentBO_.LoadedFileName.Trim.Length > 0


        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub


    Private Sub tsReImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsReImport.Click

        ReImport1099sData()

    End Sub

    Private Sub ReImport1099sData()

        Try
            Const Ask As String = "All changes made in the 1099-S will be lost and original HUD file data will be imported. Continue?"

            If MessageBox.Show(Ask, "Re-Import 1099-S", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                ' ReCreate1099 rebuilds the data, so the refresh reads ParentBO_._1099sBO again
                ' rather than reusing the old field.
                ParentBO_.ReCreate1099()
                RefreshControl(ParentBO_._1099sBO)
            End If

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub
#End Region

End Class
