Partial Public Class Application

    ''' <summary>
    ''' Ends the edit of the focused box of the shell, so its value reaches the case before a save,
    ''' a new case or a report.
    ''' </summary>
    Private Sub ExecuteLostFocus()
        Dim Host As Form = Registrar.Instance.Shell.ContainerForm
        If Host IsNot Nothing AndAlso GetFocusedControl(Host) IsNot Nothing Then Host.Validate()
    End Sub

    ''' <summary>
    ''' Asks the key library for a required update; its OnHardUpdateKey sets the flag the next start
    ''' acts on.
    ''' </summary>
    Private Sub SetProductHardUpdateIfExists()
        If easyDFKey_ Is Nothing Then
            easyDFKey_ = New EasyDF.clsMain
        End If
        easyDFKey_.SetHardUpdateKeyIfExsits()
    End Sub

End Class
