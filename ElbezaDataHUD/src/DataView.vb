' Defines ActiveFilterOptions and DataView, a DataSet base for lookup lists loaded through an
' IDataServer that has no update path. Subclasses call Init(query) to store their SQL and then
' Fill to load it and point DataTable at the first table. Load refills with the same query but
' leaves DataTable unchanged. The parameterless Init builds its query with QueryMaker from
' DataSetName and then takes the table of that name.
Imports ElbeZa.Data
Imports System.Data.Common
Public Enum ActiveFilterOptions
    ''' <summary>
    ''' Because All is -1, Active and InActive take the values 0 and 1.
    ''' </summary>
    All = -1
    Active
    InActive
End Enum

Public Class DataView
    Inherits DataSet

    Private moParent As BaseObject
    Private moDefaultTable As DataTable
    Protected iDataServer As IDataServer
    Private moCommandCreator As DbCommandBuilder
    Private WithEvents moDataAdapter As DbDataAdapter
    Private moSelectCommand As IDbCommand
    Private sqlString_ As String

    Public Sub New(ByVal server As IDataServer, ByVal TableName As String)
        MyBase.New(TableName)
        iDataServer = server
    End Sub

    Public Sub New(ByVal server As IDataServer, ByVal TableName As String, ByRef Parent As BaseObject)
        MyBase.New(TableName)
        iDataServer = server
        moParent = Parent
    End Sub

    Public Sub Init()
        Dim qMaker As QueryMaker = New QueryMaker(Me.DataSetName)
        sqlString_ = qMaker.ToString
        iDataServer.FillDataSet(sqlString_, Me, True)
        moDefaultTable = Tables(Me.DataSetName)
    End Sub

    Public Sub Init(ByVal Query As String)
        ' This only stores the query. DataTable stays Nothing until Fill runs.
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

    Private Function ReaderToTable(ByVal reader As IDataReader) As DataTable
        Dim tbl As New DataTable
        Dim col As DataColumn
        Dim row As DataRow
        Dim colindex As Integer

        ' The columns are built from the reader's field names and types before any row is read, so
        ' each copied value lands in a column of matching type.
        For colindex = 0 To reader.FieldCount - 1
            col = New DataColumn
            col.ColumnName = reader.GetName(colindex)
            col.DataType = reader.GetFieldType(colindex)
            tbl.Columns.Add(col)
        Next
        'Finally, we add the rows
        While reader.Read
            row = tbl.NewRow
            For colindex = 0 To reader.FieldCount - 1
                row(colindex) = reader.Item(colindex)
            Next

            tbl.Rows.Add(row)
        End While

        Return tbl
    End Function

End Class
