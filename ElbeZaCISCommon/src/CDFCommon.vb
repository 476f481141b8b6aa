Imports ElbeZa.Data

''' <summary>
''' The shared helper that the CDF business objects (001) call through Imports ElbeZa.CIS.Common.
''' </summary>
Public Module CDFCommon

    ''' <summary>
    ''' Runs a SELECT on server and answers its first table, or Nothing when there is none.
    ''' </summary>
    Public Function ExecuteQuery(ByVal server As IDataServer, ByVal query As String) As DataTable
        Dim dsTemp As DataSet = server.ExecuteQuery(query)
        If dsTemp.Tables.Count > 0 Then Return dsTemp.Tables(0)
        Return Nothing
    End Function

End Module
