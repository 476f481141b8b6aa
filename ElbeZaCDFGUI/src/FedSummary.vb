''' <summary>
''' Supplies the federal tax summary cells of an Infragistics grid for one party, one calculator per
''' cell, with the figure chosen by the FedSummaryType passed to the constructor. The grid's row
''' pass is ignored because Begin and Aggregate are empty, and EndCustomSummary returns a figure
''' held by the party instead. Every kind except AGI casts Party_.FED to BO.CalcTypeFed before
''' reading its figure, so a FED object of another type makes those kinds throw
''' InvalidCastException. AGI comes from the party itself and needs no cast. Enum values start at 1,
''' so a zero or unknown kind matches no case, and the function returns Nothing.
''' </summary>
Public Class FedSummary
	Implements Infragistics.Win.UltraWinGrid.ICustomSummaryCalculator

	Private Party_ As BO.PartyBase
	Private SummaryType_ As FedSummaryType

	Friend Enum FedSummaryType
		Standard = 1
		AdditionStandard = 2
		TotalStandardDed = 3
		AppliedDeductions = 4
		AppliedExemptions = 5
		TaxableIncome = 6
		FedTax = 7
		AGI = 8
		ItemDedReduction = 9
		AMT = 10
        TotalFedTax = 11
	End Enum

	Friend Sub New(ByVal Party As BO.PartyBase, ByVal SummaryType As FedSummaryType)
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
			Case FedSummaryType.Standard
				Return CType(Party_.FED, BO.CalcTypeFed).StandardDeduction
			Case FedSummaryType.AdditionStandard
				Return CType(Party_.FED, BO.CalcTypeFed).AdditionalStandardDeduction
			Case FedSummaryType.TotalStandardDed
				Return CType(Party_.FED, BO.CalcTypeFed).TotalStandardDeduction
			Case FedSummaryType.AppliedDeductions
				Return CType(Party_.FED, BO.CalcTypeFed).AppliedDeductions
			Case FedSummaryType.AppliedExemptions
				Return CType(Party_.FED, BO.CalcTypeFed).AppliedExemptions
			Case FedSummaryType.TaxableIncome
				Return CType(Party_.FED, BO.CalcTypeFed).TaxableIncome
			Case FedSummaryType.FedTax
				Return CType(Party_.FED, BO.CalcTypeFed).FederalTax
            Case FedSummaryType.AGI
                Return Party_.AdjustedGrossIncome
            Case FedSummaryType.ItemDedReduction
                Return CType(Party_.FED, BO.CalcTypeFed).ItemizedDeductionsReduction
            Case FedSummaryType.AMT
                Return CType(Party_.FED, BO.CalcTypeFed).AlternativeMinTax
            Case FedSummaryType.TotalFedTax
                Return CType(Party_.FED, BO.CalcTypeFed).TotalFedTax
		End Select

		Return Nothing
	End Function

#End Region
End Class
