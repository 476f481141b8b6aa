''' <summary>
''' Shared helpers of the data objects: queries through an IDataServer, SQL text values, the
''' database version and the client name column chosen by the firm's name settings.
''' </summary>
Public Class DataUtils

    Public Enum TimeKeeperWeeklyIncludeType
        OnlyBillable
        OnlyBilled
        OnlyHold
        OnlyNoCharge
        OnlyUnBillable
        OnlyPaid
    End Enum

    ''' <summary>
    ''' Sort order of the trust client balance report (passed on by its caller, not read).
    ''' </summary>
    Public Enum TrustClientBalSortBy
        ClientName
    End Enum

    Public Shared Function ExecuteQuery(ByVal server As IDataServer, ByVal sql As String) As DataTable
        Return server.ExecuteQuery(sql).Tables(0)
    End Function

    Public Shared Sub ExecuteDMLQuery(ByVal server As IDataServer, ByVal sql As String)
        server.ExecuteDMLQuery(sql)
    End Sub

    ''' <summary>
    ''' Doubles each quote so the text can stand inside a SQL string literal.
    ''' </summary>
    Public Shared Function FixSQLStrVariable(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Stores version in the one DatabaseVersion row.
    ''' </summary>
    Public Shared Sub UpdateDBVersion(ByVal server As IDataServer, ByVal version As Integer)
        Dim ds As New DataSet("DatabaseVersion"), sql As String = New QueryMaker("DatabaseVersion").ToString
        server.FillDataSet(sql, ds, True)
        ds.Tables(0).Rows(0)("Version") = version
        server.UpdateData(sql, ds)
    End Sub

    ''' <summary>
    ''' Client name column (alias c) for screens: DisplayClientNameAs 1 is c.ClientName, else c.DisplayName.
    ''' </summary>
    Public Shared Function GetUIClientFieldName(ByVal server As IDataServer) As String
        Return ClientFieldName(server, DefaultSettings.DefaultOptions.DisplayClientNameAs)
    End Function

    ''' <summary>
    ''' Client name column (alias c) for reports: PrintClientNameAs 1 is c.ClientName, else c.DisplayName.
    ''' </summary>
    Public Shared Function GetPrintClientFieldName(ByVal server As IDataServer) As String
        Return ClientFieldName(server, DefaultSettings.DefaultOptions.PrintClientNameAs)
    End Function

    Private Shared Function ClientFieldName(ByVal server As IDataServer, ByVal key As DefaultSettings.DefaultOptions) As String
        Dim q As New QueryMaker("DefaultSettings")
        q.AddParameter("KeyID", key.ToString)
        Dim dt As DataTable = server.ExecuteQuery(q.ToString).Tables(0)
        If dt.Rows.Count = 0 OrElse dt.Rows(0)("KeyValue").ToString.Trim = "1" Then Return "c.ClientName"
        Return "c.DisplayName"
    End Function

    ''' <summary>
    ''' The timekeeper's rate flagged as default, 0 when there is none.
    ''' </summary>
    Public Shared Function GetTimeKeeperDefaultRate(ByVal server As IDataServer, ByVal TimeKeeperID As Guid) As Double
        Dim q As New QueryMaker("TimeKeeperRate")
        q.AddParameter("TimeKeeperID", TimeKeeperID)
        q.AddParameter("DefaultRateFlag", True)
        Dim dt As DataTable = server.ExecuteQuery(q.ToString).Tables(0)
        If dt.Rows.Count = 0 OrElse dt.Rows(0).IsNull("Rate") Then Return 0
        Return CDbl(dt.Rows(0)("Rate"))
    End Function

End Class
