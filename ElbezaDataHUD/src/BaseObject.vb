' Each business object here is a DataSet bound to one table and reached through an IDataServer.
' Init runs a query to fill the set, keeps that query, and points DataTable at the first table.
' Load and Update later reuse the same query, so Init must run first. CaseLog, Category and
' Contact build their queries with QueryMaker and their optional filters. Each of them handles
' TableNewRow on the filled table to give new rows a fresh Guid key, and Category turns one
' constraint error into a readable message.
Imports ElbeZa.Data
Imports System.Data.SqlServerCe

Public Class BaseObject
    Inherits DataSet

    ''' <summary>
    ''' Set only by the Parent constructor and never read here.
    ''' </summary>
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
        ' The constructors pass TableName to the DataSet, so DataSetName is the table name and
        ' this reads every column and row of it.
        Init("Select * from " & Me.DataSetName)
    End Sub

    Protected Sub Init(ByVal SQL As String)
        idata.FillDataSet(SQL, Me, True)
        sqlString_ = SQL
        ' Tables(0) throws if the fill created no table, so the query must return a result set.
        moDefaultTable = Tables(0)
    End Sub

    Public ReadOnly Property DataTable() As DataTable
        Get
            Return moDefaultTable
        End Get
    End Property

    ''' <summary>
    ''' Refills with the query that Init stored, which is still empty if Init never ran.
    ''' </summary>
    Public Sub Load()
        idata.FillDataSet(sqlString_, Me)
        moDefaultTable = Tables(0)
    End Sub

    Public Overridable Function IsDataValid() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Writes pending row changes back through the server, again driven by the query Init stored.
    ''' </summary>
    Public Sub Update()
        idata.UpdateData(sqlString_, Me)
    End Sub

End Class

Public Class SqlUtility
    Dim params_ As New Dictionary(Of String, Object)

    Public Sub AddParams(ByVal FilterName As String, ByVal val As Object)
        ' Dictionary.Add throws ArgumentException when a filter name is added twice.
        params_.Add(FilterName, val)
    End Sub

End Class

Public Class CaseLog
    Inherits BaseObject

    Enum CaseType
        All
        HUD
        REF
    End Enum

    WithEvents table As DataTable


    Public Sub New(ByVal server As IDataServer _
                   , ByVal Filter As ActiveFilterOptions)
        MyBase.New(server, "CaseLog")
        Dim qm As New QueryMaker("CaseLog")
        ' ActiveFilterOptions.All adds no condition, Active filters on InactiveFlag = False and
        ' InActive filters on InactiveFlag = True.
        If Not Filter = ActiveFilterOptions.All Then

            If Filter = ActiveFilterOptions.Active Then
                qm.AddParameter("InactiveFlag", False)
            ElseIf Filter = ActiveFilterOptions.InActive Then
                qm.AddParameter("InactiveFlag", True)
            End If
        End If


        Init(qm.ToString)
        ' The WithEvents field is assigned after Init so that TableNewRow is handled on the table
        ' the fill produced.
        table = Me.DataTable
        Me.Load()
    End Sub

    Public Overloads Sub Update()

        MyBase.Update()

    End Sub

    Private Sub table_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table.TableNewRow
        With e.Row
            .Item("CaseLogID") = System.Guid.NewGuid
        End With
    End Sub
End Class

Public Class Category
    Inherits BaseObject

    WithEvents table As DataTable


    Public Sub New(ByVal server As IDataServer)
        MyBase.New(server, "Category")
        Dim qm As New QueryMaker("Category")
        Init(qm.ToString)
        table = Me.DataTable
        Me.Load()
    End Sub

    ''' <summary>
    ''' Any failure rolls back pending changes; a SqlCeException naming Contacts_Category is
    ''' rethrown as a readable message, while other SqlCeExceptions are rethrown after the rollback.
    ''' </summary>
    Public Overloads Sub Update()
        Try
            MyBase.Update()
        Catch ex As SqlCeException
            table.RejectChanges()
            Dim hs As Hashtable = BOUtils.ParseError(ex)
            If hs.Count > 0 AndAlso hs.Contains("Constraint") AndAlso hs.Item("Constraint") = "Contacts_Category" Then
                ' An exception thrown inside a Catch block is not caught by the sibling Catch
                ' below, so this message reaches the caller.
                Throw New Exception("One or more Contact exist(s) for this Category. DB does not allow delete.")
            End If
            ' Rethrows the original SqlCeException with its stack trace after the rollback.
            Throw
        Catch ex As Exception
            table.RejectChanges()
            Throw
        End Try
    End Sub

    Private Sub table_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table.TableNewRow
        With e.Row
            .Item("CategoryID") = System.Guid.NewGuid
        End With
    End Sub
End Class

Public Class Contact
    Inherits BaseObject

    WithEvents table As DataTable


    Public Sub New(ByVal server As IDataServer, ByVal CategoryID As Guid)
        MyBase.New(server, "Contact")
        Dim qm As New QueryMaker("Contact")
        ' Guid.Empty means no category filter, so every contact is loaded.
        If Not CategoryID = Guid.Empty Then
            qm.AddParameter("CategoryID", CategoryID)
        End If
        Init(qm.ToString)
        table = Me.DataTable
        Me.Load()
    End Sub

    Public Overloads Sub Update()
        Throw New Exception("Contact's Update is not allowed. Contact Fabrikam Tech support.")
    End Sub

    Public Overloads Sub Update(ByVal ContactID As Guid)
        ' Rows.Find needs a primary key on the table. When no row has this ID, the checks are
        ' skipped and the update still runs.
        Dim dr As DataRow = table.Rows.Find(ContactID)
        If Not dr Is Nothing Then
            If dr.IsNull("ContactName") AndAlso dr.IsNull("CompanyName") Then
                Throw New Exception("Name or Company is requied to save contact.")
            ElseIf dr.IsNull("CategoryID") Then
                Throw New Exception("Category is requied to save contact.")
            End If
        End If


        MyBase.Update()
    End Sub
    Private Sub table_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table.TableNewRow
        With e.Row
            .Item("ContactID") = System.Guid.NewGuid
            ' CategoryID starts as DBNull, so Update(ContactID) rejects a new contact until a
            ' category is set.
            .Item("CategoryID") = DBNull.Value
            .Item("InactiveFlag") = 0
        End With
    End Sub

End Class
