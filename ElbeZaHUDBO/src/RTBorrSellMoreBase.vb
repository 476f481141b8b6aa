' Holds extra borrower or seller names for a Purchase as rows of an in-memory table keyed by a
' generated Guid, and exposes them through a read-only DataView for display. Callers add or change
' rows with SaveToCache and remove them with Delete. They then either commit with Update, which
' also marks the parent's manager dirty, or revert with CancelChanges. Save writes the live rows
' as XML through the parent manager's TextWriter, and Import fills the table from the Name1 and
' Name2 columns of a BuySellMoreBase object.
Imports ElbeZa.HUD.Common

' add more borrowers/sellers business object
Public Class RTBorrSellMoreBase
#Region " Member Variables "
Protected ParentBO_ As Purchase
#End Region 'Member Variables

#Region " Properties "
    Protected WithEvents MoreBSDT_ As DataTable
    Private MyView_ As System.Data.DataView
    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return MoreBSDT_
        End Get
    End Property
    Public ReadOnly Property DataView() As System.Data.DataView
        Get
            Return MyView_
        End Get
    End Property
#End Region 'Properties
#Region " Constructor And DataSet Initialization"
    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New()
        ParentBO_ = Parent
        InitDataSet()
    End Sub
    Private Sub InitDataSet()
        MoreBSDT_ = New DataTable(("BuySellMore"))
        InitColumns()
        'assign view
        MyView_ = MoreBSDT_.DefaultView
        With MyView_
            ' The view blocks adding, editing and deleting through bound controls, so every change
            ' goes through the methods of this class.
            .AllowNew = False
            .AllowEdit = False
            .AllowDelete = False
        End With
    End Sub
    Private Sub InitColumns()
        Dim PrimaryK(0) As DataColumn
        With MoreBSDT_.Columns
            PrimaryK(0) = .Add("LineID", Type.GetType("System.Guid"))
            .Add("FName", Type.GetType("System.String"))
            .Add("LName", Type.GetType("System.String"))
        End With
        MoreBSDT_.PrimaryKey = PrimaryK
    End Sub
#End Region 'Constructor And DataSet Initialization

#Region " Main Methods "
    Public Sub CancelChanges()
        MoreBSDT_.RejectChanges()
    End Sub
    Public Sub SaveToCache(ByRef DataLine As TRMoreBorrSellLine)
        ' saves an object to data set cache
        Dim DataRow As DataRow = Nothing
        ' Find searches the LineID primary key; a RowID that is not in the table, such as one from
        ' a line never cached, leads to a new row.
        DataRow = MoreBSDT_.Rows.Find(DataLine.RowID)
        If DataRow Is Nothing Then
            DataRow = MoreBSDT_.NewRow
            MoreBSDT_.Rows.Add(DataRow)
            ' The TableNewRow handler has already set LineID during NewRow, so it is copied back
            ' into the ByRef line, and the next call with that line updates this row instead of
            ' adding another.
            DataLine.RowID = DataRow("LineID")
        End If
        With DataLine
            DataRow("FName") = .FName
            DataRow("LName") = .LName
        End With
    End Sub
    Public Sub Delete(ByVal RowID As Guid)
        Dim DataRow As DataRow = MoreBSDT_.Rows.Find(RowID)
        If Not DataRow Is Nothing Then
            ' Rows added since the last Update are removed at once; older rows stay marked Deleted
            ' until Update commits or CancelChanges restores them.
            DataRow.Delete()
        End If
    End Sub
    Public Sub Update()
        'marks the end of an edit
        MoreBSDT_.AcceptChanges()
        ParentBO_.Manager.MarkDirty = True
    End Sub
    Private Sub MoreBSDT__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles MoreBSDT_.TableNewRow
        ' add row id
        Dim NewRow As DataRow = e.Row
        NewRow("LineID") = Guid.NewGuid
    End Sub
    Public Sub Save(ByVal NodeTag As String)
        ' An empty table writes nothing, not even the NodeTag element, while a table whose rows
        ' are all deleted still writes an empty element.
        If MoreBSDT_.Rows.Count <= 0 Then
            Exit Sub
        End If

        Dim Mycount As Integer
        Dim MyRow As DataRow
        Dim MyTag As String
        With ParentBO_.Manager.TextWriter
            .WriteStartElement(NodeTag)
            Mycount = 0
            For Each MyRow In MoreBSDT_.Rows
                ' Deleted rows are skipped before counting, so the child tags run More1, More2 and
                ' so on with no gaps.
                If MyRow.RowState = DataRowState.Deleted Then Continue For
                Mycount += 1
                MyTag = "More" + Mycount.ToString()
                .WriteStartElement(MyTag)
                .WriteAttributeString("FName", CStr(MyRow("FName")))
                .WriteAttributeString("LName", CStr(MyRow("LName")))
                .WriteEndElement()
            Next
            .WriteEndElement()
        End With
    End Sub
    Friend Sub Import(ByVal HudMore As BuySellMoreBase)
        With HudMore
            Dim MyRow As DataRow
            For Each MyRow In .DataTable.Rows
                ' Each source row can yield up to two rows here, one for each name column.
                ImportNames(MyRow("Name1").ToString.Trim)
                ImportNames(MyRow("Name2").ToString.Trim)
            Next MyRow
        End With
    End Sub
    Private Sub ImportNames(ByVal FullName As String)
        Dim NewRow As DataRow = Nothing
        Dim FName As String = ""
        Dim LName As String = ""

        ' Blank names are skipped, and every other name is split into first and last parts and
        ' added as a new row with no check for names already present.
        If FullName.Length > 0 Then
            'Import only in new rows
            NewRow = DataTable.NewRow
            Common.SplitNameIn2(FullName, FName, LName)
            NewRow("FName") = FName
            NewRow("LName") = LName
            DataTable.Rows.Add(NewRow)
        End If
    End Sub

#End Region 'Main Methods

End Class
