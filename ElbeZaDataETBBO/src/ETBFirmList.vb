' Wraps one DbList record, loaded by its ID through the base object's data server. New rows get a
' fresh ID, the SqlClient provider and the current time. Deleting a row is refused unless Delete
' sets the Deleting flag first. Update, Delete and LoadFirmList each change the table and then
' save through the base Update.
Imports ElbeZa.Data.ETB.Helper
Imports ElbeZa.Data
Imports ElbeZa.ETB.Common

Public Class ETBFirmList
    Inherits BaseObject

#Region " Class Level Variable "
    Private DbListID_ As Guid
#End Region

#Region " Class Constructor "
    Public Sub New(ByVal server As IDataServer, ByVal DbListID As Guid)
        MyBase.New(server, "DbList")
        DbListID_ = DbListID

        Dim q As New QueryMaker("DbList")
        q.AddParameter("DbListID", DbListID_.ToString)
        Me.Init(q.ToString)
        ' Assigning the WithEvents field after Init is what connects the TableNewRow and
        ' RowDeleting handlers below to the loaded table.
        table = DataTable
    End Sub
#End Region

#Region " DateGrid Helper Code "

    Private WithEvents table As DataTable

    Private Sub table_TableNewRow(ByVal sender As Object, _
      ByVal e As System.Data.DataTableNewRowEventArgs) Handles table.TableNewRow
        With e.Row
            .Item("DbListID") = System.Guid.NewGuid

            .Item("DataProvider") = Credential.DBModes.SqlClient

            .Item("LastAccessed") = DateTime.Now

        End With
    End Sub

    ''' <summary>
    ''' Only Delete sets this, and the handler clears it as the row is removed, so each Delete call
    ''' lets through one row deletion.
    ''' </summary>
    Dim Deleting As Boolean = False
    Private Sub table_RowDeleting(ByVal sender As Object, _
      ByVal e As System.Data.DataRowChangeEventArgs) Handles table.RowDeleting
        If Deleting = False Then
            'This situation is creaed like. Bank is deleted from grid
            'not by calling Delete method, but normal row delete like 
            'me.table.Rows(0).delete()
            e.Row.CancelEdit()

            Throw New Exception("To delete a Bank call Delete method instead of update.")
        Else
            Deleting = False
        End If
    End Sub

#End Region

    Public Sub Update()
        If Me.table.Rows.Count <> 1 Then
            Throw New Exception("Only one row can updated at one time." & vbCrLf & "Report incedent to Contoso Tools.")
        Else
            Dim doneRow As System.Data.DataRow
            doneRow = table.Rows(0)

            ' Stamped just before saving, so LastAccessed records the latest update.
            doneRow("LastAccessed") = System.DateTime.Now
            MyBase.Update()
        End If
    End Sub

    Public Sub Delete()
        If Me.table.Rows.Count > 1 Then
            Throw New Exception("One Bank delete is allowed at one time.")
        Else
            Deleting = True
            Me.table.Rows(0).Delete()
        End If

        MyBase.Update()
    End Sub

    Public Sub LoadFirmList(ByVal OldListFileName As String)

        ' Importing is only allowed into an empty list, so existing records are never mixed with
        ' imported ones.
        If Me.table.Rows.Count > 0 Then
            Throw New Exception("Firm List table already have data. Old List can not be imported.")
        End If

        Dim OldDataTable As New DataTable
        OldDataTable.ReadXml(OldListFileName)

        Dim newRow As DataRow = Nothing
        Dim oldRow As DataRow
        For Each oldRow In OldDataTable.Rows
            ' NewRow raises TableNewRow, so the defaults are set first and CopyRowData then fills
            ' the row from the XML data.
            newRow = Me.DataTable.NewRow
            CopyRowData(oldRow, newRow, Guid.Empty)

            Me.DataTable.Rows.Add(newRow)
        Next

        MyBase.Update()
    End Sub

End Class
