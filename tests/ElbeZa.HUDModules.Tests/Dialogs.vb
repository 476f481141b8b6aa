''' <summary>
''' Answers the modal windows (message boxes and dialogs) that a job opens, as a user would: it
''' records each window's caption and text and presses the button named for it.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly answers_ As Queue(Of Object)
    Private ReadOnly timer_ As New Timer With {.Interval = 100}
    Private ReadOnly handled_ As New HashSet(Of Form)

    ''' <summary>
    ''' Answers in order: a button text ("OK", "Yes", ...) or an Action(Of Form) that works the
    ''' window itself; once used up, "OK".
    ''' </summary>
    Public Sub New(ByVal ParamArray answers As Object())
        answers_ = New Queue(Of Object)(answers)
        AddHandler timer_.Tick, AddressOf Tick
        timer_.Start()
    End Sub

    ''' <summary>More answers, for the windows still to come.</summary>
    Public Sub Enqueue(ByVal ParamArray answers As Object())
        For Each answer As Object In answers
            answers_.Enqueue(answer)
        Next
    End Sub

    ''' <summary>The text of every window answered, joined.</summary>
    Public ReadOnly Property Text() As String
        Get
            Return String.Join(" | ", Seen)
        End Get
    End Property

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse handled_.Contains(f) Then Continue For
            handled_.Add(f)
            Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Seen.Add(f.Text & ": " & If(field Is Nothing, "", CStr(field.GetValue(f))))
            Dim answer As Object = If(answers_.Count > 0, answers_.Dequeue(), "OK")
            If TypeOf answer Is Action(Of Form) Then
                ' Run from the message loop, so that the windows it opens are answered in turn.
                f.BeginInvoke(CType(answer, Action(Of Form)), f)
                Continue For
            End If
            Dim button As Button = AllControls(f).OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = CStr(answer))
            If button IsNot Nothing Then button.PerformClick() Else f.Close()
        Next
    End Sub

    ''' <summary>
    ''' A click on a tool-strip item as the mouse gives it: the ItemClicked of the strip it shows on
    ''' (Mono raises an item in the overflow on the overflow's drop-down only).
    ''' </summary>
    Public Shared Sub ClickItem(ByVal item As ToolStripItem)
        GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(If(item.IsOnOverflow, item.GetCurrentParent(), item.Owner), {New ToolStripItemClickedEventArgs(item)})
    End Sub

    ''' <summary>The control of that name on a window (the designers' fields are Friend).</summary>
    Public Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).First(), T)
    End Function

    Public Shared Iterator Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grand As Control In AllControls(child)
                Yield grand
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer_.Stop()
        timer_.Dispose()
        ' The windows answered and closed are let go now: Mono finalizes an undisposed window when
        ' the test domain unloads, and its owner's layout fails there.
        For Each f As Form In handled_
            If Not f.Visible Then f.Dispose()
        Next
    End Sub
End Class
