' Keeps the list of transferred assets for a case in an in-memory DataTable keyed by a Guid, and
' writes its non-blank rows as XML through the case manager's shared text writer. Rows can only be
' created through AddNew and removed through Delete or ClearDataTable, because the table's event
' handlers check the mbNewRec and Deleting flags and throw otherwise. Adds, deletes and column
' edits set the manager's MarkDirty flag. The table is padded to at least three rows after
' construction and after each Delete, so blank placeholder rows exist, and Save leaves them out by
' using IsBlankRow.
Imports ElbeZa.SupportNY.Common


Public Class AssetsTransferred
    Implements System.ComponentModel.INotifyPropertyChanged
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

#Region " Class Member Declarations "
    Protected WithEvents table_ As DataTable
    Dim mbNewRec, Deleting As Boolean
    ''' <summary>
    ''' Lower bound on the row count that FillMinReqdRows keeps.
    ''' </summary>
    Dim AssetsTransferredMinRowsReqd As Integer = 3
    Dim Manager_ As CaseManager
#End Region

    Friend Event TotalChanged As EventHandler


    ''' <summary>
    ''' An unknown ID does nothing. The DeleteRow flag must be set before Remove, or the RowDeleting
    ''' handler throws. Afterwards the table is padded again: deleting one of three rows leaves two,
    ''' and FillMinReqdRows adds one blank row.
    ''' </summary>
    Public Sub Delete(ByVal ID As Guid)
        Dim row As DataRow = DataTable.Rows.Find(ID)

        If Not row Is Nothing Then
            Me.DeleteRow = True
            Manager_.MarkDirty = True
            DataTable.Rows.Remove(row)
            FillMinReqdRows()
        End If
    End Sub

    Private Sub NotifyPropertyChanged(ByVal info As [String])
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

#Region " Constructor "
    Friend Sub New(ByVal Parent As CaseManager)
        Dim PrimaryKeyColumn(0) As DataColumn

        Manager_ = Parent
        table_ = New DataTable("AssetsTransferred")

        'Get the columns collection 
        With table_.Columns
            '---Columns for Asset Transferred ---
            'AssetsTransferredID,Description,TransferredTo,TransferDate,Value
            'Add the column that holds the unique numbers indexed on the system,
            'set it as PrimaryKey
            PrimaryKeyColumn(0) = .Add("AssetsTransferredID", Type.GetType("System.Guid"))
            .Add("Description", Type.GetType("System.String"))
            .Add("TransferredTo", Type.GetType("System.String"))
            .Add("TransferDate", Type.GetType("System.String"))
            .Add("Value", Type.GetType("System.Double"))
            .Add("Status", Type.GetType("System.Int16"))
        End With
        ' The primary key lets Delete find rows with Rows.Find, and TableNewRow fills it with a
        ' new Guid.
        table_.PrimaryKey = PrimaryKeyColumn


        'Fill the minimum rows required.
        FillMinReqdRows()
    End Sub

    Friend Sub FillMinReqdRows()
        Dim MinRowsReqd As Integer
        Dim nRowCounter As Integer
        Dim DataView As DataView = GetDataView()

        '----------------------------------------------------------------------------------
        'Fill the default minimum fields
        '----------------------------------------------------------------------------------
        MinRowsReqd = Me.AssetsTransferredMinRowsReqd - DataView.Count

        For nRowCounter = 1 To MinRowsReqd
            AddNew()
        Next
    End Sub

#End Region

#Region " Properties "
    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

    ''' <summary>
    ''' mbNewRec must be True while NewRow runs, because TableNewRow throws otherwise. Finally
    ''' resets it even on failure, so later direct NewRow calls are still refused.
    ''' </summary>
    Public Function AddNew() As DataRow
        Dim row As DataRow = Nothing
        Try
            mbNewRec = True
            row = DataTable.NewRow
            DataTable.Rows.Add(row)
        Catch ex As Exception
            Throw
        Finally
            mbNewRec = False
        End Try

        Return row

    End Function
#End Region 'PROPERTIES

#Region " Methods "
    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal Value As Boolean)
            Deleting = Value
        End Set
    End Property

    Private Sub OnDataChanged(ByVal e As System.Data.DataColumnChangeEventArgs)
        Stop

    End Sub

    Friend Sub ClearDataTable()
        Dim RowCount As Integer

        ' The flag is set on every pass because the RowDeleting handler clears it after each
        ' allowed removal. Removing index 0 Count times empties the table. Unlike Delete, this
        ' adds no blank rows and does not set MarkDirty.
        For RowCount = 0 To DataTable.Rows.Count - 1
            Me.DeleteRow = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    Public Sub Update()
        ' Only commits row states in memory. Writing to XML is done by Save.
        table_.AcceptChanges()
    End Sub

    Public Function GetDataView() As DataView
        ' The empty filter leaves all rows visible, so the view's Count matches the table's
        ' current rows.
        Dim RowFilter As String = ""
        Dim DataView As DataView

        DataView = New DataView(DataTable)
        DataView.RowFilter = RowFilter

        Return DataView
    End Function
#End Region 'METHODS

