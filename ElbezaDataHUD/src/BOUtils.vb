' Pulls a constraint name out of the first error of a SQL Server Compact exception and returns it
' under the key "Constraint", or returns an empty Hashtable when the message has none.
Imports System.Data.SqlServerCe

Class BOUtils

    Public Shared Function ParseError(ByVal ex As SqlCeException) As Hashtable
        Dim hs As New Hashtable
        If ex.Errors.Count > 0 Then
            Dim err As String = ex.Errors.Item(0).Message
            Dim pos As Integer = err.LastIndexOf("Constraint name =", StringComparison.OrdinalIgnoreCase)
            If pos > 0 Then
                Dim cname As String = err.Substring(pos)
                Dim sep1() As String = {"="}
                Dim arr() As String = cname.Split(sep1, StringSplitOptions.None)
                If arr.Length > 1 Then
                    ' Example: a tail of "Constraint name = FK_A ]" splits on "=" to " FK_A ]",
                    ' then on "]" to " FK_A ", and is trimmed to "FK_A".
                    cname = arr.GetValue(1)
                    Dim sep2() As String = {"]"}
                    Dim arr2() As String = cname.Split(sep2, StringSplitOptions.None)
                    If arr2.Length > 0 Then
                        hs.Add("Constraint", arr2.GetValue(0).ToString.Trim)
                    End If
                End If
            End If
        End If

        Return hs
    End Function
End Class
