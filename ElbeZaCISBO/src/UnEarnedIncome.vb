' Keeps two pieces of case data for a CaseManager: a table of unearned income rows and a set of W2
' wage and tax amounts. Both mark the manager dirty when their values change and write themselves
' as XML through the manager's TextWriter. UnEarnedIncome keeps at least six rows and a running
' total of their amounts, which it announces through TotalChanged. Rows can only be added through
' AddNew and removed through Delete or ClearDataTable. Each of these sets a flag that the table's
' event handlers check before they allow the change.
Option Strict On
Option Explicit On

Imports System.Xml
Imports System.IO
Imports System.Windows.Forms

Public Class UnEarnedIncome

#Region "Fields"
    ''' <summary>
    ''' Declared WithEvents so the ColumnChanged, RowDeleting and TableNewRow handlers below can
    ''' watch and guard every change to the rows.
    ''' </summary>
    Protected WithEvents table_ As DataTable
    Private TotalCurrentValue_ As Long = 0
    ''' <summary>
    ''' Set only while AddNew runs; the TableNewRow handler refuses to create a row when it is
    ''' False.
    ''' </summary>
    Private mbNewRec As Boolean
    ''' <summary>
    ''' Allows one removal; RowDeleting checks it and then resets it, so it must be set again before
    ''' each row is removed.
    ''' </summary>
    Private Deleting As Boolean
    ''' <summary>
    ''' Number of rows the table is padded to, blank ones included, so the grid always shows at
    ''' least six entries.
    ''' </summary>
    Private UnEarnedIncomeMinRowsReqd As Integer = 6
    Private Manager_ As CaseManager
    Public Event TotalChanged As EventHandler

#End Region

#Region "Deletion"
    ''' <summary>
    ''' Removes the row with the given key, then pads the table back up to six rows and recomputes
    ''' the total. For example, deleting one of six rows leaves five, and FillMinReqdRows adds one
    ''' blank row. Does nothing if the ID is not found.
    ''' </summary>
    Public Sub Delete(ByVal ID As Guid)

        Dim row As DataRow

        row = DataTable.Rows.Find(ID)
        If Not row Is Nothing Then
            Me.DeleteRow = True
            Me.Manager_.MarkDirty = True
            DataTable.Rows.Remove(row)
            FillMinReqdRows()
            ComputeTotal()
            RaiseEvent TotalChanged(Nothing, Nothing)
        End If

    End Sub
#End Region

#Region "Props"
    Public ReadOnly Property TotalCurrentValue As Long
        Get
            Return TotalCurrentValue_
        End Get
    End Property
#End Region

#Region "Constructor"
    Friend Sub New(ByVal Parent As CaseManager)

        Dim keys(0) As DataColumn

        Manager_ = Parent
        table_ = New DataTable("UnEarnedIncome")
        With table_.Columns
            ' The Guid column becomes the primary key, which Rows.Find in Delete depends on.
            keys(0) = .Add("UnEarnedIncomeID", Type.GetType("System.Guid"))
            .Add("Source", Type.GetType("System.String"))
            .Add("PaymentFrequency", Type.GetType("System.String"))
            ' Amount is typed Object, so a cell can hold DBNull, a string or a number; GetAmount
            ' and GetSaveAmount handle each of these.
            .Add("Amount", Type.GetType("System.Object"))
        End With

        table_.PrimaryKey = keys

        FillMinReqdRows()

    End Sub
#End Region

#Region "FillMinReqdRows"
    ''' <summary>
    ''' Adds blank rows until the view counts six. With four rows, lngCount is 2 and two rows are
    ''' added. With six or more, the upper bound is zero or negative and the loop does not run.
    ''' </summary>
    Friend Sub FillMinReqdRows()
        Dim mdvTabView As DataView
        Dim lngCount As Integer
        Dim AddRows As Integer

        mdvTabView = GetDataView()
        lngCount = Me.UnEarnedIncomeMinRowsReqd - mdvTabView.Count
        For AddRows = 1 To lngCount
            Me.AddNew()
        Next

    End Sub
#End Region

#Region "DataTable"
    Friend ReadOnly Property DataTable() As DataTable
        Get
            DataTable = table_
        End Get
    End Property
#End Region

#Region "Add New"
    ''' <summary>
    ''' Sets mbNewRec before NewRow because TableNewRow fires inside NewRow. The Finally block
    ''' clears the flag even when adding the row fails.
    ''' </summary>
    Public Function AddNew() As DataRow
        Dim mobjNewRow As DataRow = Nothing
        Try
            mbNewRec = True
            mobjNewRow = DataTable.NewRow()
            DataTable.Rows.Add(mobjNewRow)
        Catch Ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try
        AddNew = mobjNewRow

    End Function
#End Region

#Region "Delete Row - overloaded"
    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal Value As Boolean)
            Deleting = Value
        End Set
    End Property
#End Region

#Region "OnDataChanged"
    Private Sub OnDataChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
        Stop
    End Sub
#End Region

#Region "clearDataTable"
    ''' <summary>
    ''' The row count is read once at the start, and index 0 is removed each time, so every row is
    ''' removed in turn. Deleting is set before each removal because the RowDeleting handler clears
    ''' it after each one. The table is not refilled to six rows here.
    ''' </summary>
    Friend Sub ClearDataTable()
        Dim intCount As Integer
        For intCount = 0 To DataTable.Rows.Count - 1
            Me.DeleteRow = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub
