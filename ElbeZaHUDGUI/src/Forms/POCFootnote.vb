' A dialog for editing the buyer, seller and lender P.O.C. flags held in the purchase object's
' Group1400, next to a note whose wording depends on whether the loaded file is a purchase. On
' load it builds the note, copies the flags into the checkboxes and clears the change flag.
' Toggling a checkbox sets the flag again. OK saves and closes, and any close, Cancel included,
' passes through FormClosing, which asks about saving only while unsaved changes remain.
Namespace Forms
''' <summary>
''' Provide utilities for application to set POC flags.
''' </summary>
Public Class POCFootnote

    ''' <summary>
    ''' Load dereferences this straight away, so the constructor needs a non-null purchase object.
    ''' </summary>
    Private ParentBO_ As BO.Purchase
    Public Sub New(ByVal Parent As BO.Purchase)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ParentBO_ = Parent
    End Sub

    Private Sub POCFootnote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Seller wording is added in three places, only for the purchase file type; any other type
        ' gets "borrower, or other party" and only the B* and L* shorthands.
        Dim oFileType As Constants.FileType = ParentBO_.LoadedFileType

        Dim str As String = _
            "The HUD-1 Instructions require that P.O.C. items be listed on the HUD-1 by the settlement agent" + vbCrLf _
            + "with an indication whether P.O.C. items are paid by the borrower, "
        If oFileType = Constants.FileType.Purchase Then
            str += "seller, "
        End If
        str += "or other party" + vbCrLf _
            + "by marking the items paid for by whoever made the payment identified in parentheses, such as" + vbCrLf _
            + "P.O.C. (borrower)"
        If oFileType = Constants.FileType.Purchase Then
            str += " or P.O.C. (seller)"
        End If
        str += "."
        str += vbCrLf + vbCrLf _
            + "You may use following shorthand in the HUD-1 and turn-on corresponding footnote" + vbCrLf _
            + "printing option:" + vbCrLf + vbCrLf _
            + "P.O.C. (B*) for P.O.C. (borrower)" + vbCrLf
        If oFileType = Constants.FileType.Purchase Then
            str += "P.O.C. (S*) for P.O.C. (seller)" + vbCrLf
        End If
        str += "P.O.C. (L*) for P.O.C. (lender)"

        txtNote.Text = str

        LoadData()
    End Sub

    'Load data from model.
    Private Sub LoadData()
        With ParentBO_.Group1400
            chkBuyer.Checked = .POCBuyer
            chkLender.Checked = .POCLender

            ' Seller is cleared and disabled for non-purchase files, so the user cannot set it
            ' there.
            If ParentBO_.LoadedFileType = Constants.FileType.Purchase Then
                chkSeller.Checked = .POCSeller
            Else
                chkSeller.Checked = False
                chkSeller.Enabled = False 'Disable seller button in refinance file.
            End If
        End With

        ' Setting the checkboxes above can raise CheckedChanged, so the flag is reset here to keep
        ' the loaded values from counting as edits.
        mbDataChanged = False
    End Sub

    'Save data to model if a change is found.
    Private mbDataChanged As Boolean
    Private Sub AskForSaveCurrentChanges()
        If mbDataChanged AndAlso MessageBox.Show("Do you want to save changes before closing?", _
                "Save Changes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
            Call SaveChanges()
        End If
        ' This is cleared even when the user answers No, so nothing is saved. If SaveChanges
        ' throws, this line is skipped and the flag stays set.
        mbDataChanged = False
    End Sub
    Private Sub SaveChanges()
        ' After OK saves, the flag is false, so the FormClosing prompt that follows is skipped.
        If mbDataChanged = False Then Exit Sub
        With ParentBO_.Group1400
            .POCBuyer = chkBuyer.Checked
            .POCLender = chkLender.Checked

            If ParentBO_.LoadedFileType = Constants.FileType.Purchase Then
                .POCSeller = chkSeller.Checked
            Else
                ' Non-purchase files always store False for seller, whatever the checkbox shows.
                .POCSeller = False
            End If
        End With
        mbDataChanged = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Call SaveChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub POCFootnote_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            AskForSaveCurrentChanges()
        Catch ex As Exception
            ' A failed save during closing cancels the close, so the dialog stays open with its
            ' unsaved changes.
            e.Cancel = True
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub chkBuyer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBuyer.CheckedChanged
        ' Any toggle marks the data as changed, even one that restores the original value.
        mbDataChanged = True
    End Sub
    Private Sub chkSeller_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSeller.CheckedChanged
        mbDataChanged = True
    End Sub
    Private Sub chkLender_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLender.CheckedChanged
        mbDataChanged = True
    End Sub
End Class
End Namespace
