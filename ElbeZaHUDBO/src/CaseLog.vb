' Reads and writes case records, loaded either by active status or by one case ID through a
' QueryMaker-built query. AddEdit is the main write path: it looks up a row by file path and
' inserts a fully populated row when none matches. When one does match, it overwrites that row's
' party, property, case number and settlement fields instead, and either way it saves at once. The
' TableNewRow handler stamps a fresh ID and insert/update user and time on every row created from
' the table.
Option Strict Off

Imports System.Data.Sql

Imports ElbeZa.HUD.Common
Imports ElbeZa.Data
Public Class CaseLog
    Inherits BaseObject
    Private WithEvents table As DataTable
    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal Filter As ActiveFilterOptions)
        MyBase.New(server, "CaseLog")

        Dim pQM As New ElbeZa.Data.QueryMaker("CaseLog")

        If Filter = ActiveFilterOptions.All Then
            'do nothing
        ElseIf Filter = ActiveFilterOptions.Active Then
            pQM.AddParameter("InactiveFlag", False)
        ElseIf Filter = ActiveFilterOptions.InActive Then
            pQM.AddParameter("InactiveFlag", True)
        End If

        ' Init runs the query once and sets the default table, which the WithEvents field must
        ' hold before any NewRow so the handler below fires; Load then refills with the same SQL.
        Init(pQM.ToString)
        table = Me.DataTable
        Load()
    End Sub

    Public Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal CaseLogID As Guid)
        MyBase.New(server, "CaseLog")

        Dim pQM As New ElbeZa.Data.QueryMaker("CaseLog")

        pQM.AddParameter("CaseLogID", CaseLogID)

        Init(pQM.ToString)
        table = Me.DataTable
        Load()
    End Sub
    Public Overloads Sub Update()
        MyBase.Update()
    End Sub

    Public Sub AddEdit(ByVal FilePath As String, ByVal CaseType As Constants.CaseType, _
                        ByVal Buyer1 As String, ByVal Buyer2 As String, _
                        ByVal Seller1 As String, ByVal Seller2 As String, _
                        ByVal CreatedBy As String, ByVal FileNum As String, _
                        ByVal ClosingDate As String, _
                        ByVal PropAddress1 As String, ByVal PropAddress2 As String, ByVal PropCity As String, ByVal PropState As String, ByVal PropZip As String)


        Try
            Dim rowIndex As Integer = -1
            Dim rowCount As Integer = DataTable.Rows.Count
            Dim row As DataRow = Nothing
            Dim i As Integer

            ' Scans every row rather than stopping at the first hit, so with duplicate file paths
            ' the last matching row is the one edited.
            For i = 0 To rowCount - 1
                row = DataTable.Rows(i)
                If row("FilePath") = FilePath Then
                    rowIndex = i
                End If
            Next

            If rowIndex = -1 Then
                Dim newRow As DataRow = DataTable.NewRow
                With newRow
                    ' Replaces the ID the TableNewRow handler already assigned; that handler also
                    ' set the ins/upd audit columns this block leaves alone.
                    .Item("CaseLogID") = Guid.NewGuid
                    .Item("CaseTypeID") = CaseType
                    .Item("InactiveFlag") = ActiveFilterOptions.Active
                    .Item("FilePath") = FilePath
                    .Item("BuyerName1") = Buyer1
                    .Item("BuyerName2") = Buyer2
                    .Item("SellerName1") = Seller1
                    .Item("SellerName2") = Seller2
                    .Item("CreatedBy") = CreatedBy
                    .Item("CaseNum") = FileNum
                    ' A blank or whitespace-only closing date leaves SettlementDate unset rather
                    ' than storing an empty string; ClosingDate must not be Nothing because Trim
                    ' is called on it.
                    If ClosingDate.Trim.Length > 0 Then
                        .Item("SettlementDate") = ClosingDate
                    End If
                    .Item("PropAddress1") = PropAddress1
                    .Item("PropAddress2") = PropAddress2
                    .Item("PropCity") = PropCity
                    .Item("PropState") = PropState
                    .Item("PropZip") = PropZip
                    .Item("LedgerFlag") = 0
                    .Item("DualHUDFlag") = 0
                    .Item("S1099Flag") = 0
                End With
                DataTable.Rows.Add(newRow)
                ' Saves immediately, so every AddEdit call is one round trip to the data server.
                Update()
                Return
            Else 'update existing row
                ' Only the names, creator, case number, settlement date and address change here;
                ' FilePath, CaseTypeID, InactiveFlag and the three flag columns keep their stored
                ' values.
                row = DataTable.Rows(rowIndex)
                With row
                    .Item("BuyerName1") = Buyer1
                    .Item("BuyerName2") = Buyer2
                    .Item("SellerName1") = Seller1
                    .Item("SellerName2") = Seller2
                    .Item("CreatedBy") = CreatedBy
                    .Item("CaseNum") = FileNum
                    If ClosingDate.Trim.Length > 0 Then
                        .Item("SettlementDate") = ClosingDate
                    End If
                    .Item("PropAddress1") = PropAddress1
                    .Item("PropAddress2") = PropAddress2
                    .Item("PropCity") = PropCity
                    .Item("PropState") = PropState
                    .Item("PropZip") = PropZip
                End With
                Update()
            End If


        Catch ex As Exception
            Throw
        End Try

    End Sub
    Private Sub table_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table.TableNewRow
        With e.Row
            .Item("CaseLogID") = Guid.NewGuid
            .Item("insUser") = System.Environment.UserName
            .Item("insDate") = System.DateTime.Now
            .Item("updUser") = System.Environment.UserName
            .Item("updDate") = System.DateTime.Now
        End With
    End Sub
End Class