#End Region

#Region "Update"
    Public Sub Update()
        table_.AcceptChanges()
    End Sub
#End Region

#Region "GetDataView"
    Public Function GetDataView() As DataView
        Dim lobjDataView As New DataView(DataTable)
        ' An empty filter lets the view show every current row, so its Count matches the rows in
        ' use.
        Dim strFilter As String = ""

        lobjDataView.RowFilter = strFilter
        Return lobjDataView
    End Function
#End Region

#Region "table__ColumnChanged"

    ''' <summary>
    ''' Any column edit marks the case dirty. Only Amount edits trigger a new total and the
    ''' TotalChanged event.
    ''' </summary>
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        If e.Column.ColumnName = "Amount" Then
            ComputeTotal()
            RaiseEvent TotalChanged(Nothing, Nothing)
        End If
        Me.Manager_.MarkDirty = True
    End Sub
#End Region

#Region "table__RowDeleting"
    ''' <summary>
    ''' Rejects removals that do not go through Delete or ClearDataTable: it cancels the edit and
    ''' throws.
    ''' </summary>
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        If Not Me.Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a UnEarned Income call Delete method.")
        End If
        Me.Deleting = False
    End Sub
#End Region

#Region "table__TableNewRow"
    ''' <summary>
    ''' Gives each new row a fresh Guid key and empty Source and PaymentFrequency. Amount stays
    ''' DBNull, which GetAmount reads as 0.
    ''' </summary>
    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        If Not mbNewRec Then
            Throw New Exception("Call Add New Function")
        End If
        With e.Row
            .Item("UnEarnedIncomeID") = System.Guid.NewGuid()
            .Item("Source") = ""
            .Item("PaymentFrequency") = ""
        End With
        Me.Manager_.MarkDirty = True
    End Sub
#End Region

#Region "Helper Functions"

#Region "GetAmount"

    ''' <summary>
    ''' Reads DBNull and empty strings as 0; any other value is converted to Long.
    ''' </summary>
    Friend Function GetAmount(ByVal objAmount As Object) As Long

        If objAmount Is DBNull.Value Then
            Return 0
        End If
        If String.IsNullOrEmpty(CType(objAmount, String)) Then
            Return 0
        End If
        Return CType(objAmount, Long)

    End Function
#End Region

#Region "GetSaveAmount"
    ''' <summary>
    ''' DBNull is saved as an empty attribute; other values keep their text form.
    ''' </summary>
    Private Function GetSaveAmount(ByVal objAmount As Object) As String


        If objAmount Is DBNull.Value Then
            Return ""
        End If
        Return objAmount.ToString()

    End Function
#End Region

#End Region

