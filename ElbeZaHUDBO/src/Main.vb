' Joins error text: when PrevErr is blank or whitespace NewError is returned alone, otherwise it
' is appended on a new line.
Option Explicit On
Option Strict On

Module Main

    Friend Function setErrorMessage(ByVal PrevErr As String, _
                         ByVal NewError As String) As String
        setErrorMessage = PrevErr
        If setErrorMessage.Trim.Length > 0 Then
            setErrorMessage &= vbNewLine & NewError
        Else
            setErrorMessage = NewError
        End If
    End Function


End Module
