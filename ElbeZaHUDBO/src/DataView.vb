' Custom read-only base class (a DataSet, not the System.Data view type) for lookup lists. The
' expected order is constructor, then Init with a query, which only stores the text, then Fill,
' which queries through the data server and takes the first table as DataTable. The parameterless
' Init instead builds a query from the set name and fills immediately. Load refills without
' resetting the default table.
Option Strict Off

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports ElbeZa.HUD.Common
Imports ElbeZa.Data

Public Class DataView
    Inherits DataSet
    Private moParent As BaseObject
    Private moDefaultTable As DataTable
    Protected iDataServer As ElbeZa.Data.IDataServer
    Private moCommandCreator As System.Data.Common.DbCommandBuilder
    Private WithEvents moDataAdapter As System.Data.Common.DbDataAdapter
    Private moSelectCommand As IDbCommand
    Private sqlString_ As String
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal TableName As String)
        MyBase.New(TableName)
        iDataServer = server
    End Sub
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal TableName As String, ByRef Parent As BaseObject)
        MyBase.New(TableName)
        iDataServer = server
        moParent = Parent
    End Sub
    Public Sub Init()
        Dim NewSql As New ElbeZa.Data.QueryMaker(MyBase.DataSetName)

        sqlString_ = NewSql.ToString
        iDataServer.FillDataSet(sqlString_, Me, True)
        ' Here the default table is looked up by the set name rather than by position.
        moDefaultTable = Tables(MyBase.DataSetName)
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
    ''' Builds a detached table from a data reader: one column per field with the reader's name and
    ''' type, then one row per Read, copying values by ordinal until Read returns False.
    ''' </summary>
    Private Function ReaderToTable(ByVal reader As IDataReader) As DataTable
        Dim ret As New DataTable
        Dim col As DataColumn
        Dim intCol As Integer
        For intCol = 0 To reader.FieldCount - 1
            col = New DataColumn
            col.ColumnName = reader.GetName(intCol)
            col.DataType = reader.GetFieldType(intCol)
            ret.Columns.Add(col)
        Next
        Dim row As DataRow
        While reader.Read
            row = ret.NewRow
            For intCol = 0 To reader.FieldCount - 1
                row(intCol) = reader.Item(intCol)
            Next
            ret.Rows.Add(row)
        End While
        Return ret
    End Function

End Class
