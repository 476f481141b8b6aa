''' <summary>
''' Summary calculator whose result is an empty string on every call. Begin and Aggregate do
''' nothing, and EndCustomSummary returns "" without looking at the settings or rows, so the summary
''' gets a string value with no characters rather than Nothing.
''' </summary>
Public Class GridSummaryCaption
	Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator


#Region "ICustomSummaryCalculator Members"

	Public Sub AggregateCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.AggregateCustomSummary

	End Sub

	Public Sub BeginCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.BeginCustomSummary

	End Sub

	Public Function EndCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) As Object Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.EndCustomSummary

		Return ""
	End Function
#End Region

End Class
