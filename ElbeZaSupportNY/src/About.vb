''' <summary>Help, About: the product, its version and its licence state.</summary>
Public Class About
    Inherits System.Windows.Forms.Form

    ''' <summary>The Application plugin that opened the box.</summary>
    Public Parent_ As Application

    Public Sub New()
        Text = "About EzSupport-NY"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(360, 170)
        Dim Licence As String = ""
        ' The licence message comes back through Licence and is shown below the version; the
        ' Boolean result is not used, so the text appears whether the licence is valid or not.
        Call New EzSupportNYKey.clsMain().IsPracticeValid(EzSupportNYKey.clsMain.EZSupNYModules.SupportNY, Licence)
        ' The version shown is read from this assembly at run time.
        Dim lbl As New Label With {.Location = New Point(15, 15), .Size = New Size(330, 100), _
            .Text = "EzSupport-NY" & vbCrLf & "New York child and spousal support" & vbCrLf & vbCrLf & _
                    "Version " & GetType(About).Assembly.GetName().Version.ToString & vbCrLf & Licence}
        Dim btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        btnOK.SetBounds(260, 130, 85, 27)
        Controls.AddRange(New Control() {lbl, btnOK})
        ' Enter presses OK, and its DialogResult closes the modal box without a click handler.
        AcceptButton = btnOK
    End Sub
End Class
