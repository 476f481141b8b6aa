' Turns a field's text value into the character shown for a checked or unchecked box.
Option Explicit On
Public Class Common

    Public Shared ReadOnly Property GetCheckBoxCharacter(ByVal FieldValue As String) As String
        Get
            Dim CheckBoxCharacter As String = Constants.UnCheckedWinding
            ' Values CBool rejects, such as an empty string, fall back to unchecked.
            Try
                'Checkbox Support
                If CBool(FieldValue) Then CheckBoxCharacter = Constants.CheckedWinding
            Catch ex As Exception

            End Try

            Return CheckBoxCharacter
        End Get
    End Property


End Class
