' Base for the editable business objects: a DataSet that remembers one query and uses the data
' server to read and write with it. Subclasses call Init with their query, which fills the set and
' takes its first table as the default. Load then refills with the same text, and Update sends
' pending row changes back using it. The SQL is only set by Init, so Init must run before Load or
' Update.
Option Strict Off

Imports System.Data
Imports System.Data.Sql
Imports ElbeZa.HUD.Common
Imports ElbeZa.Data
Imports System.Data.SqlClient

Public Class BaseObject
    Inherits DataSet
    Private moParent As BaseObject
    Private moDefaultTable As DataTable
    Protected idata As ElbeZa.Data.IDataServer
    Private sqlString_ As String
    Protected currentUser_ As System.Data.DataTable
    Public Sub New(ByVal dataServer As ElbeZa.Data.IDataServer, ByVal TableName As String)
        MyBase.New(TableName)
        idata = dataServer
    End Sub
    Public Sub New(ByVal dataServer As ElbeZa.Data.IDataServer, ByVal TableName As String, ByVal user As System.Data.DataTable)
        MyBase.New(TableName)
        currentUser_ = user
        idata = dataServer
    End Sub
    Public Sub New(ByVal dataServer As ElbeZa.Data.IDataServer, ByVal TableName As String, ByRef Parent As BaseObject)
        MyBase.New(TableName)
        idata = dataServer
        moParent = Parent
    End Sub
    Protected Sub Init()
        ' The constructor's table name becomes the DataSetName, so a name of "Category" gives
        ' "Select * from Category".
        Init("Select * from " & MyBase.DataSetName)
    End Sub
    Protected Sub Init(ByVal SQL As String)
        idata.FillDataSet(SQL, Me, True)
        sqlString_ = SQL
        moDefaultTable = Tables(0)
    End Sub
    Public ReadOnly Property DataTable() As DataTable
        Get
            Return moDefaultTable
        End Get
    End Property
    Public Sub Load()

        idata.FillDataSet(sqlString_, Me)
        moDefaultTable = Tables(0)
    End Sub
    Public Overridable Function IsDataValid() As Boolean
        Return True
    End Function
    Public Sub Update()
        idata.UpdateData(sqlString_, Me)
    End Sub

End Class
