' Loads every data item for one tax year into a single DataTable, together with its payor-state
' and receiver-state entries, and adds one in-memory row for a self-calculated tentative minimum
' tax. Callers get filtered DataViews over that same table, so an edit made through any view
' changes the shared rows. Edits to PayorValue or ReceiverValue raise ColumnChanged, and the
' handler turns them into category-total updates on the parent's payor or receiver, then marks the
' parent dirty. Edits to Notes only mark the parent dirty. The LoadingData flag makes the handler
' ignore events while the class writes the synthetic row itself.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports ElbeZa.Data
Imports ElbeZa.CDF.Enum

#Region " DataItems class "

'''<summary>
''' Represents a collection of DataItem BO.
''' </summary>
<Serializable()> _
Public Class DataItems

#Region " Member Variables "

	''' <summary>
	''' True only while AddSelfCalculatedTentativeMinTaxRecord runs, so any column events raised
	''' while that row is built are ignored by table_ColumnChanged.
	''' </summary>
	Private mbLoadingData As Boolean
	''' <summary>
	''' The change handler uses its Payor, Receiver and MarkDirty, so it must be set before any
	''' value column is edited.
	''' </summary>
	Private ParentBO_ As CaseManager
       Private PayorStateID_, ReceiverStateID_ As String
	''' <summary>
	''' WithEvents binds table_ColumnChanged to whichever table InitMe assigns here.
	''' </summary>
	Private WithEvents table_ As DataTable
	Private iData_ As IDataServer

#End Region

#Region " Enum "

	Private Enum PartyType
		Payor = 1
		Receiver = 2
	End Enum

	Private Enum ValueUpdateType
		FED = 1
		FICA = 2
		STATE = 3
	End Enum

#End Region

#Region " Column Name constants "

	Public Const colDataItemID As String = "DataItemID"
	Public Const colDataItemDesc As String = "DataItemDesc"
       Public Const colDisableFlag As String = "DisableFlag"
	Public Const colFEDFlag As String = "FEDFlag"
       Public Const colFEDLimitFlag As String = "FEDLimitFlag"
       Public Const colFEDMinAmt As String = "FEDMinAmt"
       Public Const colFEDMaxAmt As String = "FEDMaxAmt"
       Public Const colFICAFlag As String = "FICAFlag"
       Public Const colFICALimitFlag As String = "FICALimitFlag"
       Public Const colFICAMinAmt As String = "FICAMinAmt"
       Public Const colFICAMaxAmt As String = "FICAMaxAmt"
       Public Const colAMTFlag As String = "AMTFlag"
       Public Const colAMTLimitFlag As String = "AMTLimitFlag"
       Public Const colAMTMinAmt As String = "AMTMinAmt"
       Public Const colAMTMaxAmt As String = "AMTMaxAmt"
       Public Const colPayorState As String = "PayorState"
       Public Const colPayorValue As String = "PayorValue"
       Public Const colPayorStateLimitFlag As String = "PayorStateLimitFlag"
       Public Const colPayorStateMinAmt As String = "PayorStateMinAmt"
       Public Const colPayorStateMaxAmt As String = "PayorStateMaxAmt"
       Public Const colReceiverState As String = "ReceiverState"
       Public Const colReceiverValue As String = "ReceiverValue"
       Public Const colReceiverStateLimitFlag As String = "ReceiverStateLimitFlag"
       Public Const colReceiverStateMinAmt As String = "ReceiverStateMinAmt"
       Public Const colReceiverStateMaxAmt As String = "ReceiverStateMaxAmt"
	Public Const colNotes As String = "Notes"

	Private Const colCategoryID As String = "CategoryID"
	Public Const colSortID As String = "SortID"
#End Region

#Region " DataItem Name constants "

       ''' <summary>
       ''' These values are compared with the DataItemID column, as in GetDataItemRow and
       ''' TentativeSelfCalculatedMinimumTax.
       ''' </summary>
       Public Enum DataItem
           SelfEmploymentIncome = 2
           CapitalGainLoss = 8
           AlimonyReceivedPriorMarriage = 10
           DeductableMedicalDentalExpense = 28
           CharityContributions = 33
           JobExpensesMiscDeduction = 40
           FederalItemizedDeductions = 41
           AlimonyPaidPriorMarriage = 45
           NonTaxableIncome = 60
           HalfSelfEmploymentTax = 62

           ' Following is not coming from DB.  It comes from UI as user enter tentative min tax amount for State case
           SelfCalcTentativeMinTax = 1001

       End Enum

#End Region

#Region " Properties "

	Private Property LoadingData() As Boolean
		Get
			Return mbLoadingData
		End Get
		Set(ByVal Value As Boolean)
			mbLoadingData = Value
		End Set
	End Property

	Public ReadOnly Property DataTable() As DataTable
		Get
			Return table_
		End Get
	End Property

