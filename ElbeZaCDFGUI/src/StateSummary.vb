''' <summary>
''' Supplies the state tax summary cells of an Infragistics grid for one party, one calculator per
''' cell, with the StateSummaryType given to the constructor choosing the figure. Begin and
''' Aggregate are empty, so EndCustomSummary ignores the grid's rows and reads the figure from
''' Party_.STATE. Tax credits and gross income are read through STATE's declared type. The other
''' five kinds cast it to BO.CalcTypeState first and throw InvalidCastException if it is another
''' type. A kind that matches no case, such as 0, falls past the Select and returns Nothing.
''' </summary>
Public Class StateSummary
	Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator

	Private Party_ As BO.PartyBase
	Private SummaryType_ As StateSummaryType

	Friend Enum StateSummaryType
		TaxCredits = 1
		AdjustmentsDeductions = 2
		StandardDeduction = 3
		StateExemptions = 4
		GrossIncome = 5
		TaxableIncome = 6
		StateTax = 7
	End Enum

	Friend Sub New(ByVal Party As BO.PartyBase, ByVal SummaryType As StateSummaryType)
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
			Case StateSummaryType.TaxCredits
				Return Party_.STATE.TotalTaxCredit
			Case StateSummaryType.AdjustmentsDeductions
				Return CType(Party_.STATE, BO.CalcTypeState).AdjustmentsDeductionsTotal
			Case StateSummaryType.StandardDeduction
				Return CType(Party_.STATE, BO.CalcTypeState).StandardDeductions
			Case StateSummaryType.StateExemptions
				Return CType(Party_.STATE, BO.CalcTypeState).StateExemptions
			Case StateSummaryType.GrossIncome
				Return Party_.STATE.GrossIncome
			Case StateSummaryType.TaxableIncome
				Return CType(Party_.STATE, BO.CalcTypeState).StateTaxableIncome
			Case StateSummaryType.StateTax
				Return CType(Party_.STATE, BO.CalcTypeState).StateTax
		End Select

		Return Nothing
	End Function

#End Region
End Class
