''' <summary>
''' The Application plugin's timer, help folder, hard update check and the commit of the edit
''' in progress before the case is read.
''' </summary>
Partial Public Class Application

    ''' <summary>
    ''' Writes the value being typed in the focused control to the case, as leaving the control
    ''' would, so a save or the save prompt sees it.
    ''' </summary>
    Private Sub ExecuteLostFocus()
        Dim FocusedControl As Control = GetFocusedControl(Registrar.Instance.Shell.Host)
        ' A menu entry clicked on Mono holds the focus itself: the edit is then the form's active control.
        If FocusedControl Is Nothing Then FocusedControl = Registrar.Instance.Shell.ContainerForm
        Do While TypeOf FocusedControl Is ContainerControl AndAlso CType(FocusedControl, ContainerControl).ActiveControl IsNot Nothing
            FocusedControl = CType(FocusedControl, ContainerControl).ActiveControl
        Loop
        If FocusedControl Is Nothing Then Return
        For Each Bound As Binding In FocusedControl.DataBindings
            ' Text the value cannot take (a mistyped date) is given up for the case's value.
            Try
                Bound.WriteValue()
            Catch ex As Exception
                Bound.ReadValue()
            End Try
        Next
    End Sub

    ''' <summary>Starts the time log timer; each tick keeps the time it has run to.</summary>
    Private Sub StartTimer()
        If Timer_ Is Nothing Then Timer_ = New System.Windows.Forms.Timer With {.Interval = 1000}
        StartSpan_ = New TimeSpan(Now.Ticks)
        EndSpan_ = StartSpan_
        Timer_.Start()
        TimerRunning_ = True
        menu_.DisableMenuItem(mnuTimerStart)
        menu_.EnableMenuItem(mnuTimerStop)
    End Sub

    Private Sub Timer__Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_.Tick
        EndSpan_ = New TimeSpan(Now.Ticks)
    End Sub

    ''' <summary>The folder of the help files and manuals, beside the program.</summary>
    Private Function GetHelpFolderPath() As String
        Return System.Windows.Forms.Application.StartupPath + "\Help"
    End Function

    ''' <summary>
    ''' An update the key library marks as required is installed on the next start.
    ''' </summary>
    Private Sub SetProductHardUpdateIfExists()
        If easySupportNYKey_ Is Nothing Then
            easySupportNYKey_ = New EzSupportNYKey.clsMain
        End If
        SetHardUpdateKey(easySupportNYKey_.GetHardUpdatePath())
    End Sub

End Class
