' Pulls the constraint name out of a SQL Server Compact exception's first error message, returning
' an empty table when there are no errors or no marker.
Imports System.Data.SqlServerCe
Friend Class BOUtils
    Public Shared Function ParseError(ByVal ex As SqlCeException) As Hashtable
        Dim ht As New Hashtable

        If ex.Errors.Count > 0 Then

            Dim msg As String = ex.Errors(0).Message
            Dim constraintIdx As Integer = msg.LastIndexOf("Constraint name =", StringComparison.OrdinalIgnoreCase)
            If constraintIdx > 0 Then
                Dim sub1 As String = msg.Substring(constraintIdx)
                Dim arr As String() = sub1.Split(New String() {"="}, StringSplitOptions.None)
                If arr.Length > 1 Then
                    Dim sub2 As String = arr.GetValue(1)
                    ' For text like "Constraint name = Contacts_Category ]", the piece after "="
                    ' is cut at "]" and trimmed to Contacts_Category.
                    Dim res As String() = sub2.Split(New String() {"]"}, StringSplitOptions.None)
                    If res.Length > 0 Then
                        ht.Add("Constraint", res.GetValue(0).ToString.Trim)
                    End If
                End If
            End If
        End If

        Return ht
    End Function
End Class
