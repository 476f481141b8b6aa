Imports Microsoft.VisualBasic.CompilerServices
'This class represents a view of data from the DB
Public Class DataView
    Inherits DataSet

#Region "Private Vars"
    Private moParent As BaseObject
    Private moDefaultTable As DataTable
    Protected iDataServer As IDataServer
    Private moCommandCreator As System.Data.Common.DbCommandBuilder
    Private WithEvents moDataAdapter As System.Data.Common.DbDataAdapter
    Private moSelectCommand As System.Data.IDbCommand
    Private sqlString_ As String
#End Region

#Region "Constructors"
    'Creates a new instance of a DataView object passing in a server and a dataset/table
    'name
    Public Sub New(ByVal server As IDataServer, ByVal TableName As String)
        MyBase.New(TableName)
        iDataServer = server
    End Sub

    'Creates a new instance of a DataView object passing in a server and a dataset/table
    'name and a ref to the object that instantiated the dataview (the parent)
    Public Sub New(ByVal server As IDataServer, ByVal TableName As String, ByRef Parent As BaseObject)
        MyBase.New(TableName)
        iDataServer = server
        moParent = Parent
    End Sub
#End Region

#Region "Public Methods"

    'Initializes and fills the DataView object from a query built from its name
    Public Sub Init()
        ' The query is built from DataSetName, so this overload needs the constructor's name
        ' to be one QueryMaker understands. It fills straight away, unlike Init(Query).
        Dim q As New QueryMaker(DataSetName)
        sqlString_ = q.ToString()
        iDataServer.FillDataSet(sqlString_, Me, True)
        ' Here the default table is looked up by DataSetName, so the fill must produce a table
        ' with that name.
        moDefaultTable = Me.Tables.Item(Me.DataSetName)
    End Sub

    'Initializes the DataView object without filling with a query string
    Public Sub Init(ByVal Query As String)
        ' Only stores the query. Fill or Load must follow before any data is there.
        sqlString_ = Query
    End Sub
#End Region

#Region "Properties"
    'Returns the default table object from the dataview
    Public ReadOnly Property DataTable() As DataTable
        Get
            Return moDefaultTable
        End Get
    End Property

    'Returns the select command used to fill the view
    Public ReadOnly Property SelectCommand() As System.Data.IDbCommand
        Get
            Return moSelectCommand
        End Get
    End Property
#End Region

#Region "Methods"

    'Loads a DataView object from its server
    Public Sub Load()
        ' Unlike Fill, this leaves DataTable unchanged, so it stays Nothing if Fill was never
        ' called.
        iDataServer.FillDataSet(sqlString_, Me)
    End Sub
#End Region

#Region "Public Functions"
    'Fills a DataView object from its server
    Public Sub Fill()
        iDataServer.FillDataSet(sqlString_, Me)
        ' The first table becomes the default whatever its name, so the names passed by the
        ' views need not match a real table.
        moDefaultTable = Me.Tables(0)
    End Sub

    ''' <summary>
    ''' Columns copy the reader's names and types. Every remaining row is read, and the reader
    ''' is left open for the caller to close.
    ''' </summary>
    Private Function ReaderToTable(ByVal reader As IDataReader) As DataTable
        Dim t As New DataTable
        Dim c As DataColumn
        Dim i, j As Integer
        Dim newRow As DataRow
        For j = 0 To reader.FieldCount - 1
            c = New DataColumn()
            c.ColumnName = reader.GetName(j)
            c.DataType = reader.GetFieldType(j)
            t.Columns.Add(c)
        Next
        Do While reader.Read()
            newRow = t.NewRow
            For i = 0 To reader.FieldCount - 1
                newRow(i) = reader.Item(i)
            Next
            t.Rows.Add(newRow)
        Loop
        Return t
    End Function
#End Region
End Class
