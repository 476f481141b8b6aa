' Wraps a DataSet around an IDataServer that runs its SQL. Init fills the set and remembers the
' query, and Load and Update then reuse that query. DataTable is the first table found by Init or
' Load. SqlUtility collects named values. BOUtils pulls a constraint name out of SQL Server
' Compact errors and copies files into a Backup folder.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO

Public Class BaseObject
    Inherits System.Data.DataSet

    Private moParent As BaseObject
    Private moDefaultTable As System.Data.DataTable

    Protected idata As Data.IDataServer
    Private sqlString_ As String

    Protected currentUser_ As System.Data.DataTable

    ''' <summary>
    ''' Serialization constructor. It sets no data server, so the data methods cannot be used on an
    ''' object built this way.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As _
     System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
    Public Sub New(ByVal dataServer As Data.IDataServer, ByVal TableName As String)
        MyBase.New(TableName)
        idata = dataServer
    End Sub
    Public Sub New(ByVal dataServer As Data.IDataServer, ByVal TableName As String, ByVal user As System.Data.DataTable)
        MyBase.New(TableName)
        currentUser_ = user
        idata = dataServer
    End Sub
    Public Sub New(ByVal dataServer As Data.IDataServer, ByVal TableName As String, ByRef Parent As BaseObject)
        MyBase.New(TableName)
        idata = dataServer
        moParent = Parent
    End Sub

    Protected Sub Init()
        ' Uses the data set name as the table name, so the set must be named after a real table.
        Init("Select * from " & Me.DataSetName)
    End Sub

    Protected Sub Init(ByVal SQL As String)
        idata.FillDataSet(SQL, Me, True)
        ' The query is saved only after the fill call returns, so Load and Update reuse the last
        ' query that filled the set.
        sqlString_ = SQL
        moDefaultTable = Tables(0)
    End Sub

    ''' <summary>
    ''' Returns Nothing until Init or Load has run.
    ''' </summary>
    ReadOnly Property DataTable() As System.Data.DataTable
        Get
            Return moDefaultTable
        End Get
    End Property

    Sub Load()
        idata.FillDataSet(sqlString_, Me)
        moDefaultTable = Tables(0)
    End Sub

    Public Overridable Function IsDataValid() As Boolean
        Return True
    End Function

    Public Sub Update()
        Try
            idata.UpdateData(sqlString_, Me)
        Catch ex As System.Data.DBConcurrencyException
            ' A concurrency failure is replaced with a message the user can act on. Any other
            ' exception is rethrown unchanged.
            Throw New System.Exception("Some data has been modified by another user. Please Close this screen and try again.")
        Catch ex As System.Exception
            Throw
        End Try
    End Sub

End Class

Public Class SqlUtility
    Private params_ As New Dictionary(Of String, Object)

    Public Sub AddParams(ByVal FilterName As String, ByVal val As Object)
        ' Dictionary.Add throws if the same name is added twice.
        params_.Add(FilterName, val)
    End Sub
End Class

Friend Class BOUtils

    ''' <summary>
    ''' Returns an empty table when there are no errors or no constraint text. For example, "...
    ''' Constraint name = FK_A ]" splits on "=" into " FK_A ]", which is cut at "]" and trimmed to
    ''' "FK_A", stored under the key "Constraint".
    ''' </summary>
    Public Shared Function ParseError(ByVal ex As SqlServerCe.SqlCeException) As Hashtable
        Dim result As New Hashtable
        If ex.Errors.Count > 0 Then
            Dim message As String = ex.Errors(0).Message
            Dim iPosition As Integer = message.LastIndexOf("Constraint name =", StringComparison.OrdinalIgnoreCase)
            ' The check is greater than zero, so text found at the very start of the message is
            ' ignored.
            If iPosition > 0 Then
                Dim seperator() As String = {"="}
                Dim Parts() As String = message.Substring(iPosition).Split(seperator, StringSplitOptions.None)
                If Parts.Length > 1 Then
                    Dim Part2 As String = CStr(Parts.GetValue(1))

                    Dim seperator2() As String = {"]"}
                    Dim parts2() As String = Part2.Split(seperator2, StringSplitOptions.None)
                    If parts2.Length > 0 Then
                        result.Add("Constraint", parts2.GetValue(0).ToString.Trim)
                    End If

                End If
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Creates missing ancestors first, recursing up until an existing folder or the root is
    ''' reached.
    ''' </summary>
    Public Shared Sub MakeSureFolderExists(ByVal FolderName As String)
        Dim DirInfo As New System.IO.DirectoryInfo(FolderName)
        If Not DirInfo.Exists Then
            If DirInfo.Parent IsNot Nothing Then
                MakeSureFolderExists(DirInfo.Parent.FullName)
            End If
            DirInfo.Create()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing if the file is missing. Otherwise it copies the file into a Backup folder
    ''' beside it as name_date_time.cib.
    ''' </summary>
    Public Shared Sub CreateBackupFile(ByVal FullFileName As String)
        Dim FileInfo As New System.IO.FileInfo(FullFileName)
        Dim strBackupfile As String
        If FileInfo.Exists Then
            Dim BackupfolderName As String = FileInfo.DirectoryName
            ' Handles a root directory name that already ends in a separator.
            If BackupfolderName.EndsWith("\") Then
                BackupfolderName = BackupfolderName & "Backup"
            Else
                BackupfolderName = BackupfolderName & "\Backup"
            End If
            MakeSureFolderExists(BackupfolderName)
            Dim strDate As String
            Dim strTime As String
            strDate = Date.Today.ToString("MMMM dd, yyyy")
            strTime = Date.Now.ToShortTimeString
            ' Colons are not allowed in Windows file names, so they are replaced with spaces.
            strTime = strTime.Replace(":", " ")
            strBackupfile = BackupfolderName & "\" & FileInfo.Name.Substring(0, FileInfo.Name.Length - FileInfo.Extension.Length) & "_" & strDate & "_" & strTime & ".cib"
            ' Copies with overwrite on, so a second backup in the same minute replaces the first.
            System.IO.File.Copy(FullFileName, strBackupfile, True)
        End If
    End Sub

End Class
