''' <summary>
''' Help > About: the product, its version and the licence text of the status bar.
''' </summary>
Public Class About
    Inherits System.Windows.Forms.Form

#Region " Fields "
    Private Parent__ As Application
    Private WithEvents btnOK As New Button
    Private lblText As New Label
#End Region

    Public Sub New()
        Text = "About " & [Enum].CDFEnum.ApplicationTextPrefix
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(380, 150)
        lblText.SetBounds(15, 15, 350, 80)
        btnOK.Text = "OK" : btnOK.SetBounds(290, 110, 75, 27)
        Controls.AddRange(New Control() {lblText, btnOK})
        ' Enter and Esc both press OK, and either one closes the dialog.
        AcceptButton = btnOK : CancelButton = btnOK
    End Sub

    ''' <summary>The Application plugin; the dialog shows its product name and version.</summary>
    Public Property Parent_() As Application
        Get
            Return Parent__
        End Get
        Set(ByVal Value As Application)
            Parent__ = Value
            ' Value must not be Nothing. The version comes from the assembly that defines Value's
            ' runtime type, so it follows the built assembly and not a fixed string.
            lblText.Text = [Enum].CDFEnum.ApplicationTextPrefix & vbCrLf & "Version " & Value.GetType.Assembly.GetName.Version.ToString & vbCrLf & vbCrLf & _
                           "Divorce financials: tax analysis, alimony and child support, assets and liabilities, life style."
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' For a dialog shown with ShowDialog, Close only hides it, so the caller still disposes
        ' it, as the About menu handler does.
        Close()
    End Sub
End Class