#Region " Event Declarations "
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        Me.Manager_.MarkDirty = True
    End Sub
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        ' Without the flag the removal is refused. With it, the flag is cleared, so each deletion
        ' needs its own DeleteRow = True.
        If Me.Deleting = False Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a UnEarned Income call Delete method.")
        Else : Deleting = False
        End If
    End Sub
    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        Dim UnEarnedIncomeRow As DataRow

        ' Blocks rows made by calling NewRow directly instead of AddNew.
        If mbNewRec = False Then Throw New Exception("Call Add New Function")
        UnEarnedIncomeRow = e.Row

        '---Asset Transferred---'
        UnEarnedIncomeRow("AssetsTransferredID") = Guid.NewGuid
        ' Value is not set and stays DBNull. Together with the empty strings, this makes a new row
        ' count as blank in IsBlankRow.
        UnEarnedIncomeRow("Description") = ""
        UnEarnedIncomeRow("TransferredTo") = ""
        UnEarnedIncomeRow("TransferDate") = ""
        UnEarnedIncomeRow("Status") = 0


        Manager_.MarkDirty = True
    End Sub
#End Region
  

#Region "Sub and Functions to Format Numbers and Dates "
    Friend Function GetAmount(ByVal objAmount As Object) As Long
        ' DBNull and an empty string give 0. Any other value is converted with CType, which
        ' rounds: 12.6 gives 13.
        If objAmount Is DBNull.Value Then Return 0
        If String.IsNullOrEmpty(objAmount) Then Return 0
        Return CType(objAmount, Long)
    End Function

    Private Function GetSaveAmount(ByVal objAmount As Object) As String
        ' DBNull is saved as an empty attribute, while a number is saved as its ToString text.
        If objAmount Is DBNull.Value Then Return ""
        Return objAmount.ToString
    End Function

    Private Function GetAnnualAmount(ByVal PayPeriod As Integer, ByVal PayPeriodAmt As Integer) As Integer
        Dim AnnualAmount As Integer

        ' The product is stored in an Integer, so fractional factors round: weekly 3 gives 52.18 *
        ' 3 = 156.54, stored as 157. A period outside 1 to 6 returns 0.
        Select Case PayPeriod
            '1 = Weekly, 2 = BiWeekly, 3 = Semi Monthly , 4 = Monthly , 5 = Quarterly Amount
            Case 1 'Weekly
                AnnualAmount = 52.18 * PayPeriodAmt
            Case 2 'Bi Weekly
                AnnualAmount = 26.09 * PayPeriodAmt
            Case 3 'Semi Monthly 
                AnnualAmount = 24 * PayPeriodAmt
            Case 4 'Monthly
                AnnualAmount = 12 * PayPeriodAmt
            Case 5 'Quraterly
                AnnualAmount = 4 * PayPeriodAmt
            Case 6 'Annually
                AnnualAmount = PayPeriodAmt
        End Select

        Return AnnualAmount
    End Function
#End Region

    Public Sub Save()
        Dim writer As System.Xml.XmlTextWriter
        Dim Row As DataRow

        '<Assets_Transferred>
        '   <Asset_Transferred AssetsTransferredID = "guid()" Description = "" TransferredTo = "" TransferDate = "" Value = "" ></Asset_Transferred>
        'NextAssetTransferred
        '</Assets_Transferred>
        writer = Me.Manager_.TextWriter

        ' Because the table is padded to three rows, this is usually true, so an empty
        ' Assets_Transferred element can be written when every row is blank.
        If DataTable.Rows.Count > 0 Then
            writer.WriteStartElement("Assets_Transferred")
            For Each Row In DataTable.Rows
                If IsBlankRow(Row) = False Then
                    '--Asset Transferred--
                    writer.WriteStartElement("Asset_Transferred")
                    writer.WriteAttributeString("AssetsTransferredID", Row("AssetsTransferredID").ToString)
                    writer.WriteAttributeString("Description", Row("Description").ToString)
                    writer.WriteAttributeString("TransferredTo", Row("TransferredTo").ToString)
                    writer.WriteAttributeString("TransferDate", Row("TransferDate").ToString)
                    writer.WriteAttributeString("Value", GetSaveAmount(Row("Value")))
                    writer.WriteAttributeString("Status", Row("Status").ToString)
                    writer.WriteEndElement()
                End If
            Next
            writer.WriteEndElement()
        End If
    End Sub
    ''' <summary>
    ''' Only four column names are accepted. Any other name, including Status and the ID, leaves
    ''' FieldData as Nothing and throws. Value is formatted by the manager's PrintBO.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            Dim FieldData As String = Nothing

            Select Case ColName
                Case "Description"
                    FieldData = RowView("Description").ToString
                Case "TransferredTo"
                    FieldData = RowView("TransferredTo").ToString
                Case "TransferDate"
                    FieldData = RowView("TransferDate").ToString
                Case "Value"
                    FieldData = Manager_.PrintBO.GetPrintAmount(RowView("Value"))

            End Select

            If FieldData Is Nothing Then Throw New Exception(ColName & " Not a valid field tag.")

            Return FieldData
        End Get
    End Property
    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            Dim fIsBlank As Boolean = False
            ' A row is kept if any text field has non-space text, Value is present and non-zero,
            ' or the manager's end notes hold non-empty text under the row's Guid string. AndAlso
            ' keeps CDbl from running on DBNull. The plain Or operators still evaluate every
            ' operand, so the end-note lookup runs for every row.
            If Row("Description").ToString.Trim.Length > 0 Or _
               Row("TransferredTo").ToString.Trim.Length > 0 Or _
               Row("TransferDate").ToString.Trim.Length > 0 Or _
               (Not Row("Value") Is DBNull.Value AndAlso CDbl(Row("Value")) <> 0) Or _
               Me.Manager_.EndNotes.GetNote(Row("AssetsTransferredID").ToString).Trim.Length > 0 Then
                fIsBlank = False
            Else
                fIsBlank = True
            End If
            Return fIsBlank
        End Get

    End Property
End Class
