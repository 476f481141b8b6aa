' Keeps extra buyer or seller name-and-address lines in an in-memory DataTable, keyed by a
' generated Guid, and writes them out as XML. A caller fills a MoreBuySellLine and pushes it into
' the table with SaveToCache, or removes a line with Delete. It then either commits with Update,
' which also marks the parent's manager dirty, or reverts with CancelChanges. Save writes the
' table's rows through the parent manager's TextWriter. The two subclasses differ only in the tag
' they return, and MoreBuySellLine tracks its own edits with a change flag and, outside loading,
' mirrors each name into its signature.
Option Explicit On

Public MustInherit Class BuySellMoreBase

#Region "  Declarations  "
    ''' <summary>
    ''' Parent purchase; only its Manager is used here, to flag unsaved data in Update and to reach
    ''' the XML writer in Save.
    ''' </summary>
    Protected ParentBO_ As Purchase
    ''' <summary>
    ''' Declared WithEvents so the TableNewRow handler below can stamp each new row with its Guid
    ''' key before the row is added.
    ''' </summary>
    Protected WithEvents MoreBSDT_ As DataTable
    ''' <summary>
    ''' Bound controls get this view, and AllowNew, AllowEdit and AllowDelete are all turned off, so
    ''' they cannot add, edit or delete rows through it.
    ''' </summary>
    Private MyView_ As System.Data.DataView
    ''' <summary>
    ''' Supplied by each subclass: grpBuyorMore returns BorroMore and grpSellerMore returns
    ''' SellerMore.
    ''' </summary>
    Protected MustOverride ReadOnly Property GetMyTag() As String
#End Region

#Region "  Public Properties  "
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

#End Region


    ''' <summary>
    ''' Builds the table and view at once, so DataTable and DataView are set as soon as construction
    ''' finishes.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        InitDataSet()
    End Sub

    Private Sub InitDataSet()
        MoreBSDT_ = New DataTable("BuySellMore")
        InitColumns()

        '  Initialize the View and set some properties on it.
        MyView_ = MoreBSDT_.DefaultView
        With MyView_
            .AllowNew = False
            .AllowEdit = False
            .AllowDelete = False
        End With
    End Sub
    Private Sub InitColumns()
        ' One-element key array: LineID alone is the primary key, which is what Rows.Find looks up
        ' in SaveToCache and Delete.
        Dim cols(0) As DataColumn
        With MoreBSDT_.Columns
            cols(0) = .Add("LineID", Type.GetType("System.Guid"))
            .Add("Name1", Type.GetType("System.String"))
            .Add("Name2", Type.GetType("System.String"))
            .Add("Address1", Type.GetType("System.String"))
            .Add("Address2", Type.GetType("System.String"))
            .Add("City", Type.GetType("System.String"))
            .Add("State", Type.GetType("System.String"))
            .Add("Zip", Type.GetType("System.String"))
            .Add("Sign1", Type.GetType("System.String"))
            .Add("Sign2", Type.GetType("System.String"))
        End With
        '  Setup the primary key for the table
        MoreBSDT_.PrimaryKey = cols
    End Sub

    ''' <summary>
    ''' Undoes everything since the last AcceptChanges in Update: rows added by SaveToCache are
    ''' removed, edited rows revert, and rows marked by Delete come back.
    ''' </summary>
    Public Sub CancelChanges()
        MoreBSDT_.RejectChanges()
    End Sub

    ''' <summary>
    ''' Upserts one line. A line not yet cached carries Guid.Empty, which matches no row because
    ''' TableNewRow gives each row a fresh Guid. A new row is therefore added and its generated key
    ''' is written back to the line, so later calls with the same line find and overwrite that row.
    ''' </summary>
    Public Sub SaveToCache(ByRef DataLine As MoreBuySellLine)
        Dim DataRow As DataRow = Nothing

        DataRow = MoreBSDT_.Rows.Find(DataLine.RowID)
        If DataRow Is Nothing Then
            DataRow = MoreBSDT_.NewRow()
            ' The row is added before its fields are filled; TableNewRow has already set LineID,
            ' so the primary-key constraint is met.
            MoreBSDT_.Rows.Add(DataRow)
            DataLine.RowID = CType(DataRow("LineID"), Guid)
        End If

        With DataLine
            DataRow("Name1") = .Name1
            DataRow("Name2") = .Name2
            DataRow("Address1") = .Address.Address1
            DataRow("Address2") = .Address.Address2
            DataRow("City") = .Address.City
            DataRow("State") = .Address.State
            DataRow("Zip") = .Address.Zip
            DataRow("Sign1") = .Signature1
            DataRow("Sign2") = .Signature2
        End With
    End Sub

    ''' <summary>
    ''' A row added since the last Update is removed at once; an accepted row is only marked deleted
    ''' until Update commits it or CancelChanges restores it. An unknown RowID is ignored.
    ''' </summary>
    Public Sub Delete(ByVal RowID As Guid)
        Dim row As DataRow

        row = MoreBSDT_.Rows.Find(RowID)
        If row IsNot Nothing Then
            row.Delete()
        End If
    End Sub
    ''' <summary>
    ''' Commits pending adds, edits and deletes, so marked rows leave the table and CancelChanges
    ''' can no longer undo them, then flags the parent's manager as holding unsaved data.
    ''' </summary>
    Public Sub Update()

        MoreBSDT_.AcceptChanges()
        ParentBO_.Manager.MarkDirty = True

    End Sub

    ''' <summary>
    ''' Raised by NewRow before the row is added, so the key is already present when Rows.Add checks
    ''' the primary key.
    ''' </summary>
    Private Sub MoreBSDT__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles MoreBSDT_.TableNewRow
        Dim DataRow As DataRow

        DataRow = e.Row
        DataRow("LineID") = Guid.NewGuid()

    End Sub
    ''' <summary>
    ''' Rows marked deleted but not yet accepted are skipped. Nothing is written when the table
    ''' is empty, and rows are written as More1, More2, and so on, in table order.
    ''' </summary>
    Public Sub Save()
        Dim Tag As String, i As Integer
        Dim Row As DataRow, TagRow As String

        If MoreBSDT_.Rows.Count > 0 Then

            Tag = GetMyTag
                With ParentBO_.Manager.TextWriter
                    .WriteStartElement("More")
                    i = 0
                    ' i counts only the rows that are written, so numbering has no gaps: rows that
                    ' are live, deleted, live come out as More1 and More2.
                    For Each Row In MoreBSDT_.Rows
                        If Row.RowState = DataRowState.Deleted Then Continue For
                        i += 1
                        TagRow = "More" & i.ToString
                        .WriteStartElement(TagRow)
                        .WriteAttributeString("Name1", CType(Row("Name1"), String))
                        .WriteAttributeString("Name2", CType(Row("Name2"), String))
                        .WriteAttributeString("Address1", CType(Row("Address1"), String))
                        .WriteAttributeString("Address2", CType(Row("Address2"), String))
                        .WriteAttributeString("City", CType(Row("City"), String))
                        .WriteAttributeString("State", CType(Row("State"), String))
                        .WriteAttributeString("Zip", CType(Row("Zip"), String))
                        .WriteAttributeString("Sign1", CType(Row("Sign1"), String))
                        .WriteAttributeString("Sign2", CType(Row("Sign2"), String))

                        .WriteEndElement()
                    Next
                    .WriteEndElement()
                End With

        End If

    End Sub
