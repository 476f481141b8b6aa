' Child-support and alimony payment data for a case, kept in two forms. AlimonyChildPayment builds
' a DataTable keyed by parameter type, with one child-support row and one alimony row. Each row
' holds a payment frequency, a paying party and five per-case amounts. Edits to those columns mark
' the owning CaseManager dirty. AlimonyChildTradeoff holds scalar tradeoff settings, and each of
' its setters marks the case dirty only when the stored value actually changes.
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic
Imports ElbeZa.CDF.Enum.CDFEnum

Public Class AlimonyChildPayment
	Public Const colAliCSPayParamID As String = "AliCSPayParamID"
	Public Const colDescription As String = "Description"
	Public Const colPaymentFrequencyID As String = "PaymentFrequencyID"
	Public Const colPayingPartyID As String = "PayingPartyID"

	Public Const c_Case As String = "Case"

	Private WithEvents table_ As DataTable

	Private CaseManager_ As CaseManager
	Private ReportID_ As [Enum].CDFEnum.AliVsCSReport

	''' <summary>
	''' Only the general and combined report types are accepted; any other value throws before the
	''' table is built. The table is named after the accepted report value.
	''' </summary>
	Friend Sub New(ByVal Parent As CaseManager, ByVal ObjectFor As [Enum].CDFEnum.AliVsCSReport)
		CaseManager_ = Parent

		Select Case ObjectFor
			Case AliVsCSReport.GeneralAliVsCS, AliVsCSReport.CombinedAliVsCS
				ReportID_ = ObjectFor
			Case Else
				Throw New Exception("AlimonyChildPayment object can not provide data for selected report.")
		End Select

		Dim cCase As DataColumn
		Dim pk(0 To 0) As DataColumn
		table_ = New DataTable(ReportID_.ToString)
		Dim i As Integer
		With table_.Columns
			pk(0) = .Add(colAliCSPayParamID, GetType(System.Int16))
			.Add(colDescription, GetType(System.String))
			.Add(colPaymentFrequencyID, GetType(System.Int16))
			.Add(colPayingPartyID, GetType(System.Int16))

			' Adds five amount columns, Case1 through Case5, each defaulting to 0 so that new rows
			' start with zero amounts instead of nulls.
			For i = 1 To 5
				cCase = .Add(c_Case & i.ToString, GetType(System.Double))
				cCase.DefaultValue = 0
			Next
		End With
		' The key is set before CreateRecords runs. This means a second row with the same
		' parameter ID would be rejected with a constraint error.
		table_.PrimaryKey = pk

		Me.CreateRecords()
	End Sub

	Public ReadOnly Property DataTable() As DataTable
		Get
			Return table_
		End Get
	End Property

	''' <summary>
	''' Looks the row up by the enum's integer value. Returns Nothing when no row matches; the
	''' primary key rules out more than one match.
	''' </summary>
	Public Default ReadOnly Property GetRow(ByVal RowType As [Enum].CDFEnum.AliCSPaymentParamType) As DataRow
		Get
			Dim rows() As DataRow = DataTable.Select(colAliCSPayParamID & "=" & CInt(RowType))
			If rows.Length = 1 Then
				Return rows(0)
			End If

			Return Nothing
		End Get
	End Property

	Private Sub CreateRecords()
		Dim row As DataRow

		row = table_.NewRow
		With row
			.Item(colAliCSPayParamID) = AliCSPaymentParamType.ChildSupportParam
			.Item(colDescription) = "Child Support"
			.Item(colPaymentFrequencyID) = PaymentFrequency.Monthly
			.Item(colPayingPartyID) = PartyType.Client01
		End With
		table_.Rows.Add(row)

		row = table_.NewRow
		With row
			.Item(colAliCSPayParamID) = AliCSPaymentParamType.AlimonyParam
			' The constructor has already limited ReportID_ to these two values, so the alimony
			' description is always set.
			Select Case ReportID_
				Case AliVsCSReport.GeneralAliVsCS
					.Item(colDescription) = "Alimony"
				Case AliVsCSReport.CombinedAliVsCS
					.Item(colDescription) = "Alimony Receiver's Household Budget"
			End Select
			.Item(colPaymentFrequencyID) = PaymentFrequency.Monthly
			.Item(colPayingPartyID) = PartyType.Client01
		End With
		table_.Rows.Add(row)
	End Sub

	Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
		' A Static local, so its value survives between events. It marks the nested ColumnChanged
		' that is raised by writing the zero back below.
		Static NotResetValue As Boolean = False

		Select Case e.Column.ColumnName
			' Frequency and paying-party assignments always mark the case dirty. Description
			' changes never do.
			Case colPaymentFrequencyID, colPayingPartyID
				CaseManager_.MarkDirty = True
			Case Else
				If e.Column.ColumnName.StartsWith(c_Case) Then
					' A null amount is replaced with "0.00", which the Double column stores as 0.
					' That write raises this handler again. The nested call finds the flag True,
					' clears it and skips marking dirty. The outer call then finds the flag False
					' and marks the case dirty once. A normal edit never sets the flag, so it
					' marks dirty directly.
					If e.Row.IsNull(e.Column.ColumnName) Then
						NotResetValue = True
						e.Row(e.Column.ColumnName) = "0.00"
					End If
					If NotResetValue Then
						NotResetValue = False
					Else
						CaseManager_.MarkDirty = True
					End If
				End If
		End Select
	End Sub
