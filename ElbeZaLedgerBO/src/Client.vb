' Holds the client and property details of one HUD file in a one-row DataTable and writes the
' ledger sub-account number back to that file. The constructor only builds the table schema.
' LoadData then reads each field through the parent Ledger's HUDDATAPROVIDER, addressing nodes by
' the parent's UriPrefix plus a section suffix, and adds the row. Creating the row raises
' TableNewRow, whose handler stamps a fresh Guid key. Update reads Rows(0), so it must follow
' LoadData; it sets the sub-account node, saves the HUD to the parent's FileName and only then
' accepts changes.
Imports HUDREFDATAPROVIDERLib

''' -----------------------------------------------------------------------------
''' Project	 : ElbeZa.Ledger.BO
''' Class	 : Client
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' This class stores client information obtained from the HUD file.
''' </summary>
''' -----------------------------------------------------------------------------
Public Class Client
    ''' <summary>
    ''' Column names of the client table, public so other code can index the row by them.
    ''' </summary>
    Public Const colFileNum As String = "FileNum"
    Public Const colSettlementDate As String = "SettlementDate"
    Public Const colFundingDate As String = "FundingDate"
    Public Const colClientID As String = "ClientID"
    Public Const colBorrower1 As String = "Borrower1"
    Public Const colBorrower2 As String = "Borrower2"
    Public Const colSeller1 As String = "Seller1"
    Public Const colSeller2 As String = "Seller2"
    Public Const colPropAddress As String = "PAddress"
    Public Const colPropCity As String = "PCity"
    Public Const colPropState As String = "PState"
    Public Const colPropZip As String = "PZip"
    Public Const colSubAcctNo As String = "subAcctNo"
    Public Const colDepCnt As String = "DepCnt"
    Public Const colDepAmt As String = "DepAmt"
    Public Const colPayCnt As String = "PayCnt"
    Public Const colPayAmt As String = "PayAmt"
    Public Const colDiffAmt As String = "DiffAmt"

    ' HUD node names.
    Private Const NodeBorrowerSeller1 As String = "name1"
    Private Const NodeBorrowerSeller2 As String = "name2"
    Private Const NodePropStreet As String = "street"
    Private Const NodePropCity As String = "city"
    Private Const NodePropState As String = "state"
    Private Const NodePropZip As String = "zip"
    Private Const NodeFileNo As String = "fileNo_6"
    Private Const NodeSettleDt As String = "i_settlementDate"
    Private Const NodeFundingDt As String = "fundingDate"
    Private Const NodeSubAcctNum As String = "subAcctNum"


    ''' <summary>
    ''' Section suffixes appended to ParentBO_.UriPrefix: FileUri holds the file number node,
    ''' BorrowerUri and SellerUri the two name nodes, PropertyUri the address nodes.
    ''' </summary>
    Private Const FileUri As String = "b"
    Private Const BorrowerUri As String = "d"
    Private Const SellerUri As String = "e"
    Private Const PropertyUri As String = "g"
    ''' <summary>
    ''' Declared WithEvents so ClientDT__TableNewRow runs for every NewRow call on this table.
    ''' </summary>
    Private WithEvents ClientDT_ As DataTable
    Private ParentBO_ As Ledger
    ''' <summary>
    ''' Date read from the HUD that LoadData treats like Date.MinValue, storing DBNull instead of a
    ''' date string.
    ''' </summary>
    Private Const Dummy_Date As Date = #1/1/0900#
    ''' <summary>
    ''' Only the empty schema is built here; nothing is read from the HUD until LoadData is called.
    ''' </summary>
    Public Sub New(ByVal Parent As Ledger)
        MyBase.New()

        ParentBO_ = Parent
        InitDataSet()
    End Sub

    ''' <summary>
    ''' Returns the table field itself, so edits callers make to it, such as to subAcctNo, are what
    ''' Update later saves.
    ''' </summary>
    Public Function DataTable() As DataTable
        Return ClientDT_
    End Function


    Private Sub InitDataSet()
        ' Setup data table.
        Dim primaryKeys(0) As DataColumn
        ClientDT_ = New DataTable("Client")
        With ClientDT_.Columns
            ' The Guid ClientID is the only key column; its value comes from the TableNewRow
            ' handler, not from the HUD.
            primaryKeys(0) = .Add(colClientID, System.Type.GetType("System.Guid"))
            .Add(colFileNum, System.Type.GetType("System.String"))
            ' Dates are kept as short date strings, whose text follows the current culture, or as
            ' DBNull when absent.
            .Add(colSettlementDate, System.Type.GetType("System.String"))
            .Add(colFundingDate, System.Type.GetType("System.String"))
            .Add(colBorrower1, System.Type.GetType("System.String"))
            .Add(colBorrower2, System.Type.GetType("System.String"))
            .Add(colSeller1, System.Type.GetType("System.String"))
            .Add(colSeller2, System.Type.GetType("System.String"))
            .Add(colPropAddress, System.Type.GetType("System.String"))
            .Add(colPropCity, System.Type.GetType("System.String"))
            .Add(colPropState, System.Type.GetType("System.String"))
            .Add(colPropZip, System.Type.GetType("System.String"))
            .Add(colSubAcctNo, System.Type.GetType("System.String"))
            ' LoadData sets none of the count and amount columns, so in a freshly loaded row they
            ' are DBNull.
            .Add(colDepCnt, System.Type.GetType("System.Int32"))
            .Add(colDepAmt, System.Type.GetType("System.Double"))
            .Add(colPayCnt, System.Type.GetType("System.Int32"))
            .Add(colPayAmt, System.Type.GetType("System.Double"))
            .Add(colDiffAmt, System.Type.GetType("System.Double"))
        End With

        ClientDT_.PrimaryKey = primaryKeys
    End Sub

    ''' <summary>
    ''' Each call adds one more row; Update and HudLedgerCreator use only Rows(0), so after a second
    ''' call the first row is still the one they read.
    ''' </summary>
    Public Sub LoadData()
        Dim newRow As DataRow
        Dim settleDate As Date

        newRow = ClientDT_.NewRow
        With ParentBO_.HUDDATAPROVIDER
            newRow(colFileNum) = .getNodePropertyValue(ParentBO_.UriPrefix & FileUri, NodeFileNo)
            ' Both dates come from the root section, since the suffix appended to UriPrefix is
            ' empty.
            settleDate = CDate(.getNodePropertyValue(ParentBO_.UriPrefix & "", NodeSettleDt))

            ' For example, a settlement date equal to Date.MinValue or to Dummy_Date is stored as
            ' DBNull, while any other date is stored as its ToShortDateString text.
            If (settleDate = Date.MinValue) Then
                newRow(colSettlementDate) = DBNull.Value
            ElseIf settleDate = Dummy_Date Then
                newRow(colSettlementDate) = DBNull.Value
            Else
                newRow(colSettlementDate) = settleDate.ToShortDateString
            End If

            Dim fundingDate As Date = CDate(.getNodePropertyValue(ParentBO_.UriPrefix & "", NodeFundingDt))

            If (fundingDate = Date.MinValue) Then
                newRow(colFundingDate) = DBNull.Value
            ElseIf fundingDate = Dummy_Date Then
                newRow(colFundingDate) = DBNull.Value
            Else
                newRow(colFundingDate) = fundingDate.ToShortDateString
            End If

            newRow(colBorrower1) = .getNodePropertyValue(ParentBO_.UriPrefix & BorrowerUri, NodeBorrowerSeller1)
            newRow(colBorrower2) = .getNodePropertyValue(ParentBO_.UriPrefix & BorrowerUri, NodeBorrowerSeller2)
            newRow(colSeller1) = .getNodePropertyValue(ParentBO_.UriPrefix & SellerUri, NodeBorrowerSeller1)
            newRow(colSeller2) = .getNodePropertyValue(ParentBO_.UriPrefix & SellerUri, NodeBorrowerSeller2)
            newRow(colPropAddress) = .getNodePropertyValue(ParentBO_.UriPrefix & PropertyUri, NodePropStreet)
            newRow(colPropCity) = .getNodePropertyValue(ParentBO_.UriPrefix & PropertyUri, NodePropCity)
            newRow(colPropState) = .getNodePropertyValue(ParentBO_.UriPrefix & PropertyUri, NodePropState)
            newRow(colPropZip) = .getNodePropertyValue(ParentBO_.UriPrefix & PropertyUri, NodePropZip)
            ' This is the same node that Update writes back, so a loaded value round-trips
            ' unchanged unless edited.
            newRow(colSubAcctNo) = .getNodePropertyValue(ParentBO_.UriPrefix & "ledger", NodeSubAcctNum)
        End With

        ClientDT_.Rows.Add(newRow)
        ' Accepting marks the loaded row Unchanged, so only later edits show up as pending
        ' changes.
        ClientDT_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' NewRow raises TableNewRow before the row is added, so the key is set before the primary key
    ''' constraint is checked on Rows.Add.
    ''' </summary>
    Private Sub ClientDT__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles ClientDT_.TableNewRow
        With e.Row
            .Item(colClientID) = Guid.NewGuid
        End With

    End Sub

    ''' <summary>
    ''' Only subAcctNo is written back; the other columns are never saved. Each provider call is
    ''' treated as failed when it returns anything but 0, and AcceptChanges runs only after both
    ''' succeed, so a failed save leaves the row's edits pending.
    ''' </summary>
    Public Sub Update()
        Dim retVal As Int32
        Try
            With ParentBO_.HUDDATAPROVIDER
                retVal = .setNodePropertyValue(ParentBO_.UriPrefix & "ledger", NodeSubAcctNum, CStr(ClientDT_.Rows(0).Item(colSubAcctNo)))
                If retVal <> 0 Then
                    Throw New System.Exception("Error saving ledger.")
                End If
                ' The HUD is saved to the parent's file only after the node is set, so the written
                ' file carries the new sub-account number.
                retVal = .writeHUD(ParentBO_.FileName)
                If retVal <> 0 Then
                    Throw New System.Exception("Error saving ledger.")
                End If
                ClientDT_.AcceptChanges()
            End With

        Catch ex As System.Exception
            ' Rethrows unchanged, keeping the original stack trace for the caller.
            Throw
        End Try

    End Sub
End Class
