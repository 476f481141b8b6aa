''' <summary>
''' Row copying and registry reading shared by the data objects.
''' </summary>
Public Module DataHelper

    ''' <summary>
    ''' Copies each non-null value of src into the same-named column of dst; FirmID, unless empty,
    ''' replaces the copied firm.
    ''' </summary>
    Public Sub CopyRowData(ByVal src As DataRow, ByVal dst As DataRow, ByVal FirmID As Guid)
        For Each col As DataColumn In dst.Table.Columns
            If src.Table.Columns.Contains(col.ColumnName) AndAlso Not src.IsNull(col.ColumnName) Then dst(col) = src(col.ColumnName)
        Next
        If FirmID <> Guid.Empty AndAlso dst.Table.Columns.Contains("FirmID") Then dst("FirmID") = FirmID
    End Sub

    ''' <summary>
    ''' Reads a value under HKEY_CURRENT_USER\subkey, or returns defaultValue.
    ''' </summary>
    Public Function GetRegistryValue(ByVal subkey As String, ByVal name As String, ByVal defaultValue As String) As String
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(subkey)
            If key Is Nothing Then Return defaultValue
            Return CStr(key.GetValue(name, defaultValue))
        End Using
    End Function

End Module
