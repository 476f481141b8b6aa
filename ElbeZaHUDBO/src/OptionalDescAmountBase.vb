' Keeps an in-memory table of addendum lines that extends the last description and amount line of
' a parent Purchase group, and derives that parent line from the table. Subclasses choose the
' parent line, where its net flag is stored and whether a single row stays in the addendum. A
' typical sequence seeds the table with LoadParentLastRow, edits rows through SaveToCache and
' Delete, then calls Update to fold the result back into the parent line, or CancelChanges to
' discard edits. Save writes the remaining rows to the manager's XML writer.
Imports ElbeZa.HUD.BO.FormsMore
Public MustInherit Class DescAmountMoreBase
    Protected ParentBO_ As Purchase
    Protected WithEvents MoreDT_ As DataTable
    ''' <summary>
    ''' The view forbids new, edit and delete, so all changes go through SaveToCache and Delete.
    ''' </summary>
    Private MyView_ As System.Data.DataView

    Protected MustOverride Sub RaiseNeedRefresh()
    Public MustOverride Sub LoadParentLastRow()
    Public MustOverride Sub UpdateParentLastRowNetFlag(ByVal NetVal As Boolean)
    Protected MustOverride ReadOnly Property GetParentLastRow() As DescAmt
    Protected MustOverride ReadOnly Property KeepAllMoreRows() As Boolean

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        InitDataSet()
    End Sub
    Private Sub InitDataSet()

        MoreDT_ = New DataTable("DA_More")

        InitColumns()
        MyView_ = MoreDT_.DefaultView
        With MyView_
            .AllowNew = False
            .AllowEdit = False
            .AllowDelete = False
        End With

    End Sub
    Private Sub InitColumns()
        Dim pk(0) As DataColumn
        With MoreDT_.Columns

            pk(0) = .Add("LineID", Type.GetType("System.Guid"))
            .Add("Description", Type.GetType("System.String"))
            .Add("NetFlag", Type.GetType("System.Boolean"))
            .Add("amount", Type.GetType("System.Double"))

        End With
        MoreDT_.PrimaryKey = pk
    End Sub
    ''' <summary>
    ''' Copies the parent's current last line into the table only when the table is empty, so
    ''' calling it again after edits neither duplicates nor overwrites rows. The row is added before
    ''' its fields are filled, so the TableNewRow handler has already given it a fresh LineID.
    ''' </summary>
    Protected Sub LoadParentLastRow(ByVal LastParentRow As DescAmt, ByVal ParentRowNetValue As Boolean)
        Dim dr As DataRow = Nothing

        If MoreDT_.Rows.Count >= 1 Then
            Return
        End If
        dr = MoreDT_.NewRow
        MoreDT_.Rows.Add(dr)
        With dr
            .Item("Description") = LastParentRow.Description
            .Item("NetFlag") = ParentRowNetValue
            .Item("amount") = LastParentRow.Amount
        End With
    End Sub

