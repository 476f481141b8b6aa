' Supplies the footer totals of an Infragistics grid that lists a case's assets and liabilities,
' with one calculator instance per summary cell. Each instance is built from the case object and a
' summary kind. When the grid finishes a summary pass, it calls EndCustomSummary, which reads the
' chosen figure from the case and its asset and liability collections instead of adding up grid
' rows. Begin and Aggregate do nothing, so the figure shown does not depend on which rows the grid
' holds or filters.
Imports Infragistics.Win.UltraWinGrid

Public Class ALSummary
    Implements ICustomSummaryCalculator

    ''' <summary>
    ''' Picks the figure a calculator returns. Values start at 1, so a value of 0 matches no case in
    ''' EndCustomSummary and yields Nothing. The first six cover the case as a whole; the rest split
    ''' by spouse and by equitable versus effectuating distribution, with the percent and difference
    ''' figures last.
    ''' </summary>
    Friend Enum ALSummaryType
        CurrValAssets = 1
        CurrValLiability = 2
        CurrValNetWorth = 3
        SubjectToDistribAssets = 4
        SubjectToDistribLiabilities = 5
        SubjectToDistribNetWorth = 6
        HusbandEquiDistribAssets = 7
        HusbandEquiDistribLiabilities = 8
        HusbandEquiDistribAmtNetWorth = 9
        WifeEquiDistribAssets = 10
        WifeEquiDistribLiabilities = 11
        WifeEquiDistribAmtNetWorth = 12
        HusbandEffectDistribAssets = 13
        HusbandEffectDistribLiabilities = 14
        HusbandEffectDistribAmtNetWorth = 15
        WifeEffectDistribAssets = 16
        WifeEffectDistribLiabilities = 17
        WifeEffectDistribAmtNetWorth = 18
        HusbandPercentEquiDistribution = 19
        WifePercentEquiDistribution = 20
        HusbandPercentEffectDistribution = 21
        WifePercentEffectDistribution = 22
        HusbandEquitableVsEffectuatingDifference = 23
        WifeEquitableVsEffectuatingDifference = 24
    End Enum

#Region "Declarations"

    ''' <summary>
    ''' Case read on every EndCustomSummary call, so the cell shows the case's totals as they stand
    ''' when the grid recalculates.
    ''' </summary>
    Private Parent_ As BO.CaseManager
    Private SummaryType_ As ALSummaryType

#End Region

#Region "Constructor"

    Friend Sub New(ByVal Parent As BO.CaseManager, ByVal SummaryType As ALSummaryType)
        Parent_ = Parent
        SummaryType_ = SummaryType
    End Sub

