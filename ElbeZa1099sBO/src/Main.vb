''' <summary>
''' Joins error text, putting each new message on its own line after any non-blank earlier text.
''' </summary>
Module Main
    Friend Function setErrorMessage(ByVal PrevErr As String, ByVal NewError As String) As String
        Dim arg As String

        arg = PrevErr
        If arg.Trim.Length > 0 Then
            arg &= vbNewLine & NewError
        Else
            arg = NewError
        End If

        Return arg
    End Function
End Module
