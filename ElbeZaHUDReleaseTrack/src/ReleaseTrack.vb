' Hosts the release-tracking screen for one purchase. It builds an order-info control and a
' tracks-list control and places them in two panels. Tool-strip items open dialogs for filer
' settings, the filer account, help, and the payoff and invoice templates, and each handler shows
' any exception in an error box instead of letting it propagate. RefreshControl swaps in a
' release-track object, re-gates the menu items and pushes the object into both child controls.
' The release-track object's reopen and submission events, and the tracks list's edit and submit
' requests, all come back into this class.
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD.Print

Public Class ReleaseTrack
    Implements IRTrackControl

    Private Const c_RTHelpPath As String = "www.helpdocs.example/documents/Release_Tracking_Help.pdf"

    Public Event OnExit()

#Region "Variables and Properties"
    Private WithEvents OrderInfo_ As ucOrderInfo
    Private WithEvents TrackList_ As ucTracksList

    ''' <summary>
    ''' Declared WithEvents so its reopen and submission events reach the handlers below; assigning
    ''' a new object in RefreshControl moves those handlers to the new instance.
    ''' </summary>
    Private WithEvents ReleaseTrackBO_ As BO.ReleaseTrack
    ''' <summary>
    ''' The purchase owns the release-track object and is kept for its dirty flag, its loaded file
    ''' name and re-creating the release track.
    ''' </summary>
    Private ParentBO_ As BO.Purchase

#End Region

