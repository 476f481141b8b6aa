' Shows, adds or edits the end note stored for one link ID. init must run before the form is
' shown, because Load and Save both use the CaseManager that init obtains from the registered data
' provider plugin. Save writes the text back and closes with DialogResult OK.
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data

Public Class frmEndNote
    Dim bindingSource_ As BindingSource = Nothing
    Dim m_bDataChanged As Boolean = False
    Dim moDataProvider_ As IDataProvider
    Dim CaseManager_ As CaseManager
    Dim LinkID_ As String = ""

    Public Sub New()
        InitializeComponent()

        bindingSource_ = New BindingSource()
    End Sub

    Public Sub init(ByVal LinkID As String)
        ' The provider is looked up only on the first init; later calls just change LinkID_.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = DirectCast(Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
            CaseManager_ = moDataProvider_.CaseManager()
        End If
        LinkID_ = LinkID
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        CaseManager_.EndNotes.Update(LinkID_, txtEndNote.Text)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmEndNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sNote As String = CaseManager_.EndNotes.GetNote(LinkID_)
        txtEndNote.Text = sNote
        ' A note made only of whitespace counts as absent, so the title reads "Add".
        If sNote.Trim.Length = 0 Then
            Me.Text = "Add Endnote"
        Else
            Me.Text = "Edit Endnote"
        End If
    End Sub

    ''' <summary>
    ''' Clears only the text box; nothing is stored until Save is clicked.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtEndNote.Text = ""
    End Sub

End Class