#End Region

    ''' <summary>
    ''' The grid calls this once per row, but it is empty because no figure here is built from row
    ''' values.
    ''' </summary>
    Public Sub AggregateCustomSummary(ByVal summarySettings As SummarySettings, ByVal row As UltraGridRow) Implements ICustomSummaryCalculator.AggregateCustomSummary

    End Sub

    Public Sub BeginCustomSummary(ByVal summarySettings As SummarySettings, ByVal rows As RowsCollection) Implements ICustomSummaryCalculator.BeginCustomSummary

    End Sub

    ''' <summary>
    ''' Called by the grid after the row pass; the Select maps SummaryType_ to one figure and
    ''' returns it as Object for the summary cell. Whole-case net worth and the percents come
    ''' straight from Parent_, while each spouse's net worth is worked out here as assets minus
    ''' liabilities.
    ''' </summary>
    Public Function EndCustomSummary(ByVal summarySettings As SummarySettings, ByVal rows As RowsCollection) As Object Implements ICustomSummaryCalculator.EndCustomSummary

        Select Case SummaryType_
            Case ALSummaryType.CurrValAssets
                Return Parent_.Assets.TotalCurrentValue
            Case ALSummaryType.CurrValLiability
                Return Parent_.Liabilities.TotalCurrentValue
            Case ALSummaryType.CurrValNetWorth
                Return Parent_.NetCurrentValue
            Case ALSummaryType.SubjectToDistribAssets
                Return Parent_.Assets.TotalAmountSubjectToDistribute
            Case ALSummaryType.SubjectToDistribLiabilities
                Return Parent_.Liabilities.TotalAmountSubjectToDistribute
            Case ALSummaryType.SubjectToDistribNetWorth
                Return Parent_.NetSubjectToDistributeAmount
            Case ALSummaryType.HusbandEquiDistribAssets
                Return Parent_.Assets.HusbandNetEquitableDistributableAmount
            Case ALSummaryType.HusbandEquiDistribLiabilities
                Return Parent_.Liabilities.HusbandNetEquitableDistributableAmount
            ' Net worth is assets minus liabilities: for example, 90,000 of assets and 20,000 of
            ' liabilities give 70,000.
            Case ALSummaryType.HusbandEquiDistribAmtNetWorth
                Return Parent_.Assets.HusbandNetEquitableDistributableAmount - Parent_.Liabilities.HusbandNetEquitableDistributableAmount
            Case ALSummaryType.WifeEquiDistribAssets
                Return Parent_.Assets.WifeNetEquitableDistributableAmount
            Case ALSummaryType.WifeEquiDistribLiabilities
                Return Parent_.Liabilities.WifeNetEquitableDistributableAmount
            Case ALSummaryType.WifeEquiDistribAmtNetWorth
                Return Parent_.Assets.WifeNetEquitableDistributableAmount - Parent_.Liabilities.WifeNetEquitableDistributableAmount
            Case ALSummaryType.HusbandEffectDistribAssets
                Return Parent_.Assets.HusbandNetEffectuatingDistributableAmount
            Case ALSummaryType.HusbandEffectDistribLiabilities
                Return Parent_.Liabilities.HusbandNetEffectuatingDistributableAmount
            Case ALSummaryType.HusbandEffectDistribAmtNetWorth
                Return Parent_.Assets.HusbandNetEffectuatingDistributableAmount - Parent_.Liabilities.HusbandNetEffectuatingDistributableAmount
            Case ALSummaryType.WifeEffectDistribAssets
                Return Parent_.Assets.WifeNetEffectuatingDistributableAmount
            Case ALSummaryType.WifeEffectDistribLiabilities
                Return Parent_.Liabilities.WifeNetEffectuatingDistributableAmount
            Case ALSummaryType.WifeEffectDistribAmtNetWorth
                Return Parent_.Assets.WifeNetEffectuatingDistributableAmount - Parent_.Liabilities.WifeNetEffectuatingDistributableAmount
            Case ALSummaryType.HusbandPercentEquiDistribution
                Return Parent_.HusbandEquitableDistributionPercent
            Case ALSummaryType.WifePercentEquiDistribution
                Return Parent_.WifeEquitableDistributionPercent
            Case ALSummaryType.HusbandPercentEffectDistribution
                Return Parent_.HusbandEffectuatingDistributionPercent
            Case ALSummaryType.WifePercentEffectDistribution
                Return Parent_.WifeEffectuatingDistributionPercent
            ' Effectuating net minus equitable net, positive when the effectuating split leaves
            ' the husband more. For example, effectuating 100,000 - 40,000 = 60,000 and equitable
            ' 90,000 - 20,000 = 70,000 give 60,000 - 70,000 = -10,000.
            Case ALSummaryType.HusbandEquitableVsEffectuatingDifference
                Dim HEff As Double = 0
                HEff = (Parent_.Assets.HusbandNetEffectuatingDistributableAmount - Parent_.Liabilities.HusbandNetEffectuatingDistributableAmount)
                Dim HEqui As Double = 0
                HEqui = (Parent_.Assets.HusbandNetEquitableDistributableAmount - Parent_.Liabilities.HusbandNetEquitableDistributableAmount)
                Return (HEff - HEqui)
            ' The same calculation for the wife: both nets are converted to Double, and then the
            ' equitable net is subtracted from the effectuating net.
            Case ALSummaryType.WifeEquitableVsEffectuatingDifference
                Dim WEff As Double = 0
                WEff = (Parent_.Assets.WifeNetEffectuatingDistributableAmount - Parent_.Liabilities.WifeNetEffectuatingDistributableAmount)
                Dim WifeEqui As Double = 0
                WifeEqui = (Parent_.Assets.WifeNetEquitableDistributableAmount - Parent_.Liabilities.WifeNetEquitableDistributableAmount)
                Return (WEff - WifeEqui)
            ' Any other value, including 0, returns Nothing for the summary.
            Case Else
                Return Nothing
        End Select

    End Function

End Class