#End Region

#Region " Constructors "

	''' <summary>
	''' With empty strings the query matches only a tax year whose YearYear is empty and state rows
	''' whose StateID is empty, but the synthetic row is still added.
	''' </summary>
	Friend Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ParentBO As CaseManager)
           iData_ = server
		InitMe(ParentBO, "", "", "")
       End Sub
	Friend Sub New(ByVal server As ElbeZa.Data.IDataServer, ByVal ParentBO As CaseManager, ByVal CaseYearYear As String, ByVal PayorStateID As String, ByVal ReceiverStateID As String)
		iData_ = server
		InitMe(ParentBO, CaseYearYear, PayorStateID, ReceiverStateID)
	End Sub

	Private Sub InitMe(ByVal ParentBO As CaseManager, ByVal CaseYearYear As String, ByVal PayorStateID As String, ByVal ReceiverStateID As String)
		Dim sqlText As String

		ParentBO_ = ParentBO
		PayorStateID_ = PayorStateID
           ReceiverStateID_ = ReceiverStateID

           ' Each input is embedded as a quoted literal with single quotes doubled, so a'b becomes
           ' 'a''b'. The LEFT JOINs keep an item that has no YearStateDataItem for a state,
           ' leaving PayorState or ReceiverState null. The WHERE clause keeps only items flagged
           ' for FED, FICA or AMT, or that have an entry for either state. PayorValue and
           ' ReceiverValue start at money 0.
           sqlText = "Select YI.TaxYearID, DI.Description as DataItemDesc, DI.Notes, YI.FEDFlag, YI.FICAFlag, YI.AMTFlag, DI.DataItemID, PYSI.StateID as PayorState, RYSI.StateID as ReceiverState, C.Description as Category, C.CategoryID, DI.DisableFlag, YI.FEDLimitFlag, YI.FEDMinAmt, YI.FEDMaxAmt, YI.FICALimitFlag, YI.FICAMinAmt, YI.FICAMaxAmt, YI.AMTLimitFlag, YI.AMTMinAmt, YI.AMTMaxAmt, PYSI.StateLimitFlag as PayorStateLimitFlag, PYSI.StateMinAmt as PayorStateMinAmt, PYSI.StateMaxAmt as PayorStateMaxAmt, RYSI.StateLimitFlag as ReceiverStateLimitFlag, RYSI.StateMinAmt as ReceiverStateMinAmt, RYSI.StateMaxAmt as ReceiverStateMaxAmt, convert(money,0) as PayorValue, convert(money,0) as ReceiverValue From TaxYear TY JOIN YearDataItem YI on TY.TaxYearID = YI.TaxYearID JOIN DataItem DI on YI.DataItemID = DI.DataItemID JOIN Category C on DI.CategoryID = C.CategoryID LEFT JOIN YearStateDataItem PYSI on YI.YearDataItemID = PYSI.YearDataItemID AND PYSI.StateID = '" & Replace(PayorStateID, "'", "''") & "' LEFT JOIN YearStateDataItem RYSI on YI.YearDataItemID = RYSI.YearDataItemID AND RYSI.StateID = '" & Replace(ReceiverStateID, "'", "''") & "' Where TY.YearYear = '" & Replace(CaseYearYear, "'", "''") & "' AND (YI.FEDFlag = 1 OR YI.FICAFlag = 1 OR YI.AMTFlag = 1 OR PYSI.StateID IS NOT NULL OR RYSI.StateID IS NOT NULL) Order By YI.SortID "
           table_ = Common.ExecuteQuery(iData_, sqlText)

           ' The fresh Guid is kept only when the query returns no rows, so the synthetic row
           ' always has a TaxYearID.
           Dim guidTaxYearID As Guid = Guid.NewGuid

           If table_.Rows.Count > 0 Then
               guidTaxYearID = CType(table_.Rows(0).Item("TaxYearID"), Guid)
           End If

           ' add special row for self calculated entry of Tentative min tax as per required for State case
           AddSelfCalculatedTentativeMinTaxRecord(guidTaxYearID)

           Dim col As DataColumn
           ' Makes sure the two value columns and Notes accept edits; every other column keeps the
           ' ReadOnly setting it came with.
           For Each col In table_.Columns
               Select Case col.ColumnName
                   Case colPayorValue, colReceiverValue, colNotes
                       col.ReadOnly = False
               End Select
           Next

       End Sub

#End Region

