''' <summary>
''' Holds one SQL query's results in this DataSet and saves changes back through an IDataServer. A
''' subclass calls Init first to fill the set and store the query; Load and Update reuse that stored
''' query, so they depend on Init having run.
''' </summary>
Public Class BaseObject
    Inherits DataSet
    Private moParent As BaseObject
    Private moDefaultTable As DataTable
    Protected idata As IDataServer
    Private sqlString_ As String
    Protected currentUser_ As DataTable

    Public Sub New(ByVal dataServer As IDataServer, ByVal TableName As String)
        MyBase.New(TableName)
        idata = dataServer
    End Sub
    Public Sub New(ByVal dataServer As IDataServer, ByVal TableName As String, ByVal user As DataTable)
        MyBase.New(TableName)

        currentUser_ = user
        idata = dataServer
    End Sub

    Public Sub New(ByVal dataServer As IDataServer, ByVal TableName As String, ByRef Parent As BaseObject)
        MyBase.New(TableName)
        idata = dataServer
        moParent = Parent
    End Sub

    Protected Sub Init()
        ' The DataSet name given to the constructor serves as the table queried here.
        Init("Select * from " & DataSetName)
    End Sub

    Protected Sub Init(ByVal SQL As String)
        idata.FillDataSet(SQL, Me, True)
        sqlString_ = SQL
        ' Assumes the query filled at least one table.
        moDefaultTable = Tables.Item(0)
    End Sub

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return moDefaultTable
        End Get
    End Property

    Public Sub Load()
        idata.FillDataSet(sqlString_, Me)
        moDefaultTable = Tables.Item(0)
    End Sub

    Overridable Public Function IsDataValid() As Boolean
        Return True
    End Function

    Public Sub Update()
        Try
            iData.UpdateData(sqlString_, Me)
        Catch ex As System.Data.DBConcurrencyException
            ' Concurrency conflicts are rewrapped as a general Exception with a user-facing
            ' message; other errors rethrow unchanged.
            Throw New Exception("Some data has been modified by another user. Please Close this screen and try again.")
        Catch exp As System.Exception
            Throw
        End Try
    End Sub
End Class
