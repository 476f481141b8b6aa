' Keeps a case's prior and pending actions in a DataTable keyed by Guid, offers a detail class for
' editing one action, and writes the non-blank rows to the case's XML writer. Rows may only be
' created through AddNew and removed through Delete or ClearDataTable: the table's event handlers
' throw otherwise, checking flags that those methods set just before acting. SaveToCache copies a
' PriorPendingActionDetail into its row, adding a row when the ID is not found. New rows, Delete
' of a found row and SaveToCache each set the owning CaseManager's MarkDirty.
Option Strict On
Option Explicit On

Imports System.Data
Imports System.Xml
Imports ElbeZa.CIS.Common
''' <summary>
''' Editable copy of one action with its own changed flag; its ID matches the PriorPendingActionID
''' key of a row in PriorPendingActions.
''' </summary>
Public Class PriorPendingActionDetail

    Private PriorPendingActionID_ As Guid = Guid.Empty
    Private DocketNumber_ As String = ""
    Private County_ As Integer = 1
    Private State_ As String = ""
    Private Disposition_ As String = ""
    Private mbDataChanged As Boolean = False
    Private mbLoadingData As Boolean = False

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal RowID As Guid)
        MyBase.New()

        ' Passing an existing row's ID makes SaveToCache update that row; a detail built without
        ' one keeps Guid.Empty and gets a fresh row and ID.
        PriorPendingActionID_ = RowID
    End Sub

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

    Public Property PriorPendingActionID() As Guid
        Get
            Return PriorPendingActionID_
        End Get
        Friend Set(ByVal Value As Guid)
            PriorPendingActionID_ = Value
        End Set
    End Property

    Public Property DocketNumber() As String
        Get
            Return DocketNumber_
        End Get
        Set(ByVal Value As String)
            If DocketNumber_ <> Value Then
                mbDataChanged = True
                DocketNumber_ = Value
            End If
        End Set
    End Property

    Public Property County() As Integer
        Get
            Return County_
        End Get
        Set(ByVal Value As Integer)
            If County_ <> Value Then
                mbDataChanged = True
                County_ = Value
            End If
        End Set
    End Property

    Public Property State() As String
        Get
            Return State_
        End Get
        Set(ByVal Value As String)
            If State_ <> Value Then
                mbDataChanged = True
                State_ = Value
            End If
        End Set
    End Property

    Public Property Disposition() As String
        Get
            Return Disposition_
        End Get
        Set(ByVal Value As String)
            If Disposition_ <> Value Then
                mbDataChanged = True
                Disposition_ = Value
            End If
        End Set
    End Property

End Class