#Region "ComputeTotal"
    ''' <summary>
    ''' Adds up the Amount cells of all rows, blank ones included. Each running sum is formatted
    ''' with two decimals and parsed back to Long. For example, 150 + 25 gives "175.00", which
    ''' becomes 175.
    ''' </summary>
    Public Sub ComputeTotal()
        Dim count As Integer

        TotalCurrentValue_ = 0
        For count = 0 To table_.Rows.Count - 1
            TotalCurrentValue_ = CLng(Format(TotalCurrentValue_ + GetAmount(table_.Rows(count)("Amount")), "0.00"))

        Next
    End Sub
#End Region

#Region "Save"
    Public Sub Save()
        Dim mobjXML As XmlTextWriter = Manager_.TextWriter
        Dim Row As DataRow
        ' The outer element is written when any rows exist, even if all of them turn out to be
        ' blank, so it can be empty.
        If table_.Rows.Count > 0 Then
            mobjXML.WriteStartElement("grossUnEarnedIncome")
            For Each Row In table_.Rows
                ' Blank rows are left out, so padding rows are not saved.
                If Not Me.IsBlankRow(Row) Then
                    mobjXML.WriteStartElement("unearnedIncome")
                    mobjXML.WriteAttributeString("UnEarnedIncomeID", Row("UnEarnedIncomeID").ToString)
                    mobjXML.WriteAttributeString("Source", Row("Source").ToString)
                    mobjXML.WriteAttributeString("PaymentFrequency", Row("PaymentFrequency").ToString)
                    mobjXML.WriteAttributeString("Amount", GetSaveAmount(Row("Amount")))
                    mobjXML.WriteEndElement()
                End If
            Next

            mobjXML.WriteEndElement()   'gross unearned income
        End If
        mobjXML = Nothing
    End Sub
#End Region

#Region "GetFieldData"
    ''' <summary>
    ''' Default property that returns a display string for one column of a row. Amount is formatted
    ''' by the manager's PrintBO. Any other column name leaves the value Nothing and causes an
    ''' exception.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            Dim strFieldValue As String = Nothing
            Select Case ColName
                Case "Source"
                    strFieldValue = RowView("Source").ToString
                Case "PaymentFrequency"
                    strFieldValue = RowView("PaymentFrequency").ToString
                Case "Amount"
                    strFieldValue = Manager_.PrintBO.GetPrintAmount(RowView("Amount"))
            End Select
            If strFieldValue Is Nothing Then
                Throw New Exception(ColName & " Not a valid field tag.")
            End If
            Return strFieldValue
        End Get
    End Property
#End Region

#Region "For Printing"
#Region "IsBlankRow"
    ''' <summary>
    ''' A row counts as blank only when Source and PaymentFrequency are empty after trimming, the
    ''' amount is 0, and the manager has no end note for the row's ID.
    ''' </summary>
    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            Dim IsBlank As Boolean = False
            If Row("Source").ToString.Trim.Length > 0 Or _
                    Row("PaymentFrequency").ToString.Trim.Length > 0 Or _
                    GetAmount(Row("Amount")) <> 0 Or _
                    Me.Manager_.EndNotes.GetNote(Row("UnEarnedIncomeID").ToString).Trim.Length > 0 Then
                IsBlank = False
            Else
                IsBlank = True
            End If
            Return IsBlank
        End Get
    End Property
#End Region

#End Region

End Class


''' <summary>
''' Holds the wage amount, seven withheld tax amounts and three descriptions for the extra taxes of
''' one W2.
''' </summary>
Public Class W2

#Region " Fields "

    Private Manager_ As CaseManager
    Private Year_ As String
    Private OtherTax1Desc_ As String = ""
    Private OtherTax2Desc_ As String = ""
    Private OtherTax3Desc_ As String = ""
    Private WithEvents Wages_ As CISAmount
    Private WithEvents FedIncTax_ As CISAmount
    Private WithEvents SSTax_ As CISAmount
    Private WithEvents MedicareTax_ As CISAmount
    Private WithEvents StateIncTax_ As CISAmount
    Private WithEvents OtherTax1_ As CISAmount
    Private WithEvents OtherTax2_ As CISAmount
    Private WithEvents OtherTax3_ As CISAmount

#End Region

#Region "Events"

    Delegate Sub ApplyChangesToParentEventHandler()
    Public Event ApplyChangesToParent As ApplyChangesToParentEventHandler
    Delegate Sub UserNeedRefreshEventHandler()
    Public Event UserNeedRefresh As UserNeedRefreshEventHandler
#End Region

#Region "Constructor"
    Friend Sub New(ByVal Manager As CaseManager)

        Manager_ = Manager

        ' Each amount is its own CISAmount tied to the same manager.
        Wages_ = New CISAmount(Manager_)
        FedIncTax_ = New CISAmount(Manager_)
        SSTax_ = New CISAmount(Manager_)
        MedicareTax_ = New CISAmount(Manager_)
        StateIncTax_ = New CISAmount(Manager_)
        OtherTax1_ = New CISAmount(Manager_)
        OtherTax2_ = New CISAmount(Manager_)
        OtherTax3_ = New CISAmount(Manager_)

    End Sub
#End Region

#Region "Private Flag To Update Parent's Mask Dirty"
    ''' <summary>
    ''' Passes the dirty flag on to the manager; W2 keeps no dirty state of its own.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property
#End Region

    Private InternalUpdate_ As Boolean = False

#Region " Props "

    Public Property OtherTax1Desc() As String
        Get
            Return OtherTax1Desc_
        End Get
        Set(ByVal Value As String)
            ' Marks the case dirty only when the text really changes, so setting the same value
            ' again leaves the flag alone.
            If OtherTax1Desc_ <> Value Then
                MarkDirty = True
                OtherTax1Desc_ = Value
            End If
        End Set
    End Property

    Public Property OtherTax2Desc() As String
        Get
            Return OtherTax2Desc_
        End Get
        Set(ByVal Value As String)
            If OtherTax2Desc_ <> Value Then
                MarkDirty = True
                OtherTax2Desc_ = Value
            End If
        End Set
    End Property

    Public Property OtherTax3Desc() As String
        Get
            Return OtherTax3Desc_
        End Get
        Set(ByVal Value As String)
            If OtherTax3Desc_ <> Value Then
                MarkDirty = True
                OtherTax3Desc_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property Wages() As CISAmount
        Get
            Return Wages_
        End Get
    End Property

    Public ReadOnly Property FedIncTax() As CISAmount
        Get
            Return FedIncTax_
        End Get
    End Property

    Public ReadOnly Property SSTax() As CISAmount
        Get
            Return SSTax_
        End Get
    End Property

    Public ReadOnly Property MedicareTax() As CISAmount
        Get
            Return MedicareTax_
        End Get
    End Property

    Public ReadOnly Property StateIncTax() As CISAmount
        Get
            Return StateIncTax_
        End Get
    End Property

    Public ReadOnly Property OtherTax1() As CISAmount
        Get
            Return OtherTax1_
        End Get
    End Property

    Public ReadOnly Property OtherTax2() As CISAmount
        Get
            Return OtherTax2_
        End Get
    End Property

    Public ReadOnly Property OtherTax3() As CISAmount
        Get
            Return OtherTax3_
        End Get
    End Property
#End Region

#Region "GetTotal"

    ''' <summary>
    ''' Adds up the seven tax amounts only. Wages is not part of the total.
    ''' </summary>
    Public Function GetTotal() As Long
        Dim Total As Long = 0
        Total = Me.FedIncTax.GetAmount + Me.MedicareTax.GetAmount + Me.StateIncTax.GetAmount + _
              Me.SSTax.GetAmount + Me.OtherTax1.GetAmount + Me.OtherTax2.GetAmount + Me.OtherTax3.GetAmount
        Return Total
    End Function
