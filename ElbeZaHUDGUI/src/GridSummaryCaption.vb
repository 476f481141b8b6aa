' Custom summary calculator that reads no row data and always yields an empty string. The grid's
' begin and per-row callbacks are therefore no-ops, and EndCustomSummary alone supplies the
' result.
Imports Infragistics.Win.UltraWinGrid
Public Class GridSummaryCaption
    Implements ICustomSummaryCalculator

    Public Sub AggregateCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.AggregateCustomSummary
        'no operation needed for this sumary.
    End Sub

    Public Sub BeginCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.BeginCustomSummary
        'no operation needed for this sumary.
    End Sub

    Public Function EndCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) As Object Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.EndCustomSummary
        ' An empty string rather than Nothing gives the summary a string value with no text.
        Return ""
    End Function
End Class
