Imports Infragistics.Win

Partial Public Class Application

    ''' <summary>
    ''' Ends the edit of the focused box of the shell (its bindings, the grid it is in), so its value
    ''' reaches the case before a save, a new case or a report.
    ''' </summary>
    Private Sub ExecuteLostFocus()
        Dim Host As Form = Registrar.Instance.Shell.ContainerForm
        If Host Is Nothing Then Exit Sub
        Dim Focused As Control = GetFocusedControl(Host)
        While Focused IsNot Nothing
            For Each Bound As Binding In Focused.DataBindings
                Bound.WriteValue()
            Next
            If TypeOf Focused Is UltraWinGrid.UltraGrid Then CType(Focused, UltraWinGrid.UltraGrid).UpdateData()
            Focused = Focused.Parent
        End While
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
