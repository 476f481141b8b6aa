''' <summary>
''' The Application plugin's commit of the edit in progress before the case is read, and the
''' hard update check of the key library.
''' </summary>
Partial Public Class Application

    ''' <summary>
    ''' Writes the value being typed in the focused control to the case, as leaving the control
    ''' would, so a save or the save prompt sees it.
    ''' </summary>
    Private Sub ExecuteLostFocus()
        Dim FocusedControl As Control = GetFocusedControl(Shell.Instance.Host)
        If FocusedControl Is Nothing Then Return
        For Each Bound As Binding In FocusedControl.DataBindings
            Bound.WriteValue()
        Next
    End Sub

    ''' <summary>
    ''' An update the key library marks as required is installed on the next start
    ''' (SetHardUpdateKey hears it).
    ''' </summary>
    Private Sub SetProductHardUpdateIfExists()
        If easyHUDKey_ Is Nothing Then easyHUDKey_ = New HUDKey.clsMain
        easyHUDKey_.SetHardUpdateKeyIfExsits()
    End Sub

End Class