#Region "Methods"

    Public Sub New(ByVal parent As BO.Purchase)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ParentBO_ = parent
        ' Must be set before InitControls, because the order-info control is constructed from this
        ' object.
        ReleaseTrackBO_ = ParentBO_.ReleaseTrackBO
        Call InitControls()
    End Sub

    Private Sub ReleaseTrack_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetMenuItems()
    End Sub

    Private Sub InitControls()
        OrderInfo_ = New ucOrderInfo(ReleaseTrackBO_)
        With OrderInfo_
            .Location = New Point(0, 0)
            pnlOrder_.Controls.Add(OrderInfo_)
        End With

        ' The tracks list is built from the purchase, not from the release-track object, but later
        ' refreshes hand it the release-track object.
        TrackList_ = New ucTracksList(ParentBO_)
        With TrackList_
            .Dock = DockStyle.Fill
            pnTrack_.Controls.Add(TrackList_)
        End With

    End Sub

    Private Sub SetMenuItems()
        ' Once the release track is submitted, filer-setting edits and re-import are disabled;
        ' they come back when a reopen event runs RefreshControl again.
        tsEditFiler_.Enabled = Not ReleaseTrackBO_.IsReleaseTrackSubmitted
        tsReImport.Enabled = Not ReleaseTrackBO_.IsReleaseTrackSubmitted
    End Sub

    ''' <summary>
    ''' The field is replaced first so that SetMenuItems and both child refreshes all read the same
    ''' object.
    ''' </summary>
    Public Sub RefreshControl(ByVal ReleaseTrackBO As BO.ReleaseTrack) Implements IRTrackControl.RefreshControl
        ReleaseTrackBO_ = ReleaseTrackBO
        Call SetMenuItems()
        OrderInfo_.RefreshControl(ReleaseTrackBO_)
        TrackList_.RefreshControl(ReleaseTrackBO_)
    End Sub

    ''' <summary>
    ''' Pulls pending edits out of both child controls; the submit handler calls it before it checks
    ''' whether the purchase is dirty.
    ''' </summary>
    Private Sub SaveToCache() Implements IRTrackControl.SaveToCache
        OrderInfo_.SaveToCache()
        TrackList_.SaveToCache()
    End Sub

    Private Sub tsEditFiler__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEditFiler_.Click
        Try
            Dim Frm As New frmDefaultSettings(False, ReleaseTrackBO_)
            Frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ReleaseTrackBO__OnReopenOrder() Handles ReleaseTrackBO_.OnReopenOrder
        ' Refreshes with the same object so the menu gating picks up the changed submitted state.
        RefreshControl(ReleaseTrackBO_)
    End Sub

    Private Sub ReleaseTrackBO__OnSuccessfulOrderSubmission() Handles ReleaseTrackBO_.OnSuccessfulOrderSubmission
        RefreshControl(ReleaseTrackBO_)
    End Sub

    Private Sub tsHelpItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsHelpItem.Click
        Try
            Process.Start(c_RTHelpPath)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub TrackList__OnEditOrder() Handles TrackList_.OnEditOrder
        Try
            Dim Message As String = ""
            Message = "You must re-submit the order after making changes. Continue?"

            ' Button2 is the default, so pressing Enter answers No and nothing is opened.
            If MessageBox.Show(Message, "Edit Order", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Dim frmPwd As New frmFilerPwd(ReleaseTrackBO_, frmFilerPwd.PwdFor.Edit)
                With frmPwd
                    .ShowDialog()

                    ' Only acts when the password dialog reports that submit was clicked; closing
                    ' it any other way leaves the order untouched.
                    If .SubmitClicked = True Then
                        ReleaseTrackBO_.OpenForEditing(.FilerPasswrod)

                        ' Saving the filer key has its own handler, so a failure here shows an
                        ' "Invalid" box but does not undo OpenForEditing, which has already run.
                        Try
                            Dim DefSetting As New BO.DefaultRTSettings
                            DefSetting.SaveFilerIdKey("<FILER_ID_KEY>", .FilerPasswrod, .RememberMe)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try


                    End If

                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Proceed is the answer returned to the tracks list. It is written only on the success path,
    ''' so a declined save or an exception leaves the caller's value as it was.
    ''' </summary>
    Private Sub TrackList__OnSubmitOrder(ByRef Proceed As Boolean) Handles TrackList_.OnSubmitOrder
        Try
            Call SaveToCache()

            Dim Message As String = "Release Track Order will save data before submitting. continue?"
            ' The save prompt appears only when the purchase is dirty; a clean purchase goes
            ' straight to saving.
            If ParentBO_.IsDirty Then
                Dim Result As DialogResult = MessageBox.Show(Message, "Save", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                If Result = Windows.Forms.DialogResult.No Then
                    ' Leaving here still runs the Finally block, so the cursor is reset even when
                    ' the user cancels.
                    Exit Sub
                End If
            End If

            Cursor.Current = Cursors.WaitCursor

            Call SaveFile()

            ' Proceed is True only if the purchase has a non-blank loaded file name after saving.
            ' For example, a name of "  " trims to length 0 and gives False.
            Proceed = If(ParentBO_.LoadedFileName.Trim.Length > 0, True, False)

        Catch ex As Exception
            ' The cursor is reset before the error box appears so the message is not shown under a
            ' wait cursor; Finally resets it again.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub tsReImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsReImport.Click
        Call ReImportData()
    End Sub

    Private Sub ReImportData()
        Try
            Dim Message As String = "All changes made in the Release Track will be lost and original HUD file data will be imported. Continue?"

            If MessageBox.Show(Message, "Re-Import Release Track Order", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Cursor.Current = Cursors.WaitCursor

                ' Re-creating replaces the purchase's release-track object, so the refresh is
                ' given ParentBO_.ReleaseTrackBO rather than the old field value.
                ParentBO_.ReCreateReleaseTrack()
                RefreshControl(ParentBO_.ReleaseTrackBO)

            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub tsRTSrvAct__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsRTSrvAct_.Click
        Try
            Dim frm As New frmFilerAccount

            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsPayoffEdit__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPayoffEdit_.Click
        Try
            ' Opens the template editor on the payoff template, passing its name, its full name
            ' and the user template folder path.
            Dim frm As New frmEditTemplate(GetRTTemplateName(Constants.RTTemplateID.Payoff), GetRTTemplateFullName(Constants.RTTemplateID.Payoff), GetUserRTTemplateFolderPath(False), True)

            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsPayoffRestore__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPayoffRestore_.Click
        Try
            Dim msg As String = "All changes made to the template will be replaced with original template. Continue?"

            If MessageBox.Show(msg, "Restore", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                ' Restore hands the user folder, the payoff template name and the ".rtf" extension
                ' to RenameTemplate; the success box appears only if that call does not throw.
                RenameTemplate(GetUserRTTemplateFolderPath(False), GetRTTemplateName(Constants.RTTemplateID.Payoff), ".rtf")
                MessageBox.Show("Restore complete successfully.")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsESInvEdit__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsESInvEdit_.Click
        Try
            ' Same as the payoff editor, but for the invoice template.
            Dim frm As New frmEditTemplate(GetRTTemplateName(Constants.RTTemplateID.Invoice), GetRTTemplateFullName(Constants.RTTemplateID.Invoice), GetUserRTTemplateFolderPath(False), True)

            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tsESInvRestore__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsESInvRestore_.Click
        Try
            Dim msg As String = "All changes made to the template will be replaced with original template. Continue?"

            If MessageBox.Show(msg, "Restore", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                ' Invoice counterpart of the payoff restore, with the same confirmation and error
                ' handling.
                RenameTemplate(GetUserRTTemplateFolderPath(False), GetRTTemplateName(Constants.RTTemplateID.Invoice), ".rtf")
                MessageBox.Show("Restore complete successfully.")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
