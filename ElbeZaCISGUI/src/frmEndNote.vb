Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data

''' <summary>
''' Adds, edits or clears the end note of one screen field (ported from the SupportNY form).
''' </summary>
Public Class frmEndNote
    Inherits System.Windows.Forms.Form

#Region " Fields "
    Dim moDataProvider_ As IDataProvider
    Dim CaseManager_ As CaseManager
    Dim LinkID_ As String = ""
    Friend txtEndNote As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True}
    Friend WithEvents btnSave As New Button With {.Text = "Save"}
    Friend WithEvents btnClear As New Button With {.Text = "Clear"}
    ''' <summary>
    ''' Setting DialogResult to Cancel closes a modal dialog on click without a handler, and
    ''' CancelButton below also maps Escape to this button.
    ''' </summary>
    Friend WithEvents btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
#End Region

    Public Sub New()
        ClientSize = New Size(420, 250)
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        MinimizeBox = False
        MaximizeBox = False
        txtEndNote.SetBounds(10, 10, 400, 195)
        btnSave.SetBounds(170, 215, 75, 25)
        btnClear.SetBounds(252, 215, 75, 25)
        btnCancel.SetBounds(334, 215, 75, 25)
        Controls.AddRange(New Control() {txtEndNote, btnSave, btnClear, btnCancel})
        CancelButton = btnCancel
    End Sub

    ''' <summary>Must run before the form shows: LinkID is the field's key (button name with "_" as ".").</summary>
    Public Sub init(ByVal LinkID As String)
        ' The provider and case manager are looked up only on the first call. Later calls just
        ' switch LinkID_, so one form instance can be reused for another field.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = DirectCast(Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
            CaseManager_ = moDataProvider_.CaseManager()
        End If
        LinkID_ = LinkID
    End Sub

    ''' <summary>Saving an empty text removes the note.</summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        CaseManager_.EndNotes.Update(LinkID_, txtEndNote.Text)
        ' OK tells the caller that the note was written.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmEndNote_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Load reads the stored note, so init must have run before the form is shown, or
        ' CaseManager_ is still Nothing here.
        txtEndNote.Text = CaseManager_.EndNotes.GetNote(LinkID_)
        ' A note of only spaces counts as empty, so the title reads Add Endnote.
        Me.Text = If(txtEndNote.Text.Trim.Length = 0, "Add Endnote", "Edit Endnote")
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        ' Only the text box is emptied. Nothing is stored until Save, which then removes the note,
        ' and Cancel keeps it.
        txtEndNote.Text = ""
    End Sub

End Class