Public Class PriorPendingActions

    Public Event TotalChanged()

    ''' <summary>
    ''' Sets the Deleting flag first because the RowDeleting handler throws for any removal without
    ''' it; an unknown ID is ignored and leaves MarkDirty alone.
    ''' </summary>
    Public Sub Delete(ByVal ID As Guid)
        Dim row As DataRow = _
        DataTable.Rows.Find(ID)
        If Not row Is Nothing Then
            DeleteRow() = True
            DataTable.Rows.Remove(row)
            Manager_.MarkDirty = True
        End If
    End Sub

    Protected WithEvents table_ As DataTable
    Private mbNewRec As Boolean
    Private Deleting As Boolean

    Private PriorPendingActionsMinRowsReqd As Integer = 10

    Private Manager_ As CaseManager

    Friend Sub New(ByVal Parent As CaseManager)

        ' A one-element array because DataTable.PrimaryKey takes an array of columns; this Guid
        ' key is what Rows.Find searches.
        Dim tmp(0) As DataColumn
        Manager_ = Parent

        table_ = New DataTable("PriorPendingActions")
        With table_.Columns
            tmp(0) = .Add("PriorPendingActionID", Type.GetType("System.Guid"))
            .Add("docketNumber", Type.GetType("System.String"))
            ' The column is Integer, as the detail's County is.
            .Add("county", Type.GetType("System.Int32"))
            .Add("State", Type.GetType("System.String"))
            .Add("disposition", Type.GetType("System.String"))
        End With
        table_.PrimaryKey = tmp

    End Sub

    Friend Sub FillMinReqdRows()
        Dim v As DataView = GetDataView()
        ' With 3 rows ToFillCount is 7 and seven blank rows are added; with 10 or more it is zero
        ' or negative and the loop does not run.
        Dim ToFillCount As Integer = PriorPendingActionsMinRowsReqd - v.Count
        Dim LCV As Integer
        For LCV = 1 To ToFillCount
            AddNew()
        Next
    End Sub

    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

    Public Function AddNew() As DataRow
        Dim row As DataRow = Nothing
        Try
            ' The TableNewRow handler, raised by NewRow, assigns a new Guid key only while this
            ' flag is set and throws otherwise; Finally clears it even if adding fails.
            mbNewRec = True
            row = DataTable.NewRow
            row("docketNumber") = ""
            ' These defaults are exactly what Save and IsBlankRow treat as empty, so padding rows
            ' are never written out.
            row("county") = Common.County.Unknown
            row("State") = ""
            row("disposition") = ""
            DataTable.Rows.Add(row)
        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try
        Return row
    End Function

    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal Value As Boolean)
            Deleting = Value
        End Set
    End Property

    Private Sub OnDataChanged(ByVal e As DataColumnChangeEventArgs)
        Debugger.Break()
    End Sub

    Friend Sub ClearDataTable()
        Dim LCV As Integer
        ' Removes the first row once per original count, re-arming the flag on every pass because
        ' the RowDeleting handler clears it after each row.
        For LCV = 0 To DataTable.Rows.Count - 1
            DeleteRow = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    Public Sub Update()
        table_.AcceptChanges()
    End Sub

    Public Function GetDataView() As DataView
        ' An empty RowFilter lets every row through, so the view shows the whole table.
        Dim rowFilterExpression As String = ""
        Dim tmp As New DataView(DataTable)
        tmp.RowFilter = rowFilterExpression
        Return tmp
    End Function

    Public Sub SaveToCache(ByRef DataLine As PriorPendingActionDetail)
        Dim row As DataRow = Nothing
        row = table_.Rows.Find(DataLine.PriorPendingActionID)
        ' An ID not in the table, such as Guid.Empty from a new detail, adds a row and writes its
        ' generated key back into DataLine.
        If row Is Nothing Then
            row = AddNew()
            DataLine.PriorPendingActionID = CType(row("PriorPendingActionID"), Guid)
        End If

        With DataLine
            row("docketNumber") = .DocketNumber
            row("county") = .County
            row("State") = .State
            row("disposition") = .Disposition
        End With
        Manager_.MarkDirty = True
    End Sub

    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        ' Removals made without the flag are refused by throwing; on the allowed path the flag is
        ' cleared, so each removal must set it again.
        If Deleting Then
            'OK
        Else
            e.Row.CancelEdit()
            Throw New Exception("To delete a Prior Pending action call Delete method.")
        End If
        Deleting = False

    End Sub

    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        If mbNewRec Then
            With e.Row
                ' The key is generated here, during NewRow, so AddNew's row already has its ID
                ' before Rows.Add.
                .Item("PriorPendingActionID") = System.Guid.NewGuid
            End With
        Else
            Throw New Exception("Call Add New Function")
        End If
        Manager_.MarkDirty = True
    End Sub

    Public Sub Save()
        Dim row As DataRow

        Dim w As XmlTextWriter = Manager_.TextWriter
        ' If the table has rows but all are blank, an empty prior_pending_actions element is still
        ' written; with no rows nothing is written.
        If table_.Rows.Count > 0 Then
            w.WriteStartElement("prior_pending_actions")
            For Each row In table_.Rows
                ' The same test as IsBlankRow, inverted: a row is written when any text value is
                ' non-blank after trimming or the county is not Unknown.
                If row("docketNumber").ToString.Trim.Length > 0 _
                Or CInt(row("county")) <> CInt(Common.County.Unknown) _
                Or row("State").ToString.Trim.Length > 0 _
                Or row("disposition").ToString.Trim.Length > 0 Then

                    w.WriteStartElement("Action")
                    w.WriteAttributeString("docketNumber", CType(row("docketNumber"), String))
                    ' CType to String writes the county's integer value as digits, not its
                    ' description.
                    w.WriteAttributeString("county", CType(row("county"), String))
                    w.WriteAttributeString("State", CType(row("State"), String))
                    w.WriteAttributeString("disposition", CType(row("disposition"), String))
                    w.WriteEndElement()
                End If
            Next
            w.WriteEndElement()
        End If

    End Sub

    ''' <summary>
    ''' A row is blank only when the three text values are empty after trimming and the county is Unknown.
    ''' </summary>
    Public ReadOnly Property IsBlankRow(ByVal RowView As DataRowView) As Boolean
        Get
            Dim retvalue As Boolean = False
            If RowView("docketNumber").ToString.Trim.Length > 0 _
            Or CInt(RowView("county")) <> CInt(Common.County.Unknown) _
            Or RowView("State").ToString.Trim.Length > 0 _
            Or RowView("disposition").ToString.Trim.Length > 0 Then

                retvalue = False
            Else
                retvalue = True
            End If
            Return retvalue
        End Get
    End Property

    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            Dim retvalue As String = Nothing
            ' A blank row gives an empty string for any column name, even an unknown one; only
            ' non-blank rows reach the name check.
            If Me.IsBlankRow(RowView) Then
                Return ""
            End If

            Select Case ColName
                Case "docketNumber"
                    retvalue = CType(RowView("docketNumber"), String)
                Case "county"
                    ' County is returned as the description from PrintBO rather than its number.
                    retvalue = Manager_.PrintBO.GetCountyDescription(CType(RowView("county"), Common.County))
                Case "State"
                    retvalue = CType(RowView("State"), String)
                Case "disposition"
                    retvalue = CType(RowView("disposition"), String)
            End Select

            ' A name matching no Case leaves retvalue Nothing, which is reported as an invalid
            ' tag.
            If retvalue Is Nothing Then
                Throw New Exception(ColName & " Not a valid field tag.")
            End If
            Return retvalue
        End Get
    End Property
End Class
