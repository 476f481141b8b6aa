' Feeds an UltraGrid custom summary with a MiscItems group total instead of summing the grid's
' rows. The group and item party chosen at construction select which total is returned. The begin
' and per-row callbacks are empty, so EndCustomSummary alone produces the value.
Imports Infragistics.Win.UltraWinGrid
Public Class MISummary
    Implements ICustomSummaryCalculator
    Private MIBO_ As BO.MiscItems
    Private GrpNum_ As BO.MiscItems.GroupID
    ''' <summary>
    ''' All three fields are set once in the constructor, so each group and party pair needs its own
    ''' calculator.
    ''' </summary>
    Private LineFor_ As BO.MiscItems.ItemPartyID

    Friend Sub New(ByVal MIBO As BO.MiscItems, ByVal GrpNum As BO.MiscItems.GroupID, ByVal LineFor As BO.MiscItems.ItemPartyID)
        MIBO_ = MIBO
        GrpNum_ = GrpNum
        LineFor_ = LineFor
    End Sub

    Public Sub AggregateCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.AggregateCustomSummary

    End Sub

    Public Sub BeginCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.BeginCustomSummary

    End Sub

    Public Function EndCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) As Object Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.EndCustomSummary
        ' Queried each time the grid finishes a summary pass. Since rows is unused, hidden or
        ' filtered rows do not affect the result.
        Return MIBO_.GroupTotal(GrpNum_, LineFor_)

    End Function
End Class