#Region "Interface Methods and properties"
    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return MoreDT_
        End Get

    End Property
    Public ReadOnly Property DataView() As System.Data.DataView
        Get
            Return MyView_
        End Get
    End Property
    Public Sub CancelChanges()
        MoreDT_.RejectChanges()
    End Sub

    ''' <summary>
    ''' If the line's RowID matches no row, for example Guid.Empty on a new line, a row is created
    ''' and its generated LineID is written back to DataLine, so a later call updates that row
    ''' instead of adding another.
    ''' </summary>
    Public Sub SaveToCache(ByRef DataLine As MoreDescAmtLine)
        Dim dr As DataRow = Nothing

        dr = MoreDT_.Rows.Find(DataLine.RowID)
        If dr Is Nothing Then
            dr = MoreDT_.NewRow
            MoreDT_.Rows.Add(dr)
            DataLine.RowID = CType(dr("LineID"), Guid)
        End If
        With DataLine
            dr("Description") = .Description
            dr("NetFlag") = .Net
            dr("amount") = .Amount
        End With
    End Sub
    ''' <summary>
    ''' Only marks the row deleted; it stays in Rows until AcceptChanges, and CancelChanges can
    ''' still restore it. An unknown RowID is ignored.
    ''' </summary>
    Public Sub Delete(ByVal RowID As Guid)
        Dim dr As DataRow
        dr = MoreDT_.Rows.Find(RowID)
        If Not dr Is Nothing Then
            dr.Delete()
        End If
    End Sub
    ''' <summary>
    ''' Commits edits, drops blank rows, then sets the parent line: no rows clears it, one row moves
    ''' into it unless KeepAllMoreRows, more rows become a total. Example: rows of 100 and 250 give
    ''' "Total from addendum" with 350 and net false. Refresh is raised even when an exception is
    ''' rethrown.
    ''' </summary>
    Public Sub Update()
        Dim LastParentRow As DescAmt = GetParentLastRow

        Try
            MoreDT_.AcceptChanges()
            DeleteEmptyRows()
            If MoreDT_.Rows.Count = 0 Then
                ClearParentLastRow(LastParentRow)
            ElseIf MoreDT_.Rows.Count = 1 Then
                If KeepAllMoreRows Then
                    SetDummyParentLastRow(LastParentRow)
                Else
                    UpdateParentLastRow(LastParentRow)
                End If
            Else
                SetDummyParentLastRow(LastParentRow)
            End If

            ' After UpdateParentLastRow the moved row is only marked deleted; accepting removes it
            ' so the addendum ends empty.
            MoreDT_.AcceptChanges()
        Catch ex As Exception
            Throw
        Finally
            RaiseNeedRefresh()
        End Try

    End Sub
    Private Sub DeleteEmptyRows()
        Dim row As DataRow
        For Each row In MoreDT_.Rows
            If CanDeleteRow(row) Then row.Delete()
        Next

        MoreDT_.AcceptChanges()

    End Sub
    ''' <summary>
    ''' A row is empty only when its description is empty and its amount is zero; a description with
    ''' a zero amount is kept.
    ''' </summary>
    Private Function CanDeleteRow(ByVal row As DataRow) As Boolean
        Dim d As Boolean = False

        If String.IsNullOrEmpty(CStr(row("Description"))) Then
            If row("amount") = 0 Then
                d = True
            End If
        End If
        Return d

    End Function
    Private Sub ClearParentLastRow(ByVal LastParentRow As DescAmt)
        With LastParentRow
            .Description = ""
            .Amount = 0
        End With

        UpdateParentLastRowNetFlag(False)
    End Sub
    Private Sub UpdateParentLastRow(ByVal LastParentRow As DescAmt)
        With LastParentRow
            .Description = CStr(MoreDT_.Rows(0)("Description"))
            .Amount = CDbl(MoreDT_.Rows(0)("amount"))
        End With

        UpdateParentLastRowNetFlag(CBool(MoreDT_.Rows(0)("NetFlag")))

        MoreDT_.Rows(0).Delete()
    End Sub
    ''' <summary>
    ''' Sums the amounts of rows not marked deleted into the parent line, and sets the parent's net
    ''' flag to false whatever the rows' own flags are.
    ''' </summary>
    Private Sub SetDummyParentLastRow(ByVal LastParentRow As DescAmt)
        Dim dr As DataRow
        Dim Total As Double = 0

        For Each dr In MoreDT_.Rows
            If dr.RowState <> DataRowState.Deleted Then
                Total += dr("amount")
            End If
        Next
        With LastParentRow
            .Description = "Total from addendum"
            .Amount = Total
        End With
        UpdateParentLastRowNetFlag(False)
    End Sub

#End Region

#Region "Add new row"

    ''' <summary>
    ''' Gives each new row a fresh Guid key and non-null defaults, which CanDeleteRow and Save read
    ''' through CStr.
    ''' </summary>
    Private Sub MoreDT__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles MoreDT_.TableNewRow
        With e.Row
            .Item("LineID") = Guid.NewGuid
            .Item("Description") = ""
            .Item("NetFlag") = False
            .Item("amount") = 0
        End With
    End Sub

#End Region

#Region "Save Data to the cache"
    ''' <summary>
    ''' Emits a More element with children More1, More2 and so on, numbered over rows not marked
    ''' deleted. Nothing is written when the table has no rows, but if every row is only marked
    ''' deleted an empty More element is still written.
    ''' </summary>
    Public Sub Save()
        Dim i As Integer
        Dim LinesName As String
        Dim row As DataRow
        Dim tw As System.Xml.XmlTextWriter

        If MoreDT_.Rows.Count > 0 Then
            tw = ParentBO_.Manager.TextWriter
            tw.WriteStartElement("More")
            i = 0
            For Each row In MoreDT_.Rows
                If row.RowState = DataRowState.Deleted Then Continue For

                i += 1
                LinesName = "More" & i.ToString
                tw.WriteStartElement(LinesName)
                tw.WriteAttributeString("LineID", row("LineID").ToString)
                tw.WriteAttributeString("Description", CStr(row("Description")))
                tw.WriteAttributeString("NetFlag", CStr(row("NetFlag")))
                tw.WriteAttributeString("amount", CStr(row("amount")))
                tw.WriteEndElement()

            Next
            tw.WriteEndElement()
            tw = Nothing
        End If
    End Sub
#End Region

End Class

''' <summary>
''' Carries one line to SaveToCache; setters mark it changed only on a real difference, and RowID
''' stays Guid.Empty until SaveToCache assigns a new row's key.
''' </summary>
Public Class MoreDescAmtLine
    Private RowID_ As Guid = Guid.Empty
    Private LDesc_ As String = ""
    Private LNet_ As Boolean = False
    Private LAmt_ As Double = 0
    Private mbDataChanged As Boolean = False

    Public Sub New()
    End Sub

    Public Sub New(ByVal RowID As Guid)
        RowID_ = RowID
    End Sub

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
    Public Property Description() As String
        Get
            Return LDesc_
        End Get
        Set(ByVal Value As String)
            If LDesc_ <> Value Then
                mbDataChanged = True
                LDesc_ = Value
            End If
        End Set
    End Property

    Public Property Net() As Boolean
        Get
            Return LNet_
        End Get
        Set(ByVal Value As Boolean)
            If LNet_ <> Value Then
                mbDataChanged = True
                LNet_ = Value
            End If
        End Set
    End Property

    Public Property Amount() As Double
        Get
            Return LAmt_
        End Get
        Set(ByVal Value As Double)
            If LAmt_ <> Value Then
                LAmt_ = Value
                mbDataChanged = True
            End If
        End Set
    End Property

End Class