End Class

#Region " GRPBuyorMore "
''' <summary>
''' Buyer-side table; it adds nothing to the base class but its tag.
''' </summary>
Public Class grpBuyorMore
    Inherits BuySellMoreBase
    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub
    Protected Overrides ReadOnly Property GetMyTag() As String
        Get
            Return "BorroMore"
        End Get
    End Property

End Class
#End Region
#Region " GRPSellerMore "
''' <summary>
''' Seller-side table; like grpBuyorMore it adds only its tag.
''' </summary>
Public Class grpSellerMore
    Inherits BuySellMoreBase
    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New(Parent)
    End Sub
    Protected Overrides ReadOnly Property GetMyTag() As String
        Get
            Return "SellerMore"
        End Get
    End Property

End Class
#End Region

#Region "  MoreBuySellLine Class  "
''' <summary>
''' Edit buffer for one row, passed to SaveToCache; RowID stays Guid.Empty until the line is first
''' cached, and its Friend setter lets only this assembly assign it.
''' </summary>
Public Class MoreBuySellLine
#Region "  Declarations  "
    Private RowID_ As Guid = Guid.Empty
    Private LNmae1_ As String = ""
    Private LNmae2_ As String = ""
    Private LSign1_ As String = ""
    Private LSign2_ As String = ""
    Private WithEvents AddressBO_ As Address
    Private mbDataChanged As Boolean = False
    ''' <summary>
    ''' While True, setting Name1 or Name2 leaves the signatures untouched, so signatures loaded
    ''' from storage keep their stored text.
    ''' </summary>
    Private mbLoadingData As Boolean = False
#End Region

#Region "  Constructors  "
    Public Sub New()
        AddressBO_ = New Address
    End Sub
    Public Sub New(ByVal RowID As Guid)
        RowID_ = RowID
        AddressBO_ = New Address
    End Sub

#End Region

#Region "  Properties  "
    Public Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal Value As Boolean)
            mbLoadingData = Value
        End Set
    End Property

    Public Property IsDataChanged() As Boolean
        Get
            Return mbDataChanged
        End Get
        Set(ByVal Value As Boolean)
            mbDataChanged = Value
        End Set
    End Property

    Public Property RowID() As Guid
        Get
            Return RowID_
        End Get
        Friend Set(ByVal Value As Guid)
            RowID_ = Value
        End Set
    End Property

    Public Property Name1() As String
        Get
            Return LNmae1_
        End Get
        Set(ByVal Value As String)
            If LNmae1_ <> Value Then '  if the value has been modified...
                mbDataChanged = True  '  ...then set the data changed flag,
                LNmae1_ = Value  '  store the new value,
                ' Outside loading, a changed name also overwrites the matching signature; setting
                ' Signature1 afterwards is what lets the two differ.
                If Not LoadingData Then
                    Signature1 = Value
                End If
            End If
        End Set
    End Property
    Public Property Name2() As String
        Get
            Return LNmae2_
        End Get
        Set(ByVal Value As String)
            If LNmae2_ <> Value Then '  if the value has been modified...
                mbDataChanged = True  '  ...then set the data changed flag,
                LNmae2_ = Value  '  store the new value,
                If Not LoadingData Then
                    Signature2 = Value
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property Address() As Address
        Get
            Return AddressBO_
        End Get
    End Property
    Public Property Signature1() As String
        Get
            Return LSign1_
        End Get
        Set(ByVal Value As String)
            If LSign1_ <> Value Then '  if the value has been modified...
                mbDataChanged = True  '  ...then set the data changed flag,
                LSign1_ = Value  '  store the new value,
            End If
        End Set
    End Property
    Public Property Signature2() As String
        Get
            Return LSign2_
        End Get
        Set(ByVal Value As String)
            If LSign2_ <> Value Then '  if the value has been modified...
                mbDataChanged = True  '  ...then set the data changed flag,
                LSign2_ = Value  '  store the new value,
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Address edits raise DataChanged, so a change to any address field also marks this line as
    ''' changed.
    ''' </summary>
    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        mbDataChanged = True
    End Sub

End Class

#End Region
