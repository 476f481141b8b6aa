' Event data holding a proposed new value and a Cancel flag handlers can set.
Option Explicit On

Public Class BeforePropertyChangedEventArgs
    Inherits EventArgs

    Public Cancel As Boolean = False
    Public NewValue As Object = Nothing

    Public Sub New(ByVal NewValue As Object)
        Me.Cancel = Cancel
        Me.NewValue = NewValue
    End Sub
End Class
