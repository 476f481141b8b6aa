''' <summary>
''' Shows a federal category total for one party in an Infragistics grid summary cell, with the
''' category fixed when the calculator is built. Begin and Aggregate are empty, so the grid's rows
''' are not summed, and EndCustomSummary reads the total from Party_.FED instead. Income maps to
''' gross income, Adjustments to total adjustment, Deductions to total itemized deduction and
''' TaxCredit to total tax credit. Any other category returns Nothing.
''' </summary>
Public Class FedCategoryTotalSummary
    Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator

    Private Party_ As BO.PartyBase
    Private Category_ As [Enum].CDFEnum.Category

    Public Sub New(ByVal Party As BO.PartyBase, ByVal Category As [Enum].CDFEnum.Category)
        Party_ = Party
        Category_ = Category
    End Sub

#Region "ICustomSummaryCalculator Members"

    Public Sub AggregateCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.AggregateCustomSummary

    End Sub

    Public Sub BeginCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.BeginCustomSummary

    End Sub

    Public Function EndCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) As Object Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.EndCustomSummary

        Select Case Category_
            Case [Enum].CDFEnum.Category.Income
                Return Party_.FED.GrossIncome
            Case [Enum].CDFEnum.Category.Adjustments
                Return Party_.FED.TotalAdjustment
            Case [Enum].CDFEnum.Category.Deductions
                Return Party_.FED.TotalItemizedDeduction
            Case [Enum].CDFEnum.Category.TaxCredit
                Return Party_.FED.TotalTaxCredit
        End Select

        Return Nothing
    End Function

#End Region
End Class
