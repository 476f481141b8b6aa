''' <summary>
''' Shows one party's self-employment tax in an Infragistics grid summary cell. Because Begin and
''' Aggregate are empty, no row values are added. EndCustomSummary returns Party_.SelfEmploymentTax
''' as the party holds it whenever the grid recalculates, so the cell follows the party rather than
''' the grid's rows.
''' </summary>
Public Class SelfEmpTaxSummary
	Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator

	Private Party_ As BO.PartyBase

	Public Sub New(ByVal Party As BO.PartyBase)
		Party_ = Party
	End Sub

#Region "ICustomSummaryCalculator Members"

	Public Sub AggregateCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.AggregateCustomSummary

	End Sub

	Public Sub BeginCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.BeginCustomSummary

	End Sub

	Public Function EndCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) As Object Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.EndCustomSummary

		Return Party_.SelfEmploymentTax

	End Function

#End Region
End Class
