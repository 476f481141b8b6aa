Option Strict On

Imports System.Data.Sql
Imports ElbeZa.HUD.Common
Imports ElbeZa.Data

' Contact used to inherit from DataView; it needs more logic than DataView handles or provides, so
' it's a BaseObject now; code appears unable to create contact objects, so left as a BaseObject
Public Class Contact
    Inherits BaseObject
    Dim WithEvents table As DataTable
    ''' <summary>
    ''' Guid.Empty loads every contact; any other value filters by that category.
    ''' </summary>
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal CategoryID As Guid)
        MyBase.New(server, "Contact")

        Dim qm As New ElbeZa.Data.QueryMaker("Contact")
        If CategoryID <> Guid.Empty Then
            qm.AddParameter("CategoryID", CategoryID)
        End If
        Init(qm.ToString)

        table = Me.DataTable
        Load()
    End Sub

    ' mod UPDATE to force calling calling specific method at some point
    Public Overloads Sub Update()
        ' The parameterless Update always throws; saving goes through Update(ContactID).
        Throw New Exception("Contact's Update is not allowed. Contact Fabrikam Tech support.")
    End Sub
    ' mod UPDATE to ignore object reference errors for blank data fields and perform field validation here
    Public Overloads Sub Update(ByVal ContactID As Guid)
        ' Rows.Find needs a primary key on the table; an id that isn't found skips the checks
        ' and still saves.
        Dim row As DataRow = table.Rows.Find(ContactID)

        If Not row Is Nothing Then
            ' A contact needs a person or company name, and a category.
            If row.IsNull("ContactName") AndAlso row.IsNull("CompanyName") Then
                Throw New Exception("Name or Company is required to save contact.")
            End If
            If row.IsNull("CategoryID") Then
                Throw New Exception("Category is required to save contact.")
            End If
        End If

        MyBase.Update()
    End Sub
    ''' <summary>
    ''' New contacts start active with no category, so the check above blocks saving until one
    ''' is chosen.
    ''' </summary>
    Private Sub table_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table.TableNewRow
        With e.Row
            .Item("ContactID") = Guid.NewGuid
            .Item("CategoryID") = DBNull.Value
            .Item("InactiveFlag") = 0
        End With
    End Sub
End Class