#Region " public methods "

	''' <summary>
	''' The built filter reads, for example with category 3, "CategoryID = 3 AND (FEDFlag = True)".
	''' Each call returns a new view over the shared table.
	''' </summary>
	Public Function FedDataItems(ByVal Category As CDFEnum.Category) As DataView

		Dim strFilter As String = ""
		Dim dView As New DataView(table_)

		strFilter = "CategoryID = " & CInt(Category)
		strFilter = strFilter & " AND (FEDFlag = " & True & ")"
		dView.RowFilter = strFilter

		Return dView
	End Function

       Public Function StateDataItems(ByVal Category As CDFEnum.Category) As DataView

           ' notice filter for compensation category condition is excluded and denotes date
           ' source for State dataitem

           Dim strFilter As String = ""
           Dim dView As New DataView(table_)

           strFilter = "CategoryID = " & CInt(Category)
           ' Isnull with a sentinel string keeps a row when either state column is non-null,
           ' meaning the item has an entry for the payor or receiver state. The synthetic row sets
           ' both to DBNull, so it never appears here.
           strFilter = strFilter & " AND (Isnull(PayorState,'Null Column') <> 'Null Column' OR Isnull(ReceiverState,'Null Column') <> 'Null Column' )"
           dView.RowFilter = strFilter

           Return dView
       End Function

       ''' <summary>
       ''' Because the synthetic row has AMTFlag 1 and the AMT category, AMTDataItems(Category.AMT)
       ''' includes it.
       ''' </summary>
       Public Function AMTDataItems(ByVal Category As CDFEnum.Category) As DataView

           Dim strFilter As String = ""
		Dim dView As New DataView(table_)

           strFilter = "CategoryID = " & CInt(Category)
           strFilter = strFilter & " AND (AMTFlag = " & True & ")"
           dView.RowFilter = strFilter

		Return dView
	End Function

       Public Function StateItemDedAndAdjustmentItems() As DataView

           ' notice filter for compensation category condition is excluded and denotes date
           ' source for State dataitem

           Dim strFilter As String = ""
           Dim dView As New DataView(table_)

           ' Uses the same state test as StateDataItems, but across two categories at once through
           ' an IN list of their integer values.
           strFilter = "CategoryID in (" & CInt(CDFEnum.Category.StateItemizedDeduction) & ", " & CInt(CDFEnum.Category.StateAdjustment) & ")"
           strFilter = strFilter & " AND (Isnull(PayorState,'Null Column') <> 'Null Column' OR Isnull(ReceiverState,'Null Column') <> 'Null Column' )"
           dView.RowFilter = strFilter

           Return dView
       End Function

       ''' <summary>
       ''' Filters only by category, so every row of that category is included whatever its flags or
       ''' states.
       ''' </summary>
       Public Function FedFicaStateDataItems(ByVal Category As CDFEnum.Category) As DataView

           Dim strFilter As String = ""
           Dim dView As New DataView(table_)

           strFilter = "CategoryID = " & CInt(Category)
           dView.RowFilter = strFilter

           Return dView
       End Function

       Public Function TentativeSelfCalculatedMinimumTax() As DataView

           Dim strFilter As String = ""
           Dim dView As New DataView(table_)

           ' Selects only the synthetic row, whose ID is 1001.
           strFilter = "DataItemID = " & CInt(DataItems.DataItem.SelfCalcTentativeMinTax)
           dView.RowFilter = strFilter

           Return dView
       End Function

	Public Function SummaryDataView() As DataView

		Dim strFilter As String = ""
		Dim dView As New DataView(table_)

		' The -1 is a category filter value: the view holds only rows whose CategoryID is -1.
		strFilter = "CategoryID = " & CInt(-1)
		dView.RowFilter = strFilter

		Return dView
	End Function

#End Region


