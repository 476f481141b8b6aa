Imports System.Data.Common
Imports System.Data.SqlServerCe
Imports System.IO

''' <summary>
''' IDataServer over one SQL Server Compact database file. Each call opens the file, does its work
''' and closes it again; startServer and testValidity choose the file.
''' </summary>
Public Class SqlCeServer
    Implements IDataServer

#Region " Constants "
    ''' <summary>
    ''' Results of startServer, testValidity and createDatabase other than 0.
    ''' </summary>
    Private Const ERR_NO_FILE As Integer = 1
    ''' <summary>
    ''' Callers compare against 0 only, so each failure cause needs its own nonzero value.
    ''' </summary>
    Private Const ERR_NOT_OPENED As Integer = 2
    Private Const ERR_NOT_VALID As Integer = 3
    Private Const ERR_NOT_CREATED As Integer = 4
#End Region

#Region " Fields "
    ''' <summary>
    ''' Set by startServer or createDatabase; every query method opens a new connection from it
    ''' through Open.
    ''' </summary>
    Private connectionString_ As String
#End Region

#Region " Starting "

    Public Function startServer(ByVal path As String, ByVal dbName As String, ByVal password As String, ByVal exclusive As Boolean) As Integer Implements IDataServer.startServer
        ' The string is stored before the file check, so Open afterwards targets this file even
        ' when the result is not 0.
        connectionString_ = MakeConnectionString(path, dbName, password)
        If Not File.Exists(DataFile(path, dbName)) Then Return ERR_NO_FILE
        Try
            Using cn As New SqlCeConnection(connectionString_)
                ' Opening once proves the file and password are usable; the connection is closed
                ' straight away, as each later call opens its own.
                cn.Open()
            End Using
        Catch ex As SqlCeException
            Return ERR_NOT_OPENED
        End Try
        Return 0
    End Function

    Public Function testValidity(ByVal path As String, ByVal password As String, ByVal dbName As String) As Integer Implements IDataServer.testValidity
        ' Running startServer first both checks the file and sets connectionString_ for the engine
        ' below.
        Dim result As Integer = startServer(path, dbName, password, False)
        If result <> 0 Then Return result
        Using engine As New SqlCeEngine(connectionString_)
            ' Verify checks the file's internal consistency, which a plain open does not.
            If Not engine.Verify() Then Return ERR_NOT_VALID
        End Using
        Return 0
    End Function

    Public Function createDatabase(ByVal script As Object, ByVal path As String, ByVal dbName As String, ByVal password As String) As Integer Implements IDataServer.createDatabase
        Dim shipped As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(SqlCeServer).Assembly.Location), dbName)
        Try
            ' The shipped file is copied only when no script is given, it exists beside the
            ' assembly and the target is not there yet; any other case creates an empty database.
            If script Is Nothing AndAlso File.Exists(shipped) AndAlso Not File.Exists(DataFile(path, dbName)) Then
                File.Copy(shipped, DataFile(path, dbName))
            Else
                Using engine As New SqlCeEngine(MakeConnectionString(path, dbName, password))
                    engine.CreateDatabase()
                End Using
            End If
            ' Set only after the file exists, so the script below runs against the new database.
            connectionString_ = MakeConnectionString(path, dbName, password)
            ' The whole script goes to one ExecuteNonQuery call.
            If script IsNot Nothing Then ExecuteDMLQuery(CStr(script))
        Catch ex As SqlCeException
            Return ERR_NOT_CREATED
        Catch ex As IOException
            Return ERR_NOT_CREATED
        End Try
        Return 0
    End Function

    Public Sub repairDB(ByVal options As RecoverOption) Implements IDataServer.repairDB
        Using engine As New SqlCeEngine(connectionString_)
            engine.Repair(connectionString_, RepairOption.RecoverCorruptedRows)
        End Using
    End Sub

#End Region

#Region " Queries "

    Public Function ExecuteQuery(ByVal sql As String) As DataSet Implements IDataServer.ExecuteQuery
        Dim ds As New DataSet
        Using cn As SqlCeConnection = Open(), adapter As New SqlCeDataAdapter(sql, cn)
            ' The table is named "Table", and it is the only one, so callers read Tables(0).
            adapter.Fill(ds, "Table")
        End Using
        Return ds
    End Function

    Public Function ExecuteDMLQuery(ByVal sql As String) As Integer Implements IDataServer.ExecuteDMLQuery
        Using cn As SqlCeConnection = Open(), cmd As New SqlCeCommand(sql, cn)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Sub FillDataSet(ByVal sql As String, ByVal ds As DataSet) Implements IDataServer.FillDataSet
        FillDataSet(sql, ds, False)
    End Sub

    Public Sub FillDataSet(ByVal sql As String, ByVal ds As DataSet, ByVal withKey As Boolean) Implements IDataServer.FillDataSet
        ' With a primary key a refill updates the rows in place; without one the rows go first.
        If ds.Tables.Contains(ds.DataSetName) AndAlso ds.Tables(ds.DataSetName).PrimaryKey.Length = 0 Then
            ds.Tables(ds.DataSetName).Clear()
        End If
        Using cn As SqlCeConnection = Open(), adapter As New SqlCeDataAdapter(sql, cn)
            ' Taking the key here is what lets a later FillDataSet merge rows in place instead of
            ' clearing the table.
            If withKey Then adapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' The table is named after the DataSet, which is the name DataView.Init then looks up.
            adapter.Fill(ds, ds.DataSetName)
        End Using
    End Sub

    Public Sub UpdateData(ByVal sql As String, ByVal ds As DataSet) Implements IDataServer.UpdateData
        ' The command builder derives INSERT, UPDATE and DELETE from this SELECT, so sql must read
        ' the same table and key columns that the fill did.
        Using cn As SqlCeConnection = Open(), adapter As New SqlCeDataAdapter(sql, cn), builder As New SqlCeCommandBuilder(adapter)
            ' With no table named like the DataSet, the first table is saved.
            adapter.Update(ds, If(ds.Tables.Contains(ds.DataSetName), ds.DataSetName, ds.Tables(0).TableName))
        End Using
    End Sub

#End Region

#Region " Helpers "

    ''' <summary>
    ''' The caller owns the open connection, and each caller here closes it with Using.
    ''' </summary>
    Private Function Open() As SqlCeConnection
        If connectionString_ Is Nothing Then Throw New InvalidOperationException("The data server was not started.")
        Dim cn As New SqlCeConnection(connectionString_)
        cn.Open()
        Return cn
    End Function

    Private Shared Function DataFile(ByVal path As String, ByVal dbName As String) As String
        ' Backslashes become the platform separator; on Windows the path is unchanged.
        Return IO.Path.Combine(path.Replace("\", IO.Path.DirectorySeparatorChar), dbName)
    End Function

    Private Shared Function MakeConnectionString(ByVal path As String, ByVal dbName As String, ByVal password As String) As String
        ' The builder quotes values as needed, so a password holding ';' or '=' stays one value.
        Dim b As New DbConnectionStringBuilder
        b("Data Source") = DataFile(path, dbName)
        b("Password") = password
        Return b.ConnectionString
    End Function

#End Region

End Class
