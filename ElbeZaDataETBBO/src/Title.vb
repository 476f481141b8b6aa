' Loads Title rows through BaseObject: one constructor reads all titles ordered by description,
' another reads a single title by ID through QueryMaker, and a third binds to a parent object.
' After Init, the loaded DataTable is kept with events, so each new row gets a fresh GUID and an
' empty description. Update passes to the base and swaps a concurrency conflict for a plain
' message.
Imports ElbeZa.Data.ETB.Helper
Imports System.Data.SqlServerCe

Public Class Title
    Inherits BaseObject

    Private TitleID_ As Guid
    Dim activeFilter_ As ActiveFilterOptions = ActiveFilterOptions.All
    ''' <summary>
    ''' Held WithEvents so the TableNewRow handler below runs for rows added to this table.
    ''' </summary>
    Private WithEvents table As DataTable

#Region "Constructors DeConstructors"
    Public Sub New(ByVal server As IDataServer, ByVal user As DataTable)
        MyBase.New(server, "Title", user)

        Dim s As String
        s = "Select * from Title"
        s = s + " Order By Description"

        Init(s)
        table = DataTable
    End Sub

    Public Sub New(ByVal server As IDataServer, ByVal TitleID As Guid, ByVal user As DataTable)
        MyBase.New(server, "Title", user)

        TitleID_ = TitleID

        Dim sql As New QueryMaker("Title")

        sql.AddParameter("TitleID", TitleID_)

        Init(sql.ToString())
        table = DataTable

    End Sub

    Public Sub New(ByVal server As IDataServer, ByRef Parent As BaseObject)
        MyBase.New(server, "Title", Parent)
        Init()
    End Sub
#End Region

    Private Sub table_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table.TableNewRow
        With e.Row
            .Item("TitleID") = Guid.NewGuid 'Title ID
            ' DBNull.Value.ToString is an empty string, so the description is not null here but
            ' still fails IsRowValid.
            .Item("Description") = DBNull.Value.ToString 'Title Description
        End With

    End Sub

    Public Overrides Function IsDataValid() As Boolean
        Return True
    End Function

    '' Check that title have Name
    Public Sub IsRowValid(ByVal dr As DataRow)

        ' Or evaluates both sides; a null value turns into an empty string, so no error is raised
        ' before the check.
        If dr.IsNull("Description") Or dr("Description").ToString.Length = 0 Then
            Throw New Exception("Description can not be blank.")
        End If

    End Sub

    Public Shadows Sub Update()

        Try
            MyBase.Update()

        Catch exp As DBConcurrencyException

            ' The original concurrency exception is not kept as the inner exception.
            Throw New Exception("Some data has been modified by another user. Please Close this screen and try again.")

        Catch exp As SqlCeException
            Throw

        Catch exp As Exception
            Throw

        End Try

    End Sub

End Class
