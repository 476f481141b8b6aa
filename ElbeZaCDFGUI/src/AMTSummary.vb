''' <summary>
''' Fills the alternative minimum tax summary cells of an Infragistics grid for one party, one
''' instance per cell, with the constructor fixing which figure it shows. Begin and Aggregate are
''' empty, so the grid's rows play no part, and EndCustomSummary reads the figure from Party_.AMT
''' when the grid asks. Itemized deductions are read through AMT's declared type. The other four
''' kinds cast AMT to BO.CalcTypeAMT first, so an AMT object of another type makes those four throw
''' InvalidCastException. A kind outside the enum falls through the Select and returns Nothing.
''' </summary>
Public Class AMTSummary
	Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator

	Private Party_ As BO.PartyBase
	Private SummaryType_ As AMTSummaryType

	Friend Enum AMTSummaryType
        ItemizedDeductions = 1
        TotalAmtIncome = 2
        AMTExemptions = 3
        IncomeSubjectToAMT = 4
        TentativeAMT = 5
	End Enum

	Friend Sub New(ByVal Party As BO.PartyBase, ByVal SummaryType As AMTSummaryType)
		Party_ = Party
		SummaryType_ = SummaryType
	End Sub

#Region "ICustomSummaryCalculator Members"

	Public Sub AggregateCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.AggregateCustomSummary

	End Sub

	Public Sub BeginCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.BeginCustomSummary

	End Sub

	Public Function EndCustomSummary(ByVal summarySettings As Infragistics.Win.UltraWinGrid.SummarySettings, ByVal rows As Infragistics.Win.UltraWinGrid.RowsCollection) As Object Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator.EndCustomSummary

		Select Case SummaryType_
			Case AMTSummaryType.ItemizedDeductions
                Return Party_.AMT.TotalItemizedDeduction
            Case AMTSummaryType.TotalAmtIncome
                Return CType(Party_.AMT, BO.CalcTypeAMT).TotalAMTIncome
			Case AMTSummaryType.AMTExemptions
				Return CType(Party_.AMT, BO.CalcTypeAMT).AMTExemption
            Case AMTSummaryType.IncomeSubjectToAMT
                Return CType(Party_.AMT, BO.CalcTypeAMT).AMTIncomeSubjectToAMT
			Case AMTSummaryType.TentativeAMT
				Return CType(Party_.AMT, BO.CalcTypeAMT).TentativeAMT
		End Select

		Return Nothing
	End Function

#End Region
End Class