#Region " Friend methods "
	Friend Function FicaDataItems(ByVal Category As CDFEnum.Category) As DataView

		Dim strFilter As String = ""
		Dim dView As New DataView(table_)

		strFilter = "CategoryID = " & CInt(Category)
		strFilter = strFilter & " AND (FICAFlag = " & True & ")"
		dView.RowFilter = strFilter

		Return dView
	End Function

	Friend Function FedFicaDataItems(ByVal Category As CDFEnum.Category) As DataView

		Dim strFilter As String = ""
		Dim dView As New DataView(table_)

		strFilter = "CategoryID = " & CInt(Category)
		strFilter = strFilter & " AND (FEDFlag = " & True & " OR FICAFlag = " & True & ")"
		dView.RowFilter = strFilter

		Return dView
	End Function

	''' <summary>
	''' Returns the first matching row view, or Nothing when no row has that ID.
	''' </summary>
	Friend Function GetDataItemRow( _
		ByVal DataItemID As DataItem) As DataRowView

		Dim strFilter As String = ""
		Dim dView As New DataView(table_)

		strFilter = "DataItemID = " & CInt(DataItemID)
		dView.RowFilter = strFilter
		If dView.Count <= 0 Then
			Return Nothing
		End If
		Return dView(0)
	End Function

	''' <summary>
	''' With AMTFlag 1 and both states null, an edit to this row's values updates only the AMT
	''' total. Catch rethrows the exception unchanged, and Finally clears LoadingData even when
	''' adding the row fails.
	''' </summary>
	Private Sub AddSelfCalculatedTentativeMinTaxRecord(ByVal TaxYearID As Guid)

		Try

			LoadingData = True

			' Columns not set below, such as the limit flags, min and max amounts and Notes, stay
			' null in this row.
			Dim newRow As DataRow = table_.NewRow
			With newRow
                   .Item("TaxYearID") = TaxYearID
                   .Item(colDataItemDesc) = "Tentative Minimum Tax (self calculated entry)"
                   .Item(colFEDFlag) = 0
                   .Item(colFICAFlag) = 0
                   .Item(colAMTFlag) = 1
                   .Item(colDataItemID) = DataItem.SelfCalcTentativeMinTax
                   .Item(colPayorState) = DBNull.Value
                   .Item(colReceiverState) = DBNull.Value
                   .Item("Category") = ""
                   .Item(colCategoryID) = CDFEnum.Category.AMT
                   .Item(colPayorValue) = 0
                   .Item(colReceiverValue) = 0
                   .Item(colDisableFlag) = 0

			End With

			table_.Rows.Add(newRow)

		Catch ex As Exception
			Throw
		Finally
			LoadingData = False
		End Try

	End Sub

	''' <summary>
	''' LoadingData is not set here, so each assignment can go through table_ColumnChanged,
	''' recompute the affected totals and mark the parent dirty.
	''' </summary>
	Friend Sub ClearAllRowValues()

		Dim row As DataRow
           For Each row In table_.Rows
               row.Item(colPayorValue) = 0
               row.Item(colReceiverValue) = 0
           Next

       End Sub

	' The second argument of type System.Data.DataColumnChangeEventArgs provides more information regarding the column change that just occured. You can use this information to help determine how to handle the change event.
       Public Sub table_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
           ' The Static flag keeps its value between calls and lets the handler skip its own
           ' nested event. Tracing a null value: the flag is set, then "0.00" is written, which
           ' re-enters the handler. The inner call sees a non-null value and a set flag, so it
           ' clears the flag and skips. The outer call then sees the flag cleared and runs
           ' OnValueChanged once.
           Static bInSync As Boolean = False
           'this may happen during setting the row value manually
           If LoadingData Then
               Return
           End If

           Select Case e.Column.ColumnName
               Case colPayorValue, colReceiverValue
                   If e.Row.IsNull(e.Column.ColumnName) Then
                       bInSync = True
                       ' The string is converted to the column's money type, so a cleared cell
                       ' becomes zero and is not left null.
                       e.Row(e.Column.ColumnName) = "0.00"
                   End If
                   If bInSync Then
                       bInSync = False
                   Else
                       OnValueChanged(e)
                       ' Marking dirty follows the total update, so the parent is flagged only for
                       ' edits that got past LoadingData and the re-entry skip.
                       ParentBO_.MarkDirty = True
                   End If
               Case colNotes
                   ParentBO_.MarkDirty = True
           End Select
       End Sub


	Private Sub OnValueChanged(ByVal e As System.Data.DataColumnChangeEventArgs)

		Dim bFed As Boolean = False
		Dim bFica As Boolean = False
		Dim bAmt As Boolean
           ' Notice assignment of both FED, FICA and AMT False
		bAmt = False
		Dim PartyBO As PartyBase
           Dim bState As Boolean = False

           PartyBO = ParentBO_.Payor
           Dim Category As CDFEnum.Category

           ' The flags and category come from the edited row itself, so the handler never searches
           ' the table to find which totals apply.
           Category = CType(e.Row(colCategoryID), CDFEnum.Category)
           bFed = CType(e.Row(colFEDFlag), Boolean)
           bFica = CType(e.Row(colFICAFlag), Boolean)
           bAmt = CType(e.Row(DataItems.colAMTFlag), Boolean)

           ' A row counts for state totals when it has an entry for either the payor state or the
           ' receiver state.
           bState = (Not (e.Row.IsNull(colPayorState)) Or Not (e.Row.IsNull(colReceiverState)))

           ' The payor is the default party; only edits to ReceiverValue switch the update to the
           ' receiver.
           If (e.Column.ColumnName = colReceiverValue) Then
               PartyBO = ParentBO_.Receiver
           End If

           ' Each applicable total is recomputed for the row's category, so one edit can update up
           ' to four totals on the chosen party.
           If bFed Then
               PartyBO.FED.UpdateCategoryTotal(Category)
           End If

           If bFica Then
               PartyBO.FICA.UpdateCategoryTotal(Category)
           End If

           If bAmt Then
               PartyBO.AMT.UpdateCategoryTotal(Category)
           End If

           If bState Then
               PartyBO.STATE.UpdateCategoryTotal(Category)
           End If
       End Sub

#End Region

End Class

#End Region