End Class

Public Class AlimonyChildTradeoff
	Public Const colAliCSValue As String = "AliCSValue"

	''' <summary>
	''' Number of steps the tradeoff analysis uses; it starts at 15.
	''' </summary>
	Private AnalysisSteps_ As Integer = 15

	Private FixedChildSupportFlag_ As Boolean = False

	Private CS_PayFrequencyID_ As Integer = PaymentFrequency.Monthly
	Private Ali_PayFrequencyID_ As Integer = PaymentFrequency.Monthly

	Private ChildSupportAmt_ As Double = 0
	Private AlimonyAmt_ As Double = 0

	Private AlimonyFromAmt_ As Double = 0
	Private AlimonyToAmt_ As Double = 0

	Private CaseManager_ As CaseManager

	Friend Sub New(ByVal Parent As CaseManager)
		CaseManager_ = Parent
	End Sub

	Public Property AnalysisSteps() As Integer
		Get
			Return AnalysisSteps_
		End Get
		Set(ByVal Value As Integer)
			' Setting the same value again leaves the dirty flag alone. The setters below follow
			' the same compare-then-mark pattern.
			If AnalysisSteps_ <> Value Then
				CaseManager_.MarkDirty = True
				AnalysisSteps_ = Value
			End If
		End Set
	End Property

	Public Property FixedChildSupportFlag() As Boolean
		Get
			Return FixedChildSupportFlag_
		End Get
		Set(ByVal Value As Boolean)
			If FixedChildSupportFlag_ <> Value Then
				CaseManager_.MarkDirty = True
				FixedChildSupportFlag_ = Value
			End If
		End Set
	End Property

	Public Property ChildSupportPayFrequencyID() As Integer
		Get
			Return CS_PayFrequencyID_
		End Get
		Set(ByVal Value As Integer)
			If CS_PayFrequencyID_ <> Value Then
				CaseManager_.MarkDirty = True
				CS_PayFrequencyID_ = Value
			End If
		End Set
	End Property

	Public Property AlimonyPayFrequencyID() As Integer
		Get
			Return Ali_PayFrequencyID_
		End Get
		Set(ByVal Value As Integer)
			If Ali_PayFrequencyID_ <> Value Then
				CaseManager_.MarkDirty = True
				Ali_PayFrequencyID_ = Value
			End If
		End Set
	End Property

	Public Property ChildSupportAmt() As Double
		Get
			Return ChildSupportAmt_
		End Get
		Set(ByVal Value As Double)
			If ChildSupportAmt_ <> Value Then
				CaseManager_.MarkDirty = True
				ChildSupportAmt_ = Value
			End If
		End Set
	End Property

	Public Property AlimonyAmt() As Double
		Get
			Return AlimonyAmt_
		End Get
		Set(ByVal Value As Double)
			If AlimonyAmt_ <> Value Then
				CaseManager_.MarkDirty = True
				AlimonyAmt_ = Value
			End If
		End Set
	End Property

	Public Property AlimonyFromAmt() As Double
		Get
			Return AlimonyFromAmt_
		End Get
		Set(ByVal Value As Double)
			If AlimonyFromAmt_ <> Value Then
				CaseManager_.MarkDirty = True
				AlimonyFromAmt_ = Value
			End If
		End Set
	End Property

	Public Property AlimonyToAmt() As Double
		Get
			Return AlimonyToAmt_
		End Get
		Set(ByVal Value As Double)
			If AlimonyToAmt_ <> Value Then
				CaseManager_.MarkDirty = True
				AlimonyToAmt_ = Value
			End If
		End Set
	End Property
End Class
