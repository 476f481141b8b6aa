' Supplies the values for an UltraGrid custom summary by asking a grpManualGFE business object
' instead of adding up the grid's rows. The grid calls BeginCustomSummary, then
' AggregateCustomSummary once per row, then EndCustomSummary. Only the last of these does any
' work. It picks which TenTolerance figure to return from the summary type passed to the
' constructor.
Imports Infragistics.Win.UltraWinGrid
Public Class GFEManualSummary
    Implements ICustomSummaryCalculator

    Friend Enum GFEManualSummaryType
        GFETotal
        HudTotal
        DiffAmt
        DiffPercent
    End Enum
    Private GFEBO_ As BO.grpManualGFE
    ''' <summary>
    ''' Fixed at construction, so each summary column needs its own instance.
    ''' </summary>
    Private SummaryType_ As GFEManualSummaryType

    Friend Sub New(ByVal GFEBO As BO.grpManualGFE, ByVal SummaryType As GFEManualSummaryType)
        GFEBO_ = GFEBO
        SummaryType_ = SummaryType
    End Sub

    ''' <summary>
    ''' Left empty because the result comes from the business object, not from per-row accumulation;
    ''' the rows argument is never read.
    ''' </summary>
    Public Sub AggregateCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.AggregateCustomSummary

    End Sub

    Public Sub BeginCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.BeginCustomSummary

    End Sub

    Public Function EndCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) As Object Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.EndCustomSummary
        Select Case SummaryType_
            Case GFEManualSummaryType.GFETotal
                Return GFEBO_.TenToleranceTotal("GFEAmount")
            Case GFEManualSummaryType.HudTotal
                Return GFEBO_.TenToleranceTotal("HUDAmount")
            Case GFEManualSummaryType.DiffAmt
                Return GFEBO_.TenToleranceDifferenceAmt
            Case GFEManualSummaryType.DiffPercent
                Return GFEBO_.TenToleranceDifferencePercent
            Case Else
                ' Reached only by an enum value outside the four listed, giving the summary a
                ' Nothing value.
                Return Nothing
        End Select
        
    End Function
End Class
