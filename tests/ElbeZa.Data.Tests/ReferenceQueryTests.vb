Imports System.Data.SqlServerCe
Imports System.IO
Imports ElbeZa.Data
Imports Xunit

''' <summary>
''' Reference-table reads as the products' VersionDataProviders and views make them, through
''' IDataServer.ExecuteQuery/ExecuteDMLQuery on the database the build made from a script, in the
''' SQL the first commit writes.
''' </summary>
Public Class ReferenceQueryTests

    Private Function StartedServer() As IDataServer
        Dim server As IDataServer = New SqlCeServer
        ' Opens the database the build placed beside the test assembly; 0 is success.
        Assert.Equal(0, server.startServer(Path.GetDirectoryName(GetType(SqlCeServer).Assembly.Location), "EasyHUDData.ehd", "", False))
        Return server
    End Function

    <Fact>
    Public Sub GivenSqlRunsOnTheDatabase()
        Dim server As IDataServer = StartedServer()
        ' As 038 MasterTask writes it: the number meets ORDER with no space.
        Dim rows As DataRowCollection = server.ExecuteQuery("SELECT * FROM CaseType WHERE CaseTypeID = " & 2 & "ORDER BY Description").Tables(0).Rows
        Assert.Equal("Refinance", rows(0)("Description"))
        ' SQL Server dialect: TOP, LEN, CONVERT, GETDATE and NEWID must all work, and the
        ' mixed-case literals must match 'New York' and 'AL'.
        Dim top As DataTable = server.ExecuteQuery("SELECT TOP 2 [StateID], LEN('Alabama  ') AS L, CONVERT(nvarchar(3), Description) AS C, " &
                                                   "LTRIM('  x') AS T, GETDATE() AS D, NEWID() AS N FROM State WHERE Description = 'new YORK' OR StateID = 'al' ORDER BY StateID").Tables(0)
        Assert.Equal(2, top.Rows.Count)
        ' The row matched by 'al' comes back with its stored upper-case key.
        Assert.Equal("AL", top.Rows(0)("StateID"))
        ' LEN ignores trailing spaces, so 'Alabama' plus two spaces counts 7.
        Assert.Equal(7L, CLng(top.Rows(0)("L")))
        ' CONVERT to nvarchar(3) cuts New York to its first three characters.
        Assert.Equal("New", top.Rows(1)("C"))
        Assert.Equal("x", top.Rows(0)("T"))
        Assert.Equal(Date.Today, CDate(top.Rows(0)("D")).Date)
        Assert.NotEqual(Guid.Empty, New Guid(top.Rows(0)("N").ToString()))
    End Sub

    <Fact>
    Public Sub FaultsComeBackAsSqlCeException()
        Dim server As IDataServer = StartedServer()
        ' Engine errors come back as SqlCeException, and the first error's message names the
        ' missing table.
        Dim ex As SqlCeException = Assert.Throws(Of SqlCeException)(Function() server.ExecuteQuery("SELECT * FROM NoSuchTable"))
        Assert.Contains("NoSuchTable", ex.Errors(0).Message)
        ' An insert the database rejects fails the same way through ExecuteDMLQuery.
        Assert.Throws(Of SqlCeException)(Function() server.ExecuteDMLQuery("INSERT INTO Contact (ContactID, CategoryID) VALUES (NEWID(), NEWID())"))
        ' A missing database file gives a nonzero result code rather than an exception.
        Assert.NotEqual(0, New SqlCeServer().startServer(Path.GetTempPath(), "Missing.ehd", "", False))
    End Sub

End Class
