' Hosts a template designer control that fills the form and receives the template name and user
' template location. When the control reports a saved file, the stored name is replaced, so
' NewTemplateName returns the saved name after the form closes.
Imports System.Windows.Forms
Public Class frmTemplateDesigner
    Private WithEvents ucDesigner As ucTemplateDesigner = Nothing
    Private TemplateName_ As String = ""
    Private UserTeplateLocation_ As String = ""

    Public Sub New(ByVal TemplateName As String, ByVal UserTeplateLocation As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        TemplateName_ = TemplateName
        UserTeplateLocation_ = UserTeplateLocation
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Starts as the name passed in and becomes the last saved file name.
    ''' </summary>
    Public ReadOnly Property NewTemplateName() As String
        Get
            Return TemplateName_
        End Get
    End Property


    Private Sub frmTemplateDesigner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ucDesigner = New ucTemplateDesigner(Me, TemplateName_, UserTeplateLocation_)
        ucDesigner.Dock = DockStyle.Fill
        Me.Text = TemplateName_
        Me.Controls.Add(ucDesigner)
    End Sub

    Private Sub frmTemplateDesigner_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' The designer control is given e.Cancel while the form is closing.
            ucDesigner.AskForSaveCurrentChanges(e.Cancel)
        Catch ex As Exception
            ' If the call throws and closing was not already cancelled, the message is shown and
            ' the close is cancelled, so the form stays open.
            If e.Cancel = False Then
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                e.Cancel = True
            End If
        End Try
    End Sub

    Private Sub ucDesigner_OnFileSaved(ByVal FileName As String) Handles ucDesigner.OnFileSaved
        TemplateName_ = FileName
    End Sub
End Class
