' Wraps a DataSet around an IDataServer so a business object can load one table of rows. Init()
' builds its SELECT from the data set's own name and fills at once. Init(Query) only records SQL
' supplied by the caller, and Load or Fill later run it. Load and Fill run whatever SQL was stored
' last, and DataTable returns the table cached by Init() or Fill.
Imports ElbeZa.Data

Public Class BODataView
    Inherits DataSet

    Private moParent As BaseObject
    Private moDefaultTable As DataTable
    Protected iDataServer As ElbeZa.Data.IDataServer
    Private moCommandCreator As System.Data.Common.DbCommandBuilder
    Private WithEvents moDataAdapter As System.Data.Common.DbDataAdapter
    Private moSelectCommand As IDbCommand
    Private sqlString_ As String

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal TableName As String)
        ' The table name becomes DataSetName, which Init() reuses both to build the query and to
        ' find the default table.
        MyBase.New(TableName)
        iDataServer = server
    End Sub

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, _
                    ByVal TableName As String, _
                    ByRef Parent As BaseObject)
        MyBase.New(TableName)
        iDataServer = server
        moParent = Parent
    End Sub

    Public Sub Init()

        Dim qm As QueryMaker
        Dim sql As String

        qm = New QueryMaker(Me.DataSetName)

        sql = qm.ToString

        sqlString_ = sql

        iDataServer.FillDataSet(sql, Me, True)

        ' The table is looked up by the data set's name, so FillDataSet must have created a table
        ' with that name; Fill instead takes whichever table comes first.
        moDefaultTable = Me.Tables(Me.DataSetName)

    End Sub

    Public Sub Init(ByVal Query As String)
        sqlString_ = Query
    End Sub

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return moDefaultTable
        End Get
    End Property

    Public ReadOnly Property SelectCommand() As IDbCommand
        Get
            Return moSelectCommand
        End Get
    End Property

    Public Sub Load()
        iDataServer.FillDataSet(sqlString_, Me)
    End Sub

    Public Sub Fill()
        iDataServer.FillDataSet(sqlString_, Me)
        moDefaultTable = Tables(0)
    End Sub

    ''' <summary>
    ''' Columns are copied by the reader's names and field types, then every row is copied by
    ''' ordinal position until the reader is used up.
    ''' </summary>
    Private Function ReaderToTable(ByVal reader As IDataReader) As DataTable
        Dim ret As DataTable
        Dim col As DataColumn
        Dim i As Integer

        ret = New DataTable

        For i = 0 To reader.FieldCount - 1
            col = New DataColumn
            col.ColumnName = reader.GetName(i)
            col.DataType = reader.GetFieldType(i)
            ret.Columns.Add(col)
        Next

        While reader.Read()
            Dim row As DataRow

            row = ret.NewRow

            For i = 0 To reader.FieldCount - 1
                row(i) = reader(i)
            Next

            ret.Rows.Add(row)
        End While

        Return ret
    End Function

End Class