#End Region

#Region "Save"
    ''' <summary>
    ''' Writes an element named by the caller. The three description attributes come first because
    ''' XmlTextWriter accepts attributes only before any child content. Each amount is then written
    ''' by its SaveCompElement under a fixed name, and the element is closed at the end.
    ''' </summary>
    Public Sub Save(ByVal CompName As String)
        Dim mobjXmlDom As XmlTextWriter = Manager_.TextWriter
        mobjXmlDom.WriteStartElement(CompName)
        mobjXmlDom.WriteAttributeString("otherTaxDesc1", Me.OtherTax1Desc)
        mobjXmlDom.WriteAttributeString("otherTaxDesc2", Me.OtherTax2Desc)
        mobjXmlDom.WriteAttributeString("otherTaxDesc3", Me.OtherTax3Desc)
        Me.Wages.SaveCompElement("wages")
        Me.FedIncTax.SaveCompElement("fedral_tax_withheld")
        Me.SSTax.SaveCompElement("ss_tax_withheld")
        Me.StateIncTax.SaveCompElement("state_tax_withheld")
        Me.MedicareTax.SaveCompElement("medicare_tax_withheld")
        Me.OtherTax1.SaveCompElement("otherTax1")
        Me.OtherTax2.SaveCompElement("otherTax2")
        Me.OtherTax3.SaveCompElement("otherTax3")
        mobjXmlDom.WriteEndElement()
        mobjXmlDom = Nothing
    End Sub
#End Region

End Class
