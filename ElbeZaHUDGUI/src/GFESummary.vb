' Feeds an UltraGrid custom summary from a grpGFE business object rather than from the grid's
' rows. The type chosen at construction selects one of four figures. These are the TenTolerance
' totals of the "GFEAmount" or "Total" columns, the difference amount, or the difference percent.
' The grid's begin and per-row callbacks are empty, so only EndCustomSummary produces a value.
Imports Infragistics.Win.UltraWinGrid
Public Class GFESummary
    Implements ICustomSummaryCalculator

    Friend Enum GFESummaryType
        GFETotal
        TotalTotal
        DiffAmt
        DiffPercent
    End Enum
    Private GFEBO_ As BO.grpGFE
    ''' <summary>
    ''' Set once in the constructor; a grid needs one instance per summary it shows.
    ''' </summary>
    Private SummaryType_ As GFESummaryType

    Friend Sub New(ByVal GFEBO As BO.grpGFE, ByVal SummaryType As GFESummaryType)
        GFEBO_ = GFEBO
        SummaryType_ = SummaryType
    End Sub

    Public Sub AggregateCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.AggregateCustomSummary

    End Sub

    Public Sub BeginCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.BeginCustomSummary

    End Sub

    ''' <summary>
    ''' Called after the grid's row pass. The rows argument is ignored, so filtering or hiding grid
    ''' rows does not change the returned value.
    ''' </summary>
    Public Function EndCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) As Object Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.EndCustomSummary
        Select Case SummaryType_
            Case GFESummaryType.GFETotal
                Return GFEBO_.TenToleranceTotal("GFEAmount")
            Case GFESummaryType.TotalTotal
                Return GFEBO_.TenToleranceTotal("Total")
            Case GFESummaryType.DiffAmt
                Return GFEBO_.TenToleranceDifferenceAmt
            Case GFESummaryType.DiffPercent
                Return GFEBO_.TenToleranceDifferencePercent
            Case Else
                Return Nothing
        End Select

    End Function
End Class
